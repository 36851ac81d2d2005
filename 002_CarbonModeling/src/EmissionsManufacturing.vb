''' <summary>
''' A user control that lets the user edit one model's manufacturing emission sources, fuel-use
''' totals and import/export quantities, with every read and write going through one DataFacade
''' instance for Utility.ModelID. LoadGrids is the central refresh: the constructor, the add, delete
''' and detail handlers, and the public Refresh/RefreshCalcs entry points all call it to rebind
''' every grid from the database. Cell edits are saved row by row as soon as editing ends, and only
''' the matching summary grid is rebound so the grid being edited keeps its state. Layout is done by
''' hand in ResizeControl, which runs on client size changes and on tab clicks.
''' </summary>
Public Class EmissionsManufacturing

    Private _Data As New DataFacade.DataFacade
    ''' <summary>
    ''' One detail dialog instance is kept for the life of the control and reused, so EmissionID
    ''' must be set before each ShowDialog.
    ''' </summary>
    Private _EmissionsManufacturingDetail As New EmissionsManufacturingDetail
    Private _EmissionsImportID As Guid

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        EmissionsGridView.MasterGridViewTemplate.AutoGenerateColumns = False
        ' Columns are defined in the designer, so auto-generation is turned off so bound tables
        ' add no extra columns.
        CalculationGrid.MasterGridViewTemplate.AutoGenerateColumns = False
        ImportsGrid.MasterGridViewTemplate.AutoGenerateColumns = False
        ImportsSummaryGrid.MasterGridViewTemplate.AutoGenerateColumns = False

        Dim ImportsEmissions As New Telerik.WinControls.UI.GridViewComboBoxColumn
        ' The import/export combo column is bound once here rather than in LoadGrids, because its
        ' lookup list does not depend on the model.
        Dim dt As DataTable = _Data.GetLookups(False, "IMPEXPFLAG", String.Empty)
        Utility.AddBlankRow(dt, "Description")
        Dim ddl As Telerik.WinControls.UI.GridViewComboBoxColumn = ImportsGrid.Columns("ImportExport")
        ddl.DataSource = dt
        ddl.ValueMember = "LookupId"
        ddl.DisplayMember = "Description"
        ddl.FieldName = "ImportExport"

        LoadGrids()

        ' The first tab starts selected; MenuDeleteSelectedArea uses the selected tab to decide
        ' which grid it deletes from.
        TabItem1.IsSelected = True

        ' Redraw on resize is turned off because ResizeControl re-lays out the children on every
        ' client size change.
        Me.ResizeRedraw = False

    End Sub

#Region "Imports"
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Try
            Cursor = Cursors.WaitCursor
            ' Adds a zero-quantity row flagged with the first IMPORT lookup; if that lookup
            ' returns no rows, Rows(0) throws and the error goes to handleError without inserting.
            _Data.InsertEmissionsImport(Utility.ModelID, "New Emission", 0, _Data.GetLookups(False, "IMPEXPFLAG", "IMPORT").Rows(0).Item("LookupID"))
            LoadGrids()
        Catch ex As Exception
            Utility.handleError(ex, "SaveButton_Click")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        Try
            If ImportsGrid.SelectedRows.Count = 0 Then Exit Sub
            If MsgBoxResult.No _
               = MsgBox("Are you sure you want to delete this record?", MsgBoxStyle.YesNo, "Delete Record") Then
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            ' Only the first selected row is deleted, even if several are selected.
            _Data.DeleteEmissionsImport(ImportsGrid.SelectedRows.Item(0).Cells("EmissionImportID").Value)
            LoadGrids()
        Catch ex As Exception
            Utility.handleError(ex, "Delete Import")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
#End Region

    Private Sub IntroductionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IntroductionToolStripMenuItem.Click
        Utility.OpenIntro(Utility.Elements.Manufacturing)
    End Sub

    Private Sub EmissionsGridView_DataBindingComplete(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewBindingCompleteEventArgs) Handles EmissionsGridView.DataBindingComplete
        With CType(sender, Telerik.WinControls.UI.RadGridView)
            For Each rw As Telerik.WinControls.UI.GridViewDataRowInfo In .Rows
                ' The command cell text is not in the data, so it is set on every row after each
                ' rebind.
                rw.Cells("ButtonColumn").Value = "Click here to edit fuel list"
            Next
        End With
    End Sub

    Private Sub CalculationGrid_DataBindingComplete(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewBindingCompleteEventArgs) Handles CalculationGrid.DataBindingComplete
        ' The count check makes the rule be added only on the first bind; without it every
        ' LoadGrids call would add another identical rule.
        If CalculationGrid.Columns("EmissionType").ConditionalFormattingObjectList.Count = 0 Then
            CalculationGrid.GridElement.BeginUpdate()

            ' Rows whose EmissionType cell equals "Total" get the whole row shaded, because the
            ' last argument applies the format to the row.
            Dim tot As New Telerik.WinControls.UI.ConditionalFormattingObject("TotalLine", Telerik.WinControls.UI.ConditionTypes.Equal, "Total", String.Empty, True)
            tot.RowBackColor = Color.DarkKhaki
            CalculationGrid.Columns("EmissionType").ConditionalFormattingObjectList.Add(tot)

            CalculationGrid.GridElement.EndUpdate(True)
        End If
    End Sub

    Private Sub NotesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotesToolStripMenuItem1.Click
        Dim n As New Notes(Utility.Elements.Manufacturing)
        n.ShowDialog(Me)
        n.Dispose()
    End Sub

    Private Sub EmissionsGridView_CellBeginEdit(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellCancelEventArgs) Handles EmissionsGridView.CellBeginEdit
        Dim r As Telerik.WinControls.UI.GridViewRowInfo = CType(sender, Telerik.WinControls.UI.RadGridView).CurrentRow
        ' The two Nots cancel out, so this branch runs when SumFuelsBurned is DBNull or 0: then
        ' only the fuel-list button cell is blocked. When fuel has been recorded, the else branch
        ' blocks the SumCO2eq and BiomassCO2eq cells instead.
        If Not Not (IsDBNull(r.Cells("SumFuelsBurned").Value) OrElse r.Cells("SumFuelsBurned").Value = 0) Then
            e.Cancel = (e.ColumnIndex = r.Cells("ButtonColumn").ColumnInfo.Index)
        Else
            e.Cancel = ((e.ColumnIndex = r.Cells("SumCO2eq").ColumnInfo.Index) Or (e.ColumnIndex = r.Cells("BiomassCO2eq").ColumnInfo.Index))
        End If

    End Sub

    Private Sub EmissionsGridView_CommandCellClick(ByVal sender As Object, ByVal e As EventArgs) Handles EmissionsGridView.CommandCellClick
        Try
            Cursor = Cursors.WaitCursor
            With CType(sender, Telerik.WinControls.UI.GridCellElement)
                ' The sender is the clicked cell element, whose RowIndex picks the EmissionID of
                ' the row to open.
                _EmissionsManufacturingDetail.EmissionID = EmissionsGridView.Rows(.RowIndex).Cells("EmissionID").Value
                _EmissionsManufacturingDetail.ShowDialog(Me.ParentForm)
                ' Reloads after the modal dialog closes so totals changed in the detail form show
                ' here.
                LoadGrids()
            End With

        Catch ex As Exception
            Utility.handleError(ex, "Open Emission")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub MenuNewSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuNewSource.Click
        Try
            Cursor = Cursors.WaitCursor

            ' Guid.Empty as the emission type matches the "< Select One >" row that LoadGrids puts
            ' in the combo, so the new source shows that prompt.
            _Data.Emission_Save(Utility.ModelID, "New Source", Guid.Empty, Guid.NewGuid, 0, 0)

            LoadGrids()
        Catch ex As Exception
            Utility.handleError(ex, "New Source")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub BiomassLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles BiomassLabel.LinkClicked
        Dim biomassMessage As New BiomassPopup()
        Try
            Me.Cursor = Cursors.WaitCursor
            biomassMessage.ShowDialog()
            biomassMessage.Dispose()

        Catch ex As Exception
            Utility.handleError(ex, "Link Click")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub EmissionsGridView_CellEndEdit(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles EmissionsGridView.CellEndEdit
        Dim CellEl As Telerik.WinControls.UI.GridCellElement = CType(sender, Telerik.WinControls.UI.RadGridView).CurrentCell
        ' The source name is read before the Try, so a failure here is not passed to handleError.
        Dim sn As String = EmissionsGridView.Rows(CellEl.RowIndex).Cells("SourceName").Value

        Try

            ' A row still on "< Select One >" passes this test, since Guid.Empty prints as a
            ' 36-character string, and is saved with an empty type.
            If Not IsNothing(EmissionsGridView.Rows(CellEl.RowIndex).Cells("EmissionType").Value) AndAlso _
                EmissionsGridView.Rows(CellEl.RowIndex).Cells("EmissionType").Value.ToString.Length > 0 AndAlso _
                Not IsNothing(EmissionsGridView.Rows(CellEl.RowIndex).Cells("EmissionID").Value) Then
                Dim et As Guid = New Guid(EmissionsGridView.Rows(CellEl.RowIndex).Cells("EmissionType").Value.ToString)
                Dim eid As Guid = New Guid(EmissionsGridView.Rows(CellEl.RowIndex).Cells("EmissionID").Value.ToString)
                ' A DBNull cell gives an empty string, which CDec cannot convert; the exception
                ' skips the save and the calculation refresh and goes to handleError.
                Dim sq As Decimal = CDec(EmissionsGridView.Rows(CellEl.RowIndex).Cells("SumCO2eq").Value.ToString)
                Dim bq As Decimal = CDec(EmissionsGridView.Rows(CellEl.RowIndex).Cells("BiomassCO2eq").Value.ToString)
                _Data.Emission_Save(Utility.ModelID, sn, et, eid, sq, bq)
            End If
            ' Only the totals grid is rebound, leaving the edited grid and its current cell in
            ' place.
            CalculationGrid.DataSource = _Data.EmissionFuelTotal_Get(Utility.ModelID)
        Catch ex As Exception
            Utility.handleError(ex, "Open Emission")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ImportsGrid_CellEndEdit(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles ImportsGrid.CellEndEdit
        Dim rw As Telerik.WinControls.UI.GridViewRowInfo = ImportsGrid.Rows(e.RowIndex)

        Try
            ' The edited row is saved with all four editable values, whichever cell changed.
            _Data.UpdateEmissionsImport(rw.Cells("EmissionImportID").Value, rw.Cells("Description").Value, rw.Cells("Quantity").Value, rw.Cells("ImportExport").Value)
            ImportsSummaryGrid.DataSource = _Data.EmissionsImportTotal(Utility.ModelID)
        Catch ex As Exception
            Utility.handleError(ex, "Import grid cell edit")
        End Try
    End Sub

    Private Sub MenuDeleteSelectedArea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDeleteSelectedArea.Click
        Try
            If EmissionsGridView.SelectedRows.Count = 0 Then Exit Sub
            If MsgBoxResult.No _
               = MsgBox("Are you sure you want to delete this record?", MsgBoxStyle.YesNo, "Delete Record") Then
                Exit Sub
            End If

            Cursor = Cursors.WaitCursor
            ' The selected tab decides whether the first selected emission or import row is
            ' deleted, and each delete reloads all grids.
            If TabItem1.IsSelected And EmissionsGridView.SelectedRows.Count <> 0 Then
                _Data.DeleteEmission(EmissionsGridView.SelectedRows.Item(0).Cells("EmissionID").Value)
                LoadGrids()
            End If
            If TabItem2.IsSelected And ImportsGrid.SelectedRows.Count <> 0 Then
                _Data.DeleteEmissionsImport(ImportsGrid.SelectedRows.Item(0).Cells("EmissionImportID").Value)
                LoadGrids()
            End If

        Catch ex As Exception
            Utility.handleError(ex, "Delete Item")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Public entry point that lets other forms force a reload of every grid.
    ''' </summary>
    Public Sub RefreshCalcs()
        LoadGrids()
    End Sub

    ''' <summary>
    ''' The main window refreshes the tab's control when the tab is clicked.
    ''' </summary>
    Public Overrides Sub Refresh()
        ' The base Refresh is not called, so this override reloads data rather than only
        ' repainting.
        RefreshCalcs()
    End Sub


    Private Sub LoadGrids()
        Dim EmissionsEmissions As New Telerik.WinControls.UI.GridViewComboBoxColumn
        ' The lookup table is fetched fresh on each load and a Guid.Empty "< Select One >" row is
        ' put at index 0, so new or untyped sources have a value to show.
        Dim dt As DataTable = _Data.GetLookups(False, "EMISSIONTYPE", String.Empty)
        Dim bnk As DataRow = dt.NewRow
        bnk.Item("LookupId") = New Guid("00000000-0000-0000-0000-000000000000")
        bnk.Item("Description") = "< Select One >"
        dt.Rows.InsertAt(bnk, 0)
        Dim ddl As Telerik.WinControls.UI.GridViewComboBoxColumn = EmissionsGridView.Columns("EmissionType")
        ddl.DataSource = dt
        ddl.ValueMember = "LookupId"
        ddl.DisplayMember = "Description"

        ' The combo column's list is set above, before the rows are bound, and the six grids are
        ' then rebound one after another from separate queries for the same model.
        EmissionsGridView.DataSource = _Data.Emission_GetList(Utility.ModelID)
        CalculationGrid.DataSource = _Data.EmissionFuelTotal_Get(Utility.ModelID)
        ImportsGrid.DataSource = _Data.EmissionsImport(Utility.ModelID)
        ImportsSummaryGrid.DataSource = _Data.EmissionsImportTotal(Utility.ModelID)
        WasteGrid.DataSource = _Data.EmissionsWaste(Utility.ModelID)
        WasteSummaryGrid.DataSource = _Data.EmissionsWasteTotal(Utility.ModelID)
    End Sub

    Public Sub ResizeControl()
        ' The tab strip fills the control less 50 px of height; for an 800×600 control it becomes
        ' 800×550.
        RadTabStrip1.Size = New System.Drawing.Size(Me.Width, Me.Height - 50)

        With SplitContainer1
            ' Continuing the example, the split container becomes 795×500, then loses the label
            ' height plus 10, for 470 if the label is 20 px tall.
            .Size = New System.Drawing.Size(RadTabStrip1.Width - 5, RadTabStrip1.Height - 50)
            ' The biomass link sits below the grids, inside the tab page.
            .Height -= BiomassLabel.Height + 10
            BiomassLabel.Top = .Bottom + 4
            ' The splitter distance is taken from the control's height, not the container's: 600 ×
            ' 0.6 gives 360, converted to Integer by rounding.
            .SplitterDistance = Me.Height * 0.6
            ' The grids are inset 10 px in width and 35 or 30 px in height inside their panels to
            ' leave room for the menus.
            EmissionsGridView.Size = New System.Drawing.Size(.Panel1.Width - 10, .Panel1.Height - 35)
            CalculationGrid.Size = New System.Drawing.Size(.Panel2.Width - 10, .Panel2.Height - 30)
            MainMenu.Width = .Width
            MenuStrip1.Width = .Width
        End With

        With SplitContainer2
            ' The imports tab uses the same sizing as the emissions tab, with no link label to
            ' make room for.
            .Size = New System.Drawing.Size(RadTabStrip1.Width - 5, RadTabStrip1.Height - 50)
            .SplitterDistance = Me.Height * 0.6
            ImportsGrid.Size = New System.Drawing.Size(.Panel1.Width - 10, .Panel1.Height - 35)
            ImportsSummaryGrid.Size = New System.Drawing.Size(.Panel2.Width - 10, .Panel2.Height - 30)
            GHGMenu.Width = .Width
        End With
    End Sub

    ''' <summary>
    ''' The grids of a tab that was hidden when the control was sized are laid out again when the
    ''' tab is shown.
    ''' </summary>
    Private Sub TabItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabItem1.Click, TabItem2.Click
        ResizeControl()
    End Sub

    Private Sub EmissionsManufacturing_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        ' Every client size change re-runs the full manual layout.
        ResizeControl()
    End Sub

    Private Sub MenuStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MenuStrip1.ItemClicked

    End Sub
End Class
