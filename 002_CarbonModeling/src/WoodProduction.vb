Imports Telerik.WinControls.UI

''' <summary>
''' Element 4, Wood Production: the model's fiber-production sources (virgin wood, recovered fiber
''' and non-wood fiber) with their totals, and the data of previous versions read-only.
''' </summary>
Public Class WoodProduction

    ''' <summary>
    ''' One facade instance serves every lookup, select, insert, update and delete that this control
    ''' makes.
    ''' </summary>
    Private _DataFacade As New DataFacade.DataFacade
    ''' <summary>
    ''' Set to True only while LoadGrids rebinds the six grids. Both CellEndEdit handlers return at
    ''' once while it is set, so a CellEndEdit raised during a rebind is not written back.
    ''' </summary>
    Private _Loading As Boolean

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Only the designer columns are shown.
        For Each grid As RadGridView In AllGrids()
            ' This is set before any table is bound, so the grids show only the designer's
            ' columns. Every column name read below must therefore exist in the designer:
            ' FiberProductionID, Source, Ownership, Quantity, IntensityID, the three emissions
            ' columns and EmissionFactor.
            grid.MasterGridViewTemplate.AutoGenerateColumns = False
        Next

        ' Virgin wood is the starting tab. LoadPreviousVersionData may select the previous-version
        ' tab after this.
        VirginWoodTab.IsSelected = True

        ' The lookup columns are filled first, then the grids are bound, then the previous-version
        ' tab is added. An exception stops the remaining steps and is passed to handleError.
        Try
            LoadDropDowns()
            LoadGrids()
            LoadPreviousVersionData()
        Catch ex As Exception
            handleError(ex, "Wood Production")
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the lookups and the grid data but not the previous-version tab. In this class that
    ''' tab is added only from the constructor.
    ''' </summary>
    Public Overrides Sub Refresh()
        Try
            LoadDropDowns()
            LoadGrids()
        Catch ex As Exception
            handleError(ex, "Wood Production Refresh")
        End Try
    End Sub

    ''' <summary>
    ''' The three editable source grids followed by their three totals grids. Only the constructor
    ''' uses this list.
    ''' </summary>
    Private Function AllGrids() As RadGridView()
        Return New RadGridView() {VirginWoodGrid, RecoveredFiberGrid, NonWoodFiberGrid, VirginWoodTotalsGrid, RecoveredFiberTotalsGrid, NonWoodFiberTotalsGrid}
    End Function

    Private Sub LoadDropDowns()
        ' One ownership lookup table is shared by the Ownership combo column of all three source
        ' grids.
        Dim _Ownership As DataTable = _DataFacade.GetLookups(False, "OWNERSHIP", String.Empty)
        For Each grid As RadGridView In New RadGridView() {VirginWoodGrid, RecoveredFiberGrid, NonWoodFiberGrid}
            SetLookupColumn(grid, "Ownership", _Ownership)
        Next

        ' The blank intensity leaves the emissions to the calculator or to the figures typed in.
        Dim _Intensity As DataTable = _DataFacade.GetLookups(False, "INTENSITY", String.Empty)
        AddBlankRow(_Intensity, "Description")
        ' Only the virgin wood grid has an intensity column.
        SetLookupColumn(VirginWoodGrid, "IntensityID", _Intensity)
    End Sub

    ''' <summary>
    ''' The named column must be a GridViewComboBoxColumn, or CType throws InvalidCastException. The
    ''' cell stores the lookup row's LookupID and shows its Description. The column binds to the
    ''' data field that has the same name as the column.
    ''' </summary>
    Private Sub SetLookupColumn(ByVal grid As RadGridView, ByVal name As String, ByVal data As DataTable)
        Dim _Column As GridViewComboBoxColumn = CType(grid.Columns(name), GridViewComboBoxColumn)
        _Column.DataSource = data
        _Column.ValueMember = "LookupID"
        _Column.DisplayMember = "Description"
        _Column.FieldName = name
    End Sub

    ''' <summary>
    ''' Fetches every source of the current model in one call; Guid.Empty leaves the row filter off.
    ''' Each of the six grids is then bound to one of the six tables named by
    ''' FiberProduction_Select. Every insert, delete and edit handler in this class ends with this
    ''' call, so the grids and totals show what was saved.
    ''' </summary>
    Private Sub LoadGrids()
        _Loading = True
        Dim _Data As DataSet = _DataFacade.FiberProduction_Select(Guid.Empty, ModelID)
        VirginWoodGrid.DataSource = _Data.Tables("VirginWood")
        RecoveredFiberGrid.DataSource = _Data.Tables("RecoveredFiber")
        NonWoodFiberGrid.DataSource = _Data.Tables("NonWoodFiber")
        VirginWoodTotalsGrid.DataSource = _Data.Tables("VirginWoodTotals")
        RecoveredFiberTotalsGrid.DataSource = _Data.Tables("RecoveredFiberTotals")
        NonWoodFiberTotalsGrid.DataSource = _Data.Tables("NonWoodFiberTotals")
        _Loading = False
    End Sub

    ''' <summary>
    ''' A model opened from an older file holds its Element 4 fiber supply (more than six rows); it
    ''' is shown read-only on its own tab, which comes first.
    ''' </summary>
    Private Sub LoadPreviousVersionData()
        ' The rows come from FiberSupply_S. Six rows or fewer counts as no older data, and then no
        ' tab is added.
        Dim _FiberData As DataTable = _DataFacade.GetFiberData(ModelID)
        If _FiberData.Rows.Count <= 6 Then Exit Sub

        ' The table is shown in a Fiber control whose grid has row editing turned off.
        Dim _Fiber As New Fiber(_FiberData)
        _Fiber.FiberGrid.MasterGridViewTemplate.AllowEditRow = False
        _Fiber.Dock = DockStyle.Fill
        PreviousVersionTab.ContentPanel.Controls.Add(_Fiber)
        ' The tab joins the strip only here, so a model that has no older data never shows it.
        RadTabStrip1.Items.Add(PreviousVersionTab)
        PreviousVersionTab.IsSelected = True
    End Sub

    ''' <summary>
    ''' Resolves a fiber type code to its LookupID. If the lookup returns no rows, Rows(0) throws
    ''' and the caller's handler reports the error.
    ''' </summary>
    Private Function FiberTypeID(ByVal code As String) As Guid
        Return CType(_DataFacade.GetLookups(False, "FIBERTYPE", code).Rows(0)("LookupID"), Guid)
    End Function

    ''' <summary>
    ''' Inserts a placeholder source named New Source under the given fiber type and the current
    ''' model, with the OWNED ownership and all five amounts at zero. It then reloads so the new row
    ''' appears. The cursor is restored whether or not the insert succeeds.
    ''' </summary>
    Private Sub NewSource(ByVal fiberTypeCode As String)
        Try
            Cursor = Cursors.WaitCursor
            Dim _Owned As Guid = CType(_DataFacade.GetLookups(False, "OWNERSHIP", "OWNED").Rows(0)("LookupID"), Guid)
            _DataFacade.FiberProduction_Insert(FiberTypeID(fiberTypeCode), "New Source", _Owned, 0, 0, 0, 0, 0, ModelID)
            LoadGrids()
        Catch ex As Exception
            handleError(ex, "New Source")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub NewVirginWoodMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewVirginWoodMenuItem.Click
        ' Each New menu item selects its tab first, so the grid that gains the row is the one on
        ' show.
        VirginWoodTab.IsSelected = True
        NewSource("VIRGIN")
    End Sub

    Private Sub NewRecoveredFiberMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewRecoveredFiberMenuItem.Click
        RecoveredFiberTab.IsSelected = True
        NewSource("RECOVERED")
    End Sub

    Private Sub NewNonWoodFiberMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewNonWoodFiberMenuItem.Click
        NonWoodFiberTab.IsSelected = True
        NewSource("NONWOOD")
    End Sub

    ''' <summary>
    ''' The grid of the selected tab.
    ''' </summary>
    Private Function SelectedGrid() As RadGridView
        ' Virgin wood is the fallback when neither of the other two tabs is selected, which
        ' includes the previous-version tab.
        If RecoveredFiberTab.IsSelected Then Return RecoveredFiberGrid
        If NonWoodFiberTab.IsSelected Then Return NonWoodFiberGrid
        Return VirginWoodGrid
    End Function

    Private Sub DeleteSourceMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteSourceMenuItem.Click
        Try
            Dim grid As RadGridView = SelectedGrid()
            ' Nothing happens without a selected row. Only the first selected row is deleted.
            If grid.SelectedRows.Count = 0 Then Exit Sub
            If MsgBoxResult.No = MsgBox("Are you sure you want to delete this record?", MsgBoxStyle.YesNo, "Delete Record") Then
                Exit Sub
            End If

            Cursor = Cursors.WaitCursor
            ' FiberProductionID must hold a Guid; a DBNull there makes CType throw, and the error
            ' goes to handleError.
            _DataFacade.FiberProduction_Delete(CType(grid.SelectedRows(0).Cells("FiberProductionID").Value, Guid))
            LoadGrids()
        Catch ex As Exception
            handleError(ex, "Delete Source")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The calculator works out a virgin wood source's fuel, fire and chemical emissions; the
    ''' grids are reloaded after it closes, since it saves them.
    ''' </summary>
    Private Sub CalculatorMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalculatorMenuItem.Click
        Try
            ' The calculator applies only to virgin wood sources, so that tab is selected and its
            ' own selection is used.
            VirginWoodTab.IsSelected = True
            If VirginWoodGrid.SelectedRows.Count = 0 Then Exit Sub

            Dim _Calculator As New WoodProdutionCalculator(CType(VirginWoodGrid.SelectedRows(0).Cells("FiberProductionID").Value, Guid))
            ' ShowDialog blocks until the calculator closes. The calculator is disposed before the
            ' reload picks up what it saved.
            _Calculator.ShowDialog(Me.ParentForm)
            _Calculator.Dispose()
            LoadGrids()
        Catch ex As Exception
            handleError(ex, "Open Calculator")
        End Try
    End Sub

    Private Sub VirginWoodGrid_CellEndEdit(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles VirginWoodGrid.CellEndEdit
        If _Loading Then Exit Sub
        Try
            ' The grid is indexed by e.RowIndex, and the row's FiberProductionID keys every update
            ' below.
            Dim _Row As GridViewRowInfo = VirginWoodGrid.Rows(e.RowIndex)
            Dim _ID As Guid = CType(_Row.Cells("FiberProductionID").Value, Guid)

            If e.ColumnIndex = VirginWoodGrid.Columns("IntensityID").Index Then
                ' A management intensity sets the emissions per cubic meter; the blank one hands
                ' them back to the figures typed in.
                Dim _Intensity As Guid = CType(IIf(IsDBNull(_Row.Cells("IntensityID").Value), Guid.Empty, _Row.Cells("IntensityID").Value), Guid)
                ' Ownership is passed as Guid.Empty, so @Ownership is left off. Only the row ID,
                ' the calculator flag set to false and the intensity are sent.
                _DataFacade.FiberProduction_Update(_ID, Guid.Empty, UseCalculator:=TriState.False, intensityID:=_Intensity.ToString)
            ElseIf e.ColumnIndex = VirginWoodGrid.Columns("FossilFuelEmissions").Index _
                OrElse e.ColumnIndex = VirginWoodGrid.Columns("FireEmissions").Index _
                OrElse e.ColumnIndex = VirginWoodGrid.Columns("ChemicalEmissions").Index Then
                ' Figures typed in replace the calculator's and the intensity's.
                _DataFacade.FiberProduction_Update(_ID, Guid.Empty, _
                    FossilFuelEmissions:=CDec(_Row.Cells("FossilFuelEmissions").Value), _
                    FireEmissions:=CDec(_Row.Cells("FireEmissions").Value), _
                    ChemicalEmissions:=CDec(_Row.Cells("ChemicalEmissions").Value), _
                    UseCalculator:=TriState.False, intensityID:=Guid.Empty.ToString)
            Else
                ' Any other column resaves the name, ownership and quantity. The emission factor
                ' keeps SaveSource's Decimal.MinValue default and is not sent.
                SaveSource(_Row)
            End If
            ' Reloaded after every save, so the totals grid shows the new figures.
            LoadGrids()
        Catch ex As Exception
            handleError(ex, "Update Source")
        End Try
    End Sub

    ''' <summary>
    ''' Shared by the recovered fiber and non-wood grids, with sender picking the grid. Every edit
    ''' resaves the whole row including its EmissionFactor. A blank EmissionFactor cell makes CDec
    ''' throw InvalidCastException, which goes to handleError.
    ''' </summary>
    Private Sub FiberGrid_CellEndEdit(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles RecoveredFiberGrid.CellEndEdit, NonWoodFiberGrid.CellEndEdit
        If _Loading Then Exit Sub
        Try
            Dim _Row As GridViewRowInfo = CType(sender, RadGridView).Rows(e.RowIndex)
            SaveSource(_Row, CDec(_Row.Cells("EmissionFactor").Value))
            LoadGrids()
        Catch ex As Exception
            handleError(ex, "Update Source")
        End Try
    End Sub

    ''' <summary>
    ''' Saves the name, ownership and quantity of a source, and its emission factor when given.
    ''' </summary>
    Private Sub SaveSource(ByVal row As GridViewRowInfo, Optional ByVal EmissionFactor As Decimal = Decimal.MinValue)
        ' A blank ownership becomes Guid.Empty, which leaves @Ownership off. A Source cell that is
        ' empty text is not sent either. A DBNull Source or Quantity makes CStr or CDec throw
        ' before anything is saved.
        Dim _Ownership As Guid = CType(IIf(IsDBNull(row.Cells("Ownership").Value), Guid.Empty, row.Cells("Ownership").Value), Guid)
        _DataFacade.FiberProduction_Update(CType(row.Cells("FiberProductionID").Value, Guid), _Ownership, _
            CStr(row.Cells("Source").Value), CDec(row.Cells("Quantity").Value), EmissionFactor:=EmissionFactor)
    End Sub

    Private Sub NotesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotesToolStripMenuItem1.Click
        ' The notes dialog is modal and owned by this control. It is disposed as soon as it
        ' closes.
        Dim _NotesForm As New Notes(Elements.Fiber)
        _NotesForm.ShowDialog(Me)
        _NotesForm.Dispose()
    End Sub

    Private Sub IntroductionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IntroductionToolStripMenuItem.Click
        OpenIntro(Elements.Fiber)
    End Sub

End Class
