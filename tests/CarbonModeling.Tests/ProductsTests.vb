Imports System.Reflection
Imports System.Windows.Forms
Imports Telerik.WinControls.UI

''' <summary>
''' Carbon in products: the product screens and dialogs as the program opens them (the product dialog's
''' Save, the list's edit and delete, the wood percentage), and the carbon a product stores.
''' </summary>
Public Class ProductsTests

	Private ReadOnly _DataFacade As New DataFacade.DataFacade

	Private Function Grade(ByVal name As String) As Guid
		Return _DataFacade.GetProductDetail(Guid.Empty).Select("Description = '" & name & "'")(0)("ProductGradeID")
	End Function

	Private Function Landfill(ByVal code As String) As Guid
		Return _DataFacade.GetLandFill().Select("Code = '" & code & "'")(0)("LandFillTypeID")
	End Function

	Private Shared Sub SetValue(ByVal owner As Object, ByVal name As String, ByVal value As Decimal)
		CType(Member(owner, name), RadSpinEditor).Value = value
	End Sub

	''' <summary>
	''' Fills the new-product dialog as a user does: description, a grade from the type menu (its defaults),
	''' quantity and end-of-life fate.
	''' </summary>
	Private Sub Fill(ByVal dialog As ProductsDetail, ByVal description As String, ByVal grade As Guid, ByVal quantity As Decimal,
			ByVal burned As Decimal, ByVal recycled As Decimal, ByVal landfilled As Decimal)
		CType(Member(dialog, "GDescriptionTextBox"), TextBox).Text = description
		Dim type As RadDropDownButton = Member(dialog, "radButtonType")
		type.Text = _DataFacade.GetProductDetail(grade).Rows(0)("Description")
		type.Tag = grade
		Invoke(dialog, "UpdateDefaults", grade, False)
		SetValue(dialog, "GQuantityTextBox", quantity)
		SetValue(dialog, "BurnedTextBox", burned)
		SetValue(dialog, "RecycledTextBox", recycled)
		SetValue(dialog, "LandfilledTextBox", landfilled)
	End Sub

	<Fact>
	Public Sub TypeMenuCascadesToGradeDefaults()
		Dim model As Guid = _DataFacade.NewModel("Product menu test")
		Try
			Utility.ModelID = model
			Using dialog As New ProductsDetail()
				Dim type As RadDropDownButton = Member(dialog, "radButtonType")
				Dim wood As RadMenuItem = type.Items.Cast(Of RadMenuItem).First(Function(i) i.Text = "Solid wood products")
				Dim lumber As RadMenuItem = wood.Items.Cast(Of RadMenuItem).First(Function(i) i.Text = "Lumber")
				Dim softwood As RadMenuItem = lumber.Items.Cast(Of RadMenuItem).First(Function(i) i.Text = "Softwood lumber")
				' The grade item carries "grade,group"; picking it fills the grade's defaults.
				Dim tag() As String = CStr(softwood.Tag).Split(","c)
				Assert.Equal(Grade("Softwood lumber"), New Guid(tag(0)))
				Assert.Equal(_DataFacade.GetProductGroupFromProductType(New Guid(tag(0))).Rows(0)("ProductGroupID"), New Guid(tag(1)))
				Invoke(dialog, "UpdateDefaults", New Guid(tag(0)), False)
				Assert.Equal(0.5D, CType(Member(dialog, "GBiomassTextBox"), RadSpinEditor).Value)
				Assert.Equal(40D, CType(Member(dialog, "GHalfLifeTextBox"), RadSpinEditor).Value)
				Assert.Equal(0.88D, CType(Member(dialog, "CarbonTextBox"), RadSpinEditor).Value)
				Assert.Equal("Default: 40.0000 (years)", CType(Member(dialog, "HalfLifeDefaultLabel"), Label).Text)
			End Using
		Finally
			Utility.ModelID = Guid.Empty
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	<Fact>
	Public Sub ProductIsSavedEditedAndDeleted()
		Dim model As Guid = _DataFacade.NewModel("Products test")
		Dim captions As New List(Of String)
		Try
			Utility.ModelID = model
			Using dialog As New ProductsDetail()
				Fill(dialog, "Studs", Grade("Softwood lumber"), 1000, 0.1D, 0.2D, 0.6D)
				CType(Member(dialog, "EndOfLifeLandfillTypeList"), ComboBox).SelectedValue = Landfill("MANAGEDANAEROBIC")
				Invoke(dialog, "SaveButton_Click", dialog, EventArgs.Empty)
			End Using
			Using screen As New CarbonInProducts()
				Dim products As RadGridView = Member(screen, "ProductsGridView")
				Assert.Equal(1, products.Rows.Count)
				Assert.Equal("Studs", products.Rows(0).Cells("Description").Value)
				Dim totals As RadGridView = Member(screen, "CalculationGrid")
				Assert.Equal("Total", totals.Rows(1).Cells("Description").Value)
			End Using
			Dim row As DataRow = _DataFacade.GetCarbonInProductDataDetail(model).Rows(0)
			Assert.Equal("Softwood lumber", row("ProductTypeDescription"))
			Assert.Equal(Landfill("MANAGEDANAEROBIC"), row("TypeOfLandfill"))

			' The gate screen edits with the gate dialog: the end-of-life values it does not show are kept.
			Using dialog As New ProductsDetailGate(row)
				CType(Member(dialog, "GDescriptionTextBox"), TextBox).Text = "Studs (kiln dried)"
				SetValue(dialog, "GQuantityTextBox", 1200)
				Invoke(dialog, "SaveButton_Click", dialog, EventArgs.Empty)
			End Using
			row = _DataFacade.GetCarbonInProductDataDetail(model).Rows(0)
			Assert.Equal("Studs (kiln dried)", row("Description"))
			Assert.Equal(1200D, CDec(row("GeneralQuantity")))
			Assert.Equal(0.6D, CDec(row("FractionLandfilled")))

			Using host As New Form(), screen As New CarbonInProductsGate()
				' Shown, as on its tab: the first product is the selected one.
				host.Controls.Add(screen)
				host.Show()
				Application.DoEvents()
				Using answer As Timer = Answerer(captions, DialogResult.Yes)
					Invoke(screen, "DeleteSelectedToolStripMenuItem_Click", screen, EventArgs.Empty)
				End Using
			End Using
			Assert.Equal(New String() {"Delete Record"}, captions.ToArray())
			Assert.Equal(0, _DataFacade.GetCarbonInProductDataDetail(model).Rows.Count)
		Finally
			Utility.ModelID = Guid.Empty
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	''' <summary>
	''' Description, type, the end-of-life fractions and the landfill type are checked before the save; each
	''' refusal says why and saves nothing.
	''' </summary>
	<Fact>
	Public Sub ProductWithoutDescriptionTypeOrValidFractionsIsRefused()
		Dim model As Guid = _DataFacade.NewModel("Product checks test")
		Dim captions As New List(Of String)
		Try
			Utility.ModelID = model
			Using dialog As New ProductsDetail(), answer As Timer = Answerer(captions, DialogResult.Yes)
				Dim errors As ErrorProvider = Member(dialog, "ErrorProvider1")
				Invoke(dialog, "SaveButton_Click", dialog, EventArgs.Empty)
				CType(Member(dialog, "GDescriptionTextBox"), TextBox).Text = "Studs"
				Invoke(dialog, "SaveButton_Click", dialog, EventArgs.Empty)
				Assert.Equal(New String() {"Description", "Description"}, captions.ToArray())

				' 0.5 + 0.3 + 0.3 = 1.1 of the product: refused.
				Fill(dialog, "Studs", Grade("Softwood lumber"), 1000, 0.5D, 0.3D, 0.3D)
				Invoke(dialog, "SaveButton_Click", dialog, EventArgs.Empty)
				Assert.Equal("The values of Burned, Recycled and Landfilled must be between 0 and 1.", errors.GetError(Member(dialog, "BurnedTextBox")))
				' Landfilled without a landfill type: refused.
				SetValue(dialog, "LandfilledTextBox", 0.2D)
				Invoke(dialog, "SaveButton_Click", dialog, EventArgs.Empty)
				Assert.NotEqual("", errors.GetError(Member(dialog, "EndOfLifeLandfillTypeList")))
				' A fraction over 1 on its own: refused.
				CType(Member(dialog, "EndOfLifeLandfillTypeList"), ComboBox).SelectedValue = Landfill("UNMANAGEDDEEP")
				SetValue(dialog, "MFractionTextBox", 1.5D)
				Invoke(dialog, "SaveButton_Click", dialog, EventArgs.Empty)
				Assert.NotEqual("", errors.GetError(Member(dialog, "MFractionTextBox")))
				Assert.Equal(5, captions.Count)
				Assert.Equal(0, _DataFacade.GetCarbonInProductDataDetail(model).Rows.Count)

				SetValue(dialog, "MFractionTextBox", 0)
				Invoke(dialog, "SaveButton_Click", dialog, EventArgs.Empty)
			End Using
			Assert.Equal(5, captions.Count)
			Assert.Equal(Landfill("UNMANAGEDDEEP"), _DataFacade.GetCarbonInProductDataDetail(model).Rows(0)("TypeOfLandfill"))
		Finally
			Utility.ModelID = Guid.Empty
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
			Dim anaerobic As Guid = Landfill("MANAGEDANAEROBIC")
			_DataFacade.ProductDetailUpdate(model, Guid.Empty, "Studs", Grade("Softwood lumber"), 1000, 0.5D, 40, 0.1D, 0.2D,
				0.6D, anaerobic, 0.88D, 0.1D, 0.5D, 0.005D, 0.3D, 0.5D, anaerobic, Guid.Empty, Guid.Empty, Guid.Empty)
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
	''' The gate screen reads the 'Total' row when it is made: it opens on a model without products.
	''' </summary>
	<Fact>
	Public Sub GateScreenOpensWithoutProducts()
		Dim model As Guid = _DataFacade.NewModel("Empty products test")
		Try
			Utility.ModelID = model
			Using screen As New CarbonInProductsGate()
				Dim totals As RadGridView = Member(screen, "CalculationGrid")
				Assert.Equal("Total", totals.Rows(0).Cells("Description").Value)
				Assert.Equal(0D, CDec(totals.Rows(0).Cells("BiomassCoEqGate").Value))
			End Using
		Finally
			Utility.ModelID = Guid.Empty
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	<Fact>
	Public Sub WoodPercentageIsSaved()
		Dim model As Guid = _DataFacade.NewModel("Wood percentage test")
		Try
			Utility.ModelID = model
			Using popup As New WoodPercentagePopup()
				SetValue(popup, "LBCPercentage", 75)
				Invoke(popup, "SaveButton_Click", popup, EventArgs.Empty)
			End Using
			Assert.Equal(75S, _DataFacade.GetProjects(model).Rows(0)("WoodPercentage"))
		Finally
			Utility.ModelID = Guid.Empty
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

End Class
