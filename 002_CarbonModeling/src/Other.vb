' Shows one model's non-fiber manufacturing inputs, fuel totals, user-entered fuels and overall
' totals in four Telerik grids, all read through DataFacade for Utility.ModelID. Edits to a
' product's rounded result or calculator choice, and to a fuel's precombustion factor, are written
' back through DataFacade, and then LoadGrids rebinds every grid so derived totals refresh. The
' m_UseCalculator field carries a product row's calculator flag from ProductsGrid_CellBeginEdit to
' ProductsGrid_CellEndEdit, so both handlers must run for the same edit. ResizeControl recomputes
' the layout from the control's size whenever the client size changes.
Imports DataFacade
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Data

Public Class Other
    ''' <summary>
    ''' A single facade instance serves every load and every update on this control.
    ''' </summary>
    Private _DataFacade As New DataFacade.DataFacade
    ''' <summary>
    ''' Holds the UseCalculator value as it was before the current edit started, so CellEndEdit can
    ''' tell that the user switched from calculator values to default values.
    ''' </summary>
    Private m_UseCalculator As Boolean

#Region "Public"
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        UpstreamTab.IsSelected = True
        ' Columns come from the designer, so bound tables only fill those named columns, and the
        ' lookups by column name below depend on them.
        Me.FuelsGrid.MasterGridViewTemplate.AutoGenerateColumns = False
        Me.ProductsGrid.MasterGridViewTemplate.AutoGenerateColumns = False
        Me.TotalsGrid.MasterGridViewTemplate.AutoGenerateColumns = False
        Me.UserEnteredGrid.MasterGridViewTemplate.AutoGenerateColumns = False


        'Don't format cell if negative valuses (Editing of negetive value results in div by zero errors)
        Dim FormatColumns As New ConditionalFormattingObject("Color", ConditionTypes.Less, "99999", "", False)
        FormatColumns.CellBackColor = Color.White
        ' One formatting object is shared by this column and the fuels precombustion column, so a
        ' change to it affects both.
        Me.ProductsGrid.Columns("RoundedResults").ConditionalFormattingObjectList.Add(FormatColumns)
        Me.FuelsGrid.Columns("PrecombustionEmissionFactors").ConditionalFormattingObjectList.Add(FormatColumns)

        ' The final True applies the color to the whole row, so a row whose name lacks "@" gets a
        ' beige background in both grids.
        Dim FuelNamesFormatColumn As New ConditionalFormattingObject("Color", ConditionTypes.DoesNotContain, "@", "", True)
        FuelNamesFormatColumn.RowBackColor = Color.Beige
        Me.ProductsGrid.Columns("Description").ConditionalFormattingObjectList.Add(FuelNamesFormatColumn)
        Me.FuelsGrid.Columns("FuelName").ConditionalFormattingObjectList.Add(FuelNamesFormatColumn)

        'If cell value changed to 1 (true) use calculator
        Dim ComboBox As GridViewComboBoxColumn = DirectCast(Me.ProductsGrid.Columns("UseCalculator"), GridViewComboBoxColumn)
        Dim dt As New DataTable
        dt.Columns.Add("Description", GetType(String))
        dt.Columns.Add("Value", GetType(Boolean))
        dt.Rows.Add("Use Default Values", False)
        dt.Rows.Add("Use Calculator Values", True)
        ComboBox.DataSource = dt
        ComboBox.ValueMember = "Value"
        ComboBox.DisplayMember = "Description"
        ComboBox.FieldName = "UseCalculator"

        ' Loads data during construction, so Utility.ModelID must already be set when this control
        ' is created.
        LoadGrids()

    End Sub

    ''' <summary>
    ''' Refresh reloads the data from the facade instead of only repainting.
    ''' </summary>
    Public Overrides Sub Refresh()
        LoadGrids()

    End Sub

#End Region 'Public

#Region "Private"


    ''' <summary>
    ''' Reads the detail ID and description from the clicked product row and shows the chemicals
    ''' dialog modally over the parent form. The dialog is disposed after it closes.
    ''' </summary>
    Private Sub OpenChemicalPopUp(ByVal rowIndex As Short)
        Dim row As GridViewDataRowInfo = Me.ProductsGrid.Rows(rowIndex)
        Dim CarbonInProductDetailID As Guid = DirectCast(row.Cells("CarbonInProductDetailID").Value, Guid)
        Dim PopUp As New CarbonInProductsChemicals(CarbonInProductDetailID, CStr(row.Cells("Description").Value))
        PopUp.ShowDialog(Me.ParentForm)
        PopUp.Dispose()

    End Sub

    Private Sub ProductsGrid_CommandCellClick(ByVal sender As Object, ByVal e As EventArgs) Handles ProductsGrid.CommandCellClick
        Try
            ' The sender is the clicked cell element, and its RowIndex selects the product row.
            ' CShort fails for indexes above 32767.
            OpenChemicalPopUp(CShort(DirectCast(sender, Telerik.WinControls.UI.GridCellElement).RowIndex))
            ' Rebinds afterwards so that chemical changes made in the dialog appear in the grids.
            LoadGrids()
        Catch ex As Exception
            Utility.handleError(ex, "ProductsGrid_CommandCellClick")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ProductsGrid_DataBindingComplete(ByVal sender As Object, ByVal e As GridViewBindingCompleteEventArgs) Handles ProductsGrid.DataBindingComplete
        Try
            Dim grid As RadGridView = DirectCast(sender, RadGridView)
            Dim row As GridViewDataRowInfo
            For Each row In grid.Rows
                ' The button text is not part of the bound data, so it is written to every row
                ' after each bind.
                row.Cells("ChemicalsButton").Value = "Click to edit chemical list"
            Next
        Catch ex As Exception
            Utility.handleError(ex, "ProductsGrid_DataBindingComplete")
        End Try

    End Sub

    Private Sub Other_ClientSizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ClientSizeChanged
        'Keep control sized to winform
        Try
            ResizeControl()
        Catch ex As Exception
            Utility.handleError(ex, "Resize Control")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub IntroductionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Utility.OpenIntro(Utility.Elements.Other)
    End Sub

    Private Sub ProductsGrid_CellBeginEdit(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellCancelEventArgs) Handles ProductsGrid.CellBeginEdit
        Dim row As GridViewRowInfo = CType(sender, RadGridView).CurrentRow
        If row.Cells("FuelCount").Value > 0 Then
        End If
        ' A null or 0 UseCalculator counts as False, and any other value counts as True.
        m_UseCalculator = Not (IsDBNull(row.Cells("UseCalculator").Value) OrElse (row.Cells("UseCalculator").Value = 0))
        ' While the calculator is on, editing RoundedResults is cancelled. For example, a row with
        ' UseCalculator True blocks the RoundedResults cell but still allows its combo to change.
        e.Cancel = m_UseCalculator And e.ColumnIndex = row.Cells("RoundedResults").ColumnInfo.Index
    End Sub


    Private Sub ProductsGrid_CellEndEdit(ByVal sender As Object, ByVal e As GridViewCellEventArgs) Handles ProductsGrid.CellEndEdit
        Dim RoundedResults As Decimal
        'Fix for infinite loop on edit
        If Not IsDBNull(ProductsGrid.Rows(e.RowIndex).Cells("RoundedResults").Value) Then
            ' A null RoundedResults leaves the value at 0 for the update below.
            RoundedResults = CType(ProductsGrid.Rows(e.RowIndex).Cells("RoundedResults").Value, Decimal)
        End If
        If e.ColumnIndex = ProductsGrid.Rows(e.RowIndex).Cells("UseCalculator").ColumnInfo.Index Then
            ' The flag was True before the edit and is now False, so the user has just chosen "Use
            ' Default Values", and the row's DefaultFactor replaces the stored result.
            If m_UseCalculator And Not ProductsGrid.Rows(e.RowIndex).Cells("UseCalculator").Value Then
                RoundedResults = CDec(ProductsGrid.Rows(e.RowIndex).Cells("DefaultFactor").Value)
            End If
        End If
        Dim CarbonInProductDetailID As New Guid(ProductsGrid.Rows(e.RowIndex).Cells("CarbonInProductDetailID").Value.ToString)
        ' Saves the result and the current calculator flag for this row, then rebinds so that the
        ' totals reflect the change.
        _DataFacade.UpdateProductRoundedResults(Utility.ModelID, CarbonInProductDetailID, RoundedResults, CBool(ProductsGrid.Rows(e.RowIndex).Cells("UseCalculator").Value))
        LoadGrids()
    End Sub

    Private Sub FuelsGrid_CellEndEdit(ByVal sender As Object, ByVal e As GridViewCellEventArgs) Handles FuelsGrid.CellEndEdit
        Try
            ' The fuel row's FuelLookupID is used as the ID passed to the update. A null or
            ' non-Guid value throws here and is reported by the Catch.
            Dim CarbonInFuelDetailID As Guid = DirectCast(FuelsGrid.Rows(e.RowIndex).Cells("FuelLookupID").Value, Guid)
            Dim WastePreCombustionEmissionFactors As Decimal = CType(FuelsGrid.Rows(e.RowIndex).Cells("PrecombustionEmissionFactors").Value, Decimal)
            _DataFacade.EmissionFuel_UpdatePreCombFactor(Utility.ModelID, CarbonInFuelDetailID, WastePreCombustionEmissionFactors)
            LoadGrids()
        Catch ex As Exception
            Utility.handleError(ex, "FuelsGrid_CellEndEdit")
        End Try
    End Sub

    Private Sub NotesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotesToolStripMenuItem1.Click
        Dim NotesPopUp As Notes = New Notes(Utility.Elements.Other)
        NotesPopUp.ShowDialog(Me)
        NotesPopUp.Dispose()
    End Sub


    ''' <summary>
    ''' Rebinds all four grids in turn, each from a fresh facade query for the current model.
    ''' </summary>
    Public Sub LoadGrids()
        LoadProductsGrid()
        LoadFuelsGrid()
        LoadUserEnteredGrid()
        LoadTotalsGrid()
    End Sub

    Private Sub LoadFuelsGrid()
        'Load Grid
        FuelsGrid.DataSource = _DataFacade.GetFuelsTotal(Utility.ModelID)

    End Sub

    Private Sub LoadProductsGrid()
        'Load Grid
        Dim dt As DataTable = _DataFacade.GetNonFiberInputsToManufacturing(Utility.ModelID)
        ProductsGrid.DataSource = dt
        ' The info label shows only when the model has no non-fiber inputs.
        InfoLabel.Visible = ProductsGrid.RowCount.Equals(0)
        lblDefaultValueMissing.Visible = False
        ' The warning label shows if at least one row has no RoundedResults. The scan stops at the
        ' first such row.
        For Each Row As DataRow In dt.Rows
            If Row("RoundedResults") Is DBNull.Value Then
                lblDefaultValueMissing.Visible = True
                Exit For
            End If
        Next
    End Sub

    Private Sub LoadUserEnteredGrid()
        'Load Grid
        UserEnteredGrid.DataSource = _DataFacade.GetUserEnteredFuelsTotal(Utility.ModelID)

    End Sub

    Private Sub LoadTotalsGrid()

        'Load Grid
        Dim dt As Object = _DataFacade.GetOtherTotal(Utility.ModelID)
        TotalsGrid.DataSource = dt

        'Format Total Line
        Dim FormatColumn As GridViewDataColumn
        ' LoadTotalsGrid runs on every reload, so this count check adds the total-line format only
        ' once.
        If TotalsGrid.Columns("Description").ConditionalFormattingObjectList.Count = 0 Then
            TotalsGrid.GridElement.BeginUpdate()
            FormatColumn = TotalsGrid.Columns("Description")
            ' Any row whose Description is exactly "Total" gets a dark khaki background.
            Dim FormatRow As New ConditionalFormattingObject("TotalLine", ConditionTypes.Equal, "Total", String.Empty, True)
            FormatRow.RowBackColor = Color.DarkKhaki
            FormatColumn.ConditionalFormattingObjectList.Add(FormatRow)
            TotalsGrid.GridElement.EndUpdate(True)
        End If

    End Sub

    Public Sub ResizeControl()
        With SplitContainer2
            ' For an 800 by 600 control, SplitContainer2 becomes 790 by 550, with its splitter at
            ' 420.
            .Size = New Size(Me.Width - 10, Me.Height - 50)
            .SplitterDistance = CInt(Me.Height * 0.7)
            TotalsGrid.Size = New Size(.Panel2.Width - 10, .Panel2.Height - 25)
        End With

        With SplitContainer1
            ' The tab strip fills the upper panel of SplitContainer2, and SplitContainer1 is sized
            ' inside it with its splitter at half its height.
            RadTabStrip1.Size = New Size(SplitContainer2.Panel1.Width - 5, SplitContainer2.Panel1.Size.Height - 10)
            .Size = New Size(RadTabStrip1.Width - 5, RadTabStrip1.Height - 35)
            .SplitterDistance = CInt(.Size.Height * 0.5)
            FuelsGrid.Size = New Size(.Panel1.Width - 5, .Panel1.Height - 15)
            UserEnteredGrid.Size = New Size(.Panel2.Width - 5, .Panel2.Height - 25)
            MainMenu.Width = .Width
        End With

        ' The products grid fills the tab strip, leaving room for the tab headers.
        ProductsGrid.Size = New Size(RadTabStrip1.Size.Width - 5, RadTabStrip1.Size.Height - 50)


    End Sub
#End Region 'Private

    Private Sub ProductsGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProductsGrid.Click

    End Sub
End Class
