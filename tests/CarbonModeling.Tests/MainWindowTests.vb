Imports System.Windows.Forms
Imports CarbonModeling
Imports Telerik.WinControls.UI

''' <summary>
''' The main window: the screen that a tab's introduction opens (Next) follows the model as it is now.
''' </summary>
Public Class MainWindowTests

	Private ReadOnly _DataFacade As New DataFacade.DataFacade

	''' <summary>
	''' The main window with a new model made through File › New (a cradle-to-gate model: the project
	''' information is closed unchanged).
	''' </summary>
	Private Shared Function NewModelInMainWindow() As ModelOutline
		Utility.DeleteAndClearModel()
		Dim main As ModelOutline = Nothing
		' The window takes the test host's own arguments for a model file to open; that error box is answered.
		Answering(DialogResult.OK, Sub() main = New ModelOutline)
		Assert.Equal(New List(Of String) From {"Project Information"},
			Answering(DialogResult.Cancel, Sub() Run(main, "MenuNew_Click", main, EventArgs.Empty)))
		Return main
	End Function

	Private Shared Function Panel(ByVal main As ModelOutline, ByVal tab As String) As Control.ControlCollection
		Return Part(Of TabItem)(main, tab).ContentPanel.Controls
	End Function

	<Fact>
	Public Sub CarbonInProductsShowsTheScreenOfTheBoundarySaved()
		Using main As ModelOutline = NewModelInMainWindow()
			Try
				Dim grave As Guid = SummaryTests.LookupID(_DataFacade, "BOUNDARYTYPE", "CRADLETOGRAVE")
				_DataFacade.Model_Update(Utility.ModelID, Short.MinValue, Guid.Empty, grave)
				Answering(DialogResult.Cancel, Sub() Run(main, "MenuGWP_Click", main, EventArgs.Empty))

				main.LoadUserControl(Utility.Elements.InProducts)
				Assert.IsType(Of CarbonInProducts)(Panel(main, "CarbonInProductsTab")(0))
				Assert.Equal(1, Panel(main, "CarbonInProductsTab").Count)
			Finally
				Utility.DeleteAndClearModel()
			End Try
		End Using
	End Sub

	<Fact>
	Public Sub NextShowsTheFiguresEnteredSinceTheModelWasMade()
		Using main As ModelOutline = NewModelInMainWindow()
			Try
				_DataFacade.Emission_Save(Utility.ModelID, "Boiler", SummaryTests.LookupID(_DataFacade, "EMISSIONTYPE", "DIRECT"), Guid.NewGuid, 1000, 0)

				main.LoadUserControl(Utility.Elements.Uncertainty)
				Dim shown As Uncertainty = Panel(main, "UncertaintyTab")(0)
				Assert.Equal(1000D, CDec(shown.UncertaintyData.Rows(2)("MidRangeEstimate")))
			Finally
				Utility.DeleteAndClearModel()
			End Try
		End Using
	End Sub

End Class
