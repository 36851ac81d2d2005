' Lists the carbon-in-product detail records for the current model in a grouped grid, and shows
' one totals row in two summary grids. The constructor and Refresh both fill the grids through
' LoadGrid. Adding a record, editing one by double-click and deleting one each call LoadGrid again
' afterwards, so the grids follow the stored data. The detail DataTable is kept in a field so that
' the double-click handler can find the full row behind the selected grid row. Each handler sends
' exceptions to handleError under one shared caption.
Imports DataFacade
Imports Telerik.WinControls.UI

Public Class CarbonInProductsGate

    Private ReadOnly _DataFacade As New DataFacade.DataFacade

    Private _CarbonInProductsDetail As DataTable

    Public Sub New()
        InitializeComponent()

        ' Columns are not generated from the data, so binding shows only the columns defined on
        ' the grids.
        ProductsGridView.MasterGridViewTemplate.AutoGenerateColumns = False
        CalculationGrid.MasterGridViewTemplate.AutoGenerateColumns = False

        LoadGrid()

        ' Best-fit runs after LoadGrid, so column widths fit the loaded values.
        ProductsGridView.MasterGridViewTemplate.BestFitColumns()
        CalculationGrid.MasterGridViewTemplate.BestFitColumns()
    End Sub

    Public Overrides Sub Refresh()
        MyBase.Refresh()
        LoadGrid()
    End Sub

    Private Sub WoodPercentageToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles WoodPercentageToolStripMenuItem.Click
        Try
            Dim woodPercentForm As New WoodPercentagePopup
            woodPercentForm.ShowDialog(Me)
            ' A form shown with ShowDialog is not disposed when it closes, so each handler
            ' disposes it itself.
            woodPercentForm.Dispose()
        Catch ex As Exception
            handleError(ex, "Carbon in products")
        End Try
    End Sub

    Private Sub NotesToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NotesToolStripMenuItem1.Click
        Try
            Dim notesForm As New Notes(Utility.Elements.InProducts)
            notesForm.ShowDialog(Me)
            notesForm.Dispose()
        Catch ex As Exception
            handleError(ex, "Carbon in products")
        End Try
    End Sub

    Private Sub ProductsGridView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProductsGridView.DoubleClick
        Try
            If ProductsGridView.SelectedRows.Count <> 0 Then
                Dim searchCriteria As String
                ' Builds a DataTable.Select filter that matches the selected row's ID as a quoted
                ' literal.
                searchCriteria = "CarbonInProductDetailID = '" + ProductsGridView.SelectedRows(0).Cells("CarbonInProductDetailID").Value.ToString + "'"
                Dim searchSugarCrops As DataRow() = _CarbonInProductsDetail.Select(searchCriteria)
                ' Only the first match is used. If nothing matches, indexing the empty array
                ' throws, and the Catch reports it.
                Dim carbonInProductForm As New ProductsDetailGate(searchSugarCrops(0))
                Cursor = Cursors.Default
                carbonInProductForm.ShowDialog()
                carbonInProductForm.Dispose()
                ' Reloads after the modal editor closes, so edits show in the grids.
                LoadGrid()
            End If
        Catch ex As Exception
            handleError(ex, "Carbon in products")
        End Try
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Try
            OpenIntro(Utility.Elements.InProducts)
        Catch ex As Exception
            handleError(ex, "Carbon in products")
        End Try
    End Sub

    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click
        Try
            Dim newProfuctForm As New ProductsDetail
            newProfuctForm.ShowDialog()
            newProfuctForm.Dispose()
            LoadGrid()
        Catch ex As Exception
            handleError(ex, "Carbon in products")
        End Try
    End Sub

    Private Sub DeleteSelectedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteSelectedToolStripMenuItem.Click
        Try
            If ProductsGridView.SelectedRows.Count <> 0 Then
                ' Answering No leaves the record untouched.
                If (MsgBoxResult.No = MsgBox("Are you sure you want to delete this record?", MsgBoxStyle.YesNo, "Delete Record")) Then
                    Exit Sub
                End If
                ' The ID cell is cast to Guid before it is passed to the delete call.
                _DataFacade.DeleteCarbonInProductDataDetail(CType(ProductsGridView.SelectedRows(0).Cells("CarbonInProductDetailID").Value, Guid))
                LoadGrid()
            End If
        Catch ex As Exception
            handleError(ex, "Carbon in products")
        End Try
    End Sub

    Private Sub CarbonInProducts_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        Try
            ResizeControl()
        Catch ex As Exception
            handleError(ex, "Carbon in products")
        End Try
    End Sub

    ''' <summary>
    ''' Reserves 50 pixels of height for the menu and places the splitter at 60% of the height. For
    ''' example, a height of 500 gives a container height of 450 and a splitter distance of 300.
    ''' Each grid is then inset 10 wide and 25 high within its panel.
    ''' </summary>
    Public Sub ResizeControl()

        With SplitContainer1
            .Width = Me.Width
            .Height = Me.Height - 50
            .SplitterDistance = CInt(Me.Height * 0.6)
            ProductsGridView.Size = New Size(.Panel1.Width - 10, .Panel1.Height - 25)
            CalculationGrid.Size = New Size(.Panel2.Width - 10, .Panel2.Height - 25)


            MainMenu.Width = .Width
        End With

    End Sub

    Private Sub LoadGrid()
        ' Takes the first row whose Description is 'Total'. A totals table without one throws
        ' here.
        Dim TotalLine As DataRow = _DataFacade.GetCarbonInProductTotals(ModelID).Select("Description = 'Total'")(0)

        With CalculationGrid
            ' Clearing first leaves each summary grid with exactly one row after every reload.
            .Rows.Clear()
            .Rows.Add(TotalLine("Description"), TotalLine("GeneralQuantity"), TotalLine("CarbonInProduct"), TotalLine("BiomassCoEqGate"))

            ' LoadGrid runs on every refresh, so the rule that colours rows whose Description
            ' equals "Total" is added only once. BeginUpdate and EndUpdate batch the redraw.
            If .Columns("Description").ConditionalFormattingObjectList.Count = 0 Then
                .GridElement.BeginUpdate()
                Dim obj As New ConditionalFormattingObject("TotalLine", Telerik.WinControls.UI.ConditionTypes.Equal, "Total", String.Empty, True)
                obj.RowBackColor = Color.DarkKhaki
                .Columns("Description").ConditionalFormattingObjectList.Add(obj)
                .GridElement.EndUpdate(True)
            End If
        End With

        With WasteGrid
            .Rows.Clear()
            ' The waste grid shows only the manufacturing waste figure from the same totals row.
            .Rows.Add(TotalLine("Description"), TotalLine("MfgWasteCO2eq"))

            If .Columns("Description").ConditionalFormattingObjectList.Count = 0 Then
                .GridElement.BeginUpdate()
                Dim obj As New ConditionalFormattingObject("TotalLine", Telerik.WinControls.UI.ConditionTypes.Equal, "Total", String.Empty, True)
                obj.RowBackColor = Color.DarkKhaki

                .Columns("Description").ConditionalFormattingObjectList.Add(obj)
                .GridElement.EndUpdate(True)
            End If
        End With

        ' Kept in a field so the double-click handler can look up rows by ID.
        _CarbonInProductsDetail = _DataFacade.GetCarbonInProductDataDetail(ModelID)
        If ProductsGridView.MasterGridViewTemplate.GroupByExpressions.Count = 0 Then
            ' Groups by Type, and the header shows Type and ProjectLife in years. It is added only
            ' once because reloads repeat this code.
            ProductsGridView.MasterGridViewTemplate.GroupByExpressions.Add("Type as [Project] format ""{0}: {1} "", ProjectLife as [Project Life] format ""{0}: {1} Years"" Group By Type", "")
        End If
        ' The data source is bound after grouping is in place.
        ProductsGridView.DataSource = _CarbonInProductsDetail
    End Sub

End Class
