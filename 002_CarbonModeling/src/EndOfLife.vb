' Shows the current model's end-of-life emission data in three grids: two editable grids fed from
' the first table of the emission summary, and a totals grid fed from the second table. The
' constructor binds each grid's emission-type combo column to one shared lookup table and adds the
' row highlighting. Load and Refresh fill the grids through LoadGrids. Editing an emission type in
' either grid saves it through the data facade and reloads all three grids so the totals follow.
' SetupScreen chooses the visible tab from the boundary type, and resizing recomputes the layout.
Imports System.ComponentModel
Imports Telerik.WinControls.UI

Public Class EndOfLife
    ''' <summary>
    ''' One facade instance serves the lookup call, every summary load and every update.
    ''' </summary>
    Private _DataFacade As New DataFacade.DataFacade

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        EmissionsGrid.MasterGridViewTemplate.AutoGenerateColumns = False
        WasteGrid.MasterGridViewTemplate.AutoGenerateColumns = False
        TotalsGrid.MasterGridViewTemplate.AutoGenerateColumns = False

        Dim emissionTypeColumn As New GridViewComboBoxColumn

        Dim lookUpData As DataTable
        lookUpData = _
            _DataFacade.GetLookups(False, "EMISSIONTYPE", String.Empty)

        ' Both combo columns share this table, so this one placeholder row shows in both grids.
        AddBlankRow(lookUpData)

        With CType(EmissionsGrid.Columns("EmissionType"), GridViewComboBoxColumn)
            .DataSource = lookUpData
            .ValueMember = "LookupId"
            .DisplayMember = "Description"
            ' Both grids bind to the same summary table, so FieldName is what makes each combo
            ' edit a different column.
            .FieldName = "DiscardedEmissionType"
        End With

        With CType(WasteGrid.Columns("EmissionType"), GridViewComboBoxColumn)
            .DataSource = lookUpData
            .ValueMember = "LookupId"
            .DisplayMember = "Description"
            .FieldName = "ManufacturingEmissionType"
        End With


        ' Applies to the whole row, painting it beige when ProductDescription ends with "@"; the
        ' same object is added to both grids.
        Dim returnCondition As New ConditionalFormattingObject("Color", Telerik.WinControls.UI.ConditionTypes.EndsWith, "@", "", True)


        returnCondition.RowBackColor = Color.Beige
        EmissionsGrid.Columns("ProductDescription").ConditionalFormattingObjectList.Add(returnCondition)
        WasteGrid.Columns("ProductDescription").ConditionalFormattingObjectList.Add(returnCondition)

        ' Cell-only rule: the emission type cell is painted white when its value is not "0".
        Dim returnCondition2 As New ConditionalFormattingObject("Color", Telerik.WinControls.UI.ConditionTypes.NotEqualTo, "0", "", False)
        returnCondition2.CellBackColor = Color.White
        EmissionsGrid.Columns("EmissionType").ConditionalFormattingObjectList.Add(returnCondition2)
        WasteGrid.Columns("EmissionType").ConditionalFormattingObjectList.Add(returnCondition2)

        ' Only the tab is set here; grid data arrives later through the Load handler.
        SetupScreen()


    End Sub

    ''' <summary>
    ''' Re-applies the tab choice and reloads the data, because the boundary type or model may have
    ''' changed since the form was built.
    ''' </summary>
    Public Overrides Sub Refresh()
        MyBase.Refresh()
        SetupScreen()
        LoadGrids()
    End Sub

    Private Sub NotesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotesToolStripMenuItem1.Click
        Dim notesDialog = New Notes(Utility.Elements.EndOfLife)
        notesDialog.ShowDialog(Me)
        notesDialog.Dispose()
    End Sub

    Private Sub EndOfLife_ClientSizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        ResizeControl()
    End Sub

    Private Sub EndOfLife_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadGrids()
    End Sub

    Private Sub IntroductionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IntroductionToolStripMenuItem.Click
        Utility.OpenIntro(Utility.Elements.EndOfLife)
    End Sub

    ''' <summary>
    ''' The chosen lookup id goes into the first emission slot and the other three are Guid.Empty;
    ''' picking the placeholder sends Guid.Empty as well.
    ''' </summary>
    Private Sub EmissionsGrid_CellEndEdit(ByVal sender As System.Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles EmissionsGrid.CellEndEdit
        Dim dataRow As Telerik.WinControls.UI.GridViewRowInfo = EmissionsGrid.Rows(e.RowIndex)

        Try
            _DataFacade.ProductEOLEmissionTypeUpdate(CType(dataRow.Cells("ProductId").Value, Guid), CType(dataRow.Cells("EmissionType").Value, Guid), Guid.Empty, Guid.Empty, Guid.Empty)
            LoadGrids()
        Catch ex As Exception
            Utility.handleError(ex, "Update Item")
        Finally
            ' The cursor is reset whether the update succeeds or fails.
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub WasteGrid_CellEndEdit(ByVal sender As System.Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles WasteGrid.CellEndEdit
        Dim dataRow As Telerik.WinControls.UI.GridViewRowInfo = WasteGrid.Rows(e.RowIndex)

        Try
            ' Same call as the emissions grid, but the chosen id fills the second slot.
            _DataFacade.ProductEOLEmissionTypeUpdate(CType(dataRow.Cells("ProductId").Value, Guid), Guid.Empty, CType(dataRow.Cells("EmissionType").Value, Guid), Guid.Empty, Guid.Empty)
            LoadGrids()
        Catch ex As Exception
            Utility.handleError(ex, "Update Item")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub NotesMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotesMenuItem.Click
        Dim notesDialog = New Notes(Utility.Elements.EndOfLife)
        notesDialog.ShowDialog(Me)
        notesDialog.Dispose()
    End Sub

    Private Sub IntroMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IntroMenuItem.Click
        Utility.OpenIntro(Utility.Elements.EndOfLife)
    End Sub

    ''' <summary>
    ''' Example: for a 800x600 form the container becomes 795x550 and the splitter is at CInt(357.5)
    ''' = 358; each tab grid is 50 pixels shorter than the tab strip to leave room for the tab
    ''' headers.
    ''' </summary>
    Private Sub ResizeControl()
        With SplitContainer1
            .Size = New System.Drawing.Size(Me.Size.Width - 5, Me.Size.Height - 50)
            .SplitterDistance = CInt(.Height * 0.65)
            RadTabStrip1.Size = New System.Drawing.Size(.Panel1.Width - 5, .Panel1.Height - 5)
            EmissionsGrid.Size = New System.Drawing.Size(RadTabStrip1.Width - 5, RadTabStrip1.Height - 50)
            WasteGrid.Size = New System.Drawing.Size(RadTabStrip1.Width - 5, RadTabStrip1.Height - 50)
            TotalsGrid.Size = New Size(.Panel2.Width - 5, .Panel2.Height - 25)
        End With
    End Sub

    Private Sub LoadGrids()
        ' The summary is requested once per grid, three calls in all.
        EmissionsGrid.DataSource = _DataFacade.EndOfLifeEmissionSummary(Utility.ModelID).Tables(0)
        WasteGrid.DataSource = _DataFacade.EndOfLifeEmissionSummary(Utility.ModelID).Tables(0)
        TotalsGrid.DataSource = _DataFacade.EndOfLifeEmissionSummary(Utility.ModelID).Tables(1)

        ' LoadGrids runs on Load, on Refresh and after every edit; this check adds the Total row
        ' highlight only once.
        If TotalsGrid.Columns("Description").ConditionalFormattingObjectList.Count = 0 Then
            TotalsGrid.GridElement.BeginUpdate()
            Dim totalCondition As New ConditionalFormattingObject("TotalLine", ConditionTypes.Equal, "Total", String.Empty, True)
            totalCondition.RowBackColor = Color.DarkKhaki
            TotalsGrid.Columns("Description").ConditionalFormattingObjectList.Add(totalCondition)
            TotalsGrid.GridElement.EndUpdate(True)
        End If

    End Sub

    Private Sub AddBlankRow(ByVal theData As DataTable)
        Dim tableRow As DataRow = theData.NewRow

        ' Column 0 is assumed to be LookupId, so the placeholder's value is Guid.Empty.
        tableRow(0) = New Guid("00000000-0000-0000-0000-000000000000")
        tableRow("Description") = "< Select One >"

        theData.Rows.InsertAt(tableRow, 0)
    End Sub

    Private Sub SetupScreen()
        ' AllStages hides the discarded tab and selects manufacturing; every other boundary type
        ' shows and selects the discarded tab.
        Select Case Utility.BoundaryType
            Case Utility.BoundaryTypes.AllStages
                DiscardedTab.Visibility = Telerik.WinControls.ElementVisibility.Hidden
                ManufacturingTab.IsSelected = True
            Case Else
                DiscardedTab.Visibility = Telerik.WinControls.ElementVisibility.Visible
                DiscardedTab.IsSelected = True
        End Select
    End Sub
End Class
