''' <summary>
''' Carbon in products: the product choices, a product's save, edit and delete, and the carbon it stores,
''' through the data layer as the product screens call it.
''' </summary>
Public Class ProductsTests

	Private ReadOnly _DataFacade As New DataFacade.DataFacade

	Private Function Grade(ByVal name As String) As DataRow
		Return _DataFacade.GetProductDetail(Guid.Empty).Select("Description = '" & name & "'")(0)
	End Function

	Private Function Landfill(ByVal code As String) As Guid
		Return _DataFacade.GetLandFill().Select("Code = '" & code & "'")(0)("LandFillTypeID")
	End Function

	''' <summary>
	''' Saves a product the way ProductsDetail.SaveProduct does (Guid.Empty product: a new one).
	''' </summary>
	Private Sub SaveProduct(ByVal model As Guid, ByVal product As Guid, ByVal description As String, ByVal grade As Guid,
			ByVal quantity As Decimal, ByVal carbon As Decimal, ByVal halfLife As Decimal, ByVal landfilled As Decimal,
			ByVal landfill As Guid)
		_DataFacade.ProductDetailUpdate(model, product, description, grade, quantity, carbon, halfLife, 0.1D, 0.2D,
			landfilled, landfill, 0.88D, 0.1D, 0.5D, 0.005D, 0.3D, 0.5D, landfill, Guid.Empty, Guid.Empty, Guid.Empty)
	End Sub

	<Fact>
	Public Sub TypeMenuCascadesToGradeDefaults()
		Dim types As DataTable = _DataFacade.GetProductData()
		Dim wood As DataRow = types.Select("Description = 'Solid wood products'")(0)
		Dim lumber As DataRow = _DataFacade.GetProductSubGroupData(wood("ProductID")).Select("Description = 'Lumber'")(0)
		Dim softwood As DataRow = _DataFacade.GetProductGrade(lumber("ProductSubGroupID")).Select("Description = 'Softwood lumber'")(0)

		Dim defaults As DataTable = _DataFacade.GetProductDetail(softwood("ProductGradeID"))
		Assert.Equal(1, defaults.Rows.Count)
		Assert.Equal(0.5D, CDec(defaults.Rows(0)("BiomassCarbonContentOfProduct")))
		Assert.Equal(40D, CDec(defaults.Rows(0)("HalfLifeOfEachProduct")))
		Assert.Equal(0.88D, CDec(defaults.Rows(0)("CarbonPermanentlySequestered")))
		' The grade's group is the one the avoided-emissions dialog takes its landfill defaults from.
		Dim group As DataTable = _DataFacade.GetProductGroupFromProductType(softwood("ProductGradeID"))
		Assert.Equal(softwood("ProductGroupTypeID"), group.Rows(0)("ProductGroupID"))
		Assert.Equal("Wood products", group.Rows(0)("Description"))
	End Sub

	<Fact>
	Public Sub ProductIsSavedEditedAndDeleted()
		Dim model As Guid = _DataFacade.NewModel("Products test")
		Try
			Dim lumber As Guid = Grade("Softwood lumber")("ProductGradeID")
			SaveProduct(model, Guid.Empty, "Studs", lumber, 1000, 0.5D, 40, 0.6D, Landfill("MANAGEDANAEROBIC"))
			Dim row As DataRow = _DataFacade.GetCarbonInProductDataDetail(model).Rows(0)
			Assert.Equal("Studs", row("Description"))
			Assert.Equal("Softwood lumber", row("ProductTypeDescription"))
			Assert.Equal("Solid wood products", row("Type"))
			Assert.Equal(Landfill("MANAGEDANAEROBIC"), row("TypeOfLandfill"))

			' The gate dialog leaves the end-of-life values off: they keep what is stored.
			Dim id As Guid = row("CarbonInProductDetailID")
			_DataFacade.ProductDetailUpdate(model, id, "Studs (kiln dried)", lumber, 1200, 0.5D, 40, Decimal.MinValue,
				Decimal.MinValue, Decimal.MinValue, Guid.Empty, Decimal.MinValue, Decimal.MinValue, Decimal.MinValue,
				0.005D, 0.3D, 0.5D, Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty)
			row = _DataFacade.GetCarbonInProductDataDetail(model).Rows(0)
			Assert.Equal("Studs (kiln dried)", row("Description"))
			Assert.Equal(1200D, CDec(row("GeneralQuantity")))
			Assert.Equal(0.6D, CDec(row("FractionLandfilled")))
			Assert.Equal(Guid.Empty, row("TypeOfMillLandfill"))

			_DataFacade.DeleteCarbonInProductDataDetail(id)
			Assert.Equal(0, _DataFacade.GetCarbonInProductDataDetail(model).Rows.Count)
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	''' <summary>
	''' 1000 t at 0.5 carbon = 500 t C = 1833.3333 t CO2 eq. Half-life 40 years: k = ln 2 / 40, 100k = 1.7329,
	''' e^(-100k) = 0.176777. 100-year average in use (1 - 0.176777) / 1.7329 = 0.475064: 870.9508 in use;
	''' the rest, landfilled 0.6 and kept 0.88: 1833.3333 x 0.6 x 0.88 x 0.524936 = 508.1380; mill waste
	''' 1000 x 0.005 x 0.3 x 0.5 landfilled x 0.88 x 44/12 = 2.4200. Fraction after 100 years instead:
	''' 1833.3333 x 0.176777 = 324.0906 in use and 1833.3333 x 0.528 x 0.823223 = 796.8802 in landfills.
	''' </summary>
	<Fact>
	Public Sub StoredCarbonOfOneProductFollowsTheCalculationMethod()
		Dim model As Guid = _DataFacade.NewModel("Stored carbon test")
		Try
			SaveProduct(model, Guid.Empty, "Studs", Grade("Softwood lumber")("ProductGradeID"), 1000, 0.5D, 40, 0.6D,
				Landfill("MANAGEDANAEROBIC"))
			Dim halfLife As Guid = _DataFacade.GetLookups(False, "CALCTYPE", "HALFLIFE").Rows(0)("LookupID")
			_DataFacade.Model_Update(model, Short.MinValue, halfLife, Guid.Empty)

			Dim totals As DataTable = _DataFacade.GetCarbonInProductTotals(model)
			Dim product As DataRow = totals.Select("Description = 'Studs'")(0)
			Assert.Equal(500D, CDec(product("CarbonInProduct")))
			Assert.Equal(1833.3333D, CDec(product("BiomassCoEqGate")))
			Assert.Equal(870.9508D, CDec(product("BiomassCoEq")))
			Assert.Equal(508.138D, CDec(product("LandfilledCarbonCO2eq")))
			Assert.Equal(2.42D, CDec(product("MfgWasteCO2eq")))
			Assert.Equal(1381.5088D, CDec(totals.Select("Description = 'Total'")(0)("TotalCO2Eq")))

			Dim fraction100 As Guid = _DataFacade.GetLookups(False, "CALCTYPE", "FRACTION100").Rows(0)("LookupID")
			_DataFacade.Model_Update(model, Short.MinValue, fraction100, Guid.Empty)
			product = _DataFacade.GetCarbonInProductDataDetail(model).Rows(0)
			Assert.Equal(324.0906D, CDec(product("BiomassCoEq")))
			Assert.Equal(796.8802D, CDec(product("LandfilledCarbonCO2eq")))
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	''' <summary>
	''' The gate screen and both summaries read the 'Total' row; it is there, zero, before any product.
	''' </summary>
	<Fact>
	Public Sub TotalRowIsThereWithoutProducts()
		Dim model As Guid = _DataFacade.NewModel("Empty products test")
		Try
			Dim totals As DataTable = _DataFacade.GetCarbonInProductTotals(model)
			Assert.Equal(1, totals.Rows.Count)
			Assert.Equal(0D, CDec(totals.Select("Description = 'Total'")(0)("TotalCO2eq")))
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

End Class
