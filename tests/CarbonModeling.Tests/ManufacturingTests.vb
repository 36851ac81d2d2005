''' <summary>
''' Element 3, Manufacturing emissions: combustion sources, the GHG fuel calculator, imports and exports,
''' through the data layer as the program calls it.
''' </summary>
Public Class ManufacturingTests

	Private ReadOnly _DataFacade As New DataFacade.DataFacade

	Private Function LookupID(ByVal typeCode As String, ByVal code As String) As Guid
		Return CType(_DataFacade.GetLookups(False, typeCode, code).Rows(0)("LookupID"), Guid)
	End Function

	Private Function FuelID(ByVal name As String) As Guid
		Return CType(_DataFacade.FuelLookup_Get().Select("FuelName = '" & name & "'")(0)("FuelLookupID"), Guid)
	End Function

	Private Function Total(ByVal model As Guid, ByVal emissionType As String, ByVal column As String) As Decimal
		Return CDec(_DataFacade.EmissionFuelTotal_Get(model).Select("EmissionType = '" & emissionType & "'")(0)(column))
	End Function

	''' <summary>
	''' A new source as the menu adds it, typed in figures while it has no fuels, then fuels from the fuel
	''' calculator: the source's CO2 eq. and the totals follow its fuels, an edit and a delete of a fuel
	''' included, and the source goes with its fuels.
	''' </summary>
	<Fact>
	Public Sub SourceFiguresFollowItsFuels()
		Dim model As Guid = _DataFacade.NewModel("Manufacturing sources")
		Try
			_DataFacade.Model_Update(model, Short.MinValue, Guid.Empty, Guid.Empty, 21, 310)
			Dim source As Guid = Guid.NewGuid
			_DataFacade.Emission_Save(model, "New Source", Guid.Empty, source, 0, 0)
			Assert.Equal("", _DataFacade.Emission_Get(source).Rows(0)("EmissionType"))
			_DataFacade.Emission_Save(model, "Boiler", LookupID("EMISSIONTYPE", "DIRECT"), source, 12.5D, 3D)
			Dim row As DataRow = _DataFacade.Emission_GetList(model).Rows(0)
			Assert.Equal("Boiler", row("SourceName"))
			Assert.True(IsDBNull(row("SumFuelsBurned")))
			Assert.Equal(12.5D, CDec(row("SumCO2Eq")))
			Assert.Equal(12.5D, Total(model, "Direct", "SumCO2Eq"))
			Assert.Equal("Direct", _DataFacade.Emission_Get(source).Rows(0)("EmissionType"))

			Dim gas As Guid = _DataFacade.EmissionFuel_Save(Guid.Empty, source, FuelID("Natural gas"), 1000, 56.1D, 0.001D, 0.0001D, 56.15D, 0)
			Dim wood As Guid = _DataFacade.EmissionFuel_Save(Guid.Empty, source, FuelID("Wood and wood waste"), 500, 112D, 0.03D, 0.004D, 0.94D, 56D)
			Assert.Equal(2, _DataFacade.EmissionFuel_GetList(source).Rows.Count)
			row = _DataFacade.Emission_GetList(model).Rows(0)
			Assert.Equal(1500D, CDec(row("SumFuelsBurned")))
			Assert.Equal(57.09D, CDec(row("SumCO2Eq")))
			Assert.Equal(56D, CDec(row("BiomassCO2eq")))
			Assert.Equal(57.09D, Total(model, "Total", "SumCO2Eq"))
			Assert.Equal(56D, Total(model, "Direct", "SumBiomassCO2Eq"))

			_DataFacade.EmissionFuel_Save(gas, source, FuelID("Natural gas"), 2000, 56.1D, 0.001D, 0.0001D, 112.3D, 0)
			Dim fuel As DataRow = _DataFacade.EmissionFuel_Get(gas).Rows(0)
			Assert.Equal(2000D, CDec(fuel("Quantity")))
			Assert.Equal(112.3D, CDec(fuel("CO2Eq")))
			_DataFacade.EmissionFuel_Delete(wood)
			row = _DataFacade.Emission_GetList(model).Rows(0)
			Assert.Equal(112.3D, CDec(row("SumCO2Eq")))
			Assert.Equal(0D, CDec(row("BiomassCO2eq")))

			_DataFacade.DeleteEmission(source)
			Assert.Equal(0, _DataFacade.Emission_GetList(model).Rows.Count)
			Assert.Equal(0, _DataFacade.EmissionFuel_GetList(source).Rows.Count)
			Assert.Equal(0D, Total(model, "Total", "SumCO2Eq"))
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	''' <summary>
	''' Hand-computed, 800 GJ of diesel (74.1, 0.003, 0.0006 kg/GJ): 59.28 t CO2, 0.0024 t CH4, 0.00048 t N2O.
	''' GWP 21/310: 59.28 + 0.0504 + 0.1488 = 59.4792, shown 59.48. GWP 29.8/273: 59.28 + 0.07152 + 0.13104 =
	''' 59.48256, shown 59.48. 1250 GJ of wood (112, 0.03, 0.004): CH4 0.0375 t, N2O 0.005 t; 21/310: 0.7875 +
	''' 1.55 = 2.3375, shown 2.34; 29.8/273: 1.1175 + 1.365 = 2.4825, shown 2.48; biomass CO2 140 t. A figure
	''' halfway between, 125 GJ at 1 kg CO2/GJ = 0.125 t, is shown 0.12 as Decimal.Round gives it.
	''' </summary>
	<Fact>
	Public Sub FuelCO2EquivalentWithTwoGwpSets()
		Dim model As Guid = _DataFacade.NewModel("Manufacturing GWP")
		Try
			Dim source As Guid = Guid.NewGuid
			_DataFacade.Emission_Save(model, "Kiln", LookupID("EMISSIONTYPE", "INDIRECT"), source, 0, 0)
			Dim diesel As Guid = _DataFacade.EmissionFuel_Save(Guid.Empty, source, FuelID("Distillate fuel oil (diesel)"), 800, 74.1D, 0.003D, 0.0006D, 0, 0)
			Dim wood As Guid = _DataFacade.EmissionFuel_Save(Guid.Empty, source, FuelID("Wood and wood waste"), 1250, 112D, 0.03D, 0.004D, 0, 0)

			_DataFacade.Model_Update(model, Short.MinValue, Guid.Empty, Guid.Empty, 21, 310)
			Assert.Equal(59.48D, CDec(_DataFacade.EmissionFuel_Get(diesel).Rows(0)("CO2Eq")))
			Assert.Equal(2.34D, CDec(_DataFacade.EmissionFuel_Get(wood).Rows(0)("CO2Eq")))
			Assert.Equal(140D, CDec(_DataFacade.EmissionFuel_Get(wood).Rows(0)("BiomassCO2Eq")))
			Assert.Equal(61.82D, Total(model, "Indirect", "SumCO2Eq"))

			_DataFacade.Model_Update(model, Short.MinValue, Guid.Empty, Guid.Empty, 29.8D, 273)
			Assert.Equal(59.48D, CDec(_DataFacade.EmissionFuel_Get(diesel).Rows(0)("CO2Eq")))
			Assert.Equal(2.48D, CDec(_DataFacade.EmissionFuel_Get(wood).Rows(0)("CO2Eq")))
			Assert.Equal(61.96D, Total(model, "Indirect", "SumCO2Eq"))
			Assert.Equal(0D, Total(model, "Direct", "SumCO2Eq"))

			Dim halfway As Guid = _DataFacade.EmissionFuel_Save(Guid.Empty, source, FuelID("Natural gas"), 125, 1D, 0, 0, 0, 0)
			Assert.Equal(Decimal.Round(0.125D, 2), CDec(_DataFacade.EmissionFuel_Get(halfway).Rows(0)("CO2Eq")))
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	<Fact>
	Public Sub ImportsAndExportsAreAddedEditedDeletedAndNetted()
		Dim model As Guid = _DataFacade.NewModel("Manufacturing imports")
		Try
			_DataFacade.InsertEmissionsImport(model, "New Emission", 0, LookupID("IMPEXPFLAG", "IMPORT"))
			_DataFacade.InsertEmissionsImport(model, "New Emission", 0, LookupID("IMPEXPFLAG", "IMPORT"))
			Dim rows As DataTable = _DataFacade.EmissionsImport(model)
			Assert.Equal(2, rows.Rows.Count)
			Dim import As Guid = CType(rows.Rows(0)("EmissionImportID"), Guid)
			Dim export As Guid = CType(rows.Rows(1)("EmissionImportID"), Guid)
			_DataFacade.UpdateEmissionsImport(import, "CO2 for precipitated calcium carbonate", 120D, LookupID("IMPEXPFLAG", "IMPORT"))
			_DataFacade.UpdateEmissionsImport(export, "CO2 sold", 45D, LookupID("IMPEXPFLAG", "EXPORT"))

			Dim totals As DataTable = _DataFacade.EmissionsImportTotal(model)
			Assert.Equal(120D, CDec(totals.Select("Type = 'Import'")(0)("SumOfFuel")))
			Assert.Equal(45D, CDec(totals.Select("Type = 'Export'")(0)("SumOfFuel")))
			Assert.Equal(75D, CDec(totals.Rows(totals.Rows.Count - 1)("SumOfFuel")))
			Assert.Equal("Export", _DataFacade.EmissionsImport(model).Select("EmissionImportID = '" & export.ToString & "'")(0)("Type"))

			_DataFacade.DeleteEmissionsImport(import)
			Assert.Equal(1, _DataFacade.EmissionsImport(model).Rows.Count)
			Assert.Equal(-45D, CDec(_DataFacade.EmissionsImportTotal(model).Rows(2)("SumOfFuel")))
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

End Class
