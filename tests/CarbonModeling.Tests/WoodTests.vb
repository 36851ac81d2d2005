Imports System.Reflection
Imports System.Windows.Forms
Imports CarbonModeling
Imports Telerik.WinControls.UI

''' <summary>
''' Element 4, Wood production: the Wood tab's sources and the wood production calculator, through the
''' screens as the program opens them, and the totals the summary reads.
''' </summary>
Public Class WoodTests

	Private ReadOnly _DataFacade As New DataFacade.DataFacade

	Private Function LookupID(ByVal typeCode As String, ByVal code As String) As Guid
		Return CType(_DataFacade.GetLookups(False, typeCode, code).Rows(0)("LookupID"), Guid)
	End Function

	Private Function NewModel(ByVal name As String) As Guid
		Utility.ModelID = _DataFacade.NewModel(name)
		_DataFacade.Model_Update(Utility.ModelID, Short.MinValue, Guid.Empty, Guid.Empty, 21, 310)
		Return Utility.ModelID
	End Function

	Private Function NewSource(ByVal model As Guid, ByVal fiberType As String, ByVal source As String, ByVal ownership As String) As Guid
		_DataFacade.FiberProduction_Insert(LookupID("FIBERTYPE", fiberType), source, LookupID("OWNERSHIP", ownership), 0, 0, 0, 0, 0, model)
		Dim ds As DataSet = _DataFacade.FiberProduction_Select(Guid.Empty, model)
		Dim table As String = If(fiberType = "VIRGIN", "VirginWood", If(fiberType = "RECOVERED", "RecoveredFiber", "NonWoodFiber"))
		Return CType(ds.Tables(table).Select("Source = '" & source & "'")(0)("FiberProductionID"), Guid)
	End Function

	Private Function Source(ByVal id As Guid) As DataRow
		Return _DataFacade.FiberProduction_Select(id, Guid.Empty).Tables(0).Rows(0)
	End Function

	<Fact>
	Public Sub WoodTabAddsEditsTotalsAndDeletesSources()
		Dim model As Guid = NewModel("Wood tab")
		Dim captions As New List(Of String)
		Try
			Using host As New Form(), answer As Timer = Answerer(captions, DialogResult.Yes)
				Dim wood As New WoodProduction With {.Dock = DockStyle.Fill}
				host.Controls.Add(wood)
				host.Show()
				Click(wood, "NewVirginWoodMenuItem_Click")
				Click(wood, "NewRecoveredFiberMenuItem_Click")
				Dim virgin As RadGridView = Member(wood, "VirginWoodGrid")
				Dim recovered As RadGridView = Member(wood, "RecoveredFiberGrid")
				Assert.Equal(1, virgin.Rows.Count)
				Assert.Equal("New Source", virgin.Rows(0).Cells("Source").Value)

				Edit(wood, "VirginWoodGrid_CellEndEdit", virgin, "Quantity", 1000D)
				Edit(wood, "VirginWoodGrid_CellEndEdit", virgin, "FossilFuelEmissions", 2D)
				Edit(wood, "FiberGrid_CellEndEdit", recovered, "Quantity", 200D)
				Edit(wood, "FiberGrid_CellEndEdit", recovered, "EmissionFactor", 0.05D)
				Edit(wood, "FiberGrid_CellEndEdit", recovered, "Ownership", LookupID("OWNERSHIP", "OTHER"))
				Dim totals As DataTable = CType(Member(wood, "VirginWoodTotalsGrid"), RadGridView).DataSource
				Assert.Equal(2D, CDec(totals.Select("SortOrder = 0")(0)("TotalEmissions")))
				' Recovered fiber is counted whole as indirect, whatever its ownership.
				Assert.Equal(10D, CDec(CType(Member(wood, "RecoveredFiberTotalsGrid"), RadGridView).DataSource.Rows(0)("TotalEmissions")))

				' A management intensity gives fixed figures per cubic meter: fuel 15 kg, fire and chemicals 5 kg
				' at medium intensity; the blank one brings the figure typed in back.
				Edit(wood, "VirginWoodGrid_CellEndEdit", virgin, "IntensityID", LookupID("INTENSITY", "MEDIUM"))
				Assert.Equal(25D, CDec(virgin.Rows(0).Cells("TotalEmissions").Value))
				Edit(wood, "VirginWoodGrid_CellEndEdit", virgin, "IntensityID", Guid.Empty)
				Assert.Equal(2D, CDec(virgin.Rows(0).Cells("TotalEmissions").Value))

				CType(Member(wood, "VirginWoodTab"), TabItem).IsSelected = True
				Click(wood, "DeleteSourceMenuItem_Click")
				Assert.Equal(0, virgin.Rows.Count)
				Assert.Equal(1, recovered.Rows.Count)
				Assert.Contains("Delete Record", captions)
				Assert.DoesNotContain("FICAT", captions)
			End Using
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	''' <summary>
	''' Hand-computed, 1000 m3 at GWP 21/310. Fuel: 2 L x 2.7 + 0.5 L x 2.3 = 6.55 kg/m3, 6.55 t/yr. Fire: 1000 m3
	''' x 0.5 t/m3 = 500 t, / 0.625 - 500 = 300 t of other biomass, x 0.2 = 60 t burned; extra-tropical forest
	''' CH4 4.7 kg/t x 60 = 282 kg x 21 = 5922 kg, N2O 0.26 x 60 = 15.6 kg x 310 = 4836 kg: 10.758 t. Chemical:
	''' 100 kg of nitrogen fertilizer x 4 kg/kg = 0.4 t. Total 17.708 t.
	''' </summary>
	<Fact>
	Public Sub CalculatorFuelFireAndChemicalFigures()
		Dim model As Guid = NewModel("Wood calculator")
		Dim captions As New List(Of String)
		Try
			Dim id As Guid = NewSource(model, "VIRGIN", "Forest", "OWNED")
			_DataFacade.FiberProduction_Update(id, Guid.Empty, "", 1000D)
			Using calculator As New WoodProdutionCalculator(id), answer As Timer = Answerer(captions, DialogResult.Yes)
				calculator.Show()
				Dim fuel As RadGridView = Member(calculator, "FuelGrid")
				SetCells(fuel, 2D, 0.5D, 2.7D, 2.3D)
				Click(calculator, "FuelGrid_CellEndEdit", New GridViewCellEventArgs(fuel.Rows(0), fuel.Columns("UserValue"), 0, 2))
				Assert.Equal(6.55D, CDec(fuel.Rows(4).Cells("UserValue").Value))
				Assert.Equal(6.55D, CDec(fuel.Rows(5).Cells("UserValue").Value))

				CType(Member(calculator, "BurnTypeComboBox"), ComboBox).SelectedValue = LookupID("FIBERBURNTYPE", "EXTRATROPICAL")
				Dim fire As RadGridView = Member(calculator, "FireGrid")
				fire.Rows(1).Cells("UserValue").Value = 0.5D
				fire.Rows(3).Cells("UserValue").Value = 0.625D
				fire.Rows(5).Cells("UserValue").Value = 0.2D
				Click(calculator, "FireGrid_CellEndEdit", New GridViewCellEventArgs(fire.Rows(5), fire.Columns("UserValue"), 5, 2))
				Assert.Equal(60D, CDec(fire.Rows(6).Cells("UserValue").Value))
				Dim ghg As RadGridView = Member(calculator, "GHGGrid")
				Assert.Equal(4.7D, CDec(ghg.Rows(0).Cells("DefaultValue").Value))
				Assert.Equal(5922D, CDec(ghg.Rows(2).Cells("DefaultValue").Value))
				Assert.Equal(4836D, CDec(ghg.Rows(2).Cells("UserValue").Value))
				Assert.Equal(10.758D, CDec(ghg.Rows(3).Cells("Total").Value))

				CType(Member(calculator, "Step3"), TabItem).IsSelected = True
				Click(calculator, "AddChemicalMenu_Click")
				Dim chemical As RadGridView = Member(calculator, "ChemicalGrid")
				Dim nitrogen As DataRow = _DataFacade.Chemical_Lookup(Guid.Empty, LookupID("CHEMICALTYPE", "FOREST")).Select("ChemicalName LIKE 'Nitrogen*'")(0)
				chemical.Rows(0).Cells("Chemical").Value = nitrogen("ChemicalLookupID")
				Click(calculator, "ChemicalGrid_CellEndEdit", New GridViewCellEventArgs(chemical.Rows(0), chemical.Columns("Chemical"), 0, 0))
				Assert.Equal(4D, CDec(chemical.Rows(0).Cells("UpstreamEmissions").Value))
				chemical.Rows(0).Cells("Quantity").Value = 100D
				Click(calculator, "ChemicalGrid_CellEndEdit", New GridViewCellEventArgs(chemical.Rows(0), chemical.Columns("Quantity"), 0, 2))
				Assert.Equal(0.4D, CDec(chemical.Rows(0).Cells("EmissionsCO2Eq").Value))
				Assert.Equal(17.708D, CDec(CType(Member(calculator, "TotalEmissionsLabel"), Label).Text))

				calculator.Close()
			End Using
			Assert.Equal(New List(Of String) From {"Use Calculator?"}, captions)
			Dim row As DataRow = Source(id)
			Assert.Equal(6.55D, CDec(row("FossilFuelEmissions")))
			Assert.Equal(10.758D, CDec(row("FireEmissions")))
			Assert.Equal(0.4D, CDec(row("ChemicalEmissions")))
			Assert.Equal(17.708D, CDec(_DataFacade.FiberProduction_Select(Guid.Empty, model).Tables("VirginWoodTotals").Select("SortOrder = 0")(0)("TotalEmissions")))
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	''' <summary>
	''' Closing the calculator with Yes keeps its figures; with No the figures the source had when it was
	''' opened come back, here a management intensity's.
	''' </summary>
	<Fact>
	Public Sub CalculatorClosingYesKeepsNoRestores()
		Dim model As Guid = NewModel("Wood restore")
		Try
			Dim id As Guid = NewSource(model, "VIRGIN", "Forest", "OWNED")
			_DataFacade.FiberProduction_Update(id, Guid.Empty, "", 1000D, intensityID:=LookupID("INTENSITY", "HIGH").ToString)
			Assert.Equal(35D, CDec(Source(id)("TotalEmissions")))

			Calculate(id, DialogResult.No, 4D)
			Dim row As DataRow = Source(id)
			Assert.Equal(35D, CDec(row("TotalEmissions")))
			Assert.Equal(LookupID("INTENSITY", "HIGH"), row("IntensityID"))

			Calculate(id, DialogResult.Yes, 4D)
			row = Source(id)
			Assert.Equal(10.8D, CDec(row("TotalEmissions")))
			Assert.Equal(Guid.Empty, row("IntensityID"))

			Calculate(id, DialogResult.No, 1D)
			Assert.Equal(10.8D, CDec(Source(id)("TotalEmissions")))
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	''' <summary>
	''' Opens the calculator, enters a diesel amount (2.7 kg CO2/L) and closes it with the answer given.
	''' </summary>
	Private Sub Calculate(ByVal id As Guid, ByVal closing As DialogResult, ByVal diesel As Decimal)
		Dim captions As New List(Of String)
		Using calculator As New WoodProdutionCalculator(id), answer As Timer = Answerer(captions, closing)
			calculator.Show()
			Dim fuel As RadGridView = Member(calculator, "FuelGrid")
			SetCells(fuel, diesel, 0, 2.7D, 0)
			Click(calculator, "FuelGrid_CellEndEdit", New GridViewCellEventArgs(fuel.Rows(0), fuel.Columns("UserValue"), 0, 2))
			Assert.Equal(diesel * 2.7D, CDec(fuel.Rows(5).Cells("UserValue").Value))
			calculator.Close()
		End Using
		Assert.Equal(New List(Of String) From {"Use Calculator?"}, captions)
	End Sub

#Region " Screen helpers "

	''' <summary>
	''' Enters a value in the first row of a grid, as a cell edit does, and runs the grid's CellEndEdit handler.
	''' </summary>
	Private Shared Sub Edit(ByVal owner As Object, ByVal handler As String, ByVal grid As RadGridView, ByVal column As String, ByVal value As Object)
		grid.Rows(0).Cells(column).Value = value
		Click(owner, handler, New GridViewCellEventArgs(grid.Rows(0), grid.Columns(column), 0, grid.Columns(column).Index), grid)
	End Sub

	Private Shared Sub SetCells(ByVal grid As RadGridView, ByVal ParamArray values() As Decimal)
		For index As Integer = 0 To values.Length - 1
			grid.Rows(index).Cells("UserValue").Value = values(index)
		Next
	End Sub

#End Region

End Class
