Imports Telerik.WinControls.UI

Public Class LandUseSummary
    Dim _DataFacade As DataFacade.DataFacade = New DataFacade.DataFacade()
    Dim _LandUseProjectData, _LandUseProjectSummaryData As DataSet
    Dim _DataEntryForm As LandUseDataEntry = New LandUseDataEntry()

    Public Sub New()

        ' This call is required by the designer.
        Me.InitializeComponent()

        ' With auto-generation off, only the designer columns appear. A field bound from the data
        ' but missing from the designer is never shown.
        Me.ProjectsGridView.MasterGridViewTemplate.AutoGenerateColumns = False
        Me.CalculationGrid.MasterGridViewTemplate.AutoGenerateColumns = False

    End Sub
    ' Launched when: Any changes have been made particularly after save/delete - reload data
    Overrides Sub Refresh()
        ' Groups rows by area name. Each group header shows alias and value, for example "Project
        ' Life: 20 Years".
        Me.ProjectsGridView.MasterGridViewTemplate.GroupByExpressions.Add("ProjectName as [" & "Area Name" _
                                                                       & "] format ""{0}: {1} """ _
                                                                       & ", ProjectLife as [" & "Project Life" _
                                                                       & "] format ""{0}: {1} Years""" _
                                                                       & " Group By ProjectName", "")
        GetLandUseProjectData()
        GetSummaryData()
        Me.ResizeControl()
    End Sub

    Private Sub NotesToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles NotesToolStripMenuItem1.Click
        Dim _notes As Notes = New Notes(Utility.Elements.LandBasedCarbon)
        ' ShowDialog does not dispose the form when it closes, so it is disposed here.
        _notes.ShowDialog(Me)
        _notes.Dispose()

    End Sub
    ' Purpose: Sets each row in the grid and summary calculation table
    ' Launched when: The control is loaded
    Private Sub LandUseSummary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            Cursor = Cursors.WaitCursor

            Refresh()

        Catch ex As Exception
            handleError(ex, "LandUseSummary_Load")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ' Purpose: Opens data entry form to edit information
    ' Launched when: Double-click in projects grid somewhere in the row
    Private Sub ProjectsGridView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProjectsGridView.DoubleClick

        Try
            Cursor = Cursors.WaitCursor

            If ProjectsGridView.SelectedRows.Count > 0 Then
                ' Tell data form which row is selected (by Id) so the correct Id table is populated with data
                If _DataEntryForm IsNot Nothing Then _DataEntryForm.Dispose()
                _DataEntryForm = New LandUseDataEntry(ProjectsGridView.SelectedRows(0).Cells("LandUseProjectID").Value)
                ' The wait cursor is reset before the modal dialog so it does not stay on while
                ' the user edits.
                Cursor = Cursors.Default
                _DataEntryForm.ShowDialog()
                ' After form has been closed, refresh data set and grids
                GetLandUseProjectData()
                GetSummaryData()
            End If
        Catch ex As Exception
            handleError(ex, "ProjectsGridView_DoubleClick")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem2.Click
        OpenIntro(Utility.Elements.LandBasedCarbon)
    End Sub

    Private Sub DeleteSelectedToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DeleteSelectedToolStripMenuItem.Click
        ' Edit and delete both read the hidden LandUseProjectID column by name, so it must stay in
        ' the designer column list even while invisible.
        If ProjectsGridView.SelectedRows.Count > 0 Then
            If MsgBox("Are you sure you want to delete this area?", MsgBoxStyle.YesNo, "Delete Area?") = MsgBoxResult.Yes Then
                ' Delete selected project
                _DataFacade.DeleteLandUseProject(ProjectsGridView.SelectedRows(0).Cells("LandUseProjectID").Value)
                ' Reload data
                GetLandUseProjectData()
                GetSummaryData()
            End If
        End If
    End Sub

    Private Sub NewToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NewToolStripMenuItem.Click
        Try
            Cursor = Cursors.WaitCursor

            ' Reset Id which determines whether to populate LandUseProjectData table for form, or insert new row
            ' Bring up dialog box
            CreateNewArea()

        Catch ex As Exception
            handleError(ex, "MenuNewArea_Click")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub LandUseSummary_ClientSizeChanged(sender As Object, e As EventArgs) Handles Me.ClientSizeChanged
        ResizeControl()
    End Sub
    Sub ResizeControl()
        With Me.SplitContainer1
            .Width = Me.Width
            .Height = Me.Height - 50
            ' The Double product is narrowed to Integer, for example Height 590 gives 354 for the
            ' splitter and 540 for the container.
            .SplitterDistance = Me.Height * 0.6
            ' The grids sit about 20 to 24 pixels below their panel tops under the labels, so the
            ' 25 pixel trim keeps their bottoms inside the panels.
            Me.ProjectsGridView.Size = New Size(.Panel1.Width - 10, .Panel1.Height - 25)
            Me.CalculationGrid.Size = New Size(.Panel2.Width - 10, .Panel2.Height - 25)
            Me.MainMenu.Width = .Width
        End With
    End Sub

    Sub CreateNewArea()
        If _DataEntryForm IsNot Nothing Then _DataEntryForm.Dispose()
        _DataEntryForm = New LandUseDataEntry()
        _DataEntryForm.LandUseProjectID = Guid.Empty
        ' Bring up dialog box
        _DataEntryForm.ShowDialog()
        ' After form has been closed, refresh data set and grids
        GetLandUseProjectData()
        GetSummaryData()
    End Sub
 
    ' Purpose: Fills data table and grid with project information (summary information are bound during design-time)
    Private Sub GetLandUseProjectData()
        _LandUseProjectData = _DataFacade.GetLandUseProjectData(Utility.ModelID)
        ProjectsGridView.DataSource = _LandUseProjectData.Tables(0)
    End Sub

    ' Purpose: Fills data table and grid with summary projects. 
    '          Adds total line, which is formatted in the grid itself.
    Private Sub GetSummaryData()
        CalculationGrid.DataSource = _DataFacade.GetLandUseSummaryData(Utility.ModelID)

        Dim rowCount As Integer
        Dim aFormatObject As ConditionalFormattingObject

        ' Add the summary line if it doesn't exist in the grid
        If CalculationGrid.Columns("AreaName").ConditionalFormattingObjectList.Count = 0 Then
            ' The count check adds the Total highlight only once, though this method runs again
            ' after every edit, add and delete.
            CalculationGrid.GridElement.BeginUpdate()
            ' The last argument applies the colour to the whole row rather than only the AreaName
            ' cell.
            aFormatObject = New ConditionalFormattingObject("TotalLine", ConditionTypes.Equal, "Total", "", True)
            aFormatObject.RowBackColor = Color.DarkKhaki
            CalculationGrid.Columns("AreaName").ConditionalFormattingObjectList.Add(aFormatObject)
            CalculationGrid.GridElement.EndUpdate(True)
        End If

        ' Find the row with the total, and blank the per-hectare columns.
        For rowCount = 0 To CalculationGrid.Rows.Count - 1
            ' Cells are read by position, so this relies on the designer column order AreaName,
            ' DiffProjectCarbon, TonsProjectCarbon. Column reordering is switched off in the
            ' designer for that reason.
            If CalculationGrid.Rows(rowCount).Cells(0).Value = "Total" Then
                CalculationGrid.Rows(rowCount).Cells(1).Value = ""
                CalculationGrid.Rows(rowCount).Cells(2).Value = ""
            End If
        Next
    End Sub

    Private Sub MainMenu_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MainMenu.ItemClicked

    End Sub
End Class
