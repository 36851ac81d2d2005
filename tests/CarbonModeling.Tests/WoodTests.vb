''' <summary>
''' Element 4, Wood production: the sources of the Wood tab and the wood production calculator's
''' figures, through the data layer as the program calls it.
''' </summary>
Public Class WoodTests

	Private ReadOnly _DataFacade As New DataFacade.DataFacade

	Private Function LookupID(ByVal typeCode As String, ByVal code As String) As Guid
		Return CType(_DataFacade.GetLookups(False, typeCode, code).Rows(0)("LookupID"), Guid)
	End Function

	Private Function NewSource(ByVal model As Guid, ByVal fiberType As String, ByVal source As String, ByVal ownership As String) As Guid
		_DataFacade.FiberProduction_Insert(LookupID("FIBERTYPE", fiberType), source, LookupID("OWNERSHIP", ownership), 0, 0, 0, 0, 0, model)
		Dim ds As DataSet = _DataFacade.FiberProduction_Select(Guid.Empty, model)
		Dim table As String = If(fiberType = "VIRGIN", "VirginWood", If(fiberType = "RECOVERED", "RecoveredFiber", "NonWoodFiber"))
		Return CType(ds.Tables(table).Select("Source = '" & source & "'")(0)("FiberProductionID"), Guid)
	End Function

	<Fact>
	Public Sub SourcesAreListedTotalledByOwnershipAndDeleted()
		Dim model As Guid = _DataFacade.NewModel("Wood sources")
		Try
			Dim owned As Guid = NewSource(model, "VIRGIN", "Own forest", "OWNED")
			Dim bought As Guid = NewSource(model, "VIRGIN", "Bought logs", "OTHER")
			Dim recovered As Guid = NewSource(model, "RECOVERED", "Old paper", "OWNED")
			_DataFacade.FiberProduction_Update(owned, Guid.Empty, FossilFuelEmissions:=1.5D, FireEmissions:=2D, ChemicalEmissions:=0.5D)
			_DataFacade.FiberProduction_Update(bought, Guid.Empty, "Purchased logs", FossilFuelEmissions:=3D)
			_DataFacade.FiberProduction_Update(recovered, Guid.Empty, Quantity:=200D, EmissionFactor:=0.05D)

			Dim ds As DataSet = _DataFacade.FiberProduction_Select(Guid.Empty, model)
			Assert.Equal(2, ds.Tables("VirginWood").Rows.Count)
			Assert.Equal(1, ds.Tables("RecoveredFiber").Rows.Count)
			Assert.Equal(0, ds.Tables("NonWoodFiber").Rows.Count)
			Assert.Equal("Purchased logs", ds.Tables("VirginWood").Select("FiberProductionID = '" & bought.ToString & "'")(0)("Source"))
			Assert.Equal(4D, CDec(ds.Tables("VirginWoodTotals").Select("SortOrder = 0")(0)("TotalEmissions")))
			Assert.Equal(3D, CDec(ds.Tables("VirginWoodTotals").Select("SortOrder = 1")(0)("TotalEmissions")))
			' Recovered fiber is one indirect total: quantity times its factor.
			Assert.Equal(10D, CDec(ds.Tables("RecoveredFiberTotals").Rows(0)("TotalEmissions")))
			Assert.Equal(0D, CDec(ds.Tables("NonWoodFiberTotals").Select("SortOrder = 0")(0)("TotalEmissions")))

			_DataFacade.FiberProduction_Delete(bought)
			ds = _DataFacade.FiberProduction_Select(Guid.Empty, model)
			Assert.Equal(1, ds.Tables("VirginWood").Rows.Count)
			Assert.Equal(0D, CDec(ds.Tables("VirginWoodTotals").Select("SortOrder = 1")(0)("TotalEmissions")))
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	''' <summary>
	''' Hand-computed: fuel 2 L x 2.7 + 0.5 L x 2.3 = 6.55 kg/m3, x 1000 m3 = 6.55 t. Fire: 1000 m3 x 0.5 t/m3
	''' = 500 t, / 0.625 - 500 = 300 t of other biomass, x 0.2 = 60 t burned; CH4 4.7 kg/t x 60 = 282 kg x 21 =
	''' 5922 kg, N2O 0.26 x 60 = 15.6 kg x 310 = 4836 kg, 10.758 t. Chemical: 100 kg x 4 kg/kg = 0.4 t.
	''' </summary>
	<Fact>
	Public Sub CalculatorFuelFireAndChemicalFigures()
		Dim model As Guid = _DataFacade.NewModel("Wood calculator")
		Try
			_DataFacade.Model_Update(model, Short.MinValue, Guid.Empty, Guid.Empty, 21, 310)
			Dim id As Guid = NewSource(model, "VIRGIN", "Forest", "OWNED")
			_DataFacade.FiberProduction_Update(id, Guid.Empty, "", 1000D)
			_DataFacade.FiberProduction_Update(id, Guid.Empty, "", -1, -1, -1, -1, -1, -1, TriState.True, "")
			_DataFacade.FiberProductionFuel_Update(id, 2D, 0.5D, 2.7D, 2.3D)
			_DataFacade.FiberProductionFire_Update(id, LookupID("FIBERBURNTYPE", "EXTRATROPICAL"), 0.5D, 0.625D, 0.2D, 4.7D, 0.26D)
			_DataFacade.FiberProductionChemical_Save(Guid.Empty, id, Guid.Empty, 0, -1)
			Dim chemical As DataRow = _DataFacade.FiberProductionChemical_Select(Guid.Empty, id).Rows(0)
			Dim nitrogen As DataRow = _DataFacade.Chemical_Lookup(Guid.Empty, LookupID("CHEMICALTYPE", "FOREST")).Select("ChemicalName LIKE 'Nitrogen*'")(0)
			_DataFacade.FiberProductionChemical_Save(CType(chemical("FiberProductionChemicalID"), Guid), id, CType(nitrogen("ChemicalLookupID"), Guid), 100D, -1)

			Dim row As DataRow = _DataFacade.FiberProduction_Select(id, Guid.Empty).Tables(0).Rows(0)
			Assert.Equal(6.55D, CDec(row("FuelEmissionsPerUnit")))
			Assert.Equal(6.55D, CDec(row("FuelEmissionCO2eq")))
			Assert.Equal(500D, CDec(row("FireTonnesHarvested")))
			Assert.Equal(300D, CDec(row("FireTonnesBiomass")))
			Assert.Equal(60D, CDec(row("FireTonnesBurned")))
			Assert.Equal(282D, CDec(row("FireEmissionGHGCH4")))
			Assert.Equal(5922D, CDec(row("FireEmissionEqCH4")))
			Assert.Equal(4836D, CDec(row("FireEmissionEqN2O")))
			Assert.Equal(10.758D, CDec(row("FireTotalEmissions")))
			chemical = _DataFacade.FiberProductionChemical_Select(Guid.Empty, id).Rows(0)
			Assert.Equal(4D, CDec(chemical("UpstreamEmissions")))
			Assert.Equal(0.4D, CDec(chemical("EmissionsCO2Eq")))
			' With the calculator in use its figures are the source's emissions.
			Assert.Equal(6.55D, CDec(row("FossilFuelEmissions")))
			Assert.Equal(10.758D, CDec(row("FireEmissions")))
			Assert.Equal(0.4D, CDec(row("ChemicalEmissions")))
			Assert.Equal(17.708D, CDec(row("TotalEmissions")))

			_DataFacade.FiberProductionChemical_Delete(CType(chemical("FiberProductionChemicalID"), Guid))
			Assert.Equal(0, _DataFacade.FiberProductionChemical_Select(Guid.Empty, id).Rows.Count)
			Assert.Equal(17.308D, CDec(_DataFacade.FiberProduction_Select(id, Guid.Empty).Tables(0).Rows(0)("TotalEmissions")))
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	''' <summary>
	''' A management intensity gives fixed figures per cubic meter: fuel 15 kg, fire and chemicals 5 kg
	''' at medium intensity; clearing it brings the figures typed in back.
	''' </summary>
	<Fact>
	Public Sub ManagementIntensityOverridesTypedFigures()
		Dim model As Guid = _DataFacade.NewModel("Wood intensity")
		Try
			Dim id As Guid = NewSource(model, "VIRGIN", "Forest", "OWNED")
			_DataFacade.FiberProduction_Update(id, Guid.Empty, "", 2000D, 1D, 1D, 1D)
			_DataFacade.FiberProduction_Update(id, Guid.Empty, intensityID:=LookupID("INTENSITY", "MEDIUM").ToString)
			Dim row As DataRow = _DataFacade.FiberProduction_Select(id, Guid.Empty).Tables(0).Rows(0)
			Assert.Equal("Medium Management Intensity", row("FuelIntensity"))
			Assert.Equal(30D, CDec(row("FossilFuelEmissions")))
			Assert.Equal(10D, CDec(row("FireEmissions")))
			Assert.Equal(50D, CDec(row("TotalEmissions")))

			_DataFacade.FiberProduction_Update(id, Guid.Empty, intensityID:=Guid.Empty.ToString)
			row = _DataFacade.FiberProduction_Select(id, Guid.Empty).Tables(0).Rows(0)
			Assert.Equal(Guid.Empty, row("IntensityID"))
			Assert.Equal(3D, CDec(row("TotalEmissions")))
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

End Class
