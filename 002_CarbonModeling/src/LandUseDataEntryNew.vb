' A three-tab Windows Forms editor that creates or updates a land use carbon project: general
' details, land use classification lists, and a grid of carbon pool parameters. Each list or text
' change goes through ControlEvents. That handler saves the current list choices into _ListValues
' and rebinds the lists, then rebuilds the summary, reloads the pool grid from the data facade,
' and rewrites its parameter labels with ranges. The lower-cased text of LandUseTypeList chooses
' the branch in most methods. The pool grid's row layout is detected by whether a parameter label
' contains "Emission". While _Loading is set, the change handler does nothing, so filling lists is
' not treated as user input. Saving runs an insert or update stored procedure on the carbon
' database and then closes the form.
Imports DataFacade
Imports Microsoft.Practices.EnterpriseLibrary.Data
Public Class LandUseDataEntryNew
    ''' <summary>
    ''' Field initializers run in declaration order, and _LookupDatabase is read from this instance
    ''' on the next line, so this field must stay declared first or the database initializer would
    ''' dereference Nothing.
    ''' </summary>
    Private _DataFacade As New DataFacade.DataFacade
    Private _LookupDatabase As Database = _DataFacade.CarbonDatabase
    ''' <summary>
    ''' Holds the data set returned by the last GetLandUseLookups call; each call replaces it
    ''' wholesale rather than merging.
    ''' </summary>
    Private _LookupData As DataSet
    Private _LandUseProjectID As Guid
    Private _Step As Integer = 0
    ''' <summary>
    ''' Maps a combo box's Name to its last selected Guid. CreateDictionary seeds the keys and
    ''' SaveListValues overwrites them. ComboConatins reads an entry by the list's Name, so keys
    ''' must match control names exactly; reading a key that was never added throws
    ''' KeyNotFoundException.
    ''' </summary>
    Private _ListValues As New Dictionary(Of String, Guid)
    ''' <summary>
    ''' While True, ControlEvents returns immediately. Load sets it around the whole initial fill,
    ''' and LoadLists sets it around rebinding, because assigning a DataSource raises
    ''' SelectedIndexChanged, which would otherwise re-enter the handler.
    ''' </summary>
    Private _Loading As Boolean = False
    ''' <summary>
    ''' Lookup rows with LookupId and Information columns; UpdateHelp filters this table to show
    ''' help for the selected list value.
    ''' </summary>
    Private _SystemLookups As DataTable
    ''' <summary>
    ''' Source rows for the land use type and domain lists. LoadLists sorts its first table's
    ''' DefaultView and takes distinct pairs from it, so that view's Sort property is shared state
    ''' between the two list builds.
    ''' </summary>
    Private _LanduseLookups As DataSet

    Public Property LandUseProjectID() As Guid
        Get
            Return _LandUseProjectID
        End Get
        Set(ByVal value As Guid)
            _LandUseProjectID = value
        End Set
    End Property
    ''' <summary>
    ''' Maps the case-insensitive display text of LandUseTypeList to the enumeration. Text that
    ''' matches none of the five labels leaves lt unassigned, so the enumeration's default value is
    ''' returned.
    ''' </summary>
    Private ReadOnly Property LandUseType() As Utility.LandUseTypes
        Get
            Dim lt As Utility.LandUseTypes
            Select Case LandUseTypeList.Text.ToLower
                Case "grass land"
                    lt = Utility.LandUseTypes.GrassLand
                Case "crop land"
                    lt = Utility.LandUseTypes.CropLand
                Case "forest - natural"
                    lt = Utility.LandUseTypes.ForestNatural
                Case "forest - plantation"
                    lt = Utility.LandUseTypes.ForestPlantation
                Case "settlement"
                    lt = Utility.LandUseTypes.Settlement
            End Select
            Return lt
        End Get
    End Property
    ''' <summary>
    ''' Constructor for a new project: _LandUseProjectID keeps its default, so Load skips the edit
    ''' path. Turning off column generation keeps the grid's defined columns; the code reads cells
    ''' by the names UserData, PoolsParameters, CurrentValue, Editable, Basis and ParamType, so
    ''' those columns must stay defined on the grid.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        Me.PoolsGrid.MasterGridViewTemplate.AutoGenerateColumns = False
        _LanduseLookups = _DataFacade.GetLanduseLookups()


        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Constructor for editing: storing the ID before Load runs is what makes Load call FillVars
    ''' and FillUserCalculations. Otherwise it matches the parameterless constructor.
    ''' </summary>
    Public Sub New(ByVal LandUseProjectID As Guid)

        ' This call is required by the designer.
        InitializeComponent()
        Me.PoolsGrid.MasterGridViewTemplate.AutoGenerateColumns = False
        Me._LandUseProjectID = LandUseProjectID
        _LanduseLookups = _DataFacade.GetLanduseLookups()
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Empties the saved list selections and unbinds both grids when the form closes. SaveProject
    ''' ends with Close, so this also runs after every successful save.
    ''' </summary>
    Private Sub LandUseDataEntry_FormClosing(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        _ListValues.Clear()
        Me.SummaryGrid.DataSource = Nothing
        Me.PoolsGrid.DataSource = Nothing

    End Sub
    ''' <summary>
    ''' Builds the form's state in a fixed order. The dictionary must exist before any LoadLists or
    ''' SaveListValues call, because they index it by key. _Loading stays True until the end so
    ''' selections made here do not trigger ControlEvents. The edit path runs only for a non-empty
    ''' project ID.
    ''' </summary>
    Private Sub LandUseDataEntry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Cursor = Cursors.WaitCursor
            'Initialize collection
            _ListValues.Clear()
            ' Clear comes first because Dictionary.Add throws on a duplicate key, which would
            ' happen if these keys were added again to a populated dictionary.
            CreateDictionary()
            _Loading = True
            'load lookups for land use
            GetLandUseLookups(False)
            'load system lookups (for help)
            _SystemLookups = _DataFacade.GetLookups(False, String.Empty, String.Empty)
            'Load lists with initial values
            LoadLists(True)


            'If we are editing a project, fill the info
            If Not _LandUseProjectID.Equals(Guid.Empty) Then
                ' FillVars selects the saved list values and calls UpdateParameters, which binds
                ' PoolsGrid. FillUserCalculations then overwrites the UserData cells of those
                ' bound rows, so it must follow. UpdateRanges comes last because it rewrites the
                ' freshly bound label text.
                FillVars()
                FillUserCalculations()
                UpdateRanges()
                LandUseTypeList.SelectAll()
            End If

            GeneralTab.IsSelected = True
            _Loading = False


        Catch ex As Exception
            handleError(ex, "LandUseDataEntry_Load")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' One handler for four wizard buttons, dispatched on the RadButton's Name. PoolsPreviousButton
    ''' and GeneralNextButton both land on the land use tab; renaming a button in the designer
    ''' silently stops its navigation.
    ''' </summary>
    Private Sub NavButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GeneralNextButton.Click, _
            LandUseNextButton.Click, PoolsPreviousButton.Click, LandUsePreviousButton.Click
        Try
            Cursor = Cursors.WaitCursor
            'Determine which button was pressed
            Select Case CType(sender, Telerik.WinControls.UI.RadButton).Name
                Case "GeneralNextButton", "PoolsPreviousButton"
                    LanduseTab.IsSelected = True
                Case "LandUseNextButton"
                    PoolsTab.IsSelected = True
                Case "LandUsePreviousButton"
                    GeneralTab.IsSelected = True
            End Select

        Catch ex As Exception
            handleError(ex, "NavButton_Click")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

#Region " Control Events "
    ''' <summary>
    ''' Central change handler for every classification list and the project life and area boxes. A
    ''' combo box change with a selected value saves selections, rebinds lists, restores them and
    ''' shows help. Text box changes skip straight to the refresh steps. UpdateParameters rebinds
    ''' the grid before UpdateRanges edits the new labels, and ShowGroup runs last to show the panel
    ''' for the current type.
    ''' </summary>
    Private Sub ControlEvents(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles PlantTypeList.SelectedIndexChanged, SoilMoistureTypeList.SelectedIndexChanged, _
                SoilTypeList.SelectedIndexChanged, _
               BiomassList.SelectedIndexChanged, LandTypeList.SelectedIndexChanged, _
               LitterMoistureList.SelectedIndexChanged, LitterTreeTypeList.SelectedIndexChanged, _
               PlantAgeList.SelectedIndexChanged, ContinentList.SelectedIndexChanged, DomainList.SelectedIndexChanged, _
               CroplandLandTypeList.SelectedIndexChanged, CroplandLandSubTypeList.SelectedIndexChanged, CroplandMoistureTypeList.SelectedIndexChanged, _
               CroplandSoilTypeList.SelectedIndexChanged, CroplandContinentList.SelectedIndexChanged, CroplandSoilMoistureList.SelectedIndexChanged, _
               GrasslandLandTypeList.SelectedIndexChanged, GrasslandSoilTypeList.SelectedIndexChanged, GrasslandMoistureTypeList.SelectedIndexChanged, _
               GrasslandDegradationList.SelectedIndexChanged, LandUseTypeList.SelectedIndexChanged, PlantTypeList.SelectedIndexChanged, _
               ProjectLifeTextBox.TextChanged, AreaTextBox.TextChanged, ProjectLifeTextBox.TextChanged
        Try
            ' LoadLists assigns DataSource, which raises SelectedIndexChanged on these lists; this
            ' guard stops that from re-entering the handler.
            If _Loading Then Exit Sub
            If TypeOf sender Is ComboBox Then
                Dim cb As ComboBox = CType(sender, ComboBox)
                If Not IsNothing(cb.SelectedValue) Then
                    ' The snapshot must precede LoadLists(False), which looks up the saved Guids
                    ' by list name to reselect them after rebinding.
                    SaveListValues()
                    UpdateLookupFilters()
                    LoadLists(False)
                    UpdateHelp(cb.SelectedValue)

                End If
            End If
            UpdateSummary()
            UpdateParameters()
            UpdateRanges()
            ShowGroup()
        Catch ex As Exception
            handleError(ex, "ControlEvents")
        End Try


    End Sub
#End Region

    ''' <summary>
    ''' Saves only when ValidateData(True) returns True. Any exception from SaveProject, including a
    ''' database failure, is reported here and leaves the form open because Close is never reached.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles SaveButton.Click
        Try
            Cursor = Cursors.WaitCursor
            If ValidateData(True) Then
                SaveProject()
            End If
        Catch ex As Exception
            handleError(ex, "SaveButton_Click")
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Brings the group panel for the current land use type to the front; settlement and any other
    ''' text match the empty Case Else and change nothing.
    ''' </summary>
    Private Sub NextButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Cursor = Cursors.WaitCursor
            Select Case LandUseTypeList.Text.ToLower
                Case "grass land"
                    GrasslandGroup.BringToFront()
                Case "crop land"
                    CroplandGroup.BringToFront()
                Case "forest - natural", "forest - plantation"
                    ForestGroup.BringToFront()
                Case Else
            End Select

        Catch ex As Exception
            handleError(ex, "NextButton_Click")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Cancels editing on rows whose Editable cell is "N". DataBindingComplete paints the same rows
    ''' beige, so locked rows are marked and also cannot be changed.
    ''' </summary>
    Private Sub PoolsGrid_CellBeginEdit(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellCancelEventArgs) Handles PoolsGrid.CellBeginEdit
        If CType(sender, Telerik.WinControls.UI.RadGridView).CurrentRow.Cells("Editable").Value = "N" Then
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' After a pool value is edited, recalculates all pool rows through the land use type's own
    ''' routine. Conversion errors, such as an empty project life in the grassland or cropland
    ''' routines, surface through handleError.
    ''' </summary>
    Private Sub PoolsGrid_CellEndEdit(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles PoolsGrid.CellEndEdit
        Try
            Cursor = Cursors.WaitCursor
            Select Case LandUseTypeList.Text.ToLower
                Case "grass land"
                    PoolsGridUpdateGrassland()
                Case "crop land"
                    PoolsGridUpdateCropland()
                Case "forest - natural", "forest - plantation"
                    PoolsGridUpdateForest()
                Case "settlement"
                    PoolsGridUpdateSettlement()
            End Select

        Catch ex As Exception
            handleError(ex, "PoolsGrid_CellEndEdit")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub UpdateLookupFilters()


    End Sub


    ''' <summary>
    ''' Finds the help text by building a DataTable.Select filter on LookupId from the Guid's string
    ''' form. Only the first matching row is used, and no match clears the help box.
    ''' </summary>
    Private Sub UpdateHelp(ByVal lookupValue As Guid)

        Dim dv() As DataRow = _SystemLookups.Select("LookupId = '" & lookupValue.ToString & "'")
        If dv.Length > 0 Then
            Me.HelpTextbox.Text = dv(0)("Information").ToString
        Else
            HelpTextbox.Text = ""
        End If
    End Sub
    Private Sub PoolsGridUpdateSettlement()
        Dim SettlementTotalCarbon As Decimal = CDec(Me.PoolsGrid.Rows(0).Cells("UserData").Value)

    End Sub
    ''' <summary>
    ''' Reads the cropland pool rows by position. Row 0 is always biomass. If row 1's label contains
    ''' "Emission", the grid has three rows (biomass, emission factor, total carbon); otherwise it
    ''' has five (biomass, mineral soil reference, disturbance factor, total soil carbon, total
    ''' carbon). Values not present in the chosen layout stay at Decimal zero when passed to the
    ''' calculation.
    ''' </summary>
    Private Sub PoolsGridUpdateCropland()
        Dim CropLandBiomass As Decimal = CDec(Me.PoolsGrid.Rows(0).Cells("UserData").Value)
        Dim MineralSoilSOCref As Decimal
        Dim LandUseDistFactor As Decimal
        Dim TotalSoilCarbon As Decimal
        Dim EmissionFactor As Decimal
        Dim CropLandTotalCarbon As Decimal

        ' Project life below is parsed with CInt and then narrowed with CShort. For example, "25"
        ' becomes 25, while an empty box, non-numeric text or a value above 32767 throws.
        If Me.PoolsGrid.Rows(1).Cells("PoolsParameters").Value.ToString.Contains("Emission") Then
            EmissionFactor = CDec(Me.PoolsGrid.Rows(1).Cells("UserData").Value)
            CropLandTotalCarbon = CDec(Me.PoolsGrid.Rows(2).Cells("UserData").Value)
        Else
            MineralSoilSOCref = CDec(Me.PoolsGrid.Rows(1).Cells("UserData").Value)
            LandUseDistFactor = CDec(Me.PoolsGrid.Rows(2).Cells("UserData").Value)
            TotalSoilCarbon = CDec(Me.PoolsGrid.Rows(3).Cells("UserData").Value)
            CropLandTotalCarbon = CDec(Me.PoolsGrid.Rows(4).Cells("UserData").Value)
        End If

        'lett's calculate
        Dim dtVals As DataTable = _DataFacade.GetCroplandCalculations(CropLandBiomass, MineralSoilSOCref, LandUseDistFactor, TotalSoilCarbon, _
                                                       EmissionFactor, CropLandTotalCarbon, _
                                                       CShort(CInt(Me.ProjectLifeTextBox.Text)), CType(Me.CroplandSoilTypeList.SelectedValue, Guid))


        ' Writes the recalculated values from the first returned row back into the same positions
        ' that were read, using the same "Emission" test to pick the layout.
        Me.PoolsGrid.Rows(0).Cells("UserData").Value = dtVals.Rows(0).Item("CropLandBiomass")
        If Me.PoolsGrid.Rows(1).Cells("PoolsParameters").Value.ToString.Contains("Emission") Then
            Me.PoolsGrid.Rows(1).Cells("UserData").Value = dtVals.Rows(0).Item("EmissionFactor")
            Me.PoolsGrid.Rows(2).Cells("UserData").Value = dtVals.Rows(0).Item("CropLandTotalCarbon")
        Else
            Me.PoolsGrid.Rows(1).Cells("UserData").Value = dtVals.Rows(0).Item("MineralSoilSOCref")
            Me.PoolsGrid.Rows(2).Cells("UserData").Value = dtVals.Rows(0).Item("LandUseDistFactor")
            Me.PoolsGrid.Rows(3).Cells("UserData").Value = dtVals.Rows(0).Item("TotalSoilCarbon")
            Me.PoolsGrid.Rows(4).Cells("UserData").Value = dtVals.Rows(0).Item("CropLandTotalCarbon")
        End If

    End Sub

    ''' <summary>
    ''' Grassland version of the cropland recalculation, with the same two row layouts detected from
    ''' row 1's label and the same CInt-then-CShort project life parse. It sends
    ''' GrasslandSoilTypeList's value as the soil type.
    ''' </summary>
    Private Sub PoolsGridUpdateGrassland()
        Dim GrassLandBiomass As Decimal = CDec(Me.PoolsGrid.Rows(0).Cells("UserData").Value)
        Dim MineralSoilSOCref As Decimal
        Dim LandUseDistFactor As Decimal
        Dim TotalSoilCarbon As Decimal
        Dim EmissionFactor As Decimal
        Dim GrasslandTotalCarbon As Decimal

        If Me.PoolsGrid.Rows(1).Cells("PoolsParameters").Value.ToString.Contains("Emission") Then
            EmissionFactor = CDec(Me.PoolsGrid.Rows(1).Cells("UserData").Value)
            GrasslandTotalCarbon = CDec(Me.PoolsGrid.Rows(2).Cells("UserData").Value)
        Else
            MineralSoilSOCref = CDec(Me.PoolsGrid.Rows(1).Cells("UserData").Value)
            LandUseDistFactor = CDec(Me.PoolsGrid.Rows(2).Cells("UserData").Value)
            TotalSoilCarbon = CDec(Me.PoolsGrid.Rows(3).Cells("UserData").Value)
            GrasslandTotalCarbon = CDec(Me.PoolsGrid.Rows(4).Cells("UserData").Value)
        End If

        'lett's calculate
        Dim dtVals As DataTable = _DataFacade.GetGrasslandCalculations(GrassLandBiomass, MineralSoilSOCref, LandUseDistFactor, TotalSoilCarbon, _
                                                       EmissionFactor, GrasslandTotalCarbon, _
                                                       CShort(CInt(Me.ProjectLifeTextBox.Text)), CType(Me.GrasslandSoilTypeList.SelectedValue, Guid))


        Me.PoolsGrid.Rows(0).Cells("UserData").Value = dtVals.Rows(0).Item("GrassLandBiomass")
        If Me.PoolsGrid.Rows(1).Cells("PoolsParameters").Value.ToString.Contains("Emission") Then
            Me.PoolsGrid.Rows(1).Cells("UserData").Value = dtVals.Rows(0).Item("EmissionFactor")
            Me.PoolsGrid.Rows(2).Cells("UserData").Value = dtVals.Rows(0).Item("GrassLandTotalCarbon")
        Else
            Me.PoolsGrid.Rows(1).Cells("UserData").Value = dtVals.Rows(0).Item("MineralSoilSOCref")
            Me.PoolsGrid.Rows(2).Cells("UserData").Value = dtVals.Rows(0).Item("LandUseDistFactor")
            Me.PoolsGrid.Rows(3).Cells("UserData").Value = dtVals.Rows(0).Item("TotalSoilCarbon")
            Me.PoolsGrid.Rows(4).Cells("UserData").Value = dtVals.Rows(0).Item("GrassLandTotalCarbon")
        End If


    End Sub

    ''' <summary>
    ''' Forest pools use a longer grid. Rows 0 to 4 are always above-ground biomass, its carbon,
    ''' root-to-shoot ratio, biomass total carbon and litter. Row 5's label decides the tail: with
    ''' "Emission" it is emission factor and total (rows 5–6); otherwise it is mineral soil
    ''' reference, disturbance factor, total soil carbon and total (rows 5–8).
    ''' </summary>
    Private Sub PoolsGridUpdateForest()
        Dim AboveGroundBiomass As Decimal = CDec(Me.PoolsGrid.Rows(0).Cells("UserData").Value)
        Dim AboveGroundBiomassCarbon As Decimal = CDec(Me.PoolsGrid.Rows(1).Cells("UserData").Value)
        Dim RootToShootRatio As Decimal = CDec(Me.PoolsGrid.Rows(2).Cells("UserData").Value)
        Dim BiomassTotalCarbon As Decimal = CDec(Me.PoolsGrid.Rows(3).Cells("UserData").Value)
        Dim ForestLitter As Decimal = CDec(Me.PoolsGrid.Rows(4).Cells("UserData").Value)
        Dim MineralSoilSOCref As Decimal
        Dim LandUseDistFactor As Decimal
        Dim TotalSoilCarbon As Decimal
        Dim EmissionFactor As Decimal
        Dim TotalLandUseCarbon As Decimal

        If Me.PoolsGrid.Rows(5).Cells("PoolsParameters").Value.ToString.Contains("Emission") Then
            EmissionFactor = CDec(Me.PoolsGrid.Rows(5).Cells("UserData").Value)
            TotalLandUseCarbon = CDec(Me.PoolsGrid.Rows(6).Cells("UserData").Value)
        Else
            MineralSoilSOCref = CDec(Me.PoolsGrid.Rows(5).Cells("UserData").Value)
            LandUseDistFactor = CDec(Me.PoolsGrid.Rows(6).Cells("UserData").Value)
            TotalSoilCarbon = CDec(Me.PoolsGrid.Rows(7).Cells("UserData").Value)
            TotalLandUseCarbon = CDec(Me.PoolsGrid.Rows(8).Cells("UserData").Value)
        End If
        Dim myProjectLife As Integer
        ' Unlike the grassland and cropland routines, an empty project life is sent as 0 here.
        ' Non-numeric text still throws in CInt, and values above 32767 throw in CShort.
        If ProjectLifeTextBox.Text.Length = 0 Then myProjectLife = 0 Else myProjectLife = CInt(Me.ProjectLifeTextBox.Text)
        Dim dtVals As DataTable = _DataFacade.GetForestCalculations(AboveGroundBiomass, AboveGroundBiomassCarbon, RootToShootRatio, BiomassTotalCarbon, ForestLitter,
                                                        MineralSoilSOCref, LandUseDistFactor, TotalSoilCarbon,
                                                       EmissionFactor, TotalLandUseCarbon,
                                                        CShort(myProjectLife), CType(Me.SoilTypeList.SelectedValue, Guid))

        Me.PoolsGrid.Rows(0).Cells("UserData").Value = dtVals.Rows(0).Item("AboveGroundBiomass")
        Me.PoolsGrid.Rows(1).Cells("UserData").Value = dtVals.Rows(0).Item("AboveGroundBiomassCarbon")
        Me.PoolsGrid.Rows(2).Cells("UserData").Value = dtVals.Rows(0).Item("RootToShootRatio")
        Me.PoolsGrid.Rows(3).Cells("UserData").Value = dtVals.Rows(0).Item("BiomassTotalCarbon")
        Me.PoolsGrid.Rows(4).Cells("UserData").Value = dtVals.Rows(0).Item("ForestLitter")

        If Me.PoolsGrid.Rows(5).Cells("PoolsParameters").Value.ToString.Contains("Emission") Then
            Me.PoolsGrid.Rows(5).Cells("UserData").Value = dtVals.Rows(0).Item("EmissionFactor")
            Me.PoolsGrid.Rows(6).Cells("UserData").Value = dtVals.Rows(0).Item("TotalLandUseCarbon")
        Else
            Me.PoolsGrid.Rows(5).Cells("UserData").Value = dtVals.Rows(0).Item("MineralSoilSOCref")
            Me.PoolsGrid.Rows(6).Cells("UserData").Value = dtVals.Rows(0).Item("LandUseDistFactor")
            Me.PoolsGrid.Rows(7).Cells("UserData").Value = dtVals.Rows(0).Item("TotalSoilCarbon")
            Me.PoolsGrid.Rows(8).Cells("UserData").Value = dtVals.Rows(0).Item("TotalLandUseCarbon")
        End If
        ' Mirrors the recalculated above-ground biomass into the label, the same way
        ' UpdateParameters and UpdateForestRanges do.
        Me.AGBMLabel.Text = Me.PoolsGrid.Rows(0).Cells("UserData").Value.ToString


    End Sub
    ''' <summary>
    ''' Returns a Boolean boxed as Object. Only the project name and project life are checked. With
    ''' Saving False, it never returns False: it only turns the project life text red or black. With
    ''' Saving True, each failing check shows a message, moves to the General tab and focuses the
    ''' field. If both fail, the second message and focus win.
    ''' </summary>
    Private Function ValidateData(ByVal Saving As Boolean) As Object
        Dim ret As Boolean = True
        If ProjectNameTextbox.Text.Trim.Length = 0 Then
            If Saving Then
                MsgBox("You must enter a project name.", MsgBoxStyle.Information, "Project Name")
                GeneralTab.IsSelected = True
                ProjectNameTextbox.Focus()
                ret = False
            End If
        End If

        ' IsNumeric accepts text such as "1.5" that later conversions round or reject, so passing
        ' here does not guarantee the CShort conversions elsewhere succeed.
        If Not IsNumeric(ProjectLifeTextBox.Text) Then
            ProjectLifeTextBox.ForeColor = Color.Red
            If Saving Then
                MsgBox("The Project life must be a numeric value.", MsgBoxStyle.Information, "Project Life")
                GeneralTab.IsSelected = True
                ProjectLifeTextBox.Focus()
                ProjectLifeTextBox.SelectAll()
                ret = False
            End If
        Else
            ProjectLifeTextBox.ForeColor = Color.Black
        End If

        Return ret


    End Function
#Region " Ranges "

    ''' <summary>
    ''' Fills range placeholders in the parameter labels for the current land use type, then
    ''' best-fits the label column so the longer text shows in full.
    ''' </summary>
    Private Sub UpdateRanges()
        Select Case LandUseTypeList.Text.ToLower
            Case "grass land"
                UpdateGrasslandRanges()
            Case "crop land"
                UpdateCroplandRanges()
            Case "forest - natural", "forest - plantation"
                UpdateForestRanges()
            Case "settlement"
                UpdateSettlementRanges()
        End Select


        Me.PoolsGrid.Columns(0).BestFit()
    End Sub
    ''' <summary>
    ''' Settlement has one meaningful row. Row 0 loses its "[XX(YY)]" placeholder; other rows are
    ''' written back unchanged.
    ''' </summary>
    Private Sub UpdateSettlementRanges()
        Dim i As Integer
        Dim temp As String

        For i = 0 To Me.PoolsGrid.Rows.Count - 1
            temp = Me.PoolsGrid.Rows(i).Cells("PoolsParameters").Value.ToString
            If i = 0 Then
                temp = temp.Replace("[XX(YY)]", "")
            End If
            Me.PoolsGrid.Rows(i).Cells("PoolsParameters").Value = temp
        Next

    End Sub
    ''' <summary>
    ''' The labels carry placeholder tokens. Rows without a range lose the whole "[XX(YY)]". Rows
    ''' with a range get "XX" replaced by the row's CurrentValue plus a space, then "(YY)" replaced
    ''' by the looked-up range. For example, "Litter [XX(YY)]" with CurrentValue 12 and range R
    ''' becomes "Litter [12 R]". Once replaced, the tokens are gone, so repeat calls change nothing
    ''' until the grid is rebound.
    ''' </summary>
    Private Sub UpdateForestRanges()
        Dim i As Integer
        Dim temp As String
        Dim range As String = ""
        For i = 0 To Me.PoolsGrid.Rows.Count - 1
            temp = Me.PoolsGrid.Rows(i).Cells("PoolsParameters").Value.ToString
            ' Row 5's label picks the layout, as in PoolsGridUpdateForest. With an emission
            ' factor, row 5 takes the EMISSIONFACTORS range; otherwise rows 5 and 6 take the soil
            ' organic carbon and land use disturbance ranges.
            If Me.PoolsGrid.Rows(5).Cells("PoolsParameters").Value.ToString.Contains("Emission") Then

                Select Case i
                    Case 1, 3, 6, 7
                        temp = temp.Replace("[XX(YY)]", "")
                        range = ""
                    Case 0
                        temp = temp.Replace("XX", Me.PoolsGrid.Rows(i).Cells("CurrentValue").Value.ToString & " ")
                        range = GetRange("ABOVEGROUNDBIOMASS")
                    Case 2
                        temp = temp.Replace("XX", Me.PoolsGrid.Rows(i).Cells("CurrentValue").Value.ToString & " ")
                        range = GetRange("RATIOBELOWGROUNDBIOMASS")
                    Case 4
                        temp = temp.Replace("XX", Me.PoolsGrid.Rows(i).Cells("CurrentValue").Value.ToString & " ")
                        range = GetRange("LITTERCARBONSTOCKS")
                    Case 5
                        temp = temp.Replace("XX", Me.PoolsGrid.Rows(i).Cells("CurrentValue").Value.ToString & " ")
                        range = GetRange("EMISSIONFACTORS")

                End Select

            Else
                Select Case i
                    Case 1, 3, 7, 8
                        temp = temp.Replace("[XX(YY)]", "")
                        range = ""
                    Case 0
                        temp = temp.Replace("XX", Me.PoolsGrid.Rows(i).Cells("CurrentValue").Value.ToString & " ")
                        range = GetRange("ABOVEGROUNDBIOMASS")
                    Case 2
                        temp = temp.Replace("XX", Me.PoolsGrid.Rows(i).Cells("CurrentValue").Value.ToString & " ")
                        range = GetRange("RATIOBELOWGROUNDBIOMASS")
                    Case 4
                        temp = temp.Replace("XX", Me.PoolsGrid.Rows(i).Cells("CurrentValue").Value.ToString & " ")
                        range = GetRange("LITTERCARBONSTOCKS")
                    Case 5
                        temp = temp.Replace("XX", Me.PoolsGrid.Rows(i).Cells("CurrentValue").Value.ToString & " ")
                        range = GetRange("SOILORGANICCSTOCKS")

                    Case 6
                        temp = temp.Replace("XX", Me.PoolsGrid.Rows(i).Cells("CurrentValue").Value.ToString & " ")
                        range = GetRange("LANDUSEDISTURBANCEFACTOR")

                End Select
            End If

            Me.AGBMLabel.Text = Me.PoolsGrid.Rows(0).Cells("UserData").Value.ToString
            ' Applied to every row. Rows that already lost "[XX(YY)]" are unaffected, and an empty
            ' range simply removes "(YY)".
            temp = temp.Replace("(YY)", range)
            Me.PoolsGrid.Rows(i).Cells("PoolsParameters").Value = temp
        Next

    End Sub
    ''' <summary>
    ''' Grassland rows: rows 0 and 2 lose their placeholders, and row 1 gets the current value and
    ''' the EMISSIONFACTORS range whichever layout the grid has.
    ''' </summary>
    Private Sub UpdateGrasslandRanges()
        Dim i As Integer
        Dim temp As String
        Dim range As String = ""
        For i = 0 To Me.PoolsGrid.Rows.Count - 1
            temp = Me.PoolsGrid.Rows(i).Cells("PoolsParameters").Value.ToString
            Select Case i
                Case 0, 2
                    temp = temp.Replace("[XX(YY)]", "")
                    range = ""
                Case 1
                    temp = temp.Replace("XX", Me.PoolsGrid.Rows(i).Cells("CurrentValue").Value.ToString & " ")
                    range = GetRange("EMISSIONFACTORS")
            End Select

            temp = temp.Replace("(YY)", range)
            Me.PoolsGrid.Rows(i).Cells("PoolsParameters").Value = temp
        Next

    End Sub
    ''' <summary>
    ''' Cropland rows: row 1 gets the EMISSIONFACTORS range and row 2 the LANDUSEDISTURBANCEFACTOR
    ''' range; every other row has its placeholder removed.
    ''' </summary>
    Private Sub UpdateCroplandRanges()
        Dim i As Integer
        Dim temp As String
        Dim range As String = ""
        For i = 0 To Me.PoolsGrid.Rows.Count - 1
            temp = Me.PoolsGrid.Rows(i).Cells("PoolsParameters").Value.ToString
            Select Case i
                Case 0
                    temp = temp.Replace("[XX(YY)]", "")
                    range = ""
                Case 1
                    temp = temp.Replace("XX", Me.PoolsGrid.Rows(i).Cells("CurrentValue").Value.ToString & " ")
                    range = GetRange("EMISSIONFACTORS")
                Case 2
                    temp = temp.Replace("XX", Me.PoolsGrid.Rows(i).Cells("CurrentValue").Value.ToString & " ")
                    range = GetRange("LANDUSEDISTURBANCEFACTOR")
                Case Else
                    temp = temp.Replace("[XX(YY)]", "")
                    range = ""
            End Select

            temp = temp.Replace("(YY)", range)
            Me.PoolsGrid.Rows(i).Cells("PoolsParameters").Value = temp
        Next

    End Sub
    ''' <summary>
    ''' Asks the data facade for the range text of one value code. The eleven Guid arguments are
    ''' positional filters. Each code fills only the positions it needs from the current list
    ''' selections and passes Guid.Empty elsewhere. All filters come from the forest-side lists plus
    ''' the land use type, domain and soil moisture lists, even when called for grassland or
    ''' cropland. An unrecognised code returns "".
    ''' </summary>
    Private Function GetRange(ByVal ValueCode As String) As String
        Dim ret As String = ""
        Select Case ValueCode
            Case "ABOVEGROUNDBIOMASS"
                ret = _DataFacade.GetParamRange(ValueCode, CType(LandUseTypeList.SelectedValue, Guid), CType(DomainList.SelectedValue, Guid), _
                                            CType(LandTypeList.SelectedValue, Guid), System.Guid.Empty, CType(ContinentList.SelectedValue, Guid), _
                                             System.Guid.Empty, System.Guid.Empty, System.Guid.Empty, _
                                            System.Guid.Empty, System.Guid.Empty, System.Guid.Empty)
            Case "RATIOBELOWGROUNDBIOMASS"
                ret = _DataFacade.GetParamRange(ValueCode, System.Guid.Empty, CType(DomainList.SelectedValue, Guid), _
                                            CType(LandTypeList.SelectedValue, Guid), System.Guid.Empty, System.Guid.Empty, _
                                             System.Guid.Empty, System.Guid.Empty, System.Guid.Empty, _
                                            System.Guid.Empty, System.Guid.Empty, System.Guid.Empty)
            Case "LITTERCARBONSTOCKS"
                ret = _DataFacade.GetParamRange(ValueCode, CType(LandUseTypeList.SelectedValue, Guid), CType(DomainList.SelectedValue, Guid), _
                                      System.Guid.Empty, System.Guid.Empty, System.Guid.Empty, _
                                       CType(PlantTypeList.SelectedValue, Guid), System.Guid.Empty, System.Guid.Empty, _
                                      CType(LitterMoistureList.SelectedValue, Guid), System.Guid.Empty, System.Guid.Empty)
                ' When no range matches with the litter moisture filter, the lookup is retried
                ' with that position emptied, widening the match to land use type, domain and
                ' plant type.
                If ret.Length = 0 Then
                    ret = _DataFacade.GetParamRange(ValueCode, CType(LandUseTypeList.SelectedValue, Guid), CType(DomainList.SelectedValue, Guid), _
                                       System.Guid.Empty, System.Guid.Empty, System.Guid.Empty, _
                                        CType(PlantTypeList.SelectedValue, Guid), System.Guid.Empty, System.Guid.Empty, _
                                       System.Guid.Empty, System.Guid.Empty, System.Guid.Empty)
                End If
            Case "SOILORGANICCSTOCKS"

                ret = _DataFacade.GetParamRange(ValueCode, System.Guid.Empty, CType(DomainList.SelectedValue, Guid), _
                                      System.Guid.Empty, System.Guid.Empty, System.Guid.Empty, _
                                       System.Guid.Empty, System.Guid.Empty, CType(SoilTypeList.SelectedValue, Guid), _
                                      CType(SoilMoistureTypeList.SelectedValue, Guid), System.Guid.Empty, System.Guid.Empty)
            Case "LANDUSEDISTURBANCEFACTOR"
                ret = _DataFacade.GetParamRange(ValueCode, CType(LandUseTypeList.SelectedValue, Guid), CType(DomainList.SelectedValue, Guid), _
                                         System.Guid.Empty, System.Guid.Empty, System.Guid.Empty, _
                                       System.Guid.Empty, System.Guid.Empty, System.Guid.Empty, _
                                      CType(SoilMoistureTypeList.SelectedValue, Guid), System.Guid.Empty, System.Guid.Empty)


            Case "EMISSIONFACTORS"
                ret = _DataFacade.GetParamRange(ValueCode, CType(LandUseTypeList.SelectedValue, Guid), CType(DomainList.SelectedValue, Guid), _
                                      System.Guid.Empty, System.Guid.Empty, System.Guid.Empty, _
                                       System.Guid.Empty, System.Guid.Empty, System.Guid.Empty, _
                                      System.Guid.Empty, System.Guid.Empty, System.Guid.Empty)


        End Select


        Return ret

    End Function

#End Region

#Region " Lists "
    ''' <summary>
    ''' Runs the lookup stored procedure into _LookupData. With Filter False, no parameters are
    ''' added. With Filter True, a parameter is added only for each list whose selection is present
    ''' and not Guid.Empty, and which lists are used depends on the land use type text. Load calls
    ''' this with False.
    ''' </summary>
    Private Sub GetLandUseLookups(ByVal Filter As Boolean)
        Dim cmd As System.Data.Common.DbCommand = _LookupDatabase.GetStoredProcCommand("GetLandUseLookupList_S")
        ' Settlement and unmatched type text add only the land use type and domain filters.
        If Filter Then
            If Not IsNothing(LandUseTypeList.SelectedValue) AndAlso Not LandUseTypeList.SelectedValue.Equals(Guid.Empty) Then
                _LookupDatabase.AddInParameter(cmd, "@LandUseTypeID", DbType.Guid, LandUseTypeList.SelectedValue)
            End If
            If Not IsNothing(DomainList.SelectedValue) AndAlso Not DomainList.SelectedValue.Equals(Guid.Empty) Then
                _LookupDatabase.AddInParameter(cmd, "@DomainID", DbType.Guid, DomainList.SelectedValue)
            End If

            Select Case LandUseTypeList.Text.ToLower
                Case "grass land"
                    If Not IsNothing(LandTypeList.SelectedValue) AndAlso Not LandTypeList.SelectedValue.Equals(Guid.Empty) Then
                        _LookupDatabase.AddInParameter(cmd, "@LandTypeID", DbType.Guid, LandTypeList.SelectedValue)
                    End If
                    If Not IsNothing(CroplandLandSubTypeList.SelectedValue) AndAlso Not CroplandLandSubTypeList.SelectedValue.Equals(Guid.Empty) Then
                        _LookupDatabase.AddInParameter(cmd, "@LandSubTypeID", DbType.Guid, CroplandLandSubTypeList.SelectedValue)
                    End If
                    If Not IsNothing(ContinentList.SelectedValue) AndAlso Not ContinentList.SelectedValue.Equals(Guid.Empty) Then
                        _LookupDatabase.AddInParameter(cmd, "@ContinentID", DbType.Guid, ContinentList.SelectedValue)
                    End If
                    If Not IsNothing(PlantTypeList.SelectedValue) AndAlso Not PlantTypeList.SelectedValue.Equals(Guid.Empty) Then
                        _LookupDatabase.AddInParameter(cmd, "@PlantTypeID", DbType.Guid, PlantTypeList.SelectedValue)
                    End If
                    If Not IsNothing(PlantAgeList.SelectedValue) AndAlso Not PlantAgeList.SelectedValue.Equals(Guid.Empty) Then
                        _LookupDatabase.AddInParameter(cmd, "@PlantAgeID", DbType.Guid, PlantAgeList.SelectedValue)
                    End If

                Case "crop land"
                    If Not IsNothing(CroplandLandTypeList.SelectedValue) AndAlso Not CroplandLandTypeList.SelectedValue.Equals(Guid.Empty) Then
                        _LookupDatabase.AddInParameter(cmd, "@LandTypeID", DbType.Guid, CroplandLandTypeList.SelectedValue)
                    End If
                    If Not IsNothing(CroplandLandSubTypeList.SelectedValue) AndAlso Not CroplandLandSubTypeList.SelectedValue.Equals(Guid.Empty) Then
                        _LookupDatabase.AddInParameter(cmd, "@LandSubTypeID", DbType.Guid, CroplandLandSubTypeList.SelectedValue)
                    End If
                    If Not IsNothing(CroplandContinentList.SelectedValue) AndAlso Not CroplandContinentList.SelectedValue.Equals(Guid.Empty) Then
                        _LookupDatabase.AddInParameter(cmd, "@ContinentID", DbType.Guid, CroplandContinentList.SelectedValue)
                    End If
                Case "forest - natural", "forest - plantation"
                    If Not IsNothing(LandTypeList.SelectedValue) AndAlso Not LandTypeList.SelectedValue.Equals(Guid.Empty) Then
                        _LookupDatabase.AddInParameter(cmd, "@LandTypeID", DbType.Guid, LandTypeList.SelectedValue)
                    End If
                    If Not IsNothing(ContinentList.SelectedValue) AndAlso Not ContinentList.SelectedValue.Equals(Guid.Empty) Then
                        _LookupDatabase.AddInParameter(cmd, "@ContinentID", DbType.Guid, ContinentList.SelectedValue)
                    End If
                    If Not IsNothing(PlantTypeList.SelectedValue) AndAlso Not PlantTypeList.SelectedValue.Equals(Guid.Empty) Then
                        _LookupDatabase.AddInParameter(cmd, "@PlantTypeID", DbType.Guid, PlantTypeList.SelectedValue)
                    End If
                    If Not IsNothing(PlantAgeList.SelectedValue) AndAlso Not PlantAgeList.SelectedValue.Equals(Guid.Empty) Then
                        _LookupDatabase.AddInParameter(cmd, "@PlantAgeID", DbType.Guid, PlantAgeList.SelectedValue)
                    End If

            End Select
        End If
        ' ExecuteDataSet runs the command immediately and replaces the previous result.
        _LookupData = _LookupDatabase.ExecuteDataSet(cmd)

    End Sub
    ''' <summary>
    ''' Rebinds the land use type and domain lists from _LanduseLookups. It saves and restores
    ''' _Loading, so a call made during Load leaves the flag True for the rest of Load.
    ''' </summary>
    Private Sub LoadLists(ByVal SelectBlank As Boolean)
        Dim dt As DataTable
        Dim wasLoading As Boolean = _Loading
        _Loading = True
        _LanduseLookups.Tables(0).DefaultView.Sort = "LandUseType ASC"
        ' Sorting the shared DefaultView first and then calling ToTable with True yields distinct
        ' ID/name pairs in name order. For example, two source rows with the same domain produce
        ' one list entry.
        dt = _LanduseLookups.Tables(0).DefaultView.ToTable(True, "LandUseTypeID", "LandUseType")
        'LandUseTypeList
        Me.LandUseTypeList.DataSource = dt


        ' A list with one distinct entry, or none, is disabled because there is nothing to choose.
        Me.LandUseTypeList.Enabled = (dt.Rows.Count > 1)

        'Domain
        _LanduseLookups.Tables(0).DefaultView.Sort = "Domain ASC"
        dt = _LanduseLookups.Tables(0).DefaultView.ToTable(True, "DomainID", "Domain")
        Me.DomainList.DataSource = dt
        Me.DomainList.Enabled = (dt.Rows.Count > 1)
        ' SelectBlank True (used by Load) leaves the fresh bindings untouched. False reselects the
        ' saved Guids, but only when the rebound list still contains them, since an absent value
        ' cannot be selected.
        If Not SelectBlank Then
            If ComboConatins(LandUseTypeList, _ListValues("LandUseTypeList")) Then LandUseTypeList.SelectedValue = _ListValues("LandUseTypeList")
            If ComboConatins(DomainList, _ListValues("DomainList")) Then DomainList.SelectedValue = _ListValues("DomainList")
        End If
        _Loading = wasLoading
    End Sub
    ''' <summary>
    ''' Copies the current selection of every classification list into _ListValues under its control
    ''' name. The indexer adds any key that is not already present.
    ''' </summary>
    Private Sub SaveListValues()
        _ListValues("LandUseTypeList") = CType(LandUseTypeList.SelectedValue, Guid)
        _ListValues("DomainList") = CType(DomainList.SelectedValue, Guid)
        _ListValues("LandTypeList") = CType(LandTypeList.SelectedValue, Guid)
        _ListValues("ContinentList") = CType(ContinentList.SelectedValue, Guid)
        _ListValues("PlantTypeList") = CType(PlantTypeList.SelectedValue, Guid)
        _ListValues("SoilMoistureTypeList") = CType(SoilMoistureTypeList.SelectedValue, Guid)
        _ListValues("SoilTypeList") = CType(SoilTypeList.SelectedValue, Guid)
        _ListValues("PlantAgeList") = CType(PlantAgeList.SelectedValue, Guid)
        _ListValues("BiomassList") = CType(BiomassList.SelectedValue, Guid)
        _ListValues("LitterMoistureList") = CType(LitterMoistureList.SelectedValue, Guid)
        _ListValues("LitterTreeTypeList") = CType(LitterTreeTypeList.SelectedValue, Guid)

        _ListValues("GrasslandDegradationList") = CType(GrasslandDegradationList.SelectedValue, Guid)
        _ListValues("GrasslandLandTypeList") = CType(GrasslandLandTypeList.SelectedValue, Guid)
        _ListValues("GrasslandMoistureTypeList") = CType(GrasslandMoistureTypeList.SelectedValue, Guid)
        _ListValues("GrasslandSoilTypeList") = CType(GrasslandSoilTypeList.SelectedValue, Guid)


        _ListValues("CroplandLandTypeList") = CType(CroplandLandTypeList.SelectedValue, Guid)
        _ListValues("CroplandLandSubTypeList") = CType(CroplandLandSubTypeList.SelectedValue, Guid)
        _ListValues("CroplandContinentList") = CType(CroplandContinentList.SelectedValue, Guid)
        _ListValues("CroplandMoistureTypeList") = CType(CroplandMoistureTypeList.SelectedValue, Guid)
        _ListValues("CroplandPlantAgeList") = CType(CroplandPlantAgeList.SelectedValue, Guid)
        _ListValues("CroplandPlantTypeList") = CType(CroplandPlantTypeList.SelectedValue, Guid)
        _ListValues("CroplandSoilTypeList") = CType(CroplandSoilTypeList.SelectedValue, Guid)
        _ListValues("CroplandSoilMoistureList") = CType(CroplandSoilMoistureList.SelectedValue, Guid)

    End Sub
#End Region

    ''' <summary>
    ''' Rebuilds the summary from scratch as a two-column Field/Value table. Five common rows come
    ''' first, then rows for the selected type. Settlement and unmatched types show only the common
    ''' rows.
    ''' </summary>
    Private Sub UpdateSummary()
        Dim st As New DataTable

        st.Clear()
        st.Columns.Add("Field")
        st.Columns.Add("Value")
        'All Types
        st.Rows.Add(New Object() {"Project Name", ProjectNameTextbox.Text})
        st.Rows.Add(New Object() {"Area", AreaTextBox.Text})
        st.Rows.Add(New Object() {"Project Life", ProjectLifeTextBox.Text})
        st.Rows.Add(New Object() {"Land Use Type", LandUseTypeList.Text})
        st.Rows.Add(New Object() {"Domain", DomainList.Text})

        Select Case LandUseTypeList.Text.ToLower
            Case "grass land"
                st.Rows.Add(New Object() {"Soil Type", GrasslandSoilTypeList.Text})
                st.Rows.Add(New Object() {"Moisture Type", GrasslandMoistureTypeList.Text})
                st.Rows.Add(New Object() {"Degradation", GrasslandDegradationList.Text})

            Case "crop land"
                st.Rows.Add(New Object() {"Land Type", CroplandLandTypeList.Text})
                st.Rows.Add(New Object() {"Land Sub Type", CroplandLandSubTypeList.Text})
                st.Rows.Add(New Object() {"Continent Type", CroplandContinentList.Text})
                st.Rows.Add(New Object() {"Moisture Type", CroplandMoistureTypeList.Text})
                st.Rows.Add(New Object() {"Soil Type", CroplandSoilTypeList.Text})
                st.Rows.Add(New Object() {"Soil Moisture Type", CroplandSoilMoistureList.Text})
            Case "forest - natural", "forest - plantation"
                st.Rows.Add(New Object() {"Land Type", LandTypeList.Text})
                st.Rows.Add(New Object() {"Continent Type", ContinentList.Text})
                st.Rows.Add(New Object() {"Plant Type", PlantTypeList.Text})
                st.Rows.Add(New Object() {"Plant Age", PlantAgeList.Text})
                st.Rows.Add(New Object() {"Biomass Range", BiomassList.Text})
                ' Rows with an empty value act as section headings within the forest summary.
                st.Rows.Add(New Object() {"Litter Carbon Stocks", ""})
                st.Rows.Add(New Object() {"Tree Type", LitterTreeTypeList.Text})
                st.Rows.Add(New Object() {"Moisture", LitterMoistureList.Text})
                st.Rows.Add(New Object() {"Soil Carbon Stocks", ""})

                st.Rows.Add(New Object() {"Soil Type", SoilTypeList.Text})
                st.Rows.Add(New Object() {"Moisture Type", SoilMoistureTypeList.Text})
            Case Else


        End Select

        ' Unlike PoolsGrid, the summary grid generates its columns from the table, so the Field
        ' and Value columns appear without designer setup.
        Me.SummaryGrid.MasterGridViewTemplate.AutoGenerateColumns = True
        SummaryGrid.DataSource = st
        SummaryGrid.MasterGridViewTemplate.BestFitColumns()

    End Sub
    ''' <summary>
    ''' Loads the pool parameter rows for the current selections. Every type calls the same
    ''' fifteen-argument GetForestCalculations overload, passing the literal 1 as the twelfth
    ''' argument. Each type fills a different set of Guid positions and leaves the rest as
    ''' Guid.Empty. Settlement passes only the land use type. Any other type text exits without
    ''' touching the grid.
    ''' </summary>
    Private Sub UpdateParameters()
        Dim dsParams As DataSet = Nothing
        'Determine which land use we are working on
        Select Case LandUseTypeList.Text.ToLower
            Case "grass land"
                dsParams = _DataFacade.GetForestCalculations(CType(LandUseTypeList.SelectedValue, Guid), _
                                                     CType(DomainList.SelectedValue, Guid), _
                                                     CType(GrasslandLandTypeList.SelectedValue, Guid), _
                                                     Guid.Empty, Guid.Empty, Guid.Empty, _
                                                     CType(GrasslandSoilTypeList.SelectedValue, Guid), _
                                                     CType(GrasslandMoistureTypeList.SelectedValue, Guid), _
                                                     CType(GrasslandDegradationList.SelectedValue, Guid), Guid.Empty, Guid.Empty, 1, Guid.Empty, Guid.Empty, Guid.Empty)
            Case "crop land"

                dsParams = _DataFacade.GetForestCalculations(CType(LandUseTypeList.SelectedValue, Guid), _
                                                     CType(DomainList.SelectedValue, Guid), _
                                                     CType(CroplandLandTypeList.SelectedValue, Guid), _
                                                     CType(CroplandContinentList.SelectedValue, Guid), _
                                                     CType(CroplandPlantTypeList.SelectedValue, Guid), _
                                                     CType(CroplandPlantAgeList.SelectedValue, Guid), _
                                                     CType(CroplandSoilTypeList.SelectedValue, Guid), _
                                                     CType(CroplandMoistureTypeList.SelectedValue, Guid), _
                                                     Guid.Empty, _
                                                     CType(CroplandLandSubTypeList.SelectedValue, Guid), Guid.Empty, _
                                                      1, Guid.Empty, Guid.Empty, CType(CroplandSoilMoistureList.SelectedValue, Guid))

            Case "forest - natural", "forest - plantation"
                dsParams = _DataFacade.GetForestCalculations(CType(LandUseTypeList.SelectedValue, Guid), _
                                                     CType(DomainList.SelectedValue, Guid), _
                                                     CType(LandTypeList.SelectedValue, Guid), _
                                                     CType(ContinentList.SelectedValue, Guid), _
                                                     CType(PlantTypeList.SelectedValue, Guid), _
                                                     CType(PlantAgeList.SelectedValue, Guid), _
                                                     CType(SoilTypeList.SelectedValue, Guid), _
                                                     CType(SoilMoistureTypeList.SelectedValue, Guid), _
                                                     Guid.Empty, _
                                                     Guid.Empty, CType(BiomassList.SelectedValue, Guid), 1, CType(LitterTreeTypeList.SelectedValue, Guid), CType(LitterMoistureList.SelectedValue, Guid), Guid.Empty)
            Case "settlement"
                dsParams = _DataFacade.GetForestCalculations(CType(LandUseTypeList.SelectedValue, Guid), Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, _
                                Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, 1, Guid.Empty, Guid.Empty, Guid.Empty)

            Case Else
                Exit Sub

        End Select


        ' An empty result keeps the previous binding and label rather than clearing the grid.
        If dsParams.Tables.Count = 0 OrElse dsParams.Tables(0).Rows.Count = 0 Then Exit Sub
        Me.PoolsGrid.DataSource = dsParams.Tables(0)
        ' Binding raises DataBindingComplete, which sets up formatting and Basis cells. This line
        ' then mirrors row 0's UserData into the biomass label.
        Me.AGBMLabel.Text = Me.PoolsGrid.Rows(0).Cells("UserData").Value.ToString

    End Sub

    ''' <summary>
    ''' Searches the bound items' first column for the Guid stored in _ListValues under the list's
    ''' Name. The list's Name must therefore be a dictionary key, or the lookup throws.
    ''' </summary>
    Private Function ComboConatins(ByVal myList As ComboBox, ByVal Value As Guid) As Boolean
        ComboConatins = False
        Dim i As Integer = 0
        For i = 0 To myList.Items.Count - 1
            ' Items(i)(0) reads the first column of the bound row, which is the ID column because
            ' LoadLists builds its tables with the ID first.
            If myList.Items(i)(0).Equals(Me._ListValues(myList.Name)) Then
                ComboConatins = True
                Exit For
            End If
        Next

    End Function

    ''' <summary>
    ''' Seeds one Guid.Empty entry per list name. Add throws on duplicates, which is why Load clears
    ''' the dictionary first. The names must match the control Names used by ComboConatins.
    ''' </summary>
    Private Sub CreateDictionary()
        _ListValues.Add("LandUseTypeList", Guid.Empty)
        _ListValues.Add("DomainList", Guid.Empty)
        _ListValues.Add("LandTypeList", Guid.Empty)
        _ListValues.Add("LandSubTypeList", Guid.Empty)
        _ListValues.Add("ContinentList", Guid.Empty)
        _ListValues.Add("PlantTypeList", Guid.Empty)
        _ListValues.Add("SoilMoistureTypeList", Guid.Empty)
        _ListValues.Add("SoilTypeList", Guid.Empty)
        _ListValues.Add("PlantAgeList", Guid.Empty)
        _ListValues.Add("BiomassList", Guid.Empty)
        _ListValues.Add("DegradationList", Guid.Empty)
        _ListValues.Add("LitterTreeTypeList", Guid.Empty)
        _ListValues.Add("LitterMoistureList", Guid.Empty)

        _ListValues.Add("GrasslandDegradationList", Guid.Empty)
        _ListValues.Add("GrasslandMoistureTypeList", Guid.Empty)
        _ListValues.Add("GrasslandLandTypeList", Guid.Empty)
        _ListValues.Add("GrasslandSoilTypeList", Guid.Empty)


        _ListValues.Add("CroplandLandTypeList", Guid.Empty)
        _ListValues.Add("CroplandLandSubTypeList", Guid.Empty)
        _ListValues.Add("CroplandContinentList", Guid.Empty)
        _ListValues.Add("CroplandPlantTypeList", Guid.Empty)
        _ListValues.Add("CroplandMoistureTypeList", Guid.Empty)
        _ListValues.Add("CroplandSoilTypeList", Guid.Empty)
        _ListValues.Add("CroplandPlantAgeList", Guid.Empty)
        _ListValues.Add("CroplandSoilMoistureList", Guid.Empty)

    End Sub
    ''' <summary>
    ''' Overwrites the UserData cells of the already-bound pool grid with the project's saved
    ''' calculations. It uses the same row layouts and "Emission" label test as the recalculation
    ''' routines. userCalcs is late-bound, and only its first row is read. The grid must already
    ''' hold enough rows for the detected layout.
    ''' </summary>
    Private Sub FillUserCalculations()
        Dim userCalcs As Object
        userCalcs = _DataFacade.GetUserCalculations(_LandUseProjectID)
        Select Case LandUseTypeList.Text.ToLower
            Case "grass land"
                Me.PoolsGrid.Rows(0).Cells("UserData").Value = userCalcs.Rows(0)("GrassLandBiomass")
                If Me.PoolsGrid.Rows(1).Cells("PoolsParameters").Value.ToString.Contains("Emission") Then
                    Me.PoolsGrid.Rows(1).Cells("UserData").Value = userCalcs.Rows(0)("EmissionFactor")
                    Me.PoolsGrid.Rows(2).Cells("UserData").Value = userCalcs.Rows(0)("GrassLandTotalCarbon")
                Else
                    Me.PoolsGrid.Rows(1).Cells("UserData").Value = userCalcs.Rows(0)("MineralSoilSOCref")
                    Me.PoolsGrid.Rows(2).Cells("UserData").Value = userCalcs.Rows(0)("LandUseDistFactor")
                    Me.PoolsGrid.Rows(3).Cells("UserData").Value = userCalcs.Rows(0)("TotalSoilCarbon")
                    Me.PoolsGrid.Rows(4).Cells("UserData").Value = userCalcs.Rows(0)("GrassLandTotalCarbon")
                End If
            Case "crop land"

                Me.PoolsGrid.Rows(0).Cells("UserData").Value = userCalcs.Rows(0)("CropLandBiomass")

                If Me.PoolsGrid.Rows(1).Cells("PoolsParameters").Value.ToString.Contains("Emission") Then
                    Me.PoolsGrid.Rows(1).Cells("UserData").Value = userCalcs.Rows(0)("EmissionFactor")
                    Me.PoolsGrid.Rows(2).Cells("UserData").Value = userCalcs.Rows(0)("CropLandTotalCarbon")
                Else
                    Me.PoolsGrid.Rows(1).Cells("UserData").Value = userCalcs.Rows(0)("MineralSoilSOCref")
                    Me.PoolsGrid.Rows(2).Cells("UserData").Value = userCalcs.Rows(0)("LandUseDistFactor")
                    Me.PoolsGrid.Rows(3).Cells("UserData").Value = userCalcs.Rows(0)("TotalSoilCarbon")
                    Me.PoolsGrid.Rows(4).Cells("UserData").Value = userCalcs.Rows(0)("CropLandTotalCarbon")
                End If
            Case "forest - natural", "forest - plantation"
                If Me.PoolsGrid.Rows(5).Cells("PoolsParameters").Value.ToString.Contains("Emission") Then
                    Me.PoolsGrid.Rows(0).Cells("UserData").Value = userCalcs.Rows(0)("AboveGroundBiomass")
                    Me.PoolsGrid.Rows(1).Cells("UserData").Value = userCalcs.Rows(0)("AboveGroundBiomassCarbon")
                    Me.PoolsGrid.Rows(2).Cells("UserData").Value = userCalcs.Rows(0)("RootToShootRatio")
                    Me.PoolsGrid.Rows(3).Cells("UserData").Value = userCalcs.Rows(0)("BiomassTotalCarbon")
                    Me.PoolsGrid.Rows(4).Cells("UserData").Value = userCalcs.Rows(0)("ForestLitter")
                    Me.PoolsGrid.Rows(5).Cells("UserData").Value = userCalcs.Rows(0)("EmissionFactor")
                    Me.PoolsGrid.Rows(6).Cells("UserData").Value = userCalcs.Rows(0)("TotalLandUseCarbon")
                Else
                    Me.PoolsGrid.Rows(0).Cells("UserData").Value = userCalcs.Rows(0)("AboveGroundBiomass")
                    Me.PoolsGrid.Rows(1).Cells("UserData").Value = userCalcs.Rows(0)("AboveGroundBiomassCarbon")
                    Me.PoolsGrid.Rows(2).Cells("UserData").Value = userCalcs.Rows(0)("RootToShootRatio")
                    Me.PoolsGrid.Rows(3).Cells("UserData").Value = userCalcs.Rows(0)("BiomassTotalCarbon")
                    Me.PoolsGrid.Rows(4).Cells("UserData").Value = userCalcs.Rows(0)("ForestLitter")
                    Me.PoolsGrid.Rows(5).Cells("UserData").Value = userCalcs.Rows(0)("MineralSoilSOCref")
                    Me.PoolsGrid.Rows(6).Cells("UserData").Value = userCalcs.Rows(0)("LandUseDistFactor")
                    Me.PoolsGrid.Rows(7).Cells("UserData").Value = userCalcs.Rows(0)("TotalSoilCarbon")
                    Me.PoolsGrid.Rows(8).Cells("UserData").Value = userCalcs.Rows(0)("TotalLandUseCarbon")
                End If


            Case "settlement"
                Me.PoolsGrid.Rows(0).Cells("UserData").Value = userCalcs.Rows(0)("SettlementTotalCarbon")

        End Select
    End Sub
    ''' <summary>
    ''' Loads the saved project through LandUseProject_S and reads only its first row. This runs
    ''' during Load, so the selections set here do not fire ControlEvents; UpdateParameters is
    ''' therefore called directly at the end to bind the pool grid.
    ''' </summary>
    Private Sub FillVars()
        Dim cmd As System.Data.Common.DbCommand = _LookupDatabase.GetStoredProcCommand("LandUseProject_S")
        _LookupDatabase.AddInParameter(cmd, "@LandUseProjectID", DbType.Guid, _LandUseProjectID)
        Dim ds As DataSet = _LookupDatabase.ExecuteDataSet(cmd)

        ProjectNameTextbox.Text = ds.Tables(0).Rows(0)("ProjectName")
        ' Name and area are locked when editing an existing project; project life stays editable.
        ProjectNameTextbox.Enabled = False
        ProjectLifeTextBox.Text = ds.Tables(0).Rows(0)("ProjectLife")
        AreaTextBox.Text = ds.Tables(0).Rows(0)("Area")
        AreaTextBox.Enabled = False
        ' The land use type is selected before the Select Case below because that switch reads
        ' LandUseTypeList.Text, which reflects this new selection.
        LandUseTypeList.SelectedValue = ds.Tables(0).Rows(0)("LandUseTypeID")
        DomainList.SelectedValue = ds.Tables(0).Rows(0)("DomainID")

        Select Case LandUseTypeList.Text.ToLower
            Case "grass land"
                GrasslandLandTypeList.SelectedValue = ds.Tables(0).Rows(0)("LandTypeID")
                GrasslandMoistureTypeList.SelectedValue = ds.Tables(0).Rows(0)("MoistureTypeID")
                GrasslandSoilTypeList.SelectedValue = ds.Tables(0).Rows(0)("SoilTypeID")
                GrasslandDegradationList.SelectedValue = ds.Tables(0).Rows(0)("DegradationID")

            Case "crop land"
                CroplandLandTypeList.SelectedValue = ds.Tables(0).Rows(0)("LandTypeID")
                CroplandLandSubTypeList.SelectedValue = ds.Tables(0).Rows(0)("LandSubTypeID")
                CroplandContinentList.SelectedValue = ds.Tables(0).Rows(0)("ContinentID")
                CroplandPlantTypeList.SelectedValue = ds.Tables(0).Rows(0)("PlantTypeID")
                CroplandMoistureTypeList.SelectedValue = ds.Tables(0).Rows(0)("MoistureTypeID")
                CroplandSoilTypeList.SelectedValue = ds.Tables(0).Rows(0)("SoilTypeID")
                CroplandSoilMoistureList.SelectedValue = ds.Tables(0).Rows(0)("SoilMoistureTypeID")
                CroplandPlantAgeList.SelectedValue = ds.Tables(0).Rows(0)("PlantAgeID")

            Case "forest - natural", "forest - plantation"
                LandTypeList.SelectedValue = ds.Tables(0).Rows(0)("LandTypeID")
                ContinentList.SelectedValue = ds.Tables(0).Rows(0)("ContinentID")
                PlantTypeList.SelectedValue = ds.Tables(0).Rows(0)("PlantTypeID")
                SoilMoistureTypeList.SelectedValue = ds.Tables(0).Rows(0)("MoistureTypeID")
                SoilTypeList.SelectedValue = ds.Tables(0).Rows(0)("SoilTypeID")
                PlantAgeList.SelectedValue = ds.Tables(0).Rows(0)("PlantAgeID")
                BiomassList.SelectedValue = ds.Tables(0).Rows(0)("BiomassID")
                LitterTreeTypeList.SelectedValue = ds.Tables(0).Rows(0)("LitterTreeTypeID")
                LitterMoistureList.SelectedValue = ds.Tables(0).Rows(0)("LitterMoistureID")

            Case Else


        End Select
        ' Binds PoolsGrid for the restored selections; FillUserCalculations, called next by Load,
        ' depends on those rows.
        Me.UpdateParameters()

    End Sub

    ''' <summary>
    ''' Builds one stored procedure command and executes it, then closes the form. A non-empty
    ''' project ID updates that project through LandUseProject_U. An empty ID inserts through
    ''' LandUseProject_I with ModelID. Pool values are sent as decimals using the same row positions
    ''' and "Emission" layout test as the rest of the form.
    ''' </summary>
    Private Sub SaveProject()
        Dim cmd As Data.Common.DbCommand

        ' The choice between update and insert rests only on whether the form was opened with a
        ' project ID.
        If _LandUseProjectID <> System.Guid.Empty Then
            cmd = _LookupDatabase.GetStoredProcCommand("LandUseProject_U")
            _LookupDatabase.AddInParameter(cmd, "@LandUseProjectID", DbType.Guid, _LandUseProjectID)
        Else
            cmd = _LookupDatabase.GetStoredProcCommand("LandUseProject_I")
            _LookupDatabase.AddInParameter(cmd, "@ModelID", DbType.Guid, ModelID)
        End If

        _LookupDatabase.AddInParameter(cmd, "@ProjectName", DbType.String, ProjectNameTextbox.Text)
        _LookupDatabase.AddInParameter(cmd, "@Area", DbType.Int32, CDec(AreaTextBox.Text))
        _LookupDatabase.AddInParameter(cmd, "@ProjectLife", DbType.Int16, CDec(ProjectLifeTextBox.Text))

        _LookupDatabase.AddInParameter(cmd, "@LandUseTypeID", DbType.Guid, LandUseTypeList.SelectedValue)
        _LookupDatabase.AddInParameter(cmd, "@DomainID", DbType.Guid, DomainList.SelectedValue)

        'save values based on landusetype
        Select Case LandUseTypeList.Text.ToLower
            Case "grass land"
                _LookupDatabase.AddInParameter(cmd, "@SoilTypeID", DbType.Guid, GrasslandSoilTypeList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@MoistureTypeID", DbType.Guid, GrasslandMoistureTypeList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@LandTypeID", DbType.Guid, GrasslandLandTypeList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@DegradationID", DbType.Guid, GrasslandDegradationList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@GrassLandBiomass", DbType.Decimal, CDec(Me.PoolsGrid.Rows(0).Cells("UserData").Value))
                If Me.PoolsGrid.Rows(1).Cells("PoolsParameters").Value.ToString.Contains("Emission") Then
                    _LookupDatabase.AddInParameter(cmd, "@EmissionFactor", DbType.Decimal, CDec(Me.PoolsGrid.Rows(1).Cells("UserData").Value))
                    _LookupDatabase.AddInParameter(cmd, "@GrassLandTotalCarbon", DbType.Decimal, CDec(Me.PoolsGrid.Rows(2).Cells("UserData").Value))
                Else
                    _LookupDatabase.AddInParameter(cmd, "@MineralSoilSOCref", DbType.Decimal, CDec(Me.PoolsGrid.Rows(1).Cells("UserData").Value))
                    _LookupDatabase.AddInParameter(cmd, "@LandUseDistFactor", DbType.Decimal, CDec(Me.PoolsGrid.Rows(2).Cells("UserData").Value))
                    _LookupDatabase.AddInParameter(cmd, "@TotalSoilCarbon", DbType.Decimal, CDec(Me.PoolsGrid.Rows(3).Cells("UserData").Value))
                    _LookupDatabase.AddInParameter(cmd, "@GrassLandTotalCarbon", DbType.Decimal, CDec(Me.PoolsGrid.Rows(4).Cells("UserData").Value))
                End If
            Case "crop land"
                _LookupDatabase.AddInParameter(cmd, "@LandTypeID", DbType.Guid, CroplandLandTypeList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@LandSubTypeID", DbType.Guid, CroplandLandSubTypeList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@PlantTypeID", DbType.Guid, CroplandPlantTypeList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@ContinentID", DbType.Guid, CroplandContinentList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@SoilTypeID", DbType.Guid, CroplandSoilTypeList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@MoistureTypeID", DbType.Guid, CroplandMoistureTypeList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@PlantAgeID", DbType.Guid, CroplandPlantAgeList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@SoilMoistureTypeID", DbType.Guid, CroplandSoilMoistureList.SelectedValue)

                _LookupDatabase.AddInParameter(cmd, "@CropLandBiomass", DbType.Decimal, CDec(Me.PoolsGrid.Rows(0).Cells("UserData").Value))
                If Me.PoolsGrid.Rows(1).Cells("PoolsParameters").Value.ToString.Contains("Emission") Then
                    _LookupDatabase.AddInParameter(cmd, "@EmissionFactor", DbType.Decimal, CDec(Me.PoolsGrid.Rows(1).Cells("UserData").Value))
                    _LookupDatabase.AddInParameter(cmd, "@CropLandTotalCarbon", DbType.Decimal, CDec(Me.PoolsGrid.Rows(2).Cells("UserData").Value))
                Else
                    _LookupDatabase.AddInParameter(cmd, "@MineralSoilSOCref", DbType.Decimal, CDec(Me.PoolsGrid.Rows(1).Cells("UserData").Value))
                    _LookupDatabase.AddInParameter(cmd, "@LandUseDistFactor", DbType.Decimal, CDec(Me.PoolsGrid.Rows(2).Cells("UserData").Value))
                    _LookupDatabase.AddInParameter(cmd, "@TotalSoilCarbon", DbType.Decimal, CDec(Me.PoolsGrid.Rows(3).Cells("UserData").Value))
                    _LookupDatabase.AddInParameter(cmd, "@CropLandTotalCarbon", DbType.Decimal, CDec(Me.PoolsGrid.Rows(4).Cells("UserData").Value))
                End If
            Case "forest - natural", "forest - plantation"
                _LookupDatabase.AddInParameter(cmd, "@LandTypeID", DbType.Guid, LandTypeList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@PlantTypeID", DbType.Guid, PlantTypeList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@ContinentID", DbType.Guid, ContinentList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@SoilTypeID", DbType.Guid, SoilTypeList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@MoistureTypeID", DbType.Guid, SoilMoistureTypeList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@PlantAgeID", DbType.Guid, PlantAgeList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@BiomassRange", DbType.Guid, BiomassList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@LitterMoistureID", DbType.Guid, LitterMoistureList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@LitterTreeTypeID", DbType.Guid, LitterTreeTypeList.SelectedValue)

                _LookupDatabase.AddInParameter(cmd, "@AboveGroundBiomass", DbType.Decimal, CDec(Me.PoolsGrid.Rows(0).Cells("UserData").Value))
                _LookupDatabase.AddInParameter(cmd, "@AboveGroundBiomassCarbon", DbType.Decimal, CDec(Me.PoolsGrid.Rows(1).Cells("UserData").Value))
                _LookupDatabase.AddInParameter(cmd, "@RootToShootRatio", DbType.Decimal, CDec(Me.PoolsGrid.Rows(2).Cells("UserData").Value))
                _LookupDatabase.AddInParameter(cmd, "@BiomassTotalCarbon", DbType.Decimal, CDec(Me.PoolsGrid.Rows(3).Cells("UserData").Value))
                _LookupDatabase.AddInParameter(cmd, "@ForestLitter", DbType.Decimal, CDec(Me.PoolsGrid.Rows(4).Cells("UserData").Value))
                If Me.PoolsGrid.Rows(5).Cells("PoolsParameters").Value.ToString.Contains("Emission") Then
                    _LookupDatabase.AddInParameter(cmd, "@EmissionFactor", DbType.Decimal, CDec(Me.PoolsGrid.Rows(5).Cells("UserData").Value))
                    _LookupDatabase.AddInParameter(cmd, "@TotalLandUseCarbon", DbType.Decimal, CDec(Me.PoolsGrid.Rows(6).Cells("UserData").Value))
                Else
                    _LookupDatabase.AddInParameter(cmd, "@MineralSoilSOCref", DbType.Decimal, CDec(Me.PoolsGrid.Rows(5).Cells("UserData").Value))
                    _LookupDatabase.AddInParameter(cmd, "@LandUseDistFactor", DbType.Decimal, CDec(Me.PoolsGrid.Rows(6).Cells("UserData").Value))
                    _LookupDatabase.AddInParameter(cmd, "@TotalSoilCarbon", DbType.Decimal, CDec(Me.PoolsGrid.Rows(7).Cells("UserData").Value))
                    _LookupDatabase.AddInParameter(cmd, "@TotalLandUseCarbon", DbType.Decimal, CDec(Me.PoolsGrid.Rows(8).Cells("UserData").Value))
                End If

            Case "settlement"
                _LookupDatabase.AddInParameter(cmd, "@SettlementTotalCarbon", DbType.Decimal, CDec(Me.PoolsGrid.Rows(0).Cells("UserData").Value))

        End Select


        ' Close runs only after ExecuteNonQuery returns. A failure throws to SaveButton_Click and
        ' leaves the form and its values as they were.
        _LookupDatabase.ExecuteNonQuery(cmd)
        Close()

    End Sub
    ''' <summary>
    ''' Shows only the panel for the current land use type and brings it to the front. The three
    ''' matched cases also make PoolsGrid visible.
    ''' </summary>
    Private Sub ShowGroup()
        Try
            Cursor = Cursors.WaitCursor
            Select Case LandUseTypeList.Text.ToLower
                Case "grass land"
                    GrasslandGroup.Visible = True
                    GrasslandGroup.BringToFront()
                    CroplandGroup.Visible = False
                    ForestGroup.Visible = False
                    Me.PoolsGrid.Visible = True

                Case "crop land"
                    GrasslandGroup.Visible = False
                    CroplandGroup.Visible = True
                    CroplandGroup.BringToFront()
                    ForestGroup.Visible = False
                    Me.PoolsGrid.Visible = True

                Case "forest - natural", "forest - plantation"
                    GrasslandGroup.Visible = False
                    CroplandGroup.Visible = False
                    ForestGroup.Visible = True
                    ForestGroup.BringToFront()
                    Me.PoolsGrid.Visible = True

                ' Settlement and unmatched text land here: all three panels are hidden, and
                ' PoolsGrid keeps whatever visibility it had.
                Case Else
                    GrasslandGroup.Visible = False
                    CroplandGroup.Visible = False
                    ForestGroup.Visible = False
            End Select
        Catch ex As Exception
            handleError(ex, "ShowGroup")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens a modal LandUseBasis dialog for the clicked row's ParamType Guid and the current
    ''' project ID. The sender is cast to the clicked cell element to get its row index.
    ''' </summary>
    Private Sub PoolsGrid_CommandCellClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PoolsGrid.CommandCellClick
        Try
            Cursor = Cursors.WaitCursor
            Dim cell As Telerik.WinControls.UI.GridCellElement = CType(sender, Telerik.WinControls.UI.GridCellElement)
            Dim myID As Guid = CType(Me.PoolsGrid.Rows(cell.RowIndex).Cells("ParamType").Value, Guid)
            ' Rows with an empty ParamType have nothing to open; the Finally block still restores
            ' the cursor on this early exit.
            If myID.Equals(System.Guid.Empty) Then Exit Sub
            Dim basis As New LandUseBasis(myID, _LandUseProjectID)
            basis.ShowDialog()
        Catch ex As Exception
            handleError(ex, "Open Basis for Value")
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Runs after every rebind of PoolsGrid. The count check adds the beige formatting for Editable
    ''' = "N" rows only once, since the rule stays on the column across rebinds and would otherwise
    ''' be added repeatedly.
    ''' </summary>
    Private Sub PoolsGrid_DataBindingComplete(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewBindingCompleteEventArgs) Handles PoolsGrid.DataBindingComplete
        If Me.PoolsGrid.Columns("Editable").ConditionalFormattingObjectList.Count = 0 Then
            Me.PoolsGrid.GridElement.BeginUpdate()
            Dim myConditionalFormatting As New Telerik.WinControls.UI.ConditionalFormattingObject("Editable", Telerik.WinControls.UI.ConditionTypes.Equal, "N", String.Empty, True)
            myConditionalFormatting.RowBackColor = Color.Beige
            Me.PoolsGrid.Columns("Editable").ConditionalFormattingObjectList.Add(myConditionalFormatting)
            Me.PoolsGrid.GridElement.EndUpdate(True)
        End If

        Dim row As Telerik.WinControls.UI.GridViewDataRowInfo

        ' Gives editable rows the "Edit" caption in the Basis command column and blanks it for
        ' locked rows, matching the edit lock in PoolsGrid_CellBeginEdit.
        For Each row In Me.PoolsGrid.Rows
            If row.Cells("Editable").Value = "Y" Then
                row.Cells("Basis").Value = "Edit"
            Else
                row.Cells("Basis").Value = ""
            End If
        Next

        Me.PoolsGrid.GridElement.Update()
    End Sub

End Class
