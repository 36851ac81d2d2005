Imports System.Reflection
Imports System.Windows.Forms
Imports CarbonModeling
Imports Telerik.WinControls.UI

''' <summary>
''' Element 3, Manufacturing emissions: combustion sources, the GHG fuel calculator, gases and exports,
''' through the screens as the program opens them.
''' </summary>
Public Class ManufacturingTests

	''' <summary>
	''' xUnit makes a new instance of the class for each test, so each test gets its own facade.
	''' </summary>
	Private ReadOnly _DataFacade As New DataFacade.DataFacade

	''' <summary>
	''' Takes the first row that GetLookups returns for the type and code. If no lookup matches,
	''' Rows(0) throws before the cast.
	''' </summary>
	Private Function LookupID(ByVal typeCode As String, ByVal code As String) As Guid
		Return CType(_DataFacade.GetLookups(False, typeCode, code).Rows(0)("LookupID"), Guid)
	End Function

	Private Function FuelID(ByVal name As String) As Guid
		' Finds the fuel by its exact FuelName through a DataTable.Select filter. If no fuel has
		' that name, the empty result array throws at (0).
		Return CType(_DataFacade.FuelLookup_Get().Select("FuelName = '" & name & "'")(0)("FuelLookupID"), Guid)
	End Function

	Private Function NewModel(ByVal name As String) As Guid
		' Utility.ModelID is shared, and the screens built in these tests are given no model of
		' their own; they read the model from it, so it has to be set before any of them is
		' created.
		Utility.ModelID = _DataFacade.NewModel(name)
		' Short.MinValue and Guid.Empty are the values Model_Update leaves unchanged (see
		' ModelTests), so this sets only the CH4 and N2O GWPs, 21 and 310, which the hand-worked
		' figures below use.
		_DataFacade.Model_Update(Utility.ModelID, Short.MinValue, Guid.Empty, Guid.Empty, 21, 310)
		Return Utility.ModelID
	End Function

	Private Shared Function Total(ByVal grid As RadGridView, ByVal emissionType As String, ByVal column As String) As Decimal
		' Reads the totals grid's bound DataTable, not its rows, and takes the first row whose
		' EmissionType matches; the 'Total' row is looked up the same way.
		Return CDec(CType(grid.DataSource, DataTable).Select("EmissionType = '" & emissionType & "'")(0)(column))
	End Function

	<Fact>
	Public Sub SourcesAreAddedEditedAndDeletedOnTheTab()
		Dim model As Guid = NewModel("Manufacturing sources")
		Dim captions As New List(Of String)
		Try
			' The host form is shown so the control loads as it does on its tab. Every box that
			' comes up is answered Yes, and the test checks afterwards which titles it met.
			Using host As New Form(), answer As Timer = Answerer(captions, DialogResult.Yes)
				Dim manufacturing As New EmissionsManufacturing With {.Dock = DockStyle.Fill}
				host.Controls.Add(manufacturing)
				host.Show()
				Click(manufacturing, "MenuNewSource_Click")
				Dim sources As RadGridView = Member(manufacturing, "EmissionsGridView")
				Assert.Equal(1, sources.Rows.Count)
				Assert.Equal("New Source", sources.Rows(0).Cells("SourceName").Value)

				' The cells are set directly, as an editor would leave them. Nothing is saved
				' until CellEndEdit runs below, and the database and totals assertions depend on
				' that.
				With sources.Rows(0)
					.Cells("SourceName").Value = "Kiln"
					.Cells("EmissionType").Value = LookupID("EMISSIONTYPE", "INDIRECT")
					.Cells("SumCO2Eq").Value = 12.5D
				End With
				Click(manufacturing, "EmissionsGridView_CellEndEdit", New GridViewCellEventArgs(sources.Rows(0), sources.Columns("SumCO2Eq"), 0, 4), sources)
				Dim totals As RadGridView = Member(manufacturing, "CalculationGrid")
				' Kiln is the only source, so the 12.5 t shows once under Indirect and again as
				' the Total.
				Assert.Equal(12.5D, Total(totals, "Indirect", "SumCO2Eq"))
				Assert.Equal(12.5D, Total(totals, "Total", "SumCO2Eq"))
				Assert.Equal("Kiln", _DataFacade.Emission_GetList(model).Rows(0)("SourceName"))

				Click(manufacturing, "MenuDeleteSelectedArea_Click")
				Assert.Equal(0, sources.Rows.Count)
				Assert.Equal(0D, Total(totals, "Total", "SumCO2Eq"))
				' Exactly one confirmation, titled Delete Record, came up, and it was answered Yes
				' before the row went.
				Assert.Equal(New List(Of String) From {"Delete Record"}, captions)
			End Using
		Finally
			' DeleteModel sits in Finally so the model is removed even when an assertion fails.
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	''' <summary>
	''' The fuel calculator's own CO2 eq. figure is the one stored, with two GWP sets. Hand-computed, 800 GJ of
	''' diesel (74.1, 0.003, 0.0006 kg/GJ): 59.28 t CO2, 0.0024 t CH4, 0.00048 t N2O; GWP 21/310: 59.28 + 0.0504 +
	''' 0.1488 = 59.4792, shown 59.48. 1250 GJ of wood (112, 0.03, 0.004): CH4 0.0375 t, N2O 0.005 t; 21/310:
	''' 0.7875 + 1.55 = 2.34 (its 140 t CO2 apart as biomass CO2); 29.8/273: 1.1175 + 1.365 = 2.4825, shown 2.48.
	''' 1000 GJ at 0.12085, 0.00005, 0.00001 kg/GJ: 0.12085 + 0.00105 + 0.0031 = 0.125, shown 0.12 as
	''' Decimal.Round gives it.
	''' </summary>
	<Fact>
	Public Sub FuelCalculatorFiguresAreStoredWithTwoGwpSets()
		Dim model As Guid = NewModel("Manufacturing fuels")
		Dim captions As New List(Of String)
		Try
			Dim source As Guid = Guid.NewGuid
			' The source is saved with 0 CO2 eq., so every figure checked later comes from the
			' fuels added to it.
			_DataFacade.Emission_Save(model, "Boiler", LookupID("EMISSIONTYPE", "DIRECT"), source, 0, 0)
			Using answer As Timer = Answerer(captions, DialogResult.OK)
				Assert.Equal("59.48", AddFuel(source, "Distillate fuel oil (diesel)", 800))
				Assert.Equal("2.34", AddFuel(source, "Wood and wood waste", 1250))
				Assert.Equal("0.12", AddFuel(source, "Natural gas", 1000, 0.12085D, 0.00005D, 0.00001D))
				' With the boxes answered OK, the empty list shows that none of the three valid
				' saves raised a box.
				Assert.Empty(captions)

				' A zero quantity is refused with its message and nothing is saved.
				Using fuel As New FuelDetail With {.EmissionID = source}
					fuel.Show()
					CType(Member(fuel, "QuantityTextBox"), RadSpinEditor).Value = 0
					Click(fuel, "SaveButton_Click")
					' The form still being visible shows that the refused save did not close it.
					Assert.True(fuel.Visible)
				End Using
				Assert.Equal(New List(Of String) From {"Error Saving Data"}, captions)
			End Using

			Dim fuels As DataTable = _DataFacade.EmissionFuel_GetList(source)
			' Three rows, not four, because the zero-quantity fuel was never saved.
			Assert.Equal(3, fuels.Rows.Count)
			Dim row As DataRow = _DataFacade.Emission_GetList(model).Rows(0)
			' The fuel quantities add up: 800 + 1250 + 1000 = 3050 GJ.
			Assert.Equal(3050D, CDec(row("SumFuelsBurned")))
			' 59.4792 + 2.34 + 0.125 = 61.9442, stored as 61.94. The wood's CO2 is kept out of
			' this figure and goes to BiomassCO2eq instead: 1250 GJ × 112 kg/GJ / 1000 = 140 t.
			Assert.Equal(61.94D, CDec(row("SumCO2Eq")))
			Assert.Equal(140D, CDec(row("BiomassCO2eq")))

			' With the other GWP set the calculator, opened on a saved fuel, works out the figure stored.
			_DataFacade.Model_Update(model, Short.MinValue, Guid.Empty, Guid.Empty, 29.8D, 273)
			Dim wood As Guid = CType(fuels.Select("FuelName = 'Wood and wood waste'")(0)("EmissionFuelID"), Guid)
			Using fuel As New FuelDetail With {.EmissionID = source, .EmissionFuelID = wood}
				fuel.Show()
				' Only DoCalcs runs here, with no Save click, yet the stored CO2Eq is 2.48 right
				' after, so the recalculation also updates the saved row.
				Invoke(fuel, "DoCalcs")
				Assert.Equal("2.48", CType(Member(fuel, "CO2EqTextBox"), TextBox).Text)
			End Using
			Assert.Equal(2.48D, CDec(_DataFacade.EmissionFuel_Get(wood).Rows(0)("CO2Eq")))
			' The Direct total works out all three fuels at 29.8/273: 59.4826 + 2.4825 + 0.1251 =
			' 62.0901, stored as 62.09. The stored rows, where only the wood was redone, would add
			' up to 62.08.
			Assert.Equal(62.09D, CDec(_DataFacade.EmissionFuelTotal_Get(model).Select("EmissionType = 'Direct'")(0)("SumCO2Eq")))
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	''' <summary>
	''' The fuel list of a source: a fuel edited from the list, then deleted, and the source follows.
	''' </summary>
	<Fact>
	Public Sub FuelListEditsAndDeletesFuels()
		Dim model As Guid = NewModel("Manufacturing fuel list")
		Dim captions As New List(Of String)
		Try
			Dim source As Guid = Guid.NewGuid
			_DataFacade.Emission_Save(model, "Boiler", LookupID("EMISSIONTYPE", "DIRECT"), source, 0, 0)
			Using answer As Timer = Answerer(captions, DialogResult.OK)
				AddFuel(source, "Natural gas", 1000)
				AddFuel(source, "Bituminous coal", 100)
				Using list As New EmissionsManufacturingDetail With {.EmissionID = source}
					list.Show()
					Dim grid As RadGridView = Member(list, "CalculationGrid")
					' The list grid shows both fuels of the source. The test expects the gas in
					' row 0, before the coal.
					Assert.Equal(2, grid.Rows.Count)
					Dim gas As Guid = CType(grid.Rows(0).Cells("EmissionFuelID").Value, Guid)
					Using fuel As New FuelDetail With {.EmissionID = source, .EmissionFuelID = gas}
						fuel.Show()
						' Opened on a saved fuel, the calculator loads the stored quantity of
						' 1000.
						Assert.Equal(1000D, CType(Member(fuel, "QuantityTextBox"), RadSpinEditor).Value)
						CType(Member(fuel, "QuantityTextBox"), RadSpinEditor).Value = 2000
						Click(fuel, "SaveButton_Click")
					End Using
					Assert.Equal(2000D, CDec(_DataFacade.EmissionFuel_Get(gas).Rows(0)("Quantity")))

					' Deleting from the list removes the gas row and leaves the coal. No box comes
					' up, because the captions list stays empty.
					Click(list, "DeleteChemicalMenu_Click")
					Assert.Equal(1, grid.Rows.Count)
					Assert.Equal("Bituminous coal", grid.Rows(0).Cells("FuelName").Value)
				End Using
			End Using
			Assert.Empty(captions)
			' 100 GJ of coal (94.6, 0.01, 0.0015) at 21/310: 9.46 + 0.021 + 0.0465 = 9.5275, shown 9.53.
			Assert.Equal(9.53D, CDec(_DataFacade.Emission_GetList(model).Rows(0)("SumCO2Eq")))
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	''' <summary>
	''' Imports and exports of gases are added, edited and deleted on the gases tab, and the summary
	''' grid follows each change.
	''' </summary>
	<Fact>
	Public Sub ImportsAndExportsAreAddedEditedAndDeleted()
		Dim model As Guid = NewModel("Manufacturing gases")
		Dim captions As New List(Of String)
		Try
			Using host As New Form(), answer As Timer = Answerer(captions, DialogResult.Yes)
				Dim manufacturing As New EmissionsManufacturing With {.Dock = DockStyle.Fill}
				host.Controls.Add(manufacturing)
				host.Show()
				' The gases tab is selected first, as a user would do, before the add menu is used
				' twice.
				CType(Member(manufacturing, "TabItem2"), TabItem).IsSelected = True
				Click(manufacturing, "ToolStripMenuItem2_Click")
				Click(manufacturing, "ToolStripMenuItem2_Click")
				Dim gases As RadGridView = Member(manufacturing, "ImportsGrid")
				Assert.Equal(2, gases.Rows.Count)
				' A new gas row starts out flagged as an import.
				Assert.Equal(LookupID("IMPEXPFLAG", "IMPORT"), gases.Rows(1).Cells("ImportExport").Value)

				gases.Rows(0).Cells("Quantity").Value = 120D
				Click(manufacturing, "ImportsGrid_CellEndEdit", New GridViewCellEventArgs(gases.Rows(0), gases.Columns("Quantity"), 0, 3), gases)
				gases.Rows(1).Cells("Description").Value = "CO2 sold"
				gases.Rows(1).Cells("Quantity").Value = 45D
				gases.Rows(1).Cells("ImportExport").Value = LookupID("IMPEXPFLAG", "EXPORT")
				' One CellEndEdit, on the ImportExport column, saves all three values set on row
				' 1. The summary then shows 45 as an export.
				Click(manufacturing, "ImportsGrid_CellEndEdit", New GridViewCellEventArgs(gases.Rows(1), gases.Columns("ImportExport"), 1, 2), gases)
				Dim summary As DataTable = CType(Member(manufacturing, "ImportsSummaryGrid"), RadGridView).DataSource
				Assert.Equal(120D, CDec(summary.Select("Type = 'Import'")(0)("SumOfFuel")))
				Assert.Equal(45D, CDec(summary.Select("Type = 'Export'")(0)("SumOfFuel")))
				' The third summary row is the net: 120 imported − 45 exported = 75.
				Assert.Equal(75D, CDec(summary.Rows(2)("SumOfFuel")))

				' The delete removes row 0, the 120 import, after one Delete Record confirmation
				' is answered Yes.
				Click(manufacturing, "ToolStripMenuItem3_Click")
				Assert.Equal(1, gases.Rows.Count)
				Assert.Equal("CO2 sold", gases.Rows(0).Cells("Description").Value)
				Assert.Equal(New List(Of String) From {"Delete Record"}, captions)
			End Using
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	''' <summary>
	''' Adds a fuel as Add Fuel does, with the fuel's default factors or those given, and returns the CO2 eq.
	''' the calculator shows before it saves.
	''' </summary>
	Private Function AddFuel(ByVal source As Guid, ByVal fuelName As String, ByVal quantity As Decimal, ByVal ParamArray factors() As Decimal) As String
		Using fuel As New FuelDetail With {.EmissionID = source}
			fuel.Show()
			CType(Member(fuel, "FuelList"), ComboBox).SelectedValue = FuelID(fuelName)
			' The factors override the fuel's defaults only when exactly three are passed, in the
			' order CO2, CH4, N2O. Any other count keeps the defaults that selecting the fuel
			' filled in.
			If factors.Length = 3 Then
				CType(Member(fuel, "CO2TextBox"), RadSpinEditor).Value = factors(0)
				CType(Member(fuel, "CH4TextBox"), RadSpinEditor).Value = factors(1)
				CType(Member(fuel, "N2OTextBox"), RadSpinEditor).Value = factors(2)
			End If
			CType(Member(fuel, "QuantityTextBox"), RadSpinEditor).Value = quantity
			' The figure is read before Save, because that is what the user saw. The saved row is
			' then required to hold the same value.
			Dim shown As String = CType(Member(fuel, "CO2EqTextBox"), TextBox).Text
			Click(fuel, "SaveButton_Click")
			' The row is found by fuel name and the first match is used, so a fuel added twice to
			' one source would match its first row.
			Dim saved As DataRow = _DataFacade.EmissionFuel_GetList(source).Select("FuelName = '" & fuelName & "'")(0)
			Assert.Equal(CDec(shown), CDec(saved("CO2Eq")))
			Return shown
		End Using
	End Function

End Class
