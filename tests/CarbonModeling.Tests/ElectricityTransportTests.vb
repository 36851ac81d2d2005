Imports System.Reflection
Imports CarbonModeling
Imports Telerik.WinControls.UI

''' <summary>
''' Electricity and steam imports, the CHP allocation tool and transportation, through the data layer as the
''' Electricity and Transportation screens call it, and through the screens where they work the figures out.
''' </summary>
Public Class ElectricityTransportTests

	''' <summary>
	''' xUnit builds a new instance of the class for each test, so every test gets its own facade.
	''' The tests share only the database, and each test that creates a model deletes it in its
	''' Finally block.
	''' </summary>
	Private ReadOnly _DataFacade As New DataFacade.DataFacade

	''' <summary>
	''' Returns the LookupID of the first row GetLookups gives for the type code and code. If no row
	''' matches, Rows(0) throws, so the test fails at the lookup rather than at an assertion.
	''' </summary>
	Private Function Lookup(ByVal typeCode As String, ByVal code As String) As Guid
		Return CType(_DataFacade.GetLookups(False, typeCode, code).Rows(0)("LookupID"), Guid)
	End Function

	''' <summary>
	''' Finds the country by an exact match on the Country column of the emission factor table.
	''' Select returns an array, so a name with no match throws at index 0.
	''' </summary>
	Private Function Country(ByVal name As String) As Guid
		Return CType(_DataFacade.GetElectricityEmissionFactors().Select("Country = '" & name & "'")(0)("CountryID"), Guid)
	End Function

	''' <summary>
	''' Matches the transport mode on its Description and returns the first match's ID. A name that
	''' matches nothing throws.
	''' </summary>
	Private Function Mode(ByVal name As String) As Guid
		Return CType(_DataFacade.GetTransportationType().Select("Description = '" & name & "'")(0)("TransportationLookupID"), Guid)
	End Function

	''' <summary>
	''' Reads the Total column of the first totals row whose given column equals the description,
	''' such as the 'Total' or 'Scope 2' row.
	''' </summary>
	Private Function Total(ByVal totals As DataTable, ByVal column As String, ByVal description As String) As Decimal
		Return CDec(totals.Select(column & " = '" & description & "'")(0)("Total"))
	End Function

	''' <summary>
	''' Saves a grid row the way Electricity.SaveRow does.
	''' </summary>
	Private Sub SaveImport(ByVal row As DataRow, ByVal powerType As Guid, ByVal countryID As Guid, ByVal factor As Decimal,
			ByVal quantity As Decimal, ByVal ownership As Guid)
		' The row supplies its own ID, explanation and description, so only the arguments passed
		' in change. A test that wants the row's factor kept must pass back the factor it read
		' from the row.
		_DataFacade.UpdateElectricityEmission(row("ElectricityEmissionID"), powerType, countryID, factor, quantity,
			CStr(row("Explanation")), ownership, CStr(row("Description")))
	End Sub

	<Fact>
	Public Sub ImportIsAddedEditedExplainedAndDeleted()
		Dim model As Guid = _DataFacade.NewModel("Electricity test")
		Try
			' Source › New Import.
			_DataFacade.InsertElectricityEmission(model, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, "New Emission")
			' Table 3 holds the grid rows. An import inserted with Nothing for every choice reads
			' back with Guid.Empty as its power type and a zero total.
			Dim row As DataRow = _DataFacade.GetElectricityEmission(model).Tables(3).Rows(0)
			Assert.Equal("New Emission", row("Description"))
			Assert.Equal(Guid.Empty, row("PowerTypeID"))
			Assert.Equal(0D, CDec(row("Total")))

			' Type, country, quantity and ownership set in the grid: the country's factor follows.
			SaveImport(row, Lookup("POWERTYPE", "ELECTRICITY"), Country("Canada"), CDec(row("EmissionFactor")), 1000,
				Lookup("FACILITYOWNERSHIP", "OWNED"))
			' The factor sent was the one read from the new row, yet the saved factor is Canada's
			' 130 default: 1000 MWh x 130 kg/MWh = 130 t. That is also the whole Total while this
			' is the only import.
			Dim data As DataSet = _DataFacade.GetElectricityEmission(model)
			row = data.Tables(3).Rows(0)
			Assert.Equal(130D, CDec(row("DefaultFactor")))
			Assert.Equal(130D, CDec(row("EmissionFactor")))
			Assert.Equal(130D, CDec(row("Total")))
			Assert.Equal(130D, Total(data.Tables(2), "Description", "Total"))
			' With the one owned import, table 0 has one row and table 1 has none. In the next
			' test, the not-owned steam import is the first row of table 1.
			Assert.Equal(1, data.Tables(0).Rows.Count)
			Assert.Equal(0, data.Tables(1).Rows.Count)

			' The explanation dialog: Cancel keeps the old text, Save returns the new one.
			Using dialog As New Explanation(CStr(row("Explanation")))
				SetText(dialog, "NoteTextBox", "Utility bill")
				Click(dialog, "CancelButton_Click")
				Assert.True(dialog.Cancel)
				' The row's explanation is empty at this point, so after Cancel the dialog still
				' returns that empty text instead of the typed note.
				Assert.Equal("", dialog.Explanation)
			End Using
			Using dialog As New Explanation(CStr(row("Explanation")))
				SetText(dialog, "NoteTextBox", "Utility bill")
				Click(dialog, "SaveButton_Click")
				Assert.False(dialog.Cancel)
				' Only the in-memory row takes the new text. The save below sends the row's own
				' type, country, factor and ownership, so the explanation is the only change that
				' reaches the database.
				row("Explanation") = dialog.Explanation
			End Using
			SaveImport(row, row("PowerTypeID"), row("CountryID"), CDec(row("EmissionFactor")), 1000, row("OwnershipID"))
			Assert.Equal("Utility bill", _DataFacade.GetElectricityEmission(model).Tables(3).Rows(0)("Explanation"))

			' Source › Delete Selected Emission.
			_DataFacade.DeleteElectricityEmission(row("ElectricityEmissionID"))
			data = _DataFacade.GetElectricityEmission(model)
			Assert.Equal(0, data.Tables(3).Rows.Count)
			' The Total row outlives the last import and drops to zero, so Total finds it rather
			' than throwing.
			Assert.Equal(0D, Total(data.Tables(2), "Description", "Total"))
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	<Fact>
	Public Sub ImportFactorFollowsTheCountryUntilTypedAndOwnershipSplitsTheScopes()
		Dim model As Guid = _DataFacade.NewModel("Electricity factors")
		Try
			Dim electricity As Guid = Lookup("POWERTYPE", "ELECTRICITY")
			Dim owned As Guid = Lookup("FACILITYOWNERSHIP", "OWNED")
			_DataFacade.InsertElectricityEmission(model, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, "Grid")
			_DataFacade.InsertElectricityEmission(model, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, "Steam")
			Dim rows As DataTable = _DataFacade.GetElectricityEmission(model).Tables(3)
			SaveImport(rows.Rows(0), electricity, Country("Canada"), 0, 2000, owned)
			SaveImport(rows.Rows(1), Lookup("POWERTYPE", "STEAM"), Country("Canada"), 0, 500, Lookup("FACILITYOWNERSHIP", "NOTOWNED"))

			' Another country: the factor shown (the old default) gives way to the new default.
			Dim grid As DataRow = _DataFacade.GetElectricityEmission(model).Tables(3).Rows(0)
			' The factor sent is the one the row shows, Canada's 130 default. The save therefore
			' replaces it with the United States default of 430.
			SaveImport(grid, electricity, Country("United States"), CDec(grid("EmissionFactor")), 2000, owned)
			grid = _DataFacade.GetElectricityEmission(model).Tables(3).Rows(0)
			Assert.Equal(430D, CDec(grid("EmissionFactor")))
			' A factor typed in stays when the country changes again.
			SaveImport(grid, electricity, Country("United States"), 400, 2000, owned)
			' 400 differs from the 430 default, so it is kept as typed. The country change that
			' follows sends 400 back and it survives, while DefaultFactor moves to Canada's 130.
			grid = _DataFacade.GetElectricityEmission(model).Tables(3).Rows(0)
			SaveImport(grid, electricity, Country("Canada"), CDec(grid("EmissionFactor")), 2000, owned)

			' 2000 MWh x 400 kg/MWh = 800 t (scope 2); 500 MWh of steam x 252 kg/MWh = 126 t (scope 3).
			Dim data As DataSet = _DataFacade.GetElectricityEmission(model)
			Assert.Equal(400D, CDec(data.Tables(3).Rows(0)("EmissionFactor")))
			Assert.Equal(130D, CDec(data.Tables(3).Rows(0)("DefaultFactor")))
			Dim totals As DataTable = data.Tables(2)
			Assert.Equal(800D, Total(totals, "Description", "Electricity"))
			Assert.Equal(126D, Total(totals, "Description", "Steam"))
			' 926 = 800 + 126. The owned electricity lands in scope 2 and the not-owned steam in
			' scope 3, so each scope row equals one import.
			Assert.Equal(926D, Total(totals, "Description", "Total"))
			Assert.Equal(800D, Total(totals, "Description", "Scope 2"))
			Assert.Equal(126D, Total(totals, "Description", "Scope 3"))
			Assert.Equal("Steam", data.Tables(1).Rows(0)("Description"))
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	<Fact>
	Public Sub ChpToolAllocatesWithinTheRatioRangeAndRefusesMoreOutputThanInput()
		' The screen is never shown, and each result is read straight after the spin editors are
		' set. The test therefore relies on the screen recalculating as each value changes.
		Using screen As New Electricity
			' H = 800, P = 350, T = 1500 MWh/yr, ET = 1000 t, eh/ep = 2.3.
			SetValue(screen, "HeatOutputTextBox", 800)
			SetValue(screen, "PowerOutputTextBox", 350)
			SetValue(screen, "FuelInputTextBox", 1500)
			SetValue(screen, "TotalEmissionsTextBox", 1000)
			SetValue(screen, "SelectedValueTextBox", 2.3D)
			' Minimum H/(T-P) = 800/1150, maximum (T-H)/P = 700/350.
			Assert.Equal(0.6957D, Math.Round(CDec(Text(screen, "MinAllowedTextBox")), 4))
			Assert.Equal(2D, CDec(Text(screen, "MaxAllowedTextBox")))
			' Heat share 800/(800 + 350 x 2.3) = 0.49844; heat 1000 t x 0.49844 / 800 MWh, power the rest / 350 MWh.
			Assert.Equal(623.05D, Math.Round(CDec(Text(screen, "FactorHeatTextBox")), 2))
			Assert.Equal(1433.02D, Math.Round(CDec(Text(screen, "FactorElectricityTextBox")), 2))
			' The screen's error provider is read directly. An empty string from GetError means no
			' error is set on the fuel input box.
			Dim errors As System.Windows.Forms.ErrorProvider = Member(screen, "ErrorProvider1")
			Assert.Equal("", errors.GetError(Member(screen, "FuelInputTextBox")))

			' More output than input: refused with its message, no range.
			SetValue(screen, "FuelInputTextBox", 1000)
			Assert.Equal("Energy input must be greater than or equal to energy output.",
				errors.GetError(Member(screen, "FuelInputTextBox")))
			' When the input is refused, the ratio bounds are blanked rather than left at their
			' last values.
			Assert.Equal("", Text(screen, "MinAllowedTextBox"))
			Assert.Equal("", Text(screen, "MaxAllowedTextBox"))
		End Using
	End Sub

	''' <summary>
	''' Saves a grid row the way Transportation.TransportationGrid_CellEndEdit does.
	''' </summary>
	Private Sub SaveShipment(ByVal row As DataRow, ByVal freight As Guid, ByVal transportMode As Guid, ByVal amount As Decimal,
			ByVal distance As Decimal, ByVal emissionType As Guid, ByVal factor As Decimal)
		' The row's ID and description are kept. A zero factor and a Guid.Empty emission type are
		' sent as they are, so a test that wants the shown factor kept must pass it back.
		_DataFacade.UpdateTransportationData(row("TransportationID"), CStr(row("Description")), freight, transportMode, amount,
			distance, emissionType, factor)
	End Sub

	<Fact>
	Public Sub ShipmentIsAddedEditedAndDeletedWithTotalsOnTheScreen()
		Dim model As Guid = _DataFacade.NewModel("Transportation test")
		Dim captions As New List(Of String)
		Try
			' The model ID is set before the screen is built and reset to Guid.Empty in Finally,
			' so no later test inherits this model.
			Utility.ModelID = model
			Using host As New System.Windows.Forms.Form(), screen As New Transportation With {.Dock = System.Windows.Forms.DockStyle.Fill}
				host.Controls.Add(screen)
				' The screen sits in a shown form, as in the application, before its menu and grid
				' handlers are invoked.
				host.Show()
				' Source › New.
				Click(screen, "NewToolStripMenuItem_Click")
				Dim shipments As RadGridView = Member(screen, "TransportationGrid")
				' New adds a row described 'New Item' as the grid's first row.
				Assert.Equal("New Item", shipments.Rows(0).Cells("Description").Value)

				' 100 t over 200 km by truck (0.062 kg CO2/t-km) = 1.24 t CO2, direct.
				With shipments.Rows(0)
					.Cells("FreightType").Value = Lookup("FREIGHTTYPE", "WOOD")
					.Cells("TransportationType").Value = Mode("Truck")
					.Cells("EmissionType").Value = Lookup("EMISSIONTYPE", "DIRECT")
					.Cells("Amount").Value = 100D
					.Cells("OneWayDistance").Value = 200D
				End With
				' Setting the cells only changes the grid. Calling the end-edit handler for row 0
				' and the OneWayDistance column, with the grid as sender, is what saves the row
				' and fills in its factor, total and the totals grid.
				Click(screen, "TransportationGrid_CellEndEdit", New GridViewCellEventArgs(shipments.Rows(0), shipments.Columns("OneWayDistance"), 0, 5), shipments)
				Assert.Equal(0.062D, CDec(shipments.Rows(0).Cells("EmissionFactor").Value))
				Assert.Equal(1.24D, CDec(shipments.Rows(0).Cells("Total").Value))
				Dim totals As RadGridView = Member(screen, "TotalsGrid")
				' Single throws unless exactly one totals row is labelled 'Total', so a missing or
				' duplicated Total row fails here.
				Dim total As GridViewRowInfo = totals.Rows.Cast(Of GridViewRowInfo)().Single(Function(r) CStr(r.Cells("FreightType").Value) = "Total")
				Assert.Equal(1.24D, CDec(total.Cells("TotalText").Value))
				' Reading the totals back through the data layer shows the edit reached the
				' database. The DIRECT emission type puts all 1.24 t under Direct.
				Dim saved As DataRow = _DataFacade.GetTransportationTotal(model).Select("FreightType = 'Total'")(0)
				Assert.Equal(1.24D, CDec(saved("Direct")))
				Assert.Equal(0D, CDec(saved("Indirect")))

				' Source › Delete Selected, confirmed.
				Using answer As System.Windows.Forms.Timer = Answerer(captions, System.Windows.Forms.DialogResult.Yes)
					Click(screen, "MenuDeleteSelectedArea_Click")
				End Using
				' Exactly one message box, the delete confirmation, was seen.
				Assert.Equal(New String() {"Delete Record"}, captions.ToArray())
				Assert.Equal(0, shipments.Rows.Count)
				' The Total row remains after the last shipment is deleted, with a zero total.
				Assert.Equal(0D, CDec(_DataFacade.GetTransportationTotal(model).Select("FreightType = 'Total'")(0)("Total")))
			End Using
		Finally
			Utility.ModelID = Guid.Empty
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	<Fact>
	Public Sub FinalProductsCountOnlyInCradleToGraveAndTheModeFactorFollowsTheMode()
		Dim model As Guid = _DataFacade.NewModel("Transportation boundary")
		Try
			' Amount and distance go in as the string "0". Freight, mode and amounts are set
			' afterwards by SaveShipment.
			_DataFacade.SaveTransportationData(model, "Logs", Nothing, Nothing, "0", "0", Nothing, 0)
			_DataFacade.SaveTransportationData(model, "Paper", Nothing, Nothing, "0", "0", Nothing, 0)
			Dim rows As DataTable = _DataFacade.GetTransportationData(model)
			' Logs: 1000 t x 100 km x 0.062 = 6.2 t by truck. Paper starts at 500 t x 1000 km x
			' 0.062 = 31 t.
			SaveShipment(rows.Rows(0), Lookup("FREIGHTTYPE", "WOOD"), Mode("Truck"), 1000, 100, Guid.Empty, 0)
			SaveShipment(rows.Rows(1), Lookup("FREIGHTTYPE", "FINALPRODUCTS"), Mode("Truck"), 500, 1000, Guid.Empty, 0)
			' Rail instead of truck: the truck factor shown gives way to rail's, 500 t x 1000 km x 0.022 = 11 t.
			Dim paper As DataRow = _DataFacade.GetTransportationData(model).Rows(1)
			' The factor sent is the truck factor the row shows, so the change of mode replaces it
			' with rail's 0.022.
			SaveShipment(paper, paper("FreightTypeID"), Mode("Rail"), 500, 1000, Guid.Empty, CDec(paper("EmissionFactor")))
			Assert.Equal(11D, CDec(_DataFacade.GetTransportationData(model).Rows(1)("Total")))

			' Cradle-to-gate: the logs' 6.2 t only, all indirect (no emission type chosen).
			Dim total As DataRow = _DataFacade.GetTransportationTotal(model).Select("FreightType = 'Total'")(0)
			' Cradle-to-gate leaves the 11 t of final products out of Total, though the Final
			' Products row still carries it. With Guid.Empty as the emission type, the 6.2 t falls
			' under Indirect.
			Assert.Equal(6.2D, CDec(total("Total")))
			Assert.Equal(6.2D, CDec(total("Indirect")))
			Assert.Equal(11D, CDec(_DataFacade.GetTransportationTotal(model).Select("FreightType = 'Final Products'")(0)("Total")))

			' The model's boundary is set to cradle-to-grave, and the total then takes in the
			' final products as well: 6.2 + 11 = 17.2 t.
			_DataFacade.Model_Update(model, Short.MinValue, Guid.Empty, Lookup("BOUNDARYTYPE", "CRADLETOGRAVE"), Decimal.MinValue,
				Decimal.MinValue, "", "", "")
			total = _DataFacade.GetTransportationTotal(model).Select("FreightType = 'Total'")(0)
			Assert.Equal(17.2D, CDec(total("Total")))
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

#Region " Screen helpers "

	''' <summary>
	''' The named member must be a RadSpinEditor, or the cast throws. Setting Value is how these
	''' tests enter the CHP figures.
	''' </summary>
	Private Shared Sub SetValue(ByVal owner As Object, ByVal name As String, ByVal value As Decimal)
		CType(Member(owner, name), Telerik.WinControls.UI.RadSpinEditor).Value = value
	End Sub

	''' <summary>
	''' Works for any control, so spin editors and text boxes are read the same way. The caller
	''' converts the text it gets back.
	''' </summary>
	Private Shared Function Text(ByVal owner As Object, ByVal name As String) As String
		Return CType(Member(owner, name), System.Windows.Forms.Control).Text
	End Function

	''' <summary>
	''' Fills the explanation dialog's note box before its button handlers are invoked.
	''' </summary>
	Private Shared Sub SetText(ByVal owner As Object, ByVal name As String, ByVal value As String)
		CType(Member(owner, name), System.Windows.Forms.Control).Text = value
	End Sub

#End Region

End Class
