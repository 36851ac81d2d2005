''' <summary>
''' Other: upstream emissions of fuels, of user-entered fuels and of the products' non-fiber inputs, and a
''' product's chemical list, through the data layer as the Other screen and the chemical list call it.
''' </summary>
Public Class OtherTests

	Private ReadOnly _DataFacade As New DataFacade.DataFacade

	''' <summary>
	''' A model with 1000 t of softwood lumber (default non-fiber factor 15 kg CO2 eq./t), a source burning
	''' 10 000 GJ of natural gas (upstream 7.5 kg CO2 eq./GJ) and a source whose 200 t CO2 eq. were typed in.
	''' </summary>
	Private Function NewModelWithProductAndFuels(ByRef product As Guid, ByRef gas As Guid) As Guid
		Dim model As Guid = _DataFacade.NewModel("Other test")
		Dim lumber As Guid = _DataFacade.GetProductDetail(Guid.Empty).Select("Description = 'Softwood lumber'")(0)("ProductGradeID")
		_DataFacade.ProductDetailUpdate(model, Guid.Empty, "Studs", lumber, 1000, 0.5D, 40, 0, 0, 0, Guid.Empty, 0, 0, 0,
			0, 0, 0, Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty)
		product = _DataFacade.GetCarbonInProductDataDetail(model).Rows(0)("CarbonInProductDetailID")

		gas = _DataFacade.FuelLookup_Get().Select("FuelName = 'Natural gas'")(0)("FuelLookupID")
		Dim boiler As Guid = Guid.NewGuid
		_DataFacade.Emission_Save(model, "Boiler", Guid.Empty, boiler, 0, 0)
		_DataFacade.EmissionFuel_Save(Guid.Empty, boiler, gas, 10000, 56.1D, 0.001D, 0.0001D, 0, 0)
		_DataFacade.Emission_Save(model, "Kiln", Guid.Empty, Guid.NewGuid, 200, 0)
		Return model
	End Function

	Private Function UpTotal(ByVal model As Guid, ByVal description As String) As Decimal
		Return CDec(_DataFacade.GetOtherTotal(model).Select("Description = '" & description & "'")(0)("UpTotal"))
	End Function

	''' <summary>
	''' Fuels 10 000 GJ x 7.5 / 1000 = 75 t; user-entered 200 t x 0.15 = 30 t; lumber 1000 t x 15 / 1000 = 15 t;
	''' total 120 t. A factor of 10 for the gas gives 100 t and a total of 145 t.
	''' </summary>
	<Fact>
	Public Sub OtherTotalsFollowFuelsUserEnteredFuelsAndProducts()
		Dim product, gas As Guid
		Dim model As Guid = NewModelWithProductAndFuels(product, gas)
		Try
			Dim fuels As DataTable = _DataFacade.GetFuelsTotal(model)
			Assert.Equal(1, fuels.Rows.Count)
			Assert.Equal(7.5D, CDec(fuels.Rows(0)("PrecombustionEmissionFactors")))
			Assert.Equal(30D, CDec(_DataFacade.GetUserEnteredFuelsTotal(model).Rows(0)("UpstreamEmissions")))
			Assert.Equal(15D, UpTotal(model, "Studs"))
			Assert.Equal(75D, UpTotal(model, "Fuels"))
			Assert.Equal(120D, UpTotal(model, "Total"))

			_DataFacade.EmissionFuel_UpdatePreCombFactor(model, gas, 10)
			Assert.Equal(100D, CDec(_DataFacade.GetFuelsTotal(model).Rows(0)("Total")))
			Assert.Equal(145D, UpTotal(model, "Total"))
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	''' <summary>
	''' An overridden factor of 20 gives 20 t; with the calculator, 5000 kg of caustic soda at 1.1 kg CO2 eq./kg
	''' over 1000 t of product is 5.5 kg CO2 eq./t, 5.5 t.
	''' </summary>
	<Fact>
	Public Sub ProductFactorChoiceIsKept()
		Dim product, gas As Guid
		Dim model As Guid = NewModelWithProductAndFuels(product, gas)
		Try
			_DataFacade.UpdateProductRoundedResults(model, product, 20, False)
			Dim row As DataRow = _DataFacade.GetNonFiberInputsToManufacturing(model).Rows(0)
			Assert.Equal(15D, CDec(row("DefaultFactor")))
			Assert.Equal(20D, CDec(row("RoundedResults")))
			Assert.Equal(20D, CDec(row("Total")))

			Dim soda As DataRow = _DataFacade.Chemical_Lookup(Guid.Empty, Guid.Empty).Select("ChemicalName = 'Sodium hydroxide (caustic soda)'")(0)
			_DataFacade.CarbonInProductChemical_Insert(product, soda("ChemicalLookupID"), soda("ChemicalName"), soda("EmissionFactorUnits"), soda("EmissionFactor"), 5000)
			_DataFacade.UpdateProductRoundedResults(model, product, 20, True)
			row = _DataFacade.GetNonFiberInputsToManufacturing(model).Rows(0)
			Assert.True(CBool(row("UseCalculator")))
			Assert.Equal(5.5D, CDec(row("RoundedResults")))
			Assert.Equal(5.5D, UpTotal(model, "Studs"))
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	<Fact>
	Public Sub ChemicalIsAddedEditedAndDeleted()
		Dim product, gas As Guid
		Dim model As Guid = NewModelWithProductAndFuels(product, gas)
		Try
			' Add Chemical: a blank row; it shows as "< Select One >" (Guid.Empty) until a chemical is chosen.
			_DataFacade.CarbonInProductChemical_Insert(product, Guid.Empty, String.Empty, String.Empty, 0, 0)
			Dim row As DataRow = _DataFacade.CarbonInProductChemical_Select(Guid.Empty, product).Rows(0)
			Assert.Equal(Guid.Empty, row("ChemicalLookupID"))

			Dim starch As DataRow = _DataFacade.Chemical_Lookup(Guid.Empty, Guid.Empty).Select("ChemicalName = 'Starch'")(0)
			_DataFacade.CarbonInProductChemical_Update(row("CarbonInProductChemicalID"), product, starch("ChemicalLookupID"), "Starch", "kg CO2 eq./kg", 0.7D, 1000)
			row = _DataFacade.CarbonInProductChemical_Select(row("CarbonInProductChemicalID"), Guid.Empty).Rows(0)
			Assert.Equal(0.7D, CDec(row("EmissionFactor")))
			Assert.Equal(CDec(starch("EmissionFactor")), CDec(row("DefaultFactor")))
			Assert.Equal(1000D, CDec(row("Quantity")))

			_DataFacade.CarbonInProductChemical_Delete(row("CarbonInProductChemicalID"))
			Assert.Equal(0, _DataFacade.CarbonInProductChemical_Select(Guid.Empty, product).Rows.Count)
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	''' <summary>
	''' A grade without a default factor leaves the product's factor empty: the screen then asks for the calculator.
	''' </summary>
	<Fact>
	Public Sub GradeWithoutDefaultLeavesFactorEmpty()
		Dim model As Guid = _DataFacade.NewModel("No default test")
		Try
			Dim mdf As Guid = _DataFacade.GetProductDetail(Guid.Empty).Select("Description = 'Medium density fiberboard'")(0)("ProductGradeID")
			_DataFacade.ProductDetailUpdate(model, Guid.Empty, "MDF", mdf, 500, 0.46D, 20, 0, 0, 0, Guid.Empty, 0, 0, 0,
				0, 0, 0, Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty)
			Assert.True(IsDBNull(_DataFacade.GetNonFiberInputsToManufacturing(model).Rows(0)("RoundedResults")))
			Assert.Equal(0D, UpTotal(model, "Total"))
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

End Class
