' Lets the user edit a model's transportation records in an upper grid and shows their totals in a
' lower grid, with every read and write going through one shared _DataFacade. The freight type,
' transportation type and emission type columns are combo boxes filled from lookup tables, and
' they are loaded before the grids are bound, both at construction and in Refresh. A new or
' deleted record triggers a full reload. A cell edit saves the whole row, then copies the
' recalculated Total and EmissionFactor back into the existing grid rows and rebuilds the totals
' grid.
Imports Telerik.WinControls.UI
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Data
Imports DataFacade

Public Class Transportation
    Private _DataFacade As New DataFacade.DataFacade
    Private _TransportationID As Guid

    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The handlers look cells up by column name (TransportationID, FreightType, Total and so
        ' on), so only the columns defined in the designer are used.
        TransportationGrid.MasterGridViewTemplate.AutoGenerateColumns = False
        TotalsGrid.MasterGridViewTemplate.AutoGenerateColumns = False

        ' The combo columns get their lookup sources before any rows are bound.
        LoadDropDowns()

        LoadGrids()

    End Sub

    Public Overrides Sub Refresh()

        LoadDropDowns()
        LoadGrids()

    End Sub

    Private Sub NotesToolStripMenuItem1_Click(sender As Object, e As System.EventArgs) Handles NotesToolStripMenuItem1.Click
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        Dim _NotesForm As New Notes(Elements.Transportation)
        _NotesForm.ShowDialog(Me)
        _NotesForm.Dispose()
    End Sub

    Private Sub MenuDeleteSelectedArea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDeleteSelectedArea.Click

        Try
            ' Only the first selected row is ever deleted.
            If TransportationGrid.SelectedRows.Count = 0 Then Exit Sub

            If MsgBoxResult.No = MsgBox("Are you sure you want to delete this record?", MsgBoxStyle.YesNo, "Delete Record") Then
                Exit Sub
            End If

            ' The key cell must hold a Guid. Any other value makes the cast throw, which
            ' handleError reports, and nothing is deleted.
            Dim _ID As Guid = CType(TransportationGrid.SelectedRows(0).Cells("TransportationID").Value, Guid)

            _DataFacade.DeleteTransportationData(_ID)
            LoadGrids()

        Catch ex As Exception
            handleError(ex, "Delete Item")
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub NewToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles NewToolStripMenuItem.Click
        Try
            ' Creates a placeholder record with the text "New Item", zero amount and distance, and
            ' a zero emission factor. Both lookups and grids are then reloaded so the new row
            ' appears.
            _DataFacade.SaveTransportationData(ModelID, "New Item", Nothing, Nothing, "0", "0", Nothing, 0)
            LoadDropDowns()
            LoadGrids()
        Catch ex As Exception
            handleError(ex, "New Item")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub IntroductionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IntroductionToolStripMenuItem.Click
        OpenIntro(Elements.Transportation)
    End Sub

    Private Sub TransportationGrid_CellEndEdit(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles TransportationGrid.CellEndEdit
        Dim _gvr As GridViewRowInfo = Me.TransportationGrid.Rows(e.RowIndex)

        Try
            ' The whole row is saved, not just the edited cell. If any cell holds DBNull, its Guid
            ' or Decimal cast throws, handleError runs, and nothing is saved.
            _DataFacade.UpdateTransportationData(CType(_gvr.Cells("TransportationID").Value, Guid), _
                                                  CType(_gvr.Cells("Description").Value, String), _
                                                  CType(_gvr.Cells("FreightType").Value, Guid), _
                                                  CType(_gvr.Cells("TransportationType").Value, Guid), _
                                                  CType(_gvr.Cells("Amount").Value, Decimal), _
                                                  CType(_gvr.Cells("OneWayDistance").Value, Decimal), _
                                                  CType(_gvr.Cells("EmissionType").Value, Guid), _
                                                  CType(_gvr.Cells("EmissionFactor").Value, Decimal))

            ' Refreshes the calculated cells in place instead of rebinding the grid.
            UpdateTransportationGrid()

        Catch ex As Exception
            handleError(ex, "Update Item")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ResizeControl()

        With SplitContainer1
            ' For example, an 800x600 control gives a 795x550 split container.
            .Size = New Size(Me.Size.Width - 5, Me.Size.Height - 50)
            ' The upper panel gets 60% of the height: a 550-pixel container puts the splitter at
            ' 330.
            .SplitterDistance = CType(.Height * 0.6, Integer)
            ' Each grid is 5 pixels narrower and 25 pixels shorter than its panel.
            TransportationGrid.Size = New Size(.Panel1.Width - 5, .Panel1.Height - 25)
            TotalsGrid.Size = New Size(.Panel2.Width - 5, .Panel2.Height - 25)
        End With

    End Sub

    Private Sub SetNotApplicable()
        For Each _row As GridViewDataRowInfo In Me.TotalsGrid.Rows
            If _row.Cells(0).Value = "Final Products" Then
                _row.Cells("Total").Value = "N/A"
            End If
        Next

        Me.TotalsGrid.DataSource = _DataFacade.GetTransportationTotal(ModelID)
    End Sub

    Private Sub UpdateTransportationGrid()
        Dim _TransportationData As DataTable = _DataFacade.GetTransportationData(ModelID)

        For Each _row As GridViewDataRowInfo In Me.TransportationGrid.Rows
            ' Builds a filter string to find the fresh data row for each grid row by its ID. Grid
            ' rows with no match keep their old values.
            Dim _Rows() As DataRow = _TransportationData.Select(String.Format("TransportationID = '{0}'", _row.Cells("TransportationID").Value))

            If _Rows.Length > 0 Then
                _row.Cells("Total").Value = _Rows(0).Item("Total")
                _row.Cells("EmissionFactor").Value = _Rows(0).Item("EmissionFactor")
            End If
        Next

        ' The totals are rebuilt because the row totals just changed.
        LoadTotals()

    End Sub

    Private Sub LoadDropDowns()
        Dim _cbFreightType As GridViewComboBoxColumn = New GridViewComboBoxColumn
        Dim _cbTransportType As GridViewComboBoxColumn = New GridViewComboBoxColumn
        Dim _cbEmissionType As GridViewComboBoxColumn = New GridViewComboBoxColumn

        ' Each combo column stores the lookup ID (ValueMember) in the bound field named by
        ' FieldName, and shows the Description. Note that the grid column name differs from the
        ' field name, for example column FreightType is bound to field FreightTypeID.
        Dim _FreightTable As DataTable = _DataFacade.GetLookups(False, "FREIGHTTYPE", "")
        AddBlankRow(_FreightTable)
        Dim _cbFreightColumn As GridViewComboBoxColumn = CType(TransportationGrid.Columns("FreightType"), GridViewComboBoxColumn)
        _cbFreightColumn.DataSource = _FreightTable
        _cbFreightColumn.ValueMember = "LookupId"
        _cbFreightColumn.DisplayMember = "Description"
        _cbFreightColumn.FieldName = "FreightTypeID"

        ' Transportation types come from their own table, whose key column is
        ' TransportationLookupID rather than LookupId.
        Dim _TransportLookupTable As DataTable = _DataFacade.GetTransportationType()
        AddBlankRow(_TransportLookupTable)
        Dim _cbTransportColumn As GridViewComboBoxColumn = CType(TransportationGrid.Columns("TransportationType"), GridViewComboBoxColumn)
        _cbTransportColumn.DataSource = _TransportLookupTable
        _cbTransportColumn.ValueMember = "TransportationLookupID"
        _cbTransportColumn.DisplayMember = "Description"
        _cbTransportColumn.FieldName = "TransportationTypeID"

        Dim _EmissonTypeTable As DataTable = _DataFacade.GetLookups(False, "EMISSIONTYPE", String.Empty)
        AddBlankRow(_EmissonTypeTable)
        Dim _cbEmissionTypeColumn As GridViewComboBoxColumn = CType(TransportationGrid.Columns("EmissionType"), GridViewComboBoxColumn)
        _cbEmissionTypeColumn.DataSource = _EmissonTypeTable
        _cbEmissionTypeColumn.ValueMember = "LookupId"
        _cbEmissionTypeColumn.DisplayMember = "Description"
        _cbEmissionTypeColumn.FieldName = "EmissionTypeID"

    End Sub

    ''' <summary>
    ''' Inserts a "&lt; Select One &gt;" row at index 0 so it is listed first. The table must have a
    ''' Guid in column 0 and a Description column.
    ''' </summary>
    Private Sub AddBlankRow(ByVal theData As DataTable)
        Dim _BlankRow As DataRow = theData.NewRow
        _BlankRow(0) = New Guid("00000000-0000-0000-0000-000000000000")
        _BlankRow("Description") = "< Select One >"
        theData.Rows.InsertAt(_BlankRow, 0)
    End Sub

    Private Sub LoadGrids()

        ' Totals are loaded before the transportation grid is rebound.
        LoadTotals()

        'Check if grid causes the EndEdit method to be triggered before starting the edit so as to avoid a stack overflow
        If TransportationGrid.IsInEditMode Then
            TransportationGrid.EndEdit()
        End If

        ' Rebinding replaces all rows with a fresh table from the facade.
        TransportationGrid.DataSource = _DataFacade.GetTransportationData(ModelID)

    End Sub

    ''' <summary>
    ''' The totals with the text column that shows N/A for final products in a cradle-to-gate model.
    ''' </summary>
    Private Sub LoadTotals()

        With TotalsGrid

            Dim _TotalsData As DataTable = _DataFacade.GetTransportationTotal(ModelID)
            ' Adds a string column so that a row can show "N/A" while Total stays numeric.
            _TotalsData.Columns.Add(New DataColumn("TotalText", GetType(String)))

            For Each _TotalsRow As DataRow In _TotalsData.Rows
                ' The IsNull test comes first so DBNull is never compared with text. Example: a
                ' "Final Products" row with Total 12.5 in a CradleToGate model gets TotalText
                ' "N/A" and Total 0. Under any other boundary it gets "12.5".
                If Not _TotalsRow.IsNull("FreightType") AndAlso _TotalsRow.Item("FreightType") = "Final Products" AndAlso BoundaryType = enumBoundaryType.CradleToGate Then
                    _TotalsRow.Item("TotalText") = "N/A"
                    _TotalsRow.Item("Total") = 0
                Else
                    _TotalsRow.Item("TotalText") = _TotalsRow.Item("Total").ToString
                End If
            Next

            .DataSource = _TotalsData

            ' LoadTotals runs on every reload, so the rule is added only once. Without this check,
            ' a duplicate rule would be added on each reload. The rule paints rows whose
            ' FreightType equals "Total" in dark khaki.
            If .Columns("FreightType").ConditionalFormattingObjectList.Count = 0 Then
                ' BeginUpdate and EndUpdate wrap the change so the grid redraws once, after the
                ' rule is added.
                .GridElement.BeginUpdate()

                Dim _Condition1 As ConditionalFormattingObject = New ConditionalFormattingObject("TotalLine", ConditionTypes.Equal, "Total", String.Empty, True)
                _Condition1.RowBackColor = Color.DarkKhaki

                .Columns("FreightType").ConditionalFormattingObjectList.Add(_Condition1)

                .GridElement.EndUpdate(True)
            End If

        End With

    End Sub

    ''' <summary>
    ''' Resizes the splitter and both grids whenever the client area changes size.
    ''' </summary>
    Private Sub Transportation_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        ResizeControl()
    End Sub
End Class
