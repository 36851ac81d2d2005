Imports System.Data.Common
Imports System.Reflection
Imports CarbonModeling

''' <summary>
''' Land-based carbon: an area's pools from the land-use values, its save, edit, basis and delete, the summary,
''' and the DataLoader's new land-use value, through the data layer as the land-use screens call it.
''' </summary>
Public Class LandUseTests

	''' <summary>
	''' xUnit gives each test its own instance and facade. Deleting a model in Finally also removes
	''' the areas saved under it, as the model file test shows.
	''' </summary>
	Private ReadOnly _DataFacade As New DataFacade.DataFacade

	''' <summary>
	''' The LookupID comes back as Object and is converted to Guid implicitly. If no row matches,
	''' Rows(0) throws.
	''' </summary>
	Private Function Lookup(ByVal typeCode As String, ByVal code As String) As Guid
		Return _DataFacade.GetLookups(False, typeCode, code).Rows(0)("LookupID")
	End Function

	''' <summary>
	''' The pools grid of a temperate natural broadleaf forest on a moist high-activity clay soil, as
	''' LandUseDataEntry.UpdateParameters asks for it.
	''' </summary>
	Private Function ForestPools(ByVal soil As String) As DataTable
		' Only the soil code varies; every other choice is fixed. HAC gives the ten-row
		' mineral-soil grid and ORGANIC the seven-row grid. Table 0 is the pools grid, one row per
		' pool in display order.
		Return _DataFacade.GetForestCalculations(Lookup("LANDUSETYPE", "FORESTNATURAL"), Lookup("DOMAIN", "TEMPERATE"),
			Lookup("LANDTYPE", "TEMPCONT"), Lookup("CONTINENT", "AMERICAS"), Lookup("PLANTTYPE", "BROADLEAF"),
			Lookup("PLANTAGE", "OVER20"), Lookup("SOILTYPE", soil), Lookup("MOISTURETYPE", "MOIST"), Nothing, Nothing,
			Lookup("ABOVEGROUNDBIOMASS", "75TO150"), 1, Lookup("LITTERPLANT", "BROADLEAFDECID"), Lookup("LITTERMOISTURE", "MOIST"),
			Guid.Empty).Tables(0)
	End Function

	''' <summary>
	''' Takes UserData from each row in the grid's order. SaveForest and SaveGrassland index this
	''' array by that order, so a change in row order would shift every saved pool.
	''' </summary>
	Private Shared Function Values(ByVal pools As DataTable) As Decimal()
		Return pools.Rows.Cast(Of DataRow)().Select(Function(r) CDec(r("UserData"))).ToArray()
	End Function

	''' <summary>
	''' Saves a forest area on a mineral soil the way LandUseDataEntry.SaveProject does (Guid.Empty: a new area).
	''' </summary>
	Private Sub SaveForest(ByVal model As Guid, ByVal area As Guid, ByVal name As String, ByVal hectares As Decimal,
			ByVal life As Decimal, ByVal pools As Decimal())
		' An empty area ID inserts a new area under the model. Any other ID updates that area, and
		' the model ID is then not sent.
		Dim db = _DataFacade.CarbonDatabase
		Dim cmd As DbCommand
		If area <> Guid.Empty Then
			cmd = db.GetStoredProcCommand("LandUseProject_U") : db.AddInParameter(cmd, "@LandUseProjectID", DbType.Guid, area)
		Else
			cmd = db.GetStoredProcCommand("LandUseProject_I") : db.AddInParameter(cmd, "@ModelID", DbType.Guid, model)
		End If
		db.AddInParameter(cmd, "@ProjectName", DbType.String, name)
		db.AddInParameter(cmd, "@Area", DbType.Int32, hectares)
		' Project life is an Int16 parameter, so it tops out at 32767, the bound the screen test
		' probes with 32768.
		db.AddInParameter(cmd, "@ProjectLife", DbType.Int16, life)
		' These choices are the same as ForestPools with HAC soil, whatever pools are passed, so a
		' saved area always reads back as the same temperate natural broadleaf forest.
		db.AddInParameter(cmd, "@LandUseTypeID", DbType.Guid, Lookup("LANDUSETYPE", "FORESTNATURAL"))
		db.AddInParameter(cmd, "@DomainID", DbType.Guid, Lookup("DOMAIN", "TEMPERATE"))
		db.AddInParameter(cmd, "@LandTypeID", DbType.Guid, Lookup("LANDTYPE", "TEMPCONT"))
		db.AddInParameter(cmd, "@PlantTypeID", DbType.Guid, Lookup("PLANTTYPE", "BROADLEAF"))
		db.AddInParameter(cmd, "@ContinentID", DbType.Guid, Lookup("CONTINENT", "AMERICAS"))
		db.AddInParameter(cmd, "@SoilTypeID", DbType.Guid, Lookup("SOILTYPE", "HAC"))
		db.AddInParameter(cmd, "@MoistureTypeID", DbType.Guid, Lookup("MOISTURETYPE", "MOIST"))
		db.AddInParameter(cmd, "@PlantAgeID", DbType.Guid, Lookup("PLANTAGE", "OVER20"))
		db.AddInParameter(cmd, "@BiomassRange", DbType.Guid, Lookup("ABOVEGROUNDBIOMASS", "75TO150"))
		db.AddInParameter(cmd, "@LitterMoistureID", DbType.Guid, Lookup("LITTERMOISTURE", "MOIST"))
		db.AddInParameter(cmd, "@LitterTreeTypeID", DbType.Guid, Lookup("LITTERPLANT", "BROADLEAFDECID"))
		' Pools map by grid row: 0 biomass, 1 its carbon, 2 root-to-shoot ratio, 3 biomass carbon,
		' 4 litter, 5 SOCref, 6 factor, 7 soil carbon and 9 total. Row 8, the non-soil carbon, is
		' not sent.
		db.AddInParameter(cmd, "@AboveGroundBiomass", DbType.Decimal, pools(0))
		db.AddInParameter(cmd, "@AboveGroundBiomassCarbon", DbType.Decimal, pools(1))
		db.AddInParameter(cmd, "@RootToShootRatio", DbType.Decimal, pools(2))
		db.AddInParameter(cmd, "@BiomassTotalCarbon", DbType.Decimal, pools(3))
		db.AddInParameter(cmd, "@ForestLitter", DbType.Decimal, pools(4))
		db.AddInParameter(cmd, "@MineralSoilSOCref", DbType.Decimal, pools(5))
		db.AddInParameter(cmd, "@LandUseDistFactor", DbType.Decimal, pools(6))
		db.AddInParameter(cmd, "@TotalSoilCarbon", DbType.Decimal, pools(7))
		db.AddInParameter(cmd, "@TotalLandUseCarbon", DbType.Decimal, pools(9))
		db.ExecuteNonQuery(cmd)
	End Sub

	''' <summary>
	''' Saves a grassland area on a mineral soil (short of the forest's choices) the way SaveProject does.
	''' </summary>
	Private Sub SaveGrassland(ByVal model As Guid, ByVal name As String, ByVal hectares As Integer, ByVal life As Short)
		' Grassland takes a degradation and a native land type but no continent, plant type, age,
		' biomass range or litter choice. These go to the calculation as Guid.Empty.
		Dim land As Guid = Lookup("LANDUSETYPE", "GRASSLAND"), domain As Guid = Lookup("DOMAIN", "TEMPERATE")
		Dim soil As Guid = Lookup("SOILTYPE", "HAC"), moisture As Guid = Lookup("MOISTURETYPE", "MOIST")
		Dim degradation As Guid = Lookup("DEGRADATIONTYPE", "MODERATE"), landType As Guid = Lookup("LANDTYPE", "NATIVE")
		' The pools come from the same calculation call the forest uses, with grassland choices.
		' Its rows differ, so the indexes below differ from SaveForest's.
		Dim pools As Decimal() = Values(_DataFacade.GetForestCalculations(land, domain, landType, Guid.Empty, Guid.Empty, Guid.Empty, soil,
			moisture, degradation, Nothing, Guid.Empty, 1, Guid.Empty, Guid.Empty, Guid.Empty).Tables(0))
		Dim db = _DataFacade.CarbonDatabase
		Dim cmd As DbCommand = db.GetStoredProcCommand("LandUseProject_I")
		db.AddInParameter(cmd, "@ModelID", DbType.Guid, model)
		db.AddInParameter(cmd, "@ProjectName", DbType.String, name)
		db.AddInParameter(cmd, "@Area", DbType.Int32, hectares)
		db.AddInParameter(cmd, "@ProjectLife", DbType.Int16, life)
		db.AddInParameter(cmd, "@LandUseTypeID", DbType.Guid, land)
		db.AddInParameter(cmd, "@DomainID", DbType.Guid, domain)
		db.AddInParameter(cmd, "@SoilTypeID", DbType.Guid, soil)
		db.AddInParameter(cmd, "@MoistureTypeID", DbType.Guid, moisture)
		db.AddInParameter(cmd, "@LandTypeID", DbType.Guid, landType)
		db.AddInParameter(cmd, "@DegradationID", DbType.Guid, degradation)
		' Rows used: 0 grassland biomass 6.4, 1 SOCref 95, 2 factor 0.95, 3 soil carbon 95 x 0.95
		' = 90.25, and 5 total 96.65. Row 4 is not sent.
		db.AddInParameter(cmd, "@GrassLandBiomass", DbType.Decimal, pools(0))
		db.AddInParameter(cmd, "@MineralSoilSOCref", DbType.Decimal, pools(1))
		db.AddInParameter(cmd, "@LandUseDistFactor", DbType.Decimal, pools(2))
		db.AddInParameter(cmd, "@TotalSoilCarbon", DbType.Decimal, pools(3))
		db.AddInParameter(cmd, "@GrassLandTotalCarbon", DbType.Decimal, pools(5))
		db.ExecuteNonQuery(cmd)
	End Sub

	''' <summary>
	''' The Projects table lists the model's areas with their names, land use and land type text,
	''' and non-soil carbon.
	''' </summary>
	Private Function Areas(ByVal model As Guid) As DataTable
		Return _DataFacade.GetLandUseProjectData(model).Tables("Projects")
	End Function

	<Fact>
	Public Sub ForestPoolsAreComputedFromTheSeededValues()
		Dim pools As DataTable = ForestPools("HAC")
		' Biomass 120 t d.m./ha x carbon fraction 0.47 = 56.4; x (1 + ratio 0.29) = 72.756; + litter 16 = 88.756;
		' soil 95 x factor 1 = 95; total 183.756 tonnes C/ha.
		Assert.Equal(New Decimal() {120D, 56.4D, 0.29D, 72.756D, 16D, 95D, 1D, 95D, 88.756D, 183.756D}, Values(pools))
		' Editable marks the rows the user may type over: biomass, root-to-shoot ratio, litter,
		' SOCref and the factor. The derived carbons and totals are locked.
		Assert.Equal(New String() {"Y", "N", "Y", "N", "Y", "Y", "Y", "N", "N", "N"},
			pools.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Editable"))).ToArray())
		' Edit opens a basis only for a value the user may change.
		Assert.Equal(Lookup("VALUETYPE", "ABOVEGROUNDBIOMASS"), pools.Rows(0)("ParamType"))
		' A locked row has Guid.Empty as its value type, so there is no basis to open for it.
		Assert.Equal(Guid.Empty, pools.Rows(1)("ParamType"))
		' The range comes back as text with a trailing space and is compared as a whole string.
		Assert.Equal("(50 - 250) ", _DataFacade.GetParamRange("ABOVEGROUNDBIOMASS", Lookup("LANDUSETYPE", "FORESTNATURAL"),
			Lookup("DOMAIN", "TEMPERATE"), Lookup("LANDTYPE", "TEMPCONT"), Guid.Empty, Lookup("CONTINENT", "AMERICAS"),
			Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty))
	End Sub

	<Fact>
	Public Sub OrganicSoilTakesTheEmissionFactorOverTheProjectLife()
		Dim pools As DataTable = ForestPools("ORGANIC")
		' An organic soil gives seven rows instead of ten, and the sixth row's parameter text
		' names the emission.
		Assert.Equal(7, pools.Rows.Count)
		Assert.Contains("Emission", CStr(pools.Rows(5)("PoolsParameters")))
		' The grid's edit: 0.68 t C/ha/yr over 50 years comes off the non-soil carbon 88.756.
		Dim recalc As DataRow = _DataFacade.GetForestCalculations(120D, 56.4D, 0.29D, 72.756D, 16D, 0D, 0D, 0D, 0.68D, 88.756D, 50,
			Lookup("SOILTYPE", "ORGANIC")).Rows(0)
		' 88.756 - 0.68 x 50 = 88.756 - 34 = 54.756 t C/ha. The mineral-soil arguments are zero.
		Assert.Equal(54.756D, CDec(recalc("TotalLandUseCarbon")))
		Dim grass As DataRow = _DataFacade.GetGrasslandCalculations(6.4D, 0D, 0D, 0D, 2.5D, 6.4D, 20, Lookup("SOILTYPE", "ORGANIC")).Rows(0)
		' Grassland works the same way: 6.4 - 2.5 x 20 = 6.4 - 50 = -43.6, so a long enough life
		' turns the total negative.
		Assert.Equal(-43.6D, CDec(grass("GrassLandTotalCarbon")))
	End Sub

	''' <summary>
	''' The wizard's first figures on an organic soil already take the project life, as the saved area does:
	''' temperate native moist grassland, biomass 6.4 less 2.5 t C/ha/yr over 10 years = -18.6.
	''' </summary>
	<Fact>
	Public Sub OrganicSoilTotalOnThePoolsTabTakesTheProjectLife()
		Using dialog As New LandUseDataEntry()
			' OnLoad is run without showing the dialog, so its lists are filled before any value
			' is picked.
			Invoke(dialog, "OnLoad", EventArgs.Empty)
			Dim list = Function(name As String) CType(Member(dialog, name), System.Windows.Forms.ComboBox)
			' The life is typed before the choices, so the pools worked out when the organic soil
			' is picked already use 10 years.
			CType(Member(dialog, "ProjectLifeTextBox"), System.Windows.Forms.TextBox).Text = "10"
			list("LandUseTypeList").SelectedValue = Lookup("LANDUSETYPE", "GRASSLAND")
			list("DomainList").SelectedValue = Lookup("DOMAIN", "TEMPERATE")
			list("GrasslandLandTypeList").SelectedValue = Lookup("LANDTYPE", "NATIVE")
			list("GrasslandMoistureTypeList").SelectedValue = Lookup("MOISTURETYPE", "MOIST")
			list("GrasslandSoilTypeList").SelectedValue = Lookup("SOILTYPE", "ORGANIC")
			Dim pools As Telerik.WinControls.UI.RadGridView = Member(dialog, "PoolsGrid")
			' Three rows: the biomass, the yearly emission factor, and the total 6.4 - 2.5 x 10.
			Assert.Equal(New Decimal() {6.4D, 2.5D, -18.6D},
				pools.Rows.Cast(Of Telerik.WinControls.UI.GridViewRowInfo)().Select(Function(r) CDec(r.Cells("UserData").Value)).ToArray())
		End Using
	End Sub

	<Fact>
	Public Sub ChoiceListsNarrowToTheLandUse()
		' Runs the list procedure for a grassland land use in a temperate domain.
		Dim cmd As DbCommand = _DataFacade.CarbonDatabase.GetStoredProcCommand("GetLandUseLookupList_S")
		_DataFacade.CarbonDatabase.AddInParameter(cmd, "@LandUseTypeID", DbType.Guid, Lookup("LANDUSETYPE", "GRASSLAND"))
		_DataFacade.CarbonDatabase.AddInParameter(cmd, "@DomainID", DbType.Guid, Lookup("DOMAIN", "TEMPERATE"))
		' A forest land type left over from an earlier choice does not narrow the grassland lists.
		_DataFacade.CarbonDatabase.AddInParameter(cmd, "@LandTypeID", DbType.Guid, Lookup("LANDTYPE", "TEMPCONT"))
		Dim lists As DataSet = _DataFacade.CarbonDatabase.ExecuteDataSet(cmd)
		Dim landUse As DataTable = lists.Tables(0)
		Assert.Equal("LANDUSETYPE", landUse.Rows(0)("TypeCode"))
		' The land-use list opens with a blank entry whose ID is Guid.Empty. Every list's first
		' row carries its TypeCode, which is how the lists below are found.
		Assert.Equal(Guid.Empty, landUse.Rows(0)("LookupID"))
		' Six rows: the blank entry and five land uses.
		Assert.Equal(6, landUse.Rows.Count)
		Dim landTypes As DataTable = lists.Tables.Cast(Of DataTable)().First(Function(t) CStr(t.Rows(0)("TypeCode")) = "LANDTYPE")
		' First throws if no list has that type code. The codes are compared in order, so a change
		' in the procedure's sort fails this test.
		Assert.Equal(New String() {"NATIVE", "IMPROVED"}, landTypes.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Code"))).ToArray())
		Dim soils As DataTable = lists.Tables.Cast(Of DataTable)().First(Function(t) CStr(t.Rows(0)("TypeCode")) = "SOILTYPE")
		' Soil types for the grassland come back as these four codes in this order.
		Assert.Equal(New String() {"HAC", "LAC", "SANDY", "ORGANIC"}, soils.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("Code"))).ToArray())
	End Sub

	<Fact>
	Public Sub AddedAreaShowsWithItsCarbon()
		Dim model As Guid = _DataFacade.NewModel("Land use add")
		Try
			SaveForest(model, Guid.Empty, "North stand", 100, 50, Values(ForestPools("HAC")))
			Dim area As DataRow = Areas(model).Rows(0)
			' The area's land use and land type come back as display text. Its non-soil carbon is
			' 72.756 biomass carbon + 16 litter = 88.756.
			Assert.Equal("North stand", area("ProjectName"))
			Assert.Equal("Forest - Natural", area("LandUseType"))
			Assert.Equal("Temperate continental forest", area("LandType"))
			Assert.Equal(88.756D, CDec(area("NonSoilCarbon")))
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	<Fact>
	Public Sub EditedAreaKeepsTheOverriddenPool()
		Dim model As Guid = _DataFacade.NewModel("Land use edit")
		Try
			SaveForest(model, Guid.Empty, "East stand", 100, 50, Values(ForestPools("HAC")))
			' The new area is the model's only one, so row 0 of the list is that area.
			Dim id As Guid = Areas(model).Rows(0)("LandUseProjectID")
			' The user overrides the biomass with 200; the grid recomputes the rows that follow from it.
			Dim recalc As DataRow = _DataFacade.GetForestCalculations(200D, 56.4D, 0.29D, 72.756D, 16D, 95D, 1D, 95D, 0D, 88.756D, 50,
				Lookup("SOILTYPE", "HAC")).Rows(0)
			' The pools are collected from the recalculated row in grid order, so SaveForest's
			' indexes line up. The zero emission factor passed above suits the mineral soil.
			Dim pools As Decimal() = {recalc("AboveGroundBiomass"), recalc("AboveGroundBiomassCarbon"), recalc("RootToShootRatio"),
				recalc("BiomassTotalCarbon"), recalc("ForestLitter"), recalc("MineralSoilSOCref"), recalc("LandUseDistFactor"),
				recalc("TotalSoilCarbon"), recalc("TotalNonSoilCarbon"), recalc("TotalLandUseCarbon")}
			' 200 x 0.47 = 94; x 1.29 = 121.26; + 16 = 137.26; + 95 = 232.26.
			Assert.Equal(New Decimal() {200D, 94D, 0.29D, 121.26D, 16D, 95D, 1D, 95D, 137.26D, 232.26D}, pools)
			' Saving with the area's ID updates it in place rather than adding a second area.
			SaveForest(model, id, "East stand", 100, 50, pools)

			' Opening the area again reads it by its ID and fills the grid from the saved pools.
			Dim cmd As DbCommand = _DataFacade.CarbonDatabase.GetStoredProcCommand("LandUseProject_S")
			_DataFacade.CarbonDatabase.AddInParameter(cmd, "@LandUseProjectID", DbType.Guid, id)
			Dim saved As DataRow = _DataFacade.CarbonDatabase.ExecuteDataSet(cmd).Tables(0).Rows(0)
			' The life reads back as 50. The biomass range choice stays as saved, even though the
			' biomass value itself was overridden.
			Assert.Equal("50", CStr(saved("ProjectLife")))
			Assert.Equal(Lookup("ABOVEGROUNDBIOMASS", "75TO150"), saved("BiomassID"))
			' GetUserCalculations returns the stored pools by area ID. NonSoilCarbon 137.26 =
			' 121.26 + 16 comes back although SaveForest never sends row 8.
			Dim stored As DataRow = _DataFacade.GetUserCalculations(id).Rows(0)
			Assert.Equal(200D, CDec(stored("AboveGroundBiomass")))
			Assert.Equal(137.26D, CDec(stored("NonSoilCarbon")))
			Assert.Equal(232.26D, CDec(stored("TotalLandUseCarbon")))
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	<Fact>
	Public Sub SummaryGivesTheYearlyChangePerAreaAndTheTotal()
		Dim model As Guid = _DataFacade.NewModel("Land use summary")
		Try
			Dim summary As DataTable = _DataFacade.GetLandUseSummaryData(model)
			' An empty model still has a Total row, at zero.
			Assert.Equal("Total", summary.Rows(0)("AreaName"))
			Assert.Equal(0D, CDec(summary.Rows(0)("YearlyEmissions")))

			SaveForest(model, Guid.Empty, "Forest A", 100, 50, Values(ForestPools("HAC")))
			' Grassland: 6.4 + 95 x 0.95 = 96.65 tonnes C/ha.
			SaveGrassland(model, "Meadow B", 10, 20)
			summary = _DataFacade.GetLandUseSummaryData(model)
			' The areas come first and Total last.
			Assert.Equal(New String() {"Forest A", "Meadow B", "Total"},
				summary.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("AreaName"))).ToArray())
			' 183.756 / 50 years = 3.67512 t C/ha/yr; x 44/12 = 13.47544 t CO2/ha/yr; x 100 ha = 1347.54 t CO2/yr.
			Assert.Equal("3.68", summary.Rows(0)("DiffProjectCarbon"))
			' The per-hectare figures are text rounded to two places, while YearlyEmissions is a
			' number.
			Assert.Equal("13.48", summary.Rows(0)("TonsProjectCarbon"))
			Assert.Equal(1347.54D, CDec(summary.Rows(0)("YearlyEmissions")))
			' 96.65 / 20 x 44/12 x 10 = 177.19; the Total adds the unrounded figures.
			Assert.Equal(177.19D, CDec(summary.Rows(1)("YearlyEmissions")))
			' 1347.544 + 177.192 = 1524.736, shown as 1524.74. Adding the rounded 1347.54 and
			' 177.19 would give 1524.73.
			Assert.Equal(1524.74D, CDec(summary.Rows(2)("YearlyEmissions")))
			' The Total row has no per-hectare change, so DiffProjectCarbon is empty.
			Assert.Equal("", summary.Rows(2)("DiffProjectCarbon"))
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	<Fact>
	Public Sub BasisIsSavedAndFollowsANewArea()
		Dim model As Guid = _DataFacade.NewModel("Land use basis")
		Try
			Dim biomass As Guid = Lookup("VALUETYPE", "ABOVEGROUNDBIOMASS")
			' While the area is new, the basis is noted under Guid.Empty.
			_DataFacade.LandUseBasis_Save(model, Guid.Empty, Guid.Empty, biomass, "Inventory plots 2020")
			' Reading under Guid.Empty finds the note before any area exists.
			Dim basis As DataTable = _DataFacade.GetLandUseBasis(model, Guid.Empty, biomass)
			Assert.Equal("Inventory plots 2020", basis.Rows(0)("Basis"))

			SaveForest(model, Guid.Empty, "Basis stand", 10, 20, Values(ForestPools("HAC")))
			Dim id As Guid = Areas(model).Rows(0)("LandUseProjectID")
			' After the area is saved, the same note is found under the new area's ID, so the
			' pending basis now belongs to that area.
			basis = _DataFacade.GetLandUseBasis(model, id, biomass)
			Assert.Equal("Inventory plots 2020", basis.Rows(0)("Basis"))

			' Saving with the basis's ID changes it rather than adding another.
			_DataFacade.LandUseBasis_Save(model, basis.Rows(0)("LandUseBasisID"), id, biomass, "Inventory plots 2024")
			basis = _DataFacade.GetLandUseBasis(model, id, biomass)
			' One row after the second save shows the existing basis was changed, not added to.
			Assert.Equal(1, basis.Rows.Count)
			Assert.Equal("Inventory plots 2024", basis.Rows(0)("Basis"))
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	<Fact>
	Public Sub DeletedAreaLeavesListAndSummary()
		Dim model As Guid = _DataFacade.NewModel("Land use delete")
		Try
			SaveForest(model, Guid.Empty, "Gone stand", 100, 50, Values(ForestPools("HAC")))
			SaveGrassland(model, "Kept meadow", 10, 20)
			Dim gone As DataRow = Areas(model).Select("ProjectName = 'Gone stand'")(0)
			_DataFacade.DeleteLandUseProject(gone("LandUseProjectID"))
			Assert.Equal(New String() {"Kept meadow"}, Areas(model).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("ProjectName"))).ToArray())
			Dim summary As DataTable = _DataFacade.GetLandUseSummaryData(model)
			' Only the meadow and Total are left, and the meadow's 177.19 is unchanged by the
			' deletion.
			Assert.Equal(2, summary.Rows.Count)
			Assert.Equal(177.19D, CDec(summary.Rows(1)("YearlyEmissions")))
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	<Fact>
	Public Sub AreasSurviveTheModelFile()
		Dim model As Guid = _DataFacade.NewModel("Land use file")
		Try
			SaveForest(model, Guid.Empty, "Filed stand", 100, 50, Values(ForestPools("HAC")))
			' The whole model comes back as XML in the first cell of the first table.
			Dim xml As String = _DataFacade.ExportModel(model).Tables(0).Rows(0)(0)
			_DataFacade.DeleteModel(model)
			' Deleting the model removes its areas too.
			Assert.Equal(0, Areas(model).Rows.Count)
			' Import restores the model under its own ID. That is why Areas(model) finds the stand
			' again and Finally deletes the model a second time.
			_DataFacade.ImportModel(xml)
			Assert.Equal("Filed stand", Areas(model).Rows(0)("ProjectName"))
			' The imported area's summary matches the 1347.54 t CO2/yr of the same forest saved
			' directly.
			Assert.Equal(1347.54D, CDec(_DataFacade.GetLandUseSummaryData(model).Rows(0)("YearlyEmissions")))
		Finally
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

	<Fact>
	Public Sub DataLoaderAddsALandUseValue()
		Dim db = _DataFacade.CarbonDatabase
		' The count before the insert lets the test check for exactly one new row without assuming
		' what the table already held.
		Dim listed As Integer = db.ExecuteDataSet(db.GetStoredProcCommand("GetLandUseLookupList")).Tables(0).Rows.Count
		' As DataLoader sends it: a list left on its blank entry sends Guid.Empty.
		Dim cmd As DbCommand = db.GetStoredProcCommand("LandUseLookup_I")
		db.AddInParameter(cmd, "@ValueTypeID", DbType.Guid, Lookup("VALUETYPE", "LITTERCARBONSTOCKS"))
		db.AddInParameter(cmd, "@LandUseTypeID", DbType.Guid, Guid.Empty)
		db.AddInParameter(cmd, "@DomainID", DbType.Guid, Lookup("DOMAIN", "BOREAL"))
		db.AddInParameter(cmd, "@LandTypeID", DbType.Guid, Guid.Empty)
		db.AddInParameter(cmd, "@LandSubTypeID", DbType.Guid, Guid.Empty)
		db.AddInParameter(cmd, "@PlantTypeID", DbType.Guid, Lookup("PLANTTYPE", "BROADLEAF"))
		' The remaining six choices are left blank too.
		For Each name As String In {"@ContinentID", "@SoilTypeID", "@MoistureTypeID", "@PlantAgeID", "@AboveGroundBiomassID", "@DegradationID"}
			db.AddInParameter(cmd, name, DbType.Guid, Guid.Empty)
		Next
		db.AddInParameter(cmd, "@Value", DbType.Decimal, 12.5D)
		db.ExecuteNonQuery(cmd)

		Dim grid As DataTable = db.ExecuteDataSet(db.GetStoredProcCommand("GetLandUseLookupList")).Tables(0)
		' A value saved with an empty land use shows LandUseType as null in the list.
		Assert.Equal(listed + 1, grid.Rows.Count)
		Assert.NotEmpty(grid.Select("Domain = 'Boreal' AND PlantType = 'Broadleaf' AND Value = 12.5 AND LandUseType IS NULL"))
		' The new value is the litter of a boreal broadleaf forest, and its range.
		Assert.Equal("(12.5 - 12.5) ", _DataFacade.GetParamRange("LITTERCARBONSTOCKS", Lookup("LANDUSETYPE", "FORESTNATURAL"),
			Lookup("DOMAIN", "BOREAL"), Guid.Empty, Guid.Empty, Guid.Empty, Lookup("PLANTTYPE", "BROADLEAF"), Guid.Empty, Guid.Empty,
			Guid.Empty, Guid.Empty, Guid.Empty))
	End Sub

	<Fact>
	Public Sub AreaEnteredOnTheScreenIsCheckedAndSaved()
		Dim model As Guid = _DataFacade.NewModel("Land use screen")
		Dim captions As New List(Of String)
		Try
			Utility.ModelID = model
			' A Windows Forms timer ticks on the UI thread, so its Tick still fires while a
			' message box's modal loop runs and can close the box.
			Using dialog As New LandUseDataEntry(), closer As New System.Windows.Forms.Timer With {.Interval = 200}
				' Each message box is answered as a user would; the titles of this screen's checks are kept.
				AddHandler closer.Tick, Sub()
					For Each open As System.Windows.Forms.Form In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form).ToList()
						' The dialog itself is skipped and every other modal form is closed. Only
						' the three check titles are recorded, so other boxes don't change the
						' caption list.
						If open IsNot dialog AndAlso open.Modal Then
							If {"Area Name", "Project Area", "Project Life"}.Contains(open.Text) Then captions.Add(open.Text)
							open.Close()
						End If
					Next
				End Sub
				Invoke(dialog, "OnLoad", EventArgs.Empty)
				Dim text = Function(name As String) CType(Member(dialog, name), System.Windows.Forms.TextBox)
				Dim list = Function(name As String) CType(Member(dialog, name), System.Windows.Forms.ComboBox)
				' General › Land use › Pools, as the user picks the choices.
				list("LandUseTypeList").SelectedValue = Lookup("LANDUSETYPE", "FORESTNATURAL")
				list("DomainList").SelectedValue = Lookup("DOMAIN", "TEMPERATE")
				list("BiomassList").SelectedValue = Lookup("ABOVEGROUNDBIOMASS", "75TO150")
				list("LitterMoistureList").SelectedValue = Lookup("LITTERMOISTURE", "MOIST")
				' Land type, continent and soil are not picked here; they settle on these values
				' once the other choices are made.
				Assert.Equal(Lookup("LANDTYPE", "TEMPCONT"), list("LandTypeList").SelectedValue)
				Assert.Equal(Lookup("CONTINENT", "AMERICAS"), list("ContinentList").SelectedValue)
				Assert.Equal(Lookup("SOILTYPE", "HAC"), list("SoilTypeList").SelectedValue)

				' The closer starts only now, so the picks above run with no boxes being closed.
				closer.Start()
				Dim saveWith = Sub(name As String, area As String, life As String)
					text("ProjectNameTextbox").Text = name : text("AreaTextBox").Text = area : text("ProjectLifeTextBox").Text = life
					' The handler is invoked directly with the dialog as sender. Each failed check
					' shows a box that the timer closes.
					Invoke(dialog, "SaveButton_Click", dialog, EventArgs.Empty)
				End Sub
				' A blank name, an area of 0.4, a life of 0 and a life of 32768 (one past the
				' Int16 limit of 32767) each fail one check before anything is saved.
				saveWith("  ", "100", "50")
				saveWith("South stand", "0.4", "50")
				saveWith("South stand", "100", "0")
				saveWith("South stand", "100", "32768")
				' Four captions, with the life check twice, and no area saved.
				Assert.Equal(New String() {"Area Name", "Project Area", "Project Life", "Project Life"}, captions.ToArray())
				Assert.Equal(0, Areas(model).Rows.Count)
				saveWith("South stand", "100", "50")
				closer.Stop()
			End Using
			Dim saved As DataRow = Areas(model).Rows(0)
			Assert.Equal("South stand", saved("ProjectName"))
			' The screen's save gives the same 88.756 non-soil carbon and 1347.54 t CO2/yr as the
			' same forest saved through SaveForest.
			Assert.Equal(88.756D, CDec(saved("NonSoilCarbon")))
			Assert.Equal(1347.54D, CDec(_DataFacade.GetLandUseSummaryData(model).Rows(0)("YearlyEmissions")))
		Finally
			Utility.ModelID = Guid.Empty
			_DataFacade.DeleteModel(model)
		End Try
	End Sub

End Class
