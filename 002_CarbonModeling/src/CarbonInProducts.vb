' Shows a model's carbon-in-products data in two Telerik grids: the upper grid lists detail
' records grouped by Type, and the lower grid shows totals. Toolbar items open dialogs for wood
' percentage, notes, the intro, and adding or editing a detail record, and can delete a record.
' After any action that may change data, LoadGrid re-reads both grids for the current ModelID. The
' detail table that LoadGrid caches is also where the double-click handler finds the row to edit.
Imports System.Data
Imports System.Data.SqlClient

Public Class CarbonInProducts
    Private _DataFacade As New DataFacade.DataFacade
    ''' <summary>
    ''' Filled by LoadGrid and searched on double-click, so the grid and this table always come from
    ''' the same load.
    ''' </summary>
    Private _CarbonInProductsDetail As DataTable

#Region "Constructor"
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.ProductsGridView.MasterGridViewTemplate.AutoGenerateColumns = False
        Me.CalculationGrid.MasterGridViewTemplate.AutoGenerateColumns = False
        ' Data is loaded before BestFitColumns so the column widths match the actual content.
        LoadGrid()
        Me.ProductsGridView.MasterGridViewTemplate.BestFitColumns()
        Me.CalculationGrid.MasterGridViewTemplate.BestFitColumns()
    End Sub
#End Region

#Region "Implementation"
    ''' <summary>
    ''' Besides repainting, this reloads both grids from the data layer.
    ''' </summary>
    Public Overrides Sub Refresh()
        MyBase.Refresh()
        LoadGrid()
    End Sub
#End Region

#Region "Toolbar"
    Private Sub WoodPercentageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WoodPercentageToolStripMenuItem.Click
        Try
            Dim Popup As New WoodPercentagePopup
            Popup.ShowDialog(Me)
            Popup.Dispose()
        Catch ex As Exception
            handleError(ex, "Carbon in products")
        End Try

    End Sub

    Private Sub NotesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotesToolStripMenuItem1.Click
        Try
            Dim popup As New Notes(Elements.InProducts)
            popup.ShowDialog(Me)
            popup.Dispose()
        Catch ex As Exception
            handleError(ex, "Carbon in products")
        End Try
    End Sub

    Private Sub ProductsGridView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProductsGridView.DoubleClick
        Dim Popup As ProductsDetail
        Dim CurrentID As String
        Dim CurrentDataRows() As DataRow
        Dim CurrentDataRow As DataRow
        Try
            If Me.ProductsGridView.SelectedRows.Count <> 0 Then
                ' Builds a DataTable filter expression from the selected row's ID, for example ID
                ' 42 gives "CarbonInProductDetailID = '42'".
                CurrentID = "CarbonInProductDetailID = '" & Me.ProductsGridView.SelectedRows(0).Cells("CarbonInProductDetailID").Value.ToString & "'"
                CurrentDataRows = _CarbonInProductsDetail.Select(CurrentID)
                ' If the cached table has no matching row, indexing the empty array throws, and
                ' handleError reports the exception.
                CurrentDataRow = CurrentDataRows(0)
                ' The edit dialog receives the DataRow from the cached table rather than a copy of
                ' the grid cell values.
                Popup = New ProductsDetail(CurrentDataRow)
                Me.Cursor = Cursors.Default
                Popup.ShowDialog()
                Popup.Dispose()
                ' Reloads after the dialog closes whether or not anything was saved.
                LoadGrid()
            End If
        Catch ex As Exception
            handleError(ex, "Carbon in products")
        End Try
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Try
            OpenIntro(Elements.InProducts)
        Catch ex As Exception
            handleError(ex, "Carbon in products")
        End Try
    End Sub

    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click
        Try
            Dim Popup As New ProductsDetail()
            Popup.ShowDialog()
            Popup.Dispose()
            LoadGrid()
        Catch ex As Exception
            handleError(ex, "Carbon in products")
        End Try
    End Sub

    Private Sub DeleteSelectedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteSelectedToolStripMenuItem.Click
        Try
            If Me.ProductsGridView.SelectedRows.Count = 0 Then
                Exit Sub
            End If

            If MsgBoxResult.No = MsgBox("Are you sure you want to delete this record?", MsgBoxStyle.YesNo, "Delete Record") Then
                Exit Sub
            End If

            ' Only the first selected row is deleted, even if several rows are selected.
            _DataFacade.DeleteCarbonInProductDataDetail(Me.ProductsGridView.SelectedRows(0).Cells("CarbonInProductDetailID").Value)
            LoadGrid()
        Catch ex As Exception
            handleError(ex, "Carbon in products")
        End Try
    End Sub
#End Region

#Region "Resize"
    Private Sub CarbonInProducts_ClientSizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        Try
            ResizeControl()
        Catch ex As Exception
            handleError(ex, "Carbon in products")
        End Try
    End Sub

    Public Sub ResizeControl()
        With Me.SplitContainer1
            .Width = Me.Width
            .Height = Me.Height - 50
            ' The splitter sits at 60% of the control height. For example, with Height 500 the
            ' container is 450 tall and the splitter is at 300.
            .SplitterDistance = Me.Height * 0.6
            ' Each grid fills its panel, less a 10-pixel width margin and a 25-pixel height
            ' margin.
            ProductsGridView.Size = New System.Drawing.Size(.Panel1.Width - 10, .Panel1.Height - 25)
            CalculationGrid.Size = New System.Drawing.Size(.Panel2.Width - 10, .Panel2.Height - 25)
            MainMenu.Width = .Width
        End With
    End Sub
#End Region


    Private Sub LoadGrid()
        Me.CalculationGrid.DataSource = _DataFacade.GetCarbonInProductTotals(ModelID)

        ' LoadGrid runs on every refresh, so this check ensures the formatting rule is added only
        ' once.
        If CalculationGrid.Columns("Description").ConditionalFormattingObjectList.Count = 0 Then
            CalculationGrid.GridElement.BeginUpdate()
            ' Matches Description values equal to "Total", and the final True applies the colour
            ' to the whole row, which highlights the totals line.
            Dim TotalConditionalFormatting As New Telerik.WinControls.UI.ConditionalFormattingObject("TotalLine", Telerik.WinControls.UI.ConditionTypes.Equal, "Total", String.Empty, True)
            TotalConditionalFormatting.RowBackColor = Color.DarkKhaki
            CalculationGrid.Columns("Description").ConditionalFormattingObjectList.Add(TotalConditionalFormatting)
            CalculationGrid.GridElement.EndUpdate(True)
        End If

        _CarbonInProductsDetail = _DataFacade.GetCarbonInProductDataDetail(ModelID)

        ' Same once-only guard as for the formatting rule. Rows are grouped by Type, with headers
        ' such as "Project: X Project Life: 25 Years".
        If Me.ProductsGridView.MasterGridViewTemplate.GroupByExpressions.Count = 0 Then
            Me.ProductsGridView.MasterGridViewTemplate.GroupByExpressions.Add("Type as [Project] format ""{0}: {1} "", ProjectLife as [Project Life] format ""{0}: {1} Years"" Group By Type", "")
        End If
        Me.ProductsGridView.DataSource = _CarbonInProductsDetail
    End Sub
End Class
