Imports System.IO
Imports System.Windows.Forms
Imports CarbonModeling

' The program keeps the model in use in Utility's shared state, which several test classes set: they run one
' at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The start of a model: new model, model files, project information checks and report text, through
''' the program's Utility as the main window joins it.
''' </summary>
Public Class StartTests

	Private ReadOnly _DataFacade As New DataFacade.DataFacade

	''' <summary>
	''' A new model as File › New makes it, with its file name set to a temporary file.
	''' </summary>
	Private Function NewModel(ByVal name As String) As String
		Utility.LoadedFile = String.Empty
		Utility.DeleteAndClearModel()
		Utility.ModelID = _DataFacade.NewModel(name)
		Utility.LoadModelInfo()
		_DataFacade.Uncertainty_AddDefaults(Utility.ModelID)
		Utility.FileName = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString & ".fps")
		Return Utility.FileName
	End Function

	<Fact>
	Public Sub SavedModelOpensWithItsDataAndNotes()
		Dim file As String = NewModel("New Model")
		Try
			Dim grave As Guid = CType(_DataFacade.GetLookups(False, "BOUNDARYTYPE", "CRADLETOGRAVE").Rows(0)("LookupID"), Guid)
			_DataFacade.Model_Update(Utility.ModelID, 40, Guid.Empty, grave, 25, 298, "Tester", "Described", "Saved model")
			_DataFacade.Notes_Save(Utility.ModelID, Utility.Elements.Avoided.ToString, "Avoided note")
			Utility.SaveModelToFile(False)
			Dim saved As Guid = Utility.ModelID

			' As File › Open: the file is read, the model in use removed, the file imported and loaded.
			Dim fromFile As String = Utility.OpenFICATFile(file)
			Utility.LoadedFile = String.Empty
			Utility.DeleteAndClearModel()
			Assert.Equal(0, _DataFacade.GetProjects(saved).Rows.Count)
			Assert.Equal(1, _DataFacade.ImportModel(fromFile).Rows.Count)
			Utility.LoadModelInfo()

			Assert.Equal(saved, Utility.ModelID)
			Assert.Equal("Saved model", Utility.ModelName)
			Assert.Equal(Utility.BoundaryTypes.Grave, Utility.BoundaryType)
			Assert.Equal(file, Utility.FileName)
			Assert.Equal("Avoided note", _DataFacade.Note_S(saved, "Avoided").Rows(0)("Note"))
			Assert.Equal(40S, _DataFacade.GetProjects(saved).Rows(0)("WoodPercentage"))
			Assert.Equal(10, _DataFacade.GetUncertaintyData(saved).Rows.Count)
			Assert.False(Utility.DataHasChanged())
		Finally
			Utility.DeleteAndClearModel()
			IO.File.Delete(file)
		End Try
	End Sub

	<Fact>
	Public Sub DataHasChangedUntilSaved()
		Dim file As String = NewModel("Changes")
		Try
			_DataFacade.Notes_Save(Utility.ModelID, Utility.Elements.Welcome.ToString, "Changed")
			Assert.True(Utility.DataHasChanged())
			Utility.SaveModelToFile(False)
			Assert.False(Utility.DataHasChanged())
			_DataFacade.Model_Update(Utility.ModelID, Short.MinValue, Guid.Empty, Guid.Empty, ModelName:="Renamed")
			Assert.True(Utility.DataHasChanged())
		Finally
			Utility.DeleteAndClearModel()
			IO.File.Delete(file)
		End Try
	End Sub

	<Fact>
	Public Sub ProjectInformationRefusesAnEmptyName()
		Using nameBox As New TextBox, errors As New ErrorProvider
			nameBox.Text = "   "
			Assert.False(Utility.ValidateText(nameBox, errors))
			Assert.NotEqual(String.Empty, errors.GetError(nameBox))
			nameBox.Text = "Mill"
			Assert.True(Utility.ValidateText(nameBox, errors))
			Assert.Equal(String.Empty, errors.GetError(nameBox))
		End Using
	End Sub

	<Fact>
	Public Sub ReportTextStaysNumericAndSurvivesASecondCall()
		Dim table As New DataTable
		table.Columns.Add("Amount", GetType(Decimal))
		table.Columns.Add("Description", GetType(String))
		table.Rows.Add(1234.56789D, "Diesel")
		table.Rows.Add(DBNull.Value, "None")
		Assert.Same(table, Utility.AddTextFieldsToTable(table))

		table.Columns.Add("Total", GetType(Decimal))
		table.Rows(0)("Total") = 3000D
		Utility.AddTextFieldsToTable(table)

		Assert.Equal(6, table.Columns.Count)
		Assert.Equal(1234.5679D, CDec(table.Rows(0)("AmountText")))
		Assert.Equal("Diesel", table.Rows(0)("DescriptionText"))
		Assert.Equal(String.Empty, table.Rows(1)("AmountText"))
		' The callers compute with the text, as the fuel rows of the reports do: 3000 kg / 1000 = 3 tonnes.
		Assert.Equal(3D, CDec(Utility.FormatForReport(CDec(table.Rows(0)("TotalText") / 1000))))
	End Sub

End Class
