' Windows form that creates or edits one land-use carbon project. It collects general fields and
' land-use-specific choices from cascading lookup lists, shows default carbon pool values in a
' grid, recalculates them after edits and saves the result through stored procedures. On load it
' reads the full lookup lists unfiltered, then, for an existing project, restores the stored
' selections and pool values. After that, every list or text change goes through ControlEvents.
' ControlEvents snapshots the selections, requeries the lookups filtered by them and rebinds the
' lists, then refreshes the summary, the pools grid, the range labels and the visible group in
' that order. The _Loading flag keeps that rebinding from re-entering the chain, and the text of
' LandUseTypeList picks the branch taken in most methods.
Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports Telerik.WinControls.UI

Public Class LandUseDataEntry

#Region "Declarations"
    ''' <summary>
    ''' Data access helper whose calculation, range and lookup methods feed the pools grid, the
    ''' range labels and the help text; it also supplies the database used for the stored procedures
    ''' run directly below.
    ''' </summary>
    Private _DataFacade As New DataFacade.DataFacade
    ''' <summary>
    ''' Database that runs every stored procedure this form calls itself: the lookup list query, the
    ''' project read and the project insert or update.
    ''' </summary>
    Private _LookupDatabase As Database = _DataFacade.CarbonDatabase
    ''' <summary>
    ''' Result of the latest lookup query; each table holds the rows for one list, tagged by a
    ''' TypeCode column, and LoadLists binds them to the combo boxes.
    ''' </summary>
    Private _LookupData As DataSet

    ''' <summary>
    ''' Key of the project being edited; Guid.Empty means a new project, which makes Load skip
    ''' restoring values and makes SaveProject insert instead of update.
    ''' </summary>
    Private _LandUseProjectID As Guid
    Private _Step As Integer = 0
    ''' <summary>
    ''' Selected value of each combo box keyed by the control's Name, saved before the lists are
    ''' rebound so LoadLists can put the same choices back when the new items still offer them.
    ''' </summary>
    Private _ListValues As New Dictionary(Of String, Guid)
    ''' <summary>
    ''' While True, ControlEvents ignores selection and text changes, so that rebinding and
    ''' restoring lists does not start another refresh pass.
    ''' </summary>
    Private _Loading As Boolean = False
    ''' <summary>
    ''' General lookup table with Code, LookupId and Information columns, searched by UpdateHelp to
    ''' fill the help box.
    ''' </summary>
    Private _SystemLookups As DataTable

    Public Property LandUseProjectID() As Guid
        Get
            Return _LandUseProjectID
        End Get
        Set(ByVal value As Guid)
            _LandUseProjectID = value
        End Set
    End Property

    ''' <summary>
    ''' Maps the displayed land-use type to the enum; any other text, including an empty one, leaves
    ''' the result at the enum's default value.
    ''' </summary>
    Private ReadOnly Property LandUseType() As Utility.LandUseTypes
        Get
            Dim res As Utility.LandUseTypes
            Select Case LandUseTypeList.Text.ToLower
                Case "grass land" : res = Utility.LandUseTypes.GrassLand
                Case "crop land" : res = Utility.LandUseTypes.CropLand
                Case "forest - natural" : res = Utility.LandUseTypes.ForestNatural
                Case "forest - plantation" : res = Utility.LandUseTypes.ForestPlantation
                Case "settlement" : res = Utility.LandUseTypes.Settlement
            End Select
            Return res
        End Get
    End Property


    ''' <summary>
    ''' Turning off automatic columns keeps the pools grid to its designer columns, which the code
    ''' addresses by the names UserData, PoolsParameters, CurrentValue, Editable, Basis and
    ''' ParamType.
    ''' </summary>
    Sub New()
        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.PoolsGrid.MasterGridViewTemplate.AutoGenerateColumns = False
    End Sub


    ''' <summary>
    ''' Opens the form on an existing project; the key makes Load restore its stored values and
    ''' makes SaveProject update that row.
    ''' </summary>
    Sub New(ByVal LandUseProjectID As Guid)
        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.PoolsGrid.MasterGridViewTemplate.AutoGenerateColumns = False
        _LandUseProjectID = LandUseProjectID
    End Sub

#End Region

    ''' <summary>
    ''' Empties the selection snapshot and detaches both grids from their tables when the form
    ''' closes.
    ''' </summary>
    Private Sub LandUseDataEntry_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        _ListValues.Clear() : Me.SummaryGrid.DataSource = Nothing : Me.PoolsGrid.DataSource = Nothing
    End Sub

    Private Sub LandUseDataEntry_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Try
            ' Set-up order matters: the dictionary is recreated before any list is bound, the
            ' unfiltered lookups fill every list with its first row selected, and only then can
            ' FillVars pick stored values out of those lists. LoadLists resets _Loading to False
            ' when it finishes, so the selection changes FillVars makes afterwards are not held
            ' back by the flag set here.
            Me.Cursor = Cursors.WaitCursor : _ListValues.Clear() : Me.CreateDictionary() : _Loading = True : Me.GetLandUseLookups(False) : Me._SystemLookups = _DataFacade.GetLookups(False, String.Empty, String.Empty) : Me.LoadLists(True)
            ' For an existing project the stored fields come first, then the grid bound by
            ' FillVars receives the saved pool values, and the range labels are built last because
            ' they read each row's CurrentValue cell.
            If (Not _LandUseProjectID.Equals(Guid.Empty)) Then
                Me.FillVars() : Me.FillUserCalculations() : Me.UpdateRanges() : Me.LandUseTypeList.SelectAll()
            End If
            ' The land-use tab stays hidden for settlement or when no type is chosen, matching the
            ' navigation buttons that skip that tab in the same two cases.
            Me.GeneralTab.IsSelected = True : Select Case Me.LandUseTypeList.Text.ToLower
                Case "settlement", "" : Me.LanduseTab.Visibility = Telerik.WinControls.ElementVisibility.Hidden
                Case Else : Me.LanduseTab.Visibility = Telerik.WinControls.ElementVisibility.Visible
            End Select
            _Loading = False : Return
        Catch ex As Exception
            Utility.handleError(ex, "LandUseDataEntry_Load")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' One handler for four wizard buttons, told apart by control name; settlement and an empty
    ''' type go straight between the general and pools tabs, while other types pass through the
    ''' land-use tab.
    ''' </summary>
    Private Sub NavButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GeneralNextButton.Click, LandUsePreviousButton.Click, LandUseNextButton.Click, PoolsPreviousButton.Click
        Try
            Me.Cursor = Cursors.WaitCursor : Dim RadButton As RadButton = DirectCast(sender, RadButton) : Select Case RadButton.Name
                Case "GeneralNextButton" : If Me.LandUseTypeList.Text.ToLower = "settlement" Or Me.LandUseTypeList.Text.ToLower.Length = 0 Then Me.PoolsTab.IsSelected = True Else LanduseTab.IsSelected = True
                Case "PoolsPreviousButton" : If Me.LandUseTypeList.Text.ToLower = "settlement" Or Me.LandUseTypeList.Text.ToLower.Length = 0 Then Me.GeneralTab.IsSelected = True Else LanduseTab.IsSelected = True
                Case "LandUseNextButton" : Me.PoolsTab.IsSelected = True
                Case "LandUsePreviousButton" : Me.GeneralTab.IsSelected = True
            End Select

        Catch ex As Exception
            Utility.handleError(ex, "NavButton_Click")
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub ProjectLifeTextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProjectLifeTextBox.GotFocus
        ' A fixed code is passed because the text box has no lookup value of its own; UpdateHelp
        ' then searches the system lookups by Code instead of by LookupId.
        Me.UpdateHelp(Guid.Empty, "PROJECTLIFE")
    End Sub

    ''' <summary>
    ''' Single refresh path for every input: each change validates quietly, and a list change with a
    ''' selected value also re-filters all lookups and shows that value's help. The summary, pools
    ''' grid, range labels and visible group are then rebuilt in this order; UpdateRanges has to
    ''' follow UpdateParameters because it rewrites the placeholders that binding has just brought
    ''' back into the labels.
    ''' </summary>
    Private Sub ControlEvents(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlantTypeList.SelectedIndexChanged, SoilMoistureTypeList.SelectedIndexChanged, BiomassList.SelectedIndexChanged, PlantAgeList.SelectedIndexChanged, ContinentList.SelectedIndexChanged, PlantTypeList.SelectedIndexChanged, SoilTypeList.SelectedIndexChanged, LandTypeList.SelectedIndexChanged, LitterMoistureList.SelectedIndexChanged, LitterTreeTypeList.SelectedIndexChanged, GrasslandDegradationList.SelectedIndexChanged, GrasslandLandTypeList.SelectedIndexChanged, GrasslandMoistureTypeList.SelectedIndexChanged, GrasslandSoilTypeList.SelectedIndexChanged, CroplandLandTypeList.SelectedIndexChanged, CroplandLandSubTypeList.SelectedIndexChanged, CroplandContinentList.SelectedIndexChanged, CroplandMoistureTypeList.SelectedIndexChanged, CroplandSoilTypeList.SelectedIndexChanged, CroplandSoilMoistureList.SelectedIndexChanged, AreaTextBox.TextChanged, ProjectLifeTextBox.TextChanged, ProjectLifeTextBox.TextChanged, DomainList.SelectedIndexChanged, LandUseTypeList.SelectedIndexChanged
        Try

            ' Rebinding in LoadLists changes selections too; this guard stops those changes from
            ' recursing into another full refresh.
            If _Loading Then Return
            ' With Saving False no message is shown and no focus moves; the call only resets the
            ' project-life text colour.
            Me.ValidateData(False)
            If TypeOf sender Is ComboBox Then
                Dim list As ComboBox = CType(sender, ComboBox)
                ' A rebinding can leave a list with nothing selected; then the lookups are not
                ' requeried and no help is shown, but the refresh below still runs.
                If Not IsNothing(list.SelectedValue) Then
                    ' The snapshot must be taken before GetLandUseLookups and LoadLists, because
                    ' rebinding replaces each list's items and selection; LoadLists(False) then
                    ' restores every saved value still present among the new items.
                    Me.SaveListValues() : Me.GetLandUseLookups(True) : Me.LoadLists(False)
                    Me.UpdateHelp(CType(list.SelectedValue, Guid))
                End If
            End If
            Me.UpdateSummary() : Me.UpdateParameters() : Me.UpdateRanges() : Me.ShowGroup()
        Catch ex As Exception
            Utility.handleError(ex, "ControlEvents")
        End Try

    End Sub


#Region " Button Click Methods "

    ''' <summary>
    ''' Saves only when the full validation passes; on failure ValidateData(True) has already shown
    ''' a message and moved focus to the offending field.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click

        Try
            Me.Cursor = Cursors.WaitCursor : If ValidateData(True) Then Me.SaveProject()
        Catch ex As Exception
            Utility.handleError(ex, "SaveButton_Click")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub NextButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Brings forward the input group for the chosen type; settlement and an empty type
            ' change nothing.
            Select Case LandUseTypeList.Text.ToLower
                Case "grass land" : Me.GrasslandGroup.BringToFront()
                Case "crop land" : Me.CroplandGroup.BringToFront()
                Case "forest - natural", "forest - plantation" : Me.ForestGroup.BringToFront()
            End Select
        Catch ex As Exception
            Utility.handleError(ex, "NextButton_Click")
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub


#End Region

    Private Sub PoolsGrid_CellBeginEdit(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellCancelEventArgs) Handles PoolsGrid.CellBeginEdit
        ' Cancels editing of any cell in a row marked N in the Editable column;
        ' DataBindingComplete gives the same rows a beige background.
        If DirectCast(sender, Telerik.WinControls.UI.RadGridView).CurrentRow.Cells.Item("Editable").Value = "N" Then e.Cancel = True
    End Sub

    Private Sub PoolsGrid_CellEndEdit(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles PoolsGrid.CellEndEdit
        Try
            Me.Cursor = Cursors.WaitCursor
            ' A finished edit recomputes the derived pools, except when the edited row is the last
            ' one in the grid.
            If Not (e.RowIndex = Me.PoolsGrid.Rows.Count - 1) Then RecalculatePools()
        Catch ex As Exception
            Utility.handleError(ex, "PoolsGrid_CellEndEdit")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the derived pools from the values in the grid and the project life.
    ''' </summary>
    Private Sub RecalculatePools()
        ' Each branch reads the grid by row position and writes the results back into the same
        ' grid; an empty or unknown type does nothing.
        Select Case LandUseTypeList.Text.ToLower
            Case "grass land" : PoolsGridUpdateGrassland()
            Case "crop land" : PoolsGridUpdateCropland()
            Case "forest - natural", "forest - plantation" : PoolsGridUpdateForest()
            Case "settlement" : PoolsGridUpdateSettlement()
        End Select
    End Sub

    ''' <summary>
    ''' A Code, when given, wins over the lookup value; only the first matching row's Information is
    ''' shown, and no match clears the box.
    ''' </summary>
    Private Sub UpdateHelp(ByVal lookupValue As Guid, Optional ByVal Code As String = Nothing)

        Dim RowsFound() As DataRow
        If Not IsNothing(Code) Then
            RowsFound = _SystemLookups.Select("Code = '" & Code & "'")
        Else
            ' The Guid goes into the filter expression in its default hyphenated text form, which
            ' is compared with the LookupId column.
            RowsFound = _SystemLookups.Select("LookupId = '" & lookupValue.ToString & "'")
        End If

        If RowsFound.Length > 0 Then
            Me.HelpTextbox.Text = RowsFound(0).Item("Information").ToString()
        Else
            Me.HelpTextbox.Text = ""
        End If
    End Sub

    Private Sub PoolsGridUpdateSettlement()
        Dim addRow As Integer = 0
        Dim SettlementTotalCarbon As Decimal = CType(PoolsGrid.Rows(addRow + 0).Cells("UserData").Value, Decimal)
    End Sub

    ''' <summary>
    ''' Which rows hold which inputs depends on the layout the default data produced: if the second
    ''' row's label mentions Emission, rows 0 to 2 hold biomass, emission factor and total;
    ''' otherwise rows 0 to 5 hold biomass, reference soil carbon, disturbance factor, total soil
    ''' carbon, non-soil carbon and total.
    ''' </summary>
    Private Sub PoolsGridUpdateCropland()
        Dim CropLandBiomass As Decimal = CType(PoolsGrid.Rows(0).Cells("UserData").Value, Decimal)
        Dim MineralSoilSOCref As Decimal
        Dim LandUseDistFactor As Decimal
        Dim TotalSoilCarbon As Decimal
        Dim EmissionFactor As Decimal
        Dim CropLandTotalCarbon As Decimal
        ' Inputs outside the current layout are never assigned, so they are passed on as zero.
        If PoolsGrid.Rows(1).Cells("PoolsParameters").Value.ToString().Contains("Emission") Then
            EmissionFactor = CType(PoolsGrid.Rows(1).Cells("UserData").Value, Decimal)
            CropLandTotalCarbon = CType(PoolsGrid.Rows(2).Cells("UserData").Value, Decimal)
        Else
            MineralSoilSOCref = CType(PoolsGrid.Rows(1).Cells("UserData").Value, Decimal)
            LandUseDistFactor = CType(PoolsGrid.Rows(2).Cells("UserData").Value, Decimal)
            TotalSoilCarbon = CType(PoolsGrid.Rows(3).Cells("UserData").Value, Decimal)
            CropLandTotalCarbon = CType(PoolsGrid.Rows(5).Cells("UserData").Value, Decimal)
        End If

        ' The project-life text is converted directly to Integer, so it must hold a whole number
        ' here; the cropland soil type selection goes along with the pool values.
        Dim CroplandCalculations As DataTable = Me._DataFacade.GetCroplandCalculations(CropLandBiomass, MineralSoilSOCref, LandUseDistFactor, TotalSoilCarbon, EmissionFactor, CropLandTotalCarbon, CType(Me.ProjectLifeTextBox.Text, Integer), _
              CType(Me.CroplandSoilTypeList.SelectedValue, Guid))
        ' Results come from the first row of the returned table and are written to the positions
        ' they were read from; in the longer layout row 4 is written as well, although it is not
        ' read as an input.
        Me.PoolsGrid.Rows(0).Cells("UserData").Value = CroplandCalculations.Rows(0).Item("CropLandBiomass")
        If PoolsGrid.Rows(1).Cells("PoolsParameters").Value.ToString().Contains("Emission") Then
            Me.PoolsGrid.Rows(1).Cells("UserData").Value = CroplandCalculations.Rows(0).Item("EmissionFactor")
            Me.PoolsGrid.Rows(2).Cells("UserData").Value = CroplandCalculations.Rows(0).Item("CropLandTotalCarbon")
        Else
            Me.PoolsGrid.Rows(1).Cells("UserData").Value = CroplandCalculations.Rows(0).Item("MineralSoilSOCref")
            Me.PoolsGrid.Rows(2).Cells("UserData").Value = CroplandCalculations.Rows(0).Item("LandUseDistFactor")
            Me.PoolsGrid.Rows(3).Cells("UserData").Value = CroplandCalculations.Rows(0).Item("TotalSoilCarbon")
            Me.PoolsGrid.Rows(4).Cells("UserData").Value = CroplandCalculations.Rows(0).Item("NonSoilCarbon")
            Me.PoolsGrid.Rows(5).Cells("UserData").Value = CroplandCalculations.Rows(0).Item("CropLandTotalCarbon")
        End If
    End Sub

    ''' <summary>
    ''' Uses the same row layout and Emission test as the cropland version; the local
    ''' CropLandTotalCarbon holds the grassland total taken from row 2 or row 5.
    ''' </summary>
    Private Sub PoolsGridUpdateGrassland()

        Dim GrassLandBiomass As Decimal = CType(PoolsGrid.Rows(0).Cells("UserData").Value, Decimal)
        Dim MineralSoilSOCref As Decimal
        Dim LandUseDistFactor As Decimal
        Dim TotalSoilCarbon As Decimal
        Dim EmissionFactor As Decimal
        Dim CropLandTotalCarbon As Decimal
        If PoolsGrid.Rows(1).Cells("PoolsParameters").Value.ToString().Contains("Emission") Then
            EmissionFactor = CType(PoolsGrid.Rows(1).Cells("UserData").Value, Decimal)
            CropLandTotalCarbon = CType(PoolsGrid.Rows(2).Cells("UserData").Value, Decimal)
        Else
            MineralSoilSOCref = CType(PoolsGrid.Rows(1).Cells("UserData").Value, Decimal)
            LandUseDistFactor = CType(PoolsGrid.Rows(2).Cells("UserData").Value, Decimal)
            TotalSoilCarbon = CType(PoolsGrid.Rows(3).Cells("UserData").Value, Decimal)
            CropLandTotalCarbon = CType(PoolsGrid.Rows(5).Cells("UserData").Value, Decimal)
        End If
        ' Project life is converted straight from the text box, and the grassland soil type
        ' selection goes along with the pool values.
        Dim GrasslandCalculations As DataTable = Me._DataFacade.GetGrasslandCalculations(GrassLandBiomass, MineralSoilSOCref, LandUseDistFactor, TotalSoilCarbon, EmissionFactor, CropLandTotalCarbon, CType(Me.ProjectLifeTextBox.Text, Integer), _
            CType(Me.GrasslandSoilTypeList.SelectedValue, Guid))
        ' Results from the first returned row overwrite the grid at the positions of the current
        ' layout.
        Me.PoolsGrid.Rows(0).Cells("UserData").Value = GrasslandCalculations.Rows(0).Item("GrassLandBiomass")
        If PoolsGrid.Rows(1).Cells("PoolsParameters").Value.ToString().Contains("Emission") Then
            Me.PoolsGrid.Rows(1).Cells("UserData").Value = GrasslandCalculations.Rows(0).Item("EmissionFactor")
            Me.PoolsGrid.Rows(2).Cells("UserData").Value = GrasslandCalculations.Rows(0).Item("GrassLandTotalCarbon")
        Else
            Me.PoolsGrid.Rows(1).Cells("UserData").Value = GrasslandCalculations.Rows(0).Item("MineralSoilSOCref")
            Me.PoolsGrid.Rows(2).Cells("UserData").Value = GrasslandCalculations.Rows(0).Item("LandUseDistFactor")
            Me.PoolsGrid.Rows(3).Cells("UserData").Value = GrasslandCalculations.Rows(0).Item("TotalSoilCarbon")
            Me.PoolsGrid.Rows(4).Cells("UserData").Value = GrasslandCalculations.Rows(0).Item("NonSoilCarbon")
            Me.PoolsGrid.Rows(5).Cells("UserData").Value = GrasslandCalculations.Rows(0).Item("GrassLandTotalCarbon")
        End If
    End Sub

    ''' <summary>
    ''' Forest grids use a longer layout: rows 0 to 4 are shared, and the label of row 5 decides the
    ''' rest, giving rows 0 to 6 when it mentions Emission and rows 0 to 9 otherwise, as the
    ''' write-back below shows. Every value is read purely by position.
    ''' </summary>
    Private Sub PoolsGridUpdateForest()
        Dim ForestLitter As Decimal = CType(PoolsGrid.Rows(0).Cells("UserData").Value, Decimal)
        Dim MineralSoilSOCref As Decimal = CType(PoolsGrid.Rows(1).Cells("UserData").Value, Decimal)
        Dim TotalLandUseCarbon As Decimal = CType(PoolsGrid.Rows(2).Cells("UserData").Value, Decimal)
        Dim AboveGroundBiomassCarbon As Decimal = CType(PoolsGrid.Rows(3).Cells("UserData").Value, Decimal)
        Dim TotalSoilCarbon As Decimal = CType(PoolsGrid.Rows(4).Cells("UserData").Value, Decimal)
        Dim RootToShootRatio As Decimal
        Dim BiomassTotalCarbon As Decimal
        Dim LandUseSoilCarbon As Decimal
        Dim EmissionFactor As Decimal
        Dim TotalNonSoilCarbon As Decimal
        ' Only the inputs of the current layout are read; the others stay zero when passed to the
        ' calculation.
        If PoolsGrid.Rows(5).Cells("PoolsParameters").Value.ToString().Contains("Emission") Then
            EmissionFactor = CType(PoolsGrid.Rows(5).Cells("UserData").Value, Decimal)
            TotalNonSoilCarbon = CType(PoolsGrid.Rows(6).Cells("UserData").Value, Decimal)
        Else
            RootToShootRatio = CType(PoolsGrid.Rows(5).Cells("UserData").Value, Decimal)
            BiomassTotalCarbon = CType(PoolsGrid.Rows(6).Cells("UserData").Value, Decimal)
            LandUseSoilCarbon = CType(PoolsGrid.Rows(7).Cells("UserData").Value, Decimal)
            TotalNonSoilCarbon = CType(PoolsGrid.Rows(8).Cells("UserData").Value, Decimal)
        End If
        ' An empty project life is sent as zero; any other text must be a whole number for the
        ' conversion.
        Dim ProjectLife As Integer
        If Me.ProjectLifeTextBox.Text.Length = 0 Then
            ProjectLife = 0
        Else
            ProjectLife = CType(Me.ProjectLifeTextBox.Text, Integer)
        End If

        ' Twelve-argument overload returning a table; the forest soil type selection travels with
        ' the pool values and the project life.
        Dim ForestCalculations As DataTable = Me._DataFacade.GetForestCalculations(ForestLitter, MineralSoilSOCref, TotalLandUseCarbon, AboveGroundBiomassCarbon, TotalSoilCarbon, RootToShootRatio, BiomassTotalCarbon, LandUseSoilCarbon, _
             EmissionFactor, TotalNonSoilCarbon, ProjectLife, CType(Me.SoilTypeList.SelectedValue, Guid))
        ' The returned columns are written back by position for both layouts, and row 0 is then
        ' mirrored into AGBMLabel.
        Me.PoolsGrid.Rows(0).Cells("UserData").Value = ForestCalculations.Rows(0).Item("AboveGroundBiomass")
        Me.PoolsGrid.Rows(1).Cells("UserData").Value = ForestCalculations.Rows(0).Item("AboveGroundBiomassCarbon")
        Me.PoolsGrid.Rows(2).Cells("UserData").Value = ForestCalculations.Rows(0).Item("RootToShootRatio")
        Me.PoolsGrid.Rows(3).Cells("UserData").Value = ForestCalculations.Rows(0).Item("BiomassTotalCarbon")
        Me.PoolsGrid.Rows(4).Cells("UserData").Value = ForestCalculations.Rows(0).Item("ForestLitter")
        If PoolsGrid.Rows(5).Cells("PoolsParameters").Value.ToString().Contains("Emission") Then
            Me.PoolsGrid.Rows(5).Cells("UserData").Value = ForestCalculations.Rows(0).Item("EmissionFactor")
            Me.PoolsGrid.Rows(6).Cells("UserData").Value = ForestCalculations.Rows(0).Item("TotalLandUseCarbon")
        Else
            Me.PoolsGrid.Rows(5).Cells("UserData").Value = ForestCalculations.Rows(0).Item("MineralSoilSOCref")
            Me.PoolsGrid.Rows(6).Cells("UserData").Value = ForestCalculations.Rows(0).Item("LandUseDistFactor")
            Me.PoolsGrid.Rows(7).Cells("UserData").Value = ForestCalculations.Rows(0).Item("TotalSoilCarbon")
            Me.PoolsGrid.Rows(8).Cells("UserData").Value = ForestCalculations.Rows(0).Item("TotalNonSoilCarbon")
            Me.PoolsGrid.Rows(9).Cells("UserData").Value = ForestCalculations.Rows(0).Item("TotalLandUseCarbon")
        End If
        Me.AGBMLabel.Text = PoolsGrid.Rows(0).Cells("UserData").Value.ToString()

    End Sub

    ''' <summary>
    ''' Checks name, area and project life in that order and, when saving, stops at the first
    ''' failure with one message and focus on that field. The Boolean result is returned as Object
    ''' and converted by the If in SaveButton_Click. When not saving nothing is reported and the
    ''' result stays True.
    ''' </summary>
    Private Function ValidateData(ByVal Saving As Boolean) As Object
        Dim res As Boolean = True
        ' A name made only of spaces counts as empty.
        If Me.ProjectNameTextbox.Text.Trim.Length = 0 Then
            If Saving Then
                MsgBox("You must enter an area name.", MsgBoxStyle.Information, "Area Name")
                Me.GeneralTab.IsSelected = True
                Me.ProjectNameTextbox.Focus() : res = False
            End If
        End If

        ' OrElse keeps the Int32 conversion from running on non-numeric text; for example "abc"
        ' and "0" both fail, while "25" passes.
        If res AndAlso (Not IsNumeric(Me.AreaTextBox.Text) OrElse CType(Me.AreaTextBox.Text, Int32) < 1) Then
            If Saving Then
                MsgBox("The Project Area must be a numeric value greater than zero.", MsgBoxStyle.Information, "Project Area")
                Me.GeneralTab.IsSelected = True
                Me.AreaTextBox.Focus() : Me.AreaTextBox.SelectAll() : res = False
            End If
        End If

        ' The accepted range is 1 to 32767 (Int16.MaxValue), which fits the Int16 parameter
        ' SaveProject sends; "40000" fails the upper bound and "0" the lower.
        If res AndAlso (Not IsNumeric(Me.ProjectLifeTextBox.Text) OrElse (CType(Me.ProjectLifeTextBox.Text, Int32) < 1 Or CType(Me.ProjectLifeTextBox.Text, Int32) > Int16.MaxValue)) Then
            If Saving Then
                MsgBox("The project life must be a numeric value greater than zero and less than " & Int16.MaxValue.ToString & ".", MsgBoxStyle.Information, "Project Life")
                Me.GeneralTab.IsSelected = True
                Me.ProjectLifeTextBox.Focus() : Me.ProjectLifeTextBox.SelectAll() : res = False
            End If
        Else
            ' The colour reset runs whenever the condition above is false: either the life is
            ' valid, or an earlier check has already failed and left res False.
            Me.ProjectLifeTextBox.ForeColor = Color.Black
        End If
        Return res
    End Function

    ''' <summary>
    ''' Runs after UpdateParameters has rebound the grid, so each row's PoolsParameters label still
    ''' holds its [XX(YY)] placeholder; the first column is then resized to the new label text.
    ''' </summary>
    Private Sub UpdateRanges()
        Select Case LandUseTypeList.Text.ToLower
            Case "grass land" : UpdateGrasslandRanges()
            Case "crop land" : UpdateCroplandRanges()
            Case "forest - natural", "forest - plantation" : UpdateForestRanges()
            Case "settlement" : UpdateSettlementRanges()
        End Select
        Me.PoolsGrid.Columns.Item(0).BestFit()
    End Sub

    ''' <summary>
    ''' Only the first row's placeholder is removed; the other rows are written back unchanged.
    ''' </summary>
    Private Sub UpdateSettlementRanges()

        Dim addRow As Integer
        Dim str As String

        For addRow = 0 To Me.PoolsGrid.Rows.Count - 1
            str = PoolsGrid.Rows(addRow).Cells("PoolsParameters").Value.ToString()
            If addRow = 0 Then
                str = str.Replace("[XX(YY)]", "")
            End If
            Me.PoolsGrid.Rows(addRow).Cells("PoolsParameters").Value = DirectCast(str, String)
        Next

    End Sub

    ''' <summary>
    ''' Rewrites each label's placeholder: some rows lose [XX(YY)] entirely, while others get XX
    ''' replaced by the row's CurrentValue plus a space and (YY) by a range from GetRange. For
    ''' example, the label "Biomass [XX(YY)]" with CurrentValue 120 and range text R becomes
    ''' "Biomass [120 R]".
    ''' </summary>
    Private Sub UpdateForestRanges()
        Dim addRow As Integer
        Dim str As String
        Dim Range As String = ""
        For addRow = 0 To Me.PoolsGrid.Rows.Count - 1
            str = PoolsGrid.Rows(addRow).Cells("PoolsParameters").Value.ToString()
            ' The layout test uses row 5's label, as PoolsGridUpdateForest does, and is repeated
            ' on every pass of the loop.
            If PoolsGrid.Rows(5).Cells("PoolsParameters").Value.ToString().Contains("Emission") Then
                Select Case addRow
                    Case 1, 3, 6, 7
                        str = str.Replace("[XX(YY)]", "") : Range = ""
                    Case 0 : str = str.Replace("XX", PoolsGrid.Rows(addRow).Cells("CurrentValue").Value.ToString() & " ") : Range = Me.GetRange("ABOVEGROUNDBIOMASS")
                    Case 2 : str = str.Replace("XX", PoolsGrid.Rows(addRow).Cells("CurrentValue").Value.ToString() & " ") : Range = Me.GetRange("RATIOBELOWGROUNDBIOMASS")
                    Case 4 : str = str.Replace("XX", PoolsGrid.Rows(addRow).Cells("CurrentValue").Value.ToString() & " ") : Range = Me.GetRange("LITTERCARBONSTOCKS")
                    Case 5 : str = str.Replace("XX", PoolsGrid.Rows(addRow).Cells("CurrentValue").Value.ToString() & " ") : Range = Me.GetRange("EMISSIONFACTORS")
                End Select
            Else
                ' A row that matches no Case keeps the Range of the previous row, so its (YY)
                ' receives that text.
                Select Case addRow
                    Case 1, 3, 7, 8
                        str = str.Replace("[XX(YY)]", "") : Range = ""
                    Case 0 : str = str.Replace("XX", PoolsGrid.Rows(addRow).Cells("CurrentValue").Value.ToString() & " ") : Range = Me.GetRange("ABOVEGROUNDBIOMASS")
                    Case 2 : str = str.Replace("XX", PoolsGrid.Rows(addRow).Cells("CurrentValue").Value.ToString() & " ") : Range = Me.GetRange("RATIOBELOWGROUNDBIOMASS")
                    Case 4 : str = str.Replace("XX", PoolsGrid.Rows(addRow).Cells("CurrentValue").Value.ToString() & " ") : Range = Me.GetRange("LITTERCARBONSTOCKS")
                    Case 5 : str = str.Replace("XX", PoolsGrid.Rows(addRow).Cells("CurrentValue").Value.ToString() & " ") : Range = Me.GetRange("SOILORGANICCSTOCKS")
                    Case 6 : str = str.Replace("XX", PoolsGrid.Rows(addRow).Cells("CurrentValue").Value.ToString() & " ") : Range = Me.GetRange("LANDUSEDISTURBANCEFACTOR")
                End Select
            End If
            ' Rewritten on every pass with the same row 0 value.
            Me.AGBMLabel.Text = PoolsGrid.Rows(0).Cells("UserData").Value.ToString()
            ' The tokens are consumed here, so a second run over the same labels finds nothing to
            ' replace; fresh placeholders only come back when the grid is rebound.
            str = str.Replace("(YY)", Range)
            Me.PoolsGrid.Rows(addRow).Cells("PoolsParameters").Value = DirectCast(str, String)
        Next

    End Sub

    ''' <summary>
    ''' Rows 0 and 2 lose the placeholder, and row 1 shows its current value with the emission
    ''' factor range; rows after 2 only have (YY) removed, because row 2 has reset Range to empty.
    ''' </summary>
    Private Sub UpdateGrasslandRanges()

        Dim addRow As Integer
        Dim str As String
        Dim Range As String = ""
        For addRow = 0 To Me.PoolsGrid.Rows.Count - 1
            str = PoolsGrid.Rows(addRow).Cells("PoolsParameters").Value.ToString()
            Select Case addRow
                Case 0, 2 : str = str.Replace("[XX(YY)]", "") : Range = ""
                Case 1 : str = str.Replace("XX", PoolsGrid.Rows(addRow).Cells("CurrentValue").Value.ToString() & " ") : Range = Me.GetRange("EMISSIONFACTORS")
            End Select
            str = str.Replace("(YY)", Range)
            Me.PoolsGrid.Rows(addRow).Cells("PoolsParameters").Value = DirectCast(str, String)
        Next
    End Sub


    ''' <summary>
    ''' Rows 1 and 2 get their current value with the emission factor and disturbance factor ranges;
    ''' every other row loses the placeholder.
    ''' </summary>
    Private Sub UpdateCroplandRanges()

        Dim addRow As Integer
        Dim str As String
        Dim Range As String = ""
        For addRow = 0 To Me.PoolsGrid.Rows.Count - 1
            str = PoolsGrid.Rows(addRow).Cells("PoolsParameters").Value.ToString()
            Select Case addRow
                Case 0 : str = str.Replace("[XX(YY)]", "") : Range = ""
                Case 1 : str = str.Replace("XX", PoolsGrid.Rows(addRow).Cells("CurrentValue").Value.ToString() & " ") : Range = Me.GetRange("EMISSIONFACTORS")
                Case 2 : str = str.Replace("XX", PoolsGrid.Rows(addRow).Cells("CurrentValue").Value.ToString() & " ") : Range = Me.GetRange("LANDUSEDISTURBANCEFACTOR")
                Case Else : str = str.Replace("[XX(YY)]", "") : Range = ""
            End Select
            str = str.Replace("(YY)", Range)
            Me.PoolsGrid.Rows(addRow).Cells("PoolsParameters").Value = DirectCast(str, String)
        Next


    End Sub

    ''' <summary>
    ''' Every code calls GetParamRange with the same eleven Guid slots, filled by position from the
    ''' relevant selections and Guid.Empty elsewhere; an unknown code returns an empty string.
    ''' </summary>
    Private Function GetRange(ByVal ValueCode As String) As String
        Dim res As String = ""
        Select Case ValueCode
            Case "ABOVEGROUNDBIOMASS"
                res = _DataFacade.GetParamRange(ValueCode, CType(LandUseTypeList.SelectedValue, Guid), CType(DomainList.SelectedValue, Guid), CType(LandTypeList.SelectedValue, Guid), Guid.Empty, CType(ContinentList.SelectedValue, Guid), _
                    Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty)
            Case "RATIOBELOWGROUNDBIOMASS"
                res = _DataFacade.GetParamRange(ValueCode, Guid.Empty, CType(DomainList.SelectedValue, Guid), CType(LandTypeList.SelectedValue, Guid), Guid.Empty, Guid.Empty, _
                    Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty)
            Case "LITTERCARBONSTOCKS"
                ' Litter ranges are first tried with the litter moisture selection; an empty
                ' answer retries with that slot emptied, keeping land use, domain and plant type.
                res = _DataFacade.GetParamRange(ValueCode, CType(LandUseTypeList.SelectedValue, Guid), CType(DomainList.SelectedValue, Guid), Guid.Empty, Guid.Empty, Guid.Empty, CType(PlantTypeList.SelectedValue, Guid), Guid.Empty, Guid.Empty, CType(LitterMoistureList.SelectedValue, Guid), Guid.Empty, Guid.Empty)
                If res.Length = 0 Then
                    res = _DataFacade.GetParamRange(ValueCode, CType(LandUseTypeList.SelectedValue, Guid), CType(DomainList.SelectedValue, Guid), Guid.Empty, Guid.Empty, Guid.Empty, CType(PlantTypeList.SelectedValue, Guid), Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty)
                End If
            Case "SOILORGANICCSTOCKS"
                res = _DataFacade.GetParamRange(ValueCode, Guid.Empty, CType(DomainList.SelectedValue, Guid), Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, CType(SoilTypeList.SelectedValue, Guid), CType(SoilMoistureTypeList.SelectedValue, Guid), Guid.Empty, Guid.Empty)
            Case "LANDUSEDISTURBANCEFACTOR"
                res = _DataFacade.GetParamRange(ValueCode, CType(LandUseTypeList.SelectedValue, Guid), CType(DomainList.SelectedValue, Guid), Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, CType(SoilMoistureTypeList.SelectedValue, Guid), Guid.Empty, Guid.Empty)
            Case "EMISSIONFACTORS"
                res = _DataFacade.GetParamRange(ValueCode, CType(LandUseTypeList.SelectedValue, Guid), CType(DomainList.SelectedValue, Guid), _
                    Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty)
        End Select
        Return res
    End Function

    ''' <summary>
    ''' Filter False runs the stored procedure with no parameters, which Load uses to fill every
    ''' list; with Filter True each current, non-empty selection is sent as an optional parameter so
    ''' that the returned lists narrow to match.
    ''' </summary>
    Private Sub GetLandUseLookups(ByVal Filter As Boolean)


        Dim cmd As System.Data.Common.DbCommand = _LookupDatabase.GetStoredProcCommand("GetLandUseLookupList_S") : If Filter Then
            If Not IsNothing(LandUseTypeList.SelectedValue) AndAlso Not LandUseTypeList.SelectedValue.Equals(Guid.Empty) Then _LookupDatabase.AddInParameter(cmd, "@LandUseTypeID", DbType.Guid, LandUseTypeList.SelectedValue)
            If Not IsNothing(DomainList.SelectedValue) AndAlso Not DomainList.SelectedValue.Equals(Guid.Empty) Then _LookupDatabase.AddInParameter(cmd, "@DomainID", DbType.Guid, DomainList.SelectedValue)

            ' Type-specific filters come from that type's own lists, so grassland, cropland and
            ' forest each send their land type under the same parameter name; the land-use tab's
            ' visibility is also set here.
            Select Case LandUseTypeList.Text.ToLower
                Case "grass land"
                    If Not IsNothing(GrasslandLandTypeList.SelectedValue) AndAlso Not GrasslandLandTypeList.SelectedValue.Equals(Guid.Empty) Then _LookupDatabase.AddInParameter(cmd, "@LandTypeID", DbType.Guid, GrasslandLandTypeList.SelectedValue)

                    Me.LanduseTab.Visibility = Telerik.WinControls.ElementVisibility.Visible
                Case "crop land"
                    If Not IsNothing(CroplandLandTypeList.SelectedValue) AndAlso Not CroplandLandTypeList.SelectedValue.Equals(Guid.Empty) Then _LookupDatabase.AddInParameter(cmd, "@LandTypeID", DbType.Guid, CroplandLandTypeList.SelectedValue)
                    If Not IsNothing(CroplandLandSubTypeList.SelectedValue) AndAlso Not CroplandLandSubTypeList.SelectedValue.Equals(Guid.Empty) Then _LookupDatabase.AddInParameter(cmd, "@LandSubTypeID", DbType.Guid, CroplandLandSubTypeList.SelectedValue)
                    If Not IsNothing(CroplandContinentList.SelectedValue) AndAlso Not CroplandContinentList.SelectedValue.Equals(Guid.Empty) Then _LookupDatabase.AddInParameter(cmd, "@ContinentID", DbType.Guid, CroplandContinentList.SelectedValue)
                    Me.LanduseTab.Visibility = Telerik.WinControls.ElementVisibility.Visible
                Case "forest - natural", "forest - plantation"
                    If Not IsNothing(LandTypeList.SelectedValue) AndAlso Not LandTypeList.SelectedValue.Equals(Guid.Empty) Then _LookupDatabase.AddInParameter(cmd, "@LandTypeID", DbType.Guid, LandTypeList.SelectedValue)
                    If Not IsNothing(ContinentList.SelectedValue) AndAlso Not ContinentList.SelectedValue.Equals(Guid.Empty) Then _LookupDatabase.AddInParameter(cmd, "@ContinentID", DbType.Guid, ContinentList.SelectedValue)
                    If Not IsNothing(PlantTypeList.SelectedValue) AndAlso Not PlantTypeList.SelectedValue.Equals(Guid.Empty) Then _LookupDatabase.AddInParameter(cmd, "@PlantTypeID", DbType.Guid, PlantTypeList.SelectedValue)
                    If Not IsNothing(PlantAgeList.SelectedValue) AndAlso Not PlantAgeList.SelectedValue.Equals(Guid.Empty) Then _LookupDatabase.AddInParameter(cmd, "@PlantAgeID", DbType.Guid, PlantAgeList.SelectedValue)
                    Me.LanduseTab.Visibility = Telerik.WinControls.ElementVisibility.Visible
                ' Settlement and an empty type send no further filters and hide the land-use tab.
                Case Else
                    Me.LanduseTab.Visibility = Telerik.WinControls.ElementVisibility.Hidden
            End Select
        End If
        ' The whole result replaces _LookupData, which LoadLists reads next.
        _LookupData = _LookupDatabase.ExecuteDataSet(cmd)

    End Sub

    ''' <summary>
    ''' Each table is matched to a combo box by the TypeCode in its first row. Several codes are
    ''' mapped by land-use type, read from LandUseTypeList.Text at the moment that table is reached,
    ''' so rebinding LandUseTypeList earlier in the same pass changes where later tables go.
    ''' </summary>
    Private Sub LoadLists(ByVal SelectBlank As Boolean)
        Dim list As ComboBox = Nothing
        _Loading = True
        For t As Integer = 0 To _LookupData.Tables.Count - 1
            ' Empty tables and tables without a TypeCode are skipped, which leaves their list's
            ' old items in place.
            If _LookupData.Tables(t).Rows.Count > 0 AndAlso Not IsDBNull(_LookupData.Tables(t).Rows(0)("TypeCode")) Then
                list = Nothing
                Select Case _LookupData.Tables(t).Rows(0)("TypeCode")
                    Case "LANDUSETYPE" : list = Me.LandUseTypeList
                    Case "DOMAIN" : list = Me.DomainList
                    Case "LANDTYPE"
                        Select Case LandUseTypeList.Text.ToLower
                            Case "grass land" : list = Me.GrasslandLandTypeList
                            Case "crop land" : list = Me.CroplandLandTypeList
                            Case "forest - natural", "forest - plantation" : list = Me.LandTypeList
                        End Select
                    Case "LANDSUBTYPE"
                        Select Case LandUseTypeList.Text.ToLower
                            Case "crop land" : list = Me.CroplandLandSubTypeList
                            ' LANDSUBTYPE has no forest list, so for forest types that table is
                            ' not bound.
                            Case "forest - natural", "forest - plantation"
                        End Select
                    Case "CONTINENT"
                        Select Case LandUseTypeList.Text.ToLower
                            Case "crop land" : list = Me.CroplandContinentList
                            Case "forest - natural", "forest - plantation" : list = Me.ContinentList
                        End Select
                    Case "PLANTTYPE"
                        Select Case LandUseTypeList.Text.ToLower
                            Case "crop land" : list = Me.CroplandPlantTypeList
                            Case "forest - natural", "forest - plantation" : list = Me.PlantTypeList
                        End Select
                    Case "MOISTURETYPE"
                        Select Case LandUseTypeList.Text.ToLower
                            Case "grass land" : list = Me.GrasslandMoistureTypeList
                            Case "crop land" : list = Me.CroplandSoilMoistureList
                            Case "forest - natural", "forest - plantation" : list = Me.SoilMoistureTypeList
                        End Select
                    Case "SOILTYPE"
                        Select Case LandUseTypeList.Text.ToLower
                            Case "grass land" : list = Me.GrasslandSoilTypeList
                            Case "crop land" : list = Me.CroplandSoilTypeList
                            Case "forest - natural", "forest - plantation" : list = Me.SoilTypeList
                        End Select
                    Case "PLANTAGE"
                        Select Case LandUseTypeList.Text.ToLower
                            Case "crop land" : list = Me.CroplandPlantAgeList
                            Case "forest - natural", "forest - plantation" : list = Me.PlantAgeList
                        End Select
                    Case "ABOVEGROUNDBIOMASS" : list = Me.BiomassList
                    Case "DEGRADATIONTYPE" : list = Me.GrasslandDegradationList
                    Case "LITTERPLANT" : list = Me.LitterTreeTypeList
                    Case "LITTERMOISTURE" : list = Me.LitterMoistureList
                    ' MOISTURETYPE also targets GrasslandMoistureTypeList for grass land;
                    ' whichever of the two tables comes later in the result stays bound.
                    Case "GRASSBIOMASSMOISTURE" : list = Me.GrasslandMoistureTypeList
                    Case "CROPBIOMASSMOISTURE" : list = Me.CroplandMoistureTypeList
                    Case Else
                        list = Nothing
                End Select
                If Not IsNothing(list) Then
                    ' A list is enabled only when it has at least two rows; a single row leaves
                    ' nothing to choose.
                    list.DataSource = _LookupData.Tables(t) : list.Enabled = _LookupData.Tables(t).Rows.Count > 1
                    ' SelectBlank picks the first row; otherwise the saved value is restored if
                    ' the new items still contain it, else the first row is taken. The saved value
                    ' is looked up by the list's Name, so every list bound here needs a key in
                    ' _ListValues.
                    If SelectBlank Then
                        list.SelectedIndex = 0
                    Else
                        If ComboConatins(list, _ListValues(list.Name)) Then
                            list.SelectedValue = _ListValues(list.Name)
                        Else : list.SelectedIndex = 0 : End If
                    End If
                End If
            End If
        Next
        ' Re-enables ControlEvents; this also ends any _Loading period that the caller had
        ' started.
        _Loading = False
    End Sub

    ''' <summary>
    ''' Snapshot of every list's selection keyed by control name, taken before a requery; the
    ''' LandSubTypeList and DegradationList keys from CreateDictionary are not written here and keep
    ''' their values.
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


    ''' <summary>
    ''' Builds a fresh two-column table each time: five common rows, then the chosen type's
    ''' selections. The forest rows Litter Carbon Stocks and Soil Carbon Stocks have empty values
    ''' and head the rows that follow them.
    ''' </summary>
    Private Sub UpdateSummary()
        Dim dt As New DataTable
        dt.Clear()
        dt.Columns.Add("Field") : dt.Columns.Add("Value")
        dt.Rows.Add(New Object() {"Project Name", Me.ProjectNameTextbox.Text})
        dt.Rows.Add(New Object() {"Area (ha)", Me.AreaTextBox.Text})
        dt.Rows.Add(New Object() {"Project Life (years)", Me.ProjectLifeTextBox.Text})
        dt.Rows.Add(New Object() {"Land Use Type", Me.LandUseTypeList.Text})
        dt.Rows.Add(New Object() {"Domain", Me.DomainList.Text})
        Select Case LandUseTypeList.Text.ToLower
            Case "grass land"
                dt.Rows.Add(New Object() {"Soil Type", Me.GrasslandSoilTypeList.Text})
                dt.Rows.Add(New Object() {"Moisture Type", Me.GrasslandMoistureTypeList.Text})
                dt.Rows.Add(New Object() {"Degradation", Me.GrasslandDegradationList.Text})

            Case "crop land"
                dt.Rows.Add(New Object() {"Land Type", Me.CroplandLandTypeList.Text})
                dt.Rows.Add(New Object() {"Land Sub Type", Me.CroplandLandSubTypeList.Text})

                dt.Rows.Add(New Object() {"Continent Type", Me.CroplandContinentList.Text})
                dt.Rows.Add(New Object() {"Moisture Type", Me.CroplandMoistureTypeList.Text})
                dt.Rows.Add(New Object() {"Soil Type", Me.CroplandSoilTypeList.Text})
                dt.Rows.Add(New Object() {"Soil Moisture Type", Me.CroplandSoilMoistureList.Text})
            Case "forest - natural", "forest - plantation"
                dt.Rows.Add(New Object() {"Land Type", Me.LandTypeList.Text})
                dt.Rows.Add(New Object() {"Continent Type", Me.ContinentList.Text})
                dt.Rows.Add(New Object() {"Plant Type", Me.PlantTypeList.Text})
                dt.Rows.Add(New Object() {"Plant Age", Me.PlantAgeList.Text})
                dt.Rows.Add(New Object() {"Biomass Range", Me.BiomassList.Text})
                dt.Rows.Add(New Object() {"Litter Carbon Stocks", ""})
                dt.Rows.Add(New Object() {"Tree Type", Me.LitterTreeTypeList.Text})
                dt.Rows.Add(New Object() {"Moisture", Me.LitterMoistureList.Text})
                dt.Rows.Add(New Object() {"Soil Carbon Stocks", ""})
                dt.Rows.Add(New Object() {"Soil Type", Me.SoilTypeList.Text})
                dt.Rows.Add(New Object() {"Moisture Type", Me.SoilMoistureTypeList.Text})
        End Select


        ' Unlike the pools grid, this grid builds its columns from the table, and they are then
        ' fitted to their text.
        Me.SummaryGrid.MasterGridViewTemplate.AutoGenerateColumns = True
        Me.SummaryGrid.DataSource = dt
        Me.SummaryGrid.MasterGridViewTemplate.BestFitColumns()


    End Sub


    ''' <summary>
    ''' Reloads the default pool rows for the current selections through a fifteen-argument
    ''' GetForestCalculations overload returning a DataSet, used for every land-use type with the
    ''' twelfth argument fixed at 1. Rebinding replaces all rows, so values typed into UserData are
    ''' lost; FillUserCalculations reapplies saved values only at load.
    ''' </summary>
    Private Sub UpdateParameters()
        Dim userCalcs As DataSet = Nothing
        Select Case LandUseTypeList.Text.ToLower
            Case "grass land"
                userCalcs = _DataFacade.GetForestCalculations(CType(LandUseTypeList.SelectedValue, Guid), CType(DomainList.SelectedValue, Guid), CType(GrasslandLandTypeList.SelectedValue, _
                     Guid), Guid.Empty, Guid.Empty, Guid.Empty, CType(GrasslandSoilTypeList.SelectedValue, Guid), CType(GrasslandMoistureTypeList.SelectedValue, Guid), CType(GrasslandDegradationList.SelectedValue, Guid), Nothing, _
                      Guid.Empty, 1, Guid.Empty, Guid.Empty, Guid.Empty)
            Case "crop land"
                userCalcs = _DataFacade.GetForestCalculations(CType(LandUseTypeList.SelectedValue, Guid), CType(DomainList.SelectedValue, Guid), _
                    CType(CroplandLandTypeList.SelectedValue, Guid), CType(CroplandContinentList.SelectedValue, Guid), CType(CroplandPlantTypeList.SelectedValue, Guid), _
                    CType(CroplandPlantAgeList.SelectedValue, Guid), CType(CroplandSoilTypeList.SelectedValue, Guid), CType(CroplandMoistureTypeList.SelectedValue, Guid), _
                    Nothing, CType(CroplandLandSubTypeList.SelectedValue, Guid), Nothing, 1, Guid.Empty, Guid.Empty, CType(CroplandSoilMoistureList.SelectedValue, Guid))
            Case "forest - natural", "forest - plantation"
                userCalcs = _DataFacade.GetForestCalculations(CType(LandUseTypeList.SelectedValue, Guid), CType(DomainList.SelectedValue, Guid), CType(LandTypeList.SelectedValue, Guid), CType(ContinentList.SelectedValue, Guid), _
                                                                CType(PlantTypeList.SelectedValue, Guid), CType(PlantAgeList.SelectedValue, Guid), _
                                                                CType(SoilTypeList.SelectedValue, Guid), CType(SoilMoistureTypeList.SelectedValue, Guid), Nothing, Nothing, CType(BiomassList.SelectedValue, Guid), _
                                                                1, CType(LitterTreeTypeList.SelectedValue, Guid), CType(LitterMoistureList.SelectedValue, Guid), Guid.Empty)
            Case "settlement"
                userCalcs = _DataFacade.GetForestCalculations(CType(LandUseTypeList.SelectedValue, Guid), Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, Guid.Empty, Nothing, Nothing, 1, Guid.Empty, Guid.Empty, Guid.Empty)
            ' With no type chosen the grid keeps its current rows.
            Case Else
                Return
        End Select
        ' An empty result also leaves the current rows untouched.
        If userCalcs.Tables.Count = 0 OrElse userCalcs.Tables(0).Rows.Count = 0 Then Return
        ' Binding raises DataBindingComplete, which marks read-only rows and fills the Basis
        ' cells.
        Me.PoolsGrid.DataSource = userCalcs.Tables(0)
        ' The total land-use carbon on an organic soil takes the project life, which the
        ' default values leave out; a valid project life recomputes it as an edit does.
        Dim ProjectLife As Short
        If Short.TryParse(Me.ProjectLifeTextBox.Text, ProjectLife) AndAlso ProjectLife >= 1 Then RecalculatePools()

        ' Shows row 0's UserData; the check above guarantees the table had at least one row.
        Me.AGBMLabel.Text = PoolsGrid.Rows(0).Cells("UserData").Value.ToString()

    End Sub

    ''' <summary>
    ''' Linear scan comparing the first column of each item with the value saved under the list's
    ''' Name in _ListValues; the caller passes that same saved value.
    ''' </summary>
    Private Function ComboConatins(ByVal myList As ComboBox, ByVal Value As Guid) As Boolean
        Dim res As Boolean = False
        Dim iItem As Integer = 0
        For iItem = 0 To myList.Items.Count - 1
            ' Items are late-bound rows, and their column 0 has to hold the id Guid for a match.
            If myList.Items(iItem)(0).Equals(_ListValues(myList.Name)) Then
                res = True : Exit For
            End If
        Next
        Return res

    End Function

    ''' <summary>
    ''' Seeds every key LoadLists may look up with Guid.Empty; Dictionary.Add throws on a duplicate
    ''' key, so the dictionary has to be empty when this runs, which Load ensures by clearing it
    ''' first.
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
    ''' Overwrites the freshly bound default rows with the values saved for this project, using the
    ''' same row layout and Emission test as the calculation methods. It relies on UpdateParameters
    ''' having bound the grid first, which FillVars does at its end; only the first row of the
    ''' result is read.
    ''' </summary>
    Private Sub FillUserCalculations()
        Dim userCalcs As Object = _DataFacade.GetUserCalculations(_LandUseProjectID)
        Select Case LandUseTypeList.Text.ToLower
            Case "grass land"
                Me.PoolsGrid.Rows(0).Cells("UserData").Value = userCalcs.Rows(0)("GrassLandBiomass")
                If PoolsGrid.Rows(1).Cells("PoolsParameters").Value.ToString().Contains("Emission") Then
                    Me.PoolsGrid.Rows(1).Cells("UserData").Value = userCalcs.Rows(0)("EmissionFactor")
                    Me.PoolsGrid.Rows(2).Cells("UserData").Value = userCalcs.Rows(0)("GrassLandTotalCarbon")
                Else
                    Me.PoolsGrid.Rows(1).Cells("UserData").Value = userCalcs.Rows(0)("MineralSoilSOCref")
                    Me.PoolsGrid.Rows(2).Cells("UserData").Value = userCalcs.Rows(0)("LandUseDistFactor")
                    Me.PoolsGrid.Rows(3).Cells("UserData").Value = userCalcs.Rows(0)("TotalSoilCarbon")
                    Me.PoolsGrid.Rows(4).Cells("UserData").Value = userCalcs.Rows(0)("NonSoilCarbon")
                    Me.PoolsGrid.Rows(5).Cells("UserData").Value = userCalcs.Rows(0)("GrassLandTotalCarbon")
                End If
            Case "crop land"
                Me.PoolsGrid.Rows(0).Cells("UserData").Value = userCalcs.Rows(0)("CropLandBiomass")
                If PoolsGrid.Rows(1).Cells("PoolsParameters").Value.ToString().Contains("Emission") Then
                    Me.PoolsGrid.Rows(1).Cells("UserData").Value = userCalcs.Rows(0)("EmissionFactor")
                    Me.PoolsGrid.Rows(2).Cells("UserData").Value = userCalcs.Rows(0)("CropLandTotalCarbon")
                Else
                    Me.PoolsGrid.Rows(1).Cells("UserData").Value = userCalcs.Rows(0)("MineralSoilSOCref")
                    Me.PoolsGrid.Rows(2).Cells("UserData").Value = userCalcs.Rows(0)("LandUseDistFactor")
                    Me.PoolsGrid.Rows(3).Cells("UserData").Value = userCalcs.Rows(0)("TotalSoilCarbon")
                    Me.PoolsGrid.Rows(4).Cells("UserData").Value = userCalcs.Rows(0)("NonSoilCarbon")
                    Me.PoolsGrid.Rows(5).Cells("UserData").Value = userCalcs.Rows(0)("CropLandTotalCarbon")
                End If
            Case "forest - natural", "forest - plantation"
                ' Both forest layouts fill rows 0 to 4 alike; only the rows from 5 on differ.
                If PoolsGrid.Rows(5).Cells("PoolsParameters").Value.ToString().Contains("Emission") Then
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
                    Me.PoolsGrid.Rows(8).Cells("UserData").Value = userCalcs.Rows(0)("NonSoilCarbon")
                    Me.PoolsGrid.Rows(9).Cells("UserData").Value = userCalcs.Rows(0)("TotalLandUseCarbon")
                End If
            Case "settlement"
                Me.PoolsGrid.Rows(0).Cells("UserData").Value = userCalcs.Rows(0)("SettlementTotalCarbon")
        End Select
    End Sub

    Private Sub FillVars()

        ' Reads the project row through LandUseProject_S; if no row comes back, Rows(0) throws and
        ' Load's handler reports the error.
        Dim dbc As System.Data.Common.DbCommand = _LookupDatabase.GetStoredProcCommand("LandUseProject_S") : _LookupDatabase.AddInParameter(dbc, "@LandUseProjectID", DbType.Guid, _LandUseProjectID)
        Dim ds As DataSet = _LookupDatabase.ExecuteDataSet(dbc)
        ' Name, life and area are shown read-only for an existing project, so those saved values
        ' cannot be changed on this form.
        Me.ProjectNameTextbox.Text = CStr(ds.Tables(0).Rows(0)("ProjectName")) : Me.ProjectNameTextbox.Enabled = False
        Me.ProjectLifeTextBox.Text = CStr(ds.Tables(0).Rows(0)("ProjectLife")) : Me.ProjectLifeTextBox.Enabled = False
        Me.AreaTextBox.Text = CStr(ds.Tables(0).Rows(0)("Area")) : Me.AreaTextBox.Enabled = False
        ' LandUseTypeList is set before the Select below, because that Select reads its Text to
        ' decide which type's lists to restore.
        Me.LandUseTypeList.SelectedValue = ds.Tables(0).Rows(0)("LandUseTypeID")
        Me.DomainList.SelectedValue = ds.Tables(0).Rows(0)("DomainID")
        Select Case Me.LandUseTypeList.Text.ToLower
            Case "grass land"

                Me.GrasslandLandTypeList.SelectedValue = ds.Tables(0).Rows(0)("LandTypeID")
                Me.GrasslandMoistureTypeList.SelectedValue = ds.Tables(0).Rows(0)("MoistureTypeID")
                Me.GrasslandSoilTypeList.SelectedValue = ds.Tables(0).Rows(0)("SoilTypeID")
                Me.GrasslandDegradationList.SelectedValue = ds.Tables(0).Rows(0)("DegradationID")
            Case "crop land"

                Me.CroplandLandTypeList.SelectedValue = ds.Tables(0).Rows(0)("LandTypeID")
                Me.CroplandLandSubTypeList.SelectedValue = ds.Tables(0).Rows(0)("LandSubTypeID")
                Me.CroplandContinentList.SelectedValue = ds.Tables(0).Rows(0)("ContinentID")
                Me.CroplandPlantTypeList.SelectedValue = ds.Tables(0).Rows(0)("PlantTypeID")
                Me.CroplandMoistureTypeList.SelectedValue = ds.Tables(0).Rows(0)("MoistureTypeID")
                Me.CroplandSoilTypeList.SelectedValue = ds.Tables(0).Rows(0)("SoilTypeID")
                Me.CroplandSoilMoistureList.SelectedValue = ds.Tables(0).Rows(0)("SoilMoistureTypeID")
                Me.CroplandPlantAgeList.SelectedValue = ds.Tables(0).Rows(0)("PlantAgeID")

            Case "forest - natural", "forest - plantation"

                Me.LandTypeList.SelectedValue = ds.Tables(0).Rows(0)("LandTypeID")
                Me.ContinentList.SelectedValue = ds.Tables(0).Rows(0)("ContinentID")
                Me.PlantTypeList.SelectedValue = ds.Tables(0).Rows(0)("PlantTypeID")
                Me.SoilMoistureTypeList.SelectedValue = ds.Tables(0).Rows(0)("MoistureTypeID")
                Me.SoilTypeList.SelectedValue = ds.Tables(0).Rows(0)("SoilTypeID")
                Me.PlantAgeList.SelectedValue = ds.Tables(0).Rows(0)("PlantAgeID")
                Me.BiomassList.SelectedValue = ds.Tables(0).Rows(0)("BiomassID")
                Me.LitterTreeTypeList.SelectedValue = ds.Tables(0).Rows(0)("LitterTreeTypeID")
                Me.LitterMoistureList.SelectedValue = ds.Tables(0).Rows(0)("LitterMoistureID")

        End Select

        ' Binds the default pools for the restored selections, which FillUserCalculations then
        ' overwrites with the saved values.
        Me.UpdateParameters()

    End Sub


    ''' <summary>
    ''' Builds one stored-procedure call: an update keyed by the project id when editing, an insert
    ''' tied to Utility.ModelID otherwise. ValidateData(True) has run first, so area and life are
    ''' numeric here.
    ''' </summary>
    Private Sub SaveProject()
        Dim cmd As System.Data.Common.DbCommand = Nothing

        If _LandUseProjectID <> Guid.Empty Then
            cmd = _LookupDatabase.GetStoredProcCommand("LandUseProject_U") : _LookupDatabase.AddInParameter(cmd, "@LandUseProjectID", DbType.Guid, _LandUseProjectID)
        Else
            cmd = _LookupDatabase.GetStoredProcCommand("LandUseProject_I") : _LookupDatabase.AddInParameter(cmd, "@ModelID", DbType.Guid, Utility.ModelID)
        End If


        _LookupDatabase.AddInParameter(cmd, "@ProjectName", DbType.String, Me.ProjectNameTextbox.Text)
        ' Area and project life pass through Decimal while declared as Int32 and Int16 parameters.
        _LookupDatabase.AddInParameter(cmd, "@Area", DbType.Int32, CType(Me.AreaTextBox.Text, Decimal))
        _LookupDatabase.AddInParameter(cmd, "@ProjectLife", DbType.Int16, CType(Me.ProjectLifeTextBox.Text, Decimal))
        _LookupDatabase.AddInParameter(cmd, "@LandUseTypeID", DbType.Guid, Me.LandUseTypeList.SelectedValue)
        _LookupDatabase.AddInParameter(cmd, "@DomainID", DbType.Guid, Me.DomainList.SelectedValue)
        ' Only the current type's parameters are added, and pool values are read by row position
        ' with the same Emission test, so the grid must hold that type's layout at save time.
        Select Case LandUseTypeList.Text.ToLower
            Case "grass land"

                _LookupDatabase.AddInParameter(cmd, "@SoilTypeID", DbType.Guid, Me.GrasslandSoilTypeList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@MoistureTypeID", DbType.Guid, Me.GrasslandMoistureTypeList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@LandTypeID", DbType.Guid, Me.GrasslandLandTypeList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@DegradationID", DbType.Guid, Me.GrasslandDegradationList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@GrassLandBiomass", DbType.Decimal, CType(PoolsGrid.Rows(0).Cells("UserData").Value, Decimal))
                If PoolsGrid.Rows(1).Cells("PoolsParameters").Value.ToString().Contains("Emission") Then
                    _LookupDatabase.AddInParameter(cmd, "@EmissionFactor", DbType.Decimal, CType(PoolsGrid.Rows(1).Cells("UserData").Value, Decimal))
                    _LookupDatabase.AddInParameter(cmd, "@GrassLandTotalCarbon", DbType.Decimal, CType(PoolsGrid.Rows(2).Cells("UserData").Value, Decimal))
                Else
                    _LookupDatabase.AddInParameter(cmd, "@MineralSoilSOCref", DbType.Decimal, CType(PoolsGrid.Rows(1).Cells("UserData").Value, Decimal))
                    _LookupDatabase.AddInParameter(cmd, "@LandUseDistFactor", DbType.Decimal, CType(PoolsGrid.Rows(2).Cells("UserData").Value, Decimal))
                    _LookupDatabase.AddInParameter(cmd, "@TotalSoilCarbon", DbType.Decimal, CType(PoolsGrid.Rows(3).Cells("UserData").Value, Decimal))
                    _LookupDatabase.AddInParameter(cmd, "@GrassLandTotalCarbon", DbType.Decimal, CType(PoolsGrid.Rows(5).Cells("UserData").Value, Decimal))
                End If
            Case "crop land"

                _LookupDatabase.AddInParameter(cmd, "@LandTypeID", DbType.Guid, Me.CroplandLandTypeList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@LandSubTypeID", DbType.Guid, Me.CroplandLandSubTypeList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@PlantTypeID", DbType.Guid, Me.CroplandPlantTypeList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@ContinentID", DbType.Guid, Me.CroplandContinentList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@SoilTypeID", DbType.Guid, Me.CroplandSoilTypeList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@MoistureTypeID", DbType.Guid, Me.CroplandMoistureTypeList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@PlantAgeID", DbType.Guid, Me.CroplandPlantAgeList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@SoilMoistureTypeID", DbType.Guid, Me.CroplandSoilMoistureList.SelectedValue)

                _LookupDatabase.AddInParameter(cmd, "@CropLandBiomass", DbType.Decimal, CType(PoolsGrid.Rows(0).Cells("UserData").Value, Decimal))
                If PoolsGrid.Rows(1).Cells("PoolsParameters").Value.ToString().Contains("Emission") Then
                    _LookupDatabase.AddInParameter(cmd, "@EmissionFactor", DbType.Decimal, CType(PoolsGrid.Rows(1).Cells("UserData").Value, Decimal))
                    _LookupDatabase.AddInParameter(cmd, "@CropLandTotalCarbon", DbType.Decimal, CType(PoolsGrid.Rows(2).Cells("UserData").Value, Decimal))
                Else
                    _LookupDatabase.AddInParameter(cmd, "@MineralSoilSOCref", DbType.Decimal, CType(PoolsGrid.Rows(1).Cells("UserData").Value, Decimal))
                    _LookupDatabase.AddInParameter(cmd, "@LandUseDistFactor", DbType.Decimal, CType(PoolsGrid.Rows(2).Cells("UserData").Value, Decimal))
                    _LookupDatabase.AddInParameter(cmd, "@TotalSoilCarbon", DbType.Decimal, CType(PoolsGrid.Rows(3).Cells("UserData").Value, Decimal))
                    _LookupDatabase.AddInParameter(cmd, "@CropLandTotalCarbon", DbType.Decimal, CType(PoolsGrid.Rows(5).Cells("UserData").Value, Decimal))
                End If
            Case "forest - natural", "forest - plantation"
                _LookupDatabase.AddInParameter(cmd, "@LandTypeID", DbType.Guid, Me.LandTypeList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@PlantTypeID", DbType.Guid, Me.PlantTypeList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@ContinentID", DbType.Guid, Me.ContinentList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@SoilTypeID", DbType.Guid, Me.SoilTypeList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@MoistureTypeID", DbType.Guid, Me.SoilMoistureTypeList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@PlantAgeID", DbType.Guid, Me.PlantAgeList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@BiomassRange", DbType.Guid, Me.BiomassList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@LitterMoistureID", DbType.Guid, Me.LitterMoistureList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@LitterTreeTypeID", DbType.Guid, Me.LitterTreeTypeList.SelectedValue)
                _LookupDatabase.AddInParameter(cmd, "@AboveGroundBiomass", DbType.Decimal, CType(PoolsGrid.Rows(0).Cells("UserData").Value, Decimal))
                _LookupDatabase.AddInParameter(cmd, "@AboveGroundBiomassCarbon", DbType.Decimal, CType(PoolsGrid.Rows(1).Cells("UserData").Value, Decimal))
                _LookupDatabase.AddInParameter(cmd, "@RootToShootRatio", DbType.Decimal, CType(PoolsGrid.Rows(2).Cells("UserData").Value, Decimal))
                _LookupDatabase.AddInParameter(cmd, "@BiomassTotalCarbon", DbType.Decimal, CType(PoolsGrid.Rows(3).Cells("UserData").Value, Decimal))
                _LookupDatabase.AddInParameter(cmd, "@ForestLitter", DbType.Decimal, CType(PoolsGrid.Rows(4).Cells("UserData").Value, Decimal))
                If PoolsGrid.Rows(5).Cells("PoolsParameters").Value.ToString().Contains("Emission") Then
                    _LookupDatabase.AddInParameter(cmd, "@EmissionFactor", DbType.Decimal, CType(PoolsGrid.Rows(5).Cells("UserData").Value, Decimal))
                    _LookupDatabase.AddInParameter(cmd, "@TotalLandUseCarbon", DbType.Decimal, CType(PoolsGrid.Rows(6).Cells("UserData").Value, Decimal))
                Else
                    _LookupDatabase.AddInParameter(cmd, "@MineralSoilSOCref", DbType.Decimal, CType(PoolsGrid.Rows(5).Cells("UserData").Value, Decimal))
                    _LookupDatabase.AddInParameter(cmd, "@LandUseDistFactor", DbType.Decimal, CType(PoolsGrid.Rows(6).Cells("UserData").Value, Decimal))
                    _LookupDatabase.AddInParameter(cmd, "@TotalSoilCarbon", DbType.Decimal, CType(PoolsGrid.Rows(7).Cells("UserData").Value, Decimal))
                    _LookupDatabase.AddInParameter(cmd, "@TotalLandUseCarbon", DbType.Decimal, CType(PoolsGrid.Rows(9).Cells("UserData").Value, Decimal))
                End If
            Case "settlement"

                ' Settlement sends only its total, taken from the first row.
                _LookupDatabase.AddInParameter(cmd, "@SettlementTotalCarbon", DbType.Decimal, CType(PoolsGrid.Rows(0).Cells("UserData").Value, Decimal))
        End Select
        ' The form closes only after the call returns; an exception skips Close and is reported by
        ' SaveButton_Click's handler.
        _LookupDatabase.ExecuteNonQuery(cmd)

        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows only the input group of the chosen type and brings it forward; with no matching type
    ''' all three groups are hidden and the pools grid's visibility is left as it was.
    ''' </summary>
    Private Sub ShowGroup()

        Try
            Me.Cursor = Cursors.WaitCursor
            Select Case LandUseTypeList.Text.ToLower
                Case "grass land" : Me.GrasslandGroup.Visible = True : Me.GrasslandGroup.BringToFront() : Me.CroplandGroup.Visible = False : Me.ForestGroup.Visible = False : Me.PoolsGrid.Visible = True
                Case "crop land" : Me.GrasslandGroup.Visible = False : Me.CroplandGroup.Visible = True : Me.CroplandGroup.BringToFront() : Me.ForestGroup.Visible = False : Me.PoolsGrid.Visible = True
                Case "forest - natural", "forest - plantation" : Me.GrasslandGroup.Visible = False : Me.CroplandGroup.Visible = False : Me.ForestGroup.Visible = True : Me.ForestGroup.BringToFront() : Me.PoolsGrid.Visible = True
                Case Else : Me.GrasslandGroup.Visible = False : Me.CroplandGroup.Visible = False : Me.ForestGroup.Visible = False
            End Select
        Catch ex As Exception
            Utility.handleError(ex, "ShowGroup")
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub


    Private Sub PoolsGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PoolsGrid.Click

    End Sub

    Private Sub GroupBox7_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Opens the basis dialog for the clicked row's parameter type, passing the project key; rows
    ''' whose ParamType is Guid.Empty open nothing. The sender is cast to the cell element, and the
    ''' dialog is disposed once it closes.
    ''' </summary>
    Private Sub PoolsGrid_CommandCellClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PoolsGrid.CommandCellClick
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim cel As Telerik.WinControls.UI.GridCellElement = CType(sender, Telerik.WinControls.UI.GridCellElement)
            Dim id As Guid = CType(PoolsGrid.Rows(cel.RowIndex).Cells("ParamType").Value, Guid)
            If id.Equals(System.Guid.Empty) Then Return
            Dim bs As New LandUseBasis(id, Me._LandUseProjectID)
            bs.ShowDialog()
            bs.Dispose()

        Catch ex As Exception
            Utility.handleError(ex, "Open Basis for Value")
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub


    Private Sub PoolsGrid_DataBindingComplete(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewBindingCompleteEventArgs) Handles PoolsGrid.DataBindingComplete
        ' DataBindingComplete fires on every rebind, so the beige rule for rows marked N is added
        ' only when the column has none yet; otherwise it would be added again each time.
        If PoolsGrid.Columns("Editable").ConditionalFormattingObjectList.Count = 0 Then

            Me.PoolsGrid.GridElement.BeginUpdate() : Dim Editable As Telerik.WinControls.UI.ConditionalFormattingObject = New ConditionalFormattingObject("Editable", Telerik.WinControls.UI.ConditionTypes.Equal, "N", String.Empty, True) : Editable.RowBackColor = Color.Beige
            Me.PoolsGrid.Columns("Editable").ConditionalFormattingObjectList.Add(Editable) : Me.PoolsGrid.GridElement.EndUpdate(True)

        End If
        ' Basis command cells read Edit only on editable rows, matching the rule in CellBeginEdit,
        ' and are blanked on the others.
        For Each row As Telerik.WinControls.UI.GridViewDataRowInfo In Me.PoolsGrid.Rows
            If DirectCast(row, Telerik.WinControls.UI.GridViewRowInfo).Cells("Editable").Value = "Y" Then
                row.Cells("Basis").Value = "Edit"

            Else
                row.Cells("Basis").Value = ""

            End If
        Next

    End Sub

    Private Sub PoolsTab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PoolsTab.Click

        ' Repeats the Basis labelling from DataBindingComplete each time the pools tab is clicked.
        For Each row As Telerik.WinControls.UI.GridViewDataRowInfo In Me.PoolsGrid.Rows
            If DirectCast(row, Telerik.WinControls.UI.GridViewRowInfo).Cells("Editable").Value = "Y" Then
                row.Cells("Basis").Value = "Edit"
            Else
                row.Cells("Basis").Value = ""

            End If
        Next

    End Sub
End Class
