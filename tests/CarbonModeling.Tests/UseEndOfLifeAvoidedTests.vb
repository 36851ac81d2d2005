Imports System.Reflection
Imports CarbonModeling

''' <summary>
''' Product use, end of life and avoided emissions of a model's products, through the data layer as the
''' ProductUse, EndOfLife, Avoided and AvoidedEmissions screens call it. Models have the default GWP values
''' (CH4 25, N2O 298).
''' </summary>
Public Class UseEndOfLifeAvoidedTests

	Private ReadOnly _DataFacade As New DataFacade.DataFacade

	Private Function Lookup(ByVal typeCode As String, ByVal code As String) As Guid
		Return CType(_DataFacade.GetLookups(False, typeCode, code).Rows(0)("LookupID"), Guid)
	End Function

	Private Function Grade(ByVal name As String) As Guid
		Return CType(_DataFacade.GetProductDetail(Guid.Empty).Select("Description = '" & name & "'")(0)("ProductGradeID"), Guid)
	End Function

	Private Function Landfill(ByVal code As String) As Guid
		Return CType(_DataFacade.GetLandFill().Select("Code = '" & code & "'")(0)("LandFillTypeID"), Guid)
	End Function

	Private Function Row(ByVal table As DataTable, ByVal filter As String) As DataRow
		Return table.Select(filter)(0)
	End Function

	''' <summary>
	''' A cradle-to-grave (or gate) model holding, as ProductsDetail saves them: 1000 t/yr of uncoated freesheet
	''' (0.40 carbon, 0.2 burned, 0.5 landfilled in an anaerobic landfill; 0.56 sequestered, 0.1 of uncollected
	''' methane oxidized, 0.5 of generated methane collected; 0.04 t wastes per tonne at 0.32 carbon, half of them
	''' in a semi-aerobic mill landfill) and 500 t/yr of a biomass energy product.
	''' </summary>
	Private Function NewModel(ByVal name As String, ByVal grave As Boolean) As Guid
		Dim model As Guid = _DataFacade.NewModel(name)
		_DataFacade.Model_Update(model, Short.MinValue, Guid.Empty,
			Lookup("BOUNDARYTYPE", If(grave, "CRADLETOGRAVE", "CRADLETOGATE")), Decimal.MinValue, Decimal.MinValue, "", "", "")
		_DataFacade.ProductDetailUpdate(model, Guid.Empty, "Paper", Grade("Uncoated freesheet"), 1000, 0.4D, 2.5D, 0.2D, 0.3D,
			0.5D, Landfill("MANAGEDANAEROBIC"), 0.56D, 0.1D, 0.5D, 0.04D, 0.32D, 0.5D, Landfill("MANAGEDSEMIAEROBIC"),
			Guid.Empty, Guid.Empty, Guid.Empty)
		_DataFacade.ProductDetailUpdate(model, Guid.Empty, "Pellets", Grade("Biomass Energy Product"), 500, 0.5D, 1, 0, 0,
			0, Guid.Empty, 0, 0, 0, 0, 0, 0, Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty)
		Return model
	End Function

	Private Function ProductID(ByVal model As Guid, ByVal description As String) As Guid
		Return CType(Row(_DataFacade.GetCarbonInProductDataDetail(model), "Description = '" & description & "'")("CarbonInProductDetailID"), Guid)
	End Function

	''' <summary>
	''' Pellets burned in use: 500 t x (0.48 kg CH4 x 25 + 0.064 kg N2O x 298) / 1000 = 15.536 t CO2 eq.
	''' </summary>
	<Fact>
	Public Sub ProductUseEmissionsFollowTheEmissionTypeAndAccountedChoice()
		Dim model As Guid = NewModel("Product use test", True)
		Try
			Dim use As DataSet = _DataFacade.GetProductUse(model)
			Assert.Equal(15.536D, CDec(Row(use.Tables(0), "Description = 'Pellets'")("Emissions")))
			Assert.Equal(0D, CDec(Row(use.Tables(0), "Description = 'Paper'")("Emissions")))
			Assert.Equal(1500D, CDec(Row(use.Tables(0), "Description = 'Total'")("Total")))
			' Without an emission type the emissions count as indirect.
			Assert.Equal(15.536D, CDec(Row(use.Tables(1), "Description = 'Indirect Total'")("Emissions")))

			' The grid's end edit sends the row's emission type and accounted choice.
			Dim pellets As Guid = ProductID(model, "Pellets")
			_DataFacade.ProductEOLEmissionTypeUpdate(pellets, Guid.Empty, Guid.Empty, Lookup("EMISSIONTYPE", "DIRECT"), Lookup("YESNO", "NO"))
			use = _DataFacade.GetProductUse(model)
			Assert.Equal("Direct Total", use.Tables(1).Rows(0)("Description"))
			Assert.Equal(15.536D, CDec(use.Tables(1).Rows(0)("Emissions")))
			Assert.Equal(0D, CDec(use.Tables(1).Rows(1)("Emissions")))

			' Accounted for elsewhere: shown, not summed.
			_DataFacade.ProductEOLEmissionTypeUpdate(pellets, Guid.Empty, Guid.Empty, Guid.Empty, Lookup("YESNO", "YES"))
			use = _DataFacade.GetProductUse(model)
			Assert.Equal(15.536D, CDec(Row(use.Tables(0), "Description = 'Pellets'")("Emissions")))
			Assert.Equal(0D, CDec(Row(use.Tables(1), "Description = 'Total'")("Emissions")))
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	''' <summary>
	''' Paper landfilled: 1000 x 0.40 x 0.5 = 200 t C x (1 - 0.56) x MCF 1 x 0.5 x (1 - 0.5) x (1 - 0.1) x 16/12
	''' = 26.4 t CH4 = 660 t CO2 eq. Its wastes: 1000 x 0.04 x 0.32 x 0.5 = 6.4 t C x 0.44 x MCF 0.5 x 0.5 x
	''' (1 - 0.1) x 16/12 = 0.8448 t CH4 = 21.12 t CO2 eq.
	''' </summary>
	<Fact>
	Public Sub EndOfLifeMethaneOfDiscardedProductsAndWastesByEmissionType()
		Dim model As Guid = NewModel("End of life test", True)
		Try
			Dim eol As DataSet = _DataFacade.EndOfLifeEmissionSummary(model)
			Dim paper As DataRow = Row(eol.Tables(0), "ProductDescription = 'Paper'")
			Assert.Equal(660D, CDec(paper("MethaneReleasedCO2Eq")))
			Assert.Equal(40D, CDec(paper("MfgWasteQuantity")))
			Assert.Equal(21.12D, CDec(paper("MfgWasteMethaneReleasedCO2Eq")))
			Assert.Equal(681.12D, CDec(Row(eol.Tables(1), "Description = 'Total'")("MethaneEmissions")))
			' Without a type discarded products count as indirect, wastes as direct.
			Assert.Equal(660D, CDec(Row(eol.Tables(2), "Description = 'Indirect'")("MethaneEmissions")))
			Assert.Equal(21.12D, CDec(Row(eol.Tables(2), "Description = 'Direct'")("MethaneEmissions")))

			' The discarded-products grid, then the wastes grid, set a type.
			Dim id As Guid = CType(paper("ProductID"), Guid)
			_DataFacade.ProductEOLEmissionTypeUpdate(id, Lookup("EMISSIONTYPE", "DIRECT"), Guid.Empty, Guid.Empty, Guid.Empty)
			_DataFacade.ProductEOLEmissionTypeUpdate(id, Guid.Empty, Lookup("EMISSIONTYPE", "INDIRECT"), Guid.Empty, Guid.Empty)
			eol = _DataFacade.EndOfLifeEmissionSummary(model)
			Assert.Equal("Direct", Row(eol.Tables(0), "ProductDescription = 'Paper'")("DiscardedEmission"))
			Assert.Equal(660D, CDec(Row(eol.Tables(2), "Description = 'Direct'")("MethaneEmissions")))
			Assert.Equal(21.12D, CDec(Row(eol.Tables(2), "Description = 'Indirect'")("MethaneEmissions")))
			Assert.Equal(681.12D, CDec(Row(eol.Tables(2), "Description = 'Total'")("MethaneEmissions")))
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	<Fact>
	Public Sub CradleToGateEndOfLifeCountsManufacturingWastesOnly()
		Dim model As Guid = NewModel("Gate end of life", False)
		Try
			Dim eol As DataSet = _DataFacade.EndOfLifeEmissionSummary(model)
			Assert.Equal(0, eol.Tables(1).Select("Description = 'Discarded products'").Length)
			Assert.Equal(21.12D, CDec(Row(eol.Tables(1), "Description = 'Total'")("MethaneEmissions")))
			Assert.Equal(21.12D, CDec(Row(eol.Tables(2), "Description = 'Total'")("MethaneEmissions")))
			Assert.Equal(0D, CDec(Row(eol.Tables(2), "Description = 'Indirect'")("MethaneEmissions")))
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	''' <summary>
	''' 1000 t of recovered paper used, half of it otherwise landfilled, paper products' defaults (0.43 carbon,
	''' 0.56 sequestered, 0.1 oxidized), no landfill type (MCF 1): 215 t C x 0.44 x 0.5 x 0.9 x 16/12 = 56.76 t CH4
	''' = 1419 t CO2 eq. With 0.8 sequestered typed in the dialog: 215 x 0.2 x 0.5 x 0.9 x 16/12 x 25 = 645.
	''' </summary>
	<Fact>
	Public Sub RecycledFiberAvoidsLandfillMethane()
		Dim model As Guid = NewModel("Recycling test", True)
		Try
			Dim rows As DataTable = _DataFacade.AvoidedRecycled(model).Tables(0)
			Dim paper As DataRow = Row(rows, "Source = 'Paper products'")
			Assert.Equal(1, rows.Select("Source = 'Total'").Length)

			' The grid's end edit: only the amount and landfill potential, the rest sent as -1.
			_DataFacade.AvoidedRecycled_Save(paper("AvoidedRecycledID"), 1000, 0.5D, -1, -1, Guid.Empty, -1, -1)
			Dim data As DataSet = _DataFacade.AvoidedRecycled(model)
			Assert.Equal(1419D, CDec(Row(data.Tables(0), "Source = 'Paper products'")("NetAvoidedCarbon")))
			Assert.Equal(56.76D, CDec(Row(data.Tables(1), "Source = 'Paper products'")("MethaneAvoided")))
			Assert.Equal(1419D, CDec(Row(data.Tables(1), "Source = 'Total'")("NetAvoidedCarbon")))

			' The landfill dialog's save, then the grid's again: the dialog's values stay.
			_DataFacade.AvoidedRecycled_Save(paper("AvoidedRecycledID"), Decimal.MinValue, Decimal.MinValue, 0.8D, 0.43D,
				Landfill("MANAGEDANAEROBIC"), 0.1D, 0)
			_DataFacade.AvoidedRecycled_Save(paper("AvoidedRecycledID"), 1000, 0.5D, -1, -1, Guid.Empty, -1, -1)
			paper = Row(_DataFacade.AvoidedRecycled(model).Tables(0), "Source = 'Paper products'")
			Assert.Equal(0.8D, CDec(paper("StoredCarbon")))
			Assert.Equal(Landfill("MANAGEDANAEROBIC"), paper("LandfillTypeID"))
			Assert.Equal(645D, CDec(paper("NetAvoidedCarbon")))
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	''' <summary>
	''' Paper burned: 1000 x 0.2 = 200 t at 12 GJ/t replacing natural gas (56.1 + 0.001 x 25 + 0.0001 x 298 =
	''' 56.1548 kg/GJ): 134.7715 t. Landfilled instead in an anaerobic landfill with the group's defaults: 200 x
	''' 0.40 x 0.44 x 0.5 x 0.9 x 16/12 x 25 = 528 t.
	''' </summary>
	<Fact>
	Public Sub BiomassBurnedReplacesFossilFuelAndAvoidsLandfillMethane()
		Dim model As Guid = NewModel("Combustion test", True)
		Try
			Dim gas As Guid = CType(Row(_DataFacade.AvoidedFuelList(), "FuelName = 'Natural gas'")("FuelLookupID"), Guid)
			Dim paper As Guid = ProductID(model, "Paper")
			' The grid's end edit with a fuel replaced.
			_DataFacade.UpdateAvoidedCombustion(paper, 12, gas)
			Dim data As DataSet = _DataFacade.AvoidedCombusion(model)
			Assert.Equal(200D, CDec(Row(data.Tables(0), "ProductDescription = 'Paper'")("QuantityBurnedEOL")))
			Assert.Equal(500D, CDec(Row(data.Tables(0), "ProductDescription = 'Pellets'")("QuantityBurnedEOL")))
			Assert.Equal(134.7715D, CDec(Row(data.Tables(0), "ProductDescription = 'Paper'")("AvoidedEmissions")))
			Assert.Equal(gas, Row(data.Tables(0), "ProductDescription = 'Paper'")("FuelReplacedID"))

			' The landfill dialog's save (zeros: the group's defaults).
			_DataFacade.AvoidedCombustion_Save(paper, Landfill("MANAGEDANAEROBIC"), 0, 0, 0)
			data = _DataFacade.AvoidedCombusion(model)
			Assert.Equal(528D, CDec(Row(data.Tables(1), "ProductDescription = 'Paper'")("MethaneAvoided")))
			Assert.Equal(662.7715D, CDec(Row(data.Tables(1), "ProductDescription = 'Total'")("AvoidedEmissions")))
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	<Fact>
	Public Sub LandfillAssumptionsAreRefusedWithoutALandfillType()
		Dim model As Guid = NewModel("Landfill check", True)
		Dim captions As New List(Of String)
		Try
			Utility.ModelID = model
			Dim paper As Guid = ProductID(model, "Paper")
			Using dialog As New AvoidedEmissions(AvoidedEmissions.AvoidedMode.Combustion, paper),
					closer As New System.Windows.Forms.Timer With {.Interval = 200}
				' The message box this test raises is answered as a user would.
				AddHandler closer.Tick, Sub()
					For Each open As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form).ToList()
						If open IsNot dialog AndAlso open.Modal AndAlso Not open.InvokeRequired Then
							captions.Add(open.Text)
							open.Close()
						End If
					Next
				End Sub
				Invoke(dialog, "OnLoad", EventArgs.Empty)
				Dim list As System.Windows.Forms.ComboBox = Member(dialog, "LandfillTypeList")
				list.SelectedIndex = -1
				closer.Start()
				Invoke(dialog, "SaveButton_Click", dialog, EventArgs.Empty)
				closer.Stop()
				Assert.Equal(New String() {"Error Saving Data"}, captions.ToArray())
				Assert.Equal(Guid.Empty, Row(_DataFacade.GetCarbonInProductDataDetail(model), "Description = 'Paper'")("ACLandFillTypeID"))

				list.SelectedValue = Landfill("UNMANAGEDDEEP")
				Invoke(dialog, "SaveButton_Click", dialog, EventArgs.Empty)
				Assert.Equal(Landfill("UNMANAGEDDEEP"), Row(_DataFacade.GetCarbonInProductDataDetail(model), "Description = 'Paper'")("ACLandFillTypeID"))
			End Using
		Finally
			Utility.ModelID = Guid.Empty
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	<Fact>
	Public Sub ExportIsAddedEditedAndDeleted()
		Dim model As Guid = NewModel("Export test", True)
		Try
			' Export › New Energy Export.
			_DataFacade.AvoidedExport_Save(Guid.Empty, model, Guid.Empty, 0, 0, Guid.Empty, 0)
			Dim export As DataRow = _DataFacade.AvoidedExport_List(model).Rows(0)
			Assert.Equal(Guid.Empty, export("CountryID"))

			' 100 MWh of electricity used in Canada (130 kg/MWh): 13 t, then 500 kg/MWh typed in: 50 t.
			Dim canada As Guid = CType(Row(_DataFacade.GetElectricityEmissionFactors(), "Country = 'Canada'")("CountryID"), Guid)
			_DataFacade.AvoidedExport_Save(export("EnergyExportID"), model, Lookup("POWERTYPE", "ELECTRICITY"), 100, 0, canada,
				CDec(export("DefaultEmission")))
			export = _DataFacade.AvoidedExport_List(model).Rows(0)
			Assert.Equal(130D, CDec(export("DefaultEmission")))
			Assert.Equal(13D, CDec(export("AvoidedEmissions")))
			_DataFacade.AvoidedExport_Save(export("EnergyExportID"), model, export("EnergyType"), 100, 500, canada, 130)
			_DataFacade.AvoidedExport_Save(Guid.Empty, model, Lookup("POWERTYPE", "STEAM"), 10, 0, canada, 0)
			Dim exports As DataTable = _DataFacade.AvoidedExport_List(model)
			Assert.Equal(50D, CDec(exports.Rows(0)("AvoidedEmissions")))
			' 10 MWh of steam x 252 kg/MWh = 2.52 t; every row carries the total.
			Assert.Equal(52.52D, CDec(exports.Rows(1)("TotalEmissions")))

			_DataFacade.AvoidedExport_Delete(exports.Rows(0)("EnergyExportID"))
			Assert.Equal(2.52D, CDec(_DataFacade.AvoidedExport_List(model).Rows(0)("TotalEmissions")))

			' The Exports tab's total follows the list down to the last export.
			Utility.ModelID = model
			Using exportsTab As New Avoided()
				Dim total As System.Windows.Forms.Label = Part(Of System.Windows.Forms.Label)(exportsTab, "TotalLabel")
				Assert.Equal(2.52D, CDec(total.Text))
				_DataFacade.AvoidedExport_Delete(_DataFacade.AvoidedExport_List(model).Rows(0)("EnergyExportID"))
				exportsTab.Refresh()
				Assert.Equal("0", total.Text)
			End Using
		Finally
			Utility.ModelID = Guid.Empty
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	<Fact>
	Public Sub OtherAvoidedEmissionIsAddedEditedAndDeleted()
		Dim model As Guid = NewModel("Other avoided test", True)
		Try
			' Other › New Avoided Emission, then the row's cells.
			_DataFacade.AvoidedAdditional_Save(Guid.Empty, model, "", Guid.Empty, 0, "")
			Dim other As DataRow = _DataFacade.AvoidedAdditional_Get(model).Rows(0)
			Assert.Equal(Guid.Empty, other("EmissionTypeID"))
			_DataFacade.AvoidedAdditional_Save(other("AvoidedAdditionalID"), model, "Ash to cement kiln",
				Lookup("EMISSIONTYPE", "INDIRECT"), 120.5D, "Replaces clinker")
			other = _DataFacade.AvoidedAdditional_Get(model).Rows(0)
			Assert.Equal("Ash to cement kiln", other("Description"))
			Assert.Equal(120.5D, CDec(other("AvoidedEmissions")))
			Assert.Equal("Replaces clinker", other("Explaination"))
			Assert.Equal(Lookup("EMISSIONTYPE", "INDIRECT"), other("EmissionTypeID"))

			_DataFacade.AvoidedAdditional_Delete(other("AvoidedAdditionalID"))
			Assert.Equal(0, _DataFacade.AvoidedAdditional_Get(model).Rows.Count)
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

End Class
