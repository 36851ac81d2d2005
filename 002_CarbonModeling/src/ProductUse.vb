Public Class ProductUse

    Private _DataFacade As DataFacade.DataFacade = New DataFacade.DataFacade


    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Lookups are attached before the first bind. LoadGrid never reloads them, so Refresh
        ' keeps these lists.
        Me.LoadDropDowns()
        Me.LoadGrid()
    End Sub

    ''' <summary>
    ''' Reloads the data when the grid is refreshed
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub Refresh()
        MyBase.Refresh()

        'Re-attach data
        Me.LoadGrid()
    End Sub

    ''' <summary>
    ''' User wants to open the Notes screen
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub NotesToolStripMenuItem1_Click(sender As Object, e As System.EventArgs) Handles NotesToolStripMenuItem1.Click
        Dim theNotesDialog As Notes = New Notes(Utility.Elements.ProductUse)
        theNotesDialog.ShowDialog(Me)
        ' A form shown with ShowDialog is hidden, not disposed, when it closes, so it is released
        ' here.
        theNotesDialog.Dispose()
    End Sub

    Private Sub ProductUseGrid_CellBeginEdit(sender As Object, e As Telerik.WinControls.UI.GridViewCellCancelEventArgs) Handles ProductUseGrid.CellBeginEdit

    End Sub

    ''' <summary>
    ''' Save data when cell changes
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ProductUseGrid_CellEndEdit(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles ProductUseGrid.CellEndEdit
        'Save the data
        Dim theProductEOLID As Guid = ProductUseGrid.Rows(e.RowIndex).Cells("CarbonInProductDetailID").Value
        Dim theEmissionType As Guid = ProductUseGrid.Rows(e.RowIndex).Cells("EmissionTypeID").Value
        Dim theAccountedID As Guid = ProductUseGrid.Rows(e.RowIndex).Cells("AccountedId").Value
        _DataFacade.ProductEOLEmissionTypeUpdate(theProductEOLID, Guid.Empty, Guid.Empty, theEmissionType, theAccountedID)
        ' Rebinds both grids from the database, so the summary totals reflect the value just
        ' saved.
        Me.LoadGrid()
    End Sub

    Private Sub IntroductionToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles IntroductionToolStripMenuItem.Click
        Utility.OpenIntro(Utility.Elements.ProductUse)
    End Sub

    Private Sub ProductUse_ClientSizeChanged(sender As Object, e As System.EventArgs) Handles Me.ClientSizeChanged
        ResizeControl()
    End Sub

    ''' <summary>
    ''' Put this here, so that panels can be resized when client window size is changed
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ResizeControl()
        With Me.SplitContainer1
            .Size = New Size(Me.Width, Me.Height - 50)
            ' The top panel takes 60% of the control height, e.g. 590 * 0.6 = 354 pixels.
            .SplitterDistance = (Me.Height * 0.6)

            Me.ProductUseGrid.Size = New Size(Me.Width - 5, Me.Height - 50)
            Me.ProductSummaryGrid.Size = New Size(.Panel2.Width - 10, .Panel2.Height - 30)

            Me.MainMenu.Width = .Width

        End With
    End Sub


    ''' <summary>
    ''' Setup columns
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadGrid()
        ' Only the designer columns are shown; extra fields in the data table get no column.
        Me.ProductUseGrid.MasterGridViewTemplate.AutoGenerateColumns = False

        Dim theDataSet As System.Data.DataSet = _DataFacade.GetProductUse(Utility.ModelID)

        ' GetProductUse is expected to return the per-product rows first and the totals second.
        Dim theUseData As DataTable = theDataSet.Tables(0)
        Dim theTotalsData As DataTable = theDataSet.Tables(1)

        ProductUseGrid.DataSource = theUseData
        ProductSummaryGrid.DataSource = theTotalsData

        'turn on formatting for Total line (only once)
        If ProductUseGrid.Columns("Description").ConditionalFormattingObjectList.Count = 0 Then
            ' Batches the layout update so the grid repaints once at EndUpdate.
            ProductUseGrid.GridElement.BeginUpdate()
            Dim totalLineCondition As Telerik.WinControls.UI.ConditionalFormattingObject
            totalLineCondition = New Telerik.WinControls.UI.ConditionalFormattingObject("TotalLine", Telerik.WinControls.UI.ConditionTypes.Contains, "Total", String.Empty, True)
            totalLineCondition.RowBackColor = Color.DarkKhaki

            ProductUseGrid.Columns("Description").ConditionalFormattingObjectList.Add(totalLineCondition)
            ProductUseGrid.GridElement.EndUpdate(True)
        End If
    End Sub


    ''' <summary>
    ''' Load all dropdowns
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadDropDowns()

        'Get resources from databsae
        Dim theEmissionType As System.Data.DataTable = _DataFacade.GetLookups(False, "EMISSIONTYPE", String.Empty)
        Dim theYesNoData As System.Data.DataTable = _DataFacade.GetLookups(False, "YESNO", String.Empty)

        ' Only the emission type list gets a blank entry; the yes/no list offers just its
        ' looked-up values.
        AddBlankRow(theEmissionType)

        Dim theEmissionTypeColumn As Telerik.WinControls.UI.GridViewComboBoxColumn
        theEmissionTypeColumn = ProductUseGrid.Columns("EmissionTypeID")
        theEmissionTypeColumn.DataSource = theEmissionType
        theEmissionTypeColumn.ValueMember = "LookupId"
        theEmissionTypeColumn.DisplayMember = "Description"
        theEmissionTypeColumn.FieldName = "EmissionTypeID"

        Dim theYesNoColumn As Telerik.WinControls.UI.GridViewComboBoxColumn
        theYesNoColumn = ProductUseGrid.Columns("AccountedId")

        theYesNoColumn.DataSource = theYesNoData
        theYesNoColumn.ValueMember = "LookupId"
        theYesNoColumn.DisplayMember = "Description"
        theYesNoColumn.FieldName = "AccountedId"

    End Sub

    ''' <summary>
    ''' Adds a blank to the start of the collection
    ''' </summary>
    ''' <param name="theData"></param>
    ''' <remarks></remarks>
    Private Sub AddBlankRow(ByVal theData As System.Data.DataTable)
        'ADD EMPTY LINE TO DROPDOWNS / LOOKUPS
        Dim row As System.Data.DataRow = theData.NewRow
        row.Item(0) = New Guid("00000000-0000-0000-0000-000000000000")
        row.Item("Description") = "< Select One >"
        ' Inserted at index 0 so the prompt is listed first.
        theData.Rows.InsertAt(row, 0)
    End Sub

End Class
