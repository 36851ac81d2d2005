Imports System.Reflection
Imports System.Windows.Forms
Imports Telerik.WinControls.UI

''' <summary>
''' Other: the screen of upstream emissions (fuels, user-entered fuels, the products' non-fiber inputs, totals)
''' and a product's chemical list, as the program opens them.
''' </summary>
Public Class OtherTests

	Private ReadOnly _DataFacade As New DataFacade.DataFacade

	''' <summary>
	''' Ends a cell edit as the grid does: the new value in the cell, then the grid's CellEndEdit.
	''' </summary>
	Private Shared Sub EditCell(ByVal owner As Object, ByVal gridName As String, ByVal column As String, ByVal value As Object)
		Dim grid As RadGridView = Member(owner, gridName)
		Dim info As GridViewDataColumn = grid.Columns(column)
		Dim begin As MethodInfo = owner.GetType().GetMethod(gridName & "_CellBeginEdit", BindingFlags.Instance Or BindingFlags.NonPublic)
		If begin IsNot Nothing Then begin.Invoke(owner, {grid, New GridViewCellCancelEventArgs(grid.Rows(0), info, 0, info.Index)})
		grid.Rows(0).Cells(column).Value = value
		Invoke(owner, gridName & "_CellEndEdit", grid, New GridViewCellEventArgs(grid.Rows(0), info, 0, info.Index))
	End Sub

	Private Shared Function Total(ByVal screen As Other, ByVal description As String) As Decimal
		Dim totals As RadGridView = Member(screen, "TotalsGrid")
		Return CDec(totals.Rows.Cast(Of GridViewRowInfo).First(Function(r) r.Cells("Description").Value = description).Cells("UpTotal").Value)
	End Function

	''' <summary>
	''' A model with 1000 t of softwood lumber (default non-fiber factor 15 kg CO2 eq./t), a source burning
	''' 10 000 GJ of natural gas (upstream 7.5 kg CO2 eq./GJ) and a source whose 200 t CO2 eq. were typed in.
	''' </summary>
	Private Function NewModelWithProductAndFuels(ByRef product As Guid) As Guid
		Dim model As Guid = _DataFacade.NewModel("Other test")
		Dim lumber As Guid = _DataFacade.GetProductDetail(Guid.Empty).Select("Description = 'Softwood lumber'")(0)("ProductGradeID")
		_DataFacade.ProductDetailUpdate(model, Guid.Empty, "Studs", lumber, 1000, 0.5D, 40, 0, 0, 0, Guid.Empty, 0, 0, 0,
			0, 0, 0, Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty)
		product = _DataFacade.GetCarbonInProductDataDetail(model).Rows(0)("CarbonInProductDetailID")

		Dim gas As Guid = _DataFacade.FuelLookup_Get().Select("FuelName = 'Natural gas'")(0)("FuelLookupID")
		Dim boiler As Guid = Guid.NewGuid
		_DataFacade.Emission_Save(model, "Boiler", Guid.Empty, boiler, 0, 0)
		_DataFacade.EmissionFuel_Save(Guid.Empty, boiler, gas, 10000, 56.1D, 0.001D, 0.0001D, 0, 0)
		_DataFacade.Emission_Save(model, "Kiln", Guid.Empty, Guid.NewGuid, 200, 0)
		Return model
	End Function

	''' <summary>
	''' Fuels 10 000 GJ x 7.5 / 1000 = 75 t; user-entered 200 t x 0.15 = 30 t; lumber 1000 t x 15 / 1000 = 15 t;
	''' total 120 t. An upstream factor of 10 for the gas gives 100 t and a total of 145 t.
	''' </summary>
	<Fact>
	Public Sub UpstreamTotalsFollowTheFuelsAndTheEditedFactor()
		Dim product As Guid
		Dim model As Guid = NewModelWithProductAndFuels(product)
		Try
			Utility.ModelID = model
			Using screen As New Other()
				Dim fuels As RadGridView = Member(screen, "FuelsGrid")
				Assert.Equal(1, fuels.Rows.Count)
				Assert.Equal(7.5D, CDec(fuels.Rows(0).Cells("PrecombustionEmissionFactors").Value))
				Assert.Equal(30D, CDec(CType(Member(screen, "UserEnteredGrid"), RadGridView).Rows(0).Cells("UpstreamEmissions").Value))
				Assert.Equal(15D, Total(screen, "Studs"))
				Assert.Equal(75D, Total(screen, "Fuels"))
				Assert.Equal(120D, Total(screen, "Total"))

				EditCell(screen, "FuelsGrid", "PrecombustionEmissionFactors", 10D)
				Assert.Equal(100D, CDec(fuels.Rows(0).Cells("Total").Value))
				Assert.Equal(145D, Total(screen, "Total"))
			End Using
		Finally
			Utility.ModelID = Guid.Empty
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	''' <summary>
	''' A typed factor of 20 gives 20 t; with the calculator, 5000 kg of caustic soda at 1.1 kg CO2 eq./kg over
	''' 1000 t of product is 5.5 kg CO2 eq./t, 5.5 t. Each choice is kept.
	''' </summary>
	<Fact>
	Public Sub ProductFactorChoiceIsKept()
		Dim product As Guid
		Dim model As Guid = NewModelWithProductAndFuels(product)
		Try
			Utility.ModelID = model
			Dim soda As DataRow = _DataFacade.Chemical_Lookup(Guid.Empty, Guid.Empty).Select("ChemicalName = 'Sodium hydroxide (caustic soda)'")(0)
			_DataFacade.CarbonInProductChemical_Insert(product, soda("ChemicalLookupID"), soda("ChemicalName"), soda("EmissionFactorUnits"), soda("EmissionFactor"), 5000)
			Using host As New Form(), screen As New Other()
				' Shown, as on its tab: the product is the current row.
				host.Controls.Add(screen)
				host.Show()
				EditCell(screen, "ProductsGrid", "RoundedResults", 20D)
				Assert.Equal(20D, Total(screen, "Studs"))
				EditCell(screen, "ProductsGrid", "UseCalculator", True)
				Assert.Equal(5.5D, Total(screen, "Studs"))
			End Using
			Dim row As DataRow = _DataFacade.GetNonFiberInputsToManufacturing(model).Rows(0)
			Assert.True(CBool(row("UseCalculator")))
			Assert.Equal(5.5D, CDec(row("RoundedResults")))
		Finally
			Utility.ModelID = Guid.Empty
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	<Fact>
	Public Sub ChemicalIsAddedEditedAndDeleted()
		Dim product As Guid
		Dim model As Guid = NewModelWithProductAndFuels(product)
		Dim captions As New List(Of String)
		Try
			Utility.ModelID = model
			Dim starch As DataRow = _DataFacade.Chemical_Lookup(Guid.Empty, Guid.Empty).Select("ChemicalName = 'Starch'")(0)
			Using list As New CarbonInProductsChemicals(product, "Studs")
				Assert.Equal("Chemicals for Product: Studs", list.Text)
				list.Show()
				Invoke(list, "AddChemicalMenu_Click", list, EventArgs.Empty)
				' Choosing the chemical fills in its defaults; then the quantity is typed.
				EditCell(list, "ChemicalGrid", "Chemical", starch("ChemicalLookupID"))
				EditCell(list, "ChemicalGrid", "Quantity", 1000D)
				Dim row As DataRow = _DataFacade.CarbonInProductChemical_Select(Guid.Empty, product).Rows(0)
				Assert.Equal("Starch", row("ChemicalName"))
				Assert.Equal(CDec(starch("EmissionFactor")), CDec(row("EmissionFactor")))
				Assert.Equal(1000D, CDec(row("Quantity")))

				Dim closer As New Timer With {.Interval = 200}
				AddHandler closer.Tick, Sub()
					For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
						If open IsNot list AndAlso open.Modal Then
							captions.Add(open.Text)
							open.DialogResult = DialogResult.Yes
							open.Close()
						End If
					Next
				End Sub
				closer.Start()
				Invoke(list, "DeleteChemicalMenu_Click", list, EventArgs.Empty)
				closer.Dispose()
			End Using
			Assert.Equal(New String() {"Delete Record"}, captions.ToArray())
			Assert.Equal(0, _DataFacade.CarbonInProductChemical_Select(Guid.Empty, product).Rows.Count)
		Finally
			Utility.ModelID = Guid.Empty
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	''' <summary>
	''' Without products the screen asks for one; a grade without a default factor asks for the calculator.
	''' </summary>
	<Fact>
	Public Sub HintsShowWithoutProductsOrDefaultFactor()
		Dim model As Guid = _DataFacade.NewModel("Other hints test")
		Try
			Utility.ModelID = model
			Using host As New Form(), screen As New Other()
				host.Controls.Add(screen)
				host.Show()
				CType(Member(screen, "TabItem2"), Telerik.WinControls.UI.TabItem).IsSelected = True
				Assert.True(CType(Member(screen, "InfoLabel"), Control).Visible)
				Assert.False(CType(Member(screen, "lblDefaultValueMissing"), Control).Visible)

				Dim mdf As Guid = _DataFacade.GetProductDetail(Guid.Empty).Select("Description = 'Medium density fiberboard'")(0)("ProductGradeID")
				_DataFacade.ProductDetailUpdate(model, Guid.Empty, "MDF", mdf, 500, 0.46D, 20, 0, 0, 0, Guid.Empty, 0, 0, 0,
					0, 0, 0, Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty)
				screen.Refresh()
				Assert.False(CType(Member(screen, "InfoLabel"), Control).Visible)
				Assert.True(CType(Member(screen, "lblDefaultValueMissing"), Control).Visible)
				Assert.Equal(0D, Total(screen, "Total"))

				' Once the product has a factor, the warning goes.
				_DataFacade.UpdateProductRoundedResults(model, _DataFacade.GetCarbonInProductDataDetail(model).Rows(0)("CarbonInProductDetailID"), 1.5D, False)
				screen.Refresh()
				Assert.False(CType(Member(screen, "lblDefaultValueMissing"), Control).Visible)
			End Using
		Finally
			Utility.ModelID = Guid.Empty
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

End Class
