' Shows a grid of uncertainty ranges for the current model and keeps it in step with the summary
' totals. The constructor and Refresh both ask the summary to recalculate, load the rows for
' ModelID through the data facade, fill every row's estimates and bind the table to the grid. Each
' row's mid-range estimate is read from a summary label by row position, then multiplied by the
' user's minimum and maximum multipliers to give the estimated range. When a cell edit ends, only
' that row is recalculated, and then every row's multipliers are written back. _UncertaintyData is
' the one table that the grid shows and that CalculateRow and SaveData read and change.
Imports DataFacade
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Public Class Uncertainty

    Private _DataFacade As New DataFacade.DataFacade
    Private _UncertaintyData As DataTable
    ''' <summary>
    ''' Source of the label texts that GetMidRangeEst turns into mid-range estimates, so its
    ''' calculations must be current before any row is calculated.
    ''' </summary>
    Public _Summary As SummaryInterface
    Public _SummaryGate As UserControl
    Private _View As New ColumnGroupsViewDefinition

    Public Property UncertaintyData() As DataTable
        Get
            Return _UncertaintyData
        End Get
        Set(ByVal value As DataTable)
            _UncertaintyData = value
        End Set
    End Property

#Region "Initialize"


    ''' <summary>
    ''' RefreshCalcs runs before LoadFields so that the summary labels hold fresh totals when
    ''' LoadDefaults calculates each row.
    ''' </summary>
    Public Sub New(ByVal theSummary As SummaryInterface)

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()
        _Summary = theSummary
        _Summary.RefreshCalcs()
        LoadFields()

    End Sub
    ''' <summary>
    ''' Repeats the constructor's load sequence with a freshly fetched table, but leaves the column
    ''' layout from LoadFields in place.
    ''' </summary>
    Public Overrides Sub Refresh()
        MyBase.Refresh()
        _Summary.RefreshCalcs()

        _UncertaintyData = _DataFacade.GetUncertaintyData(ModelID)

        LoadDefaults()

        UncertaintyGrid.DataSource = _UncertaintyData
    End Sub
    ''' <summary>
    ''' The Finally block puts the cursor back to the default even when resizing fails.
    ''' </summary>
    Private Sub Uncertainty_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        Try
            ResizeControl()
        Catch ex As Exception
            handleError(ex, "Resize Control")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

#Region "Calculations"
    ''' <summary>
    ''' Only the edited row is recalculated. SaveData still writes the multipliers of every row, not
    ''' just the one that changed.
    ''' </summary>
    Private Sub UncertaintyGrid_CellEndEdit(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles UncertaintyGrid.CellEndEdit
        Try
            CalculateRow(e.RowIndex)
            SaveData()
        Catch ex As Exception
            handleError(ex, "UncertaintyGrid_CellEndEdit")
        End Try
    End Sub
#End Region

#Region "Menu - Introduction and Notes"
    Private Sub NotesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotesToolStripMenuItem1.Click
        ' The form is disposed explicitly because a form shown with ShowDialog is not disposed
        ' when it closes.
        Dim notesForm As New Notes(Elements.Uncertainty)
        notesForm.ShowDialog(Me)
        notesForm.Dispose()
    End Sub
    Private Sub IntroductionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IntroductionToolStripMenuItem.Click
        OpenIntro(Elements.Uncertainty)
    End Sub

#End Region

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Me.Cursor = Cursors.WaitCursor
        Catch ex As Exception
            handleError(ex, "SaveButton_Click")
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    Private Sub KeyPressEvents(ByVal sender As Object, _
                                  ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not Char.IsNumber(e.KeyChar) Then
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub
    Private Sub ResizeControl()
        ' The panel stays 15 pixels narrower and 25 pixels shorter than the control. The grid
        ' follows the panel's width but keeps its own height.
        Panel1.Size = New Size(Me.Width - 15, Me.Height - 25)
        UncertaintyGrid.Size = New Size(Panel1.Width - 15, UncertaintyGrid.Height)
    End Sub

#Region "Calculation"
    ''' <summary>
    ''' The estimated range is the mid-range estimate scaled by each user multiplier and formatted
    ''' to three decimals with digit grouping. For example, a mid-range of 12.5 with a user minimum
    ''' of 0.8 gives "10.000". The index must be a valid row of _UncertaintyData.
    ''' </summary>
    Private Sub CalculateRow(ByVal rowIndex As Integer)
        Dim uncertaintyRow As DataRow
        uncertaintyRow = _UncertaintyData.Rows(rowIndex)
        uncertaintyRow("MidRangeEstimate") = GetMidRangeEst(rowIndex)
        uncertaintyRow("EstRangeMin") = FormatNumber(uncertaintyRow("MidRangeEstimate") * uncertaintyRow("userMin"), 3, TriState.True, TriState.False, TriState.True)
        uncertaintyRow("EstRangeMax") = FormatNumber(uncertaintyRow("MidRangeEstimate") * uncertaintyRow("userMax"), 3, TriState.True, TriState.False, TriState.True)
    End Sub
#End Region

    ''' <summary>
    ''' The grid creates its columns from the bound table, so DataSource is set before any column is
    ''' looked up by name. Every name used below must exist in the data returned for the model.
    ''' </summary>
    Private Sub LoadFields()
        _UncertaintyData = _DataFacade.GetUncertaintyData(ModelID)
        LoadDefaults()
        UncertaintyGrid.DataSource = _UncertaintyData

        ' Applied to whole rows, this rule gives every row whose Element text has no "@" a beige
        ' background.
        Dim cfr_Low As New ConditionalFormattingObject("Color", ConditionTypes.NotContains, "@", "", True)
        cfr_Low.RowBackColor = Color.Beige
        UncertaintyGrid.Columns("Element").ConditionalFormattingObjectList.Add(cfr_Low)

        ' Any value below this bound matches, so the editable UserMin and UserMax cells are
        ' painted white and stand out from the beige row.
        Dim cfr_High As New ConditionalFormattingObject("Color", ConditionTypes.Less, "999999999999", "", False)
        cfr_High.CellBackColor = Color.White
        UncertaintyGrid.Columns("UserMin").ConditionalFormattingObjectList.Add(cfr_High)
        UncertaintyGrid.Columns("UserMax").ConditionalFormattingObjectList.Add(cfr_High)

        ' Groups are reached by position, so ColumnGroups(n) is the nth group added. Adding,
        ' removing or reordering a group shifts the indexes used after it.
        With _View
            .ColumnGroups.Add(New GridViewColumnGroup("Element"))
            .ColumnGroups(0).Rows.Add(New GridViewColumnGroupRow())
            .ColumnGroups(0).Rows(0).Columns.Add(UncertaintyGrid.Columns("Element"))
            ' The header is left blank because the group caption already names the column.
            UncertaintyGrid.Columns("Element").HeaderText = " "
            UncertaintyGrid.Columns("Element").WrapText = True
            UncertaintyGrid.Columns("Element").ReadOnly = True
            UncertaintyGrid.Columns("Element").Width = 190

            .ColumnGroups.Add(New GridViewColumnGroup("Default Multipliers"))
            .ColumnGroups(1).Rows.Add(New GridViewColumnGroupRow())

            .ColumnGroups(1).Rows(0).Columns.Add(UncertaintyGrid.Columns("DefaultMin"))
            .ColumnGroups(1).Rows(0).Columns.Add(UncertaintyGrid.Columns("DefaultMax"))
            UncertaintyGrid.Columns("DefaultMin").ReadOnly = True
            UncertaintyGrid.Columns("DefaultMax").ReadOnly = True
            UncertaintyGrid.Columns("DefaultMin").HeaderText = "Minimum"
            UncertaintyGrid.Columns("DefaultMax").HeaderText = "Maximum"
            UncertaintyGrid.Columns("DefaultMin").MinWidth = 50
            UncertaintyGrid.Columns("DefaultMax").MinWidth = 50
            UncertaintyGrid.Columns("DefaultMin").TextAlignment = ContentAlignment.MiddleCenter
            UncertaintyGrid.Columns("DefaultMax").TextAlignment = ContentAlignment.MiddleCenter

            .ColumnGroups.Add(New GridViewColumnGroup("Selected Multipliers"))
            .ColumnGroups(2).Rows.Add(New GridViewColumnGroupRow())

            .ColumnGroups(2).Rows(0).Columns.Add(UncertaintyGrid.Columns("UserMin"))
            .ColumnGroups(2).Rows(0).Columns.Add(UncertaintyGrid.Columns("UserMax"))
            UncertaintyGrid.Columns("UserMin").ReadOnly = False
            UncertaintyGrid.Columns("UserMax").ReadOnly = False
            UncertaintyGrid.Columns("UserMin").HeaderText = "Minimum"
            UncertaintyGrid.Columns("UserMax").HeaderText = "Maximum"
            UncertaintyGrid.Columns("UserMin").Width = 50
            UncertaintyGrid.Columns("UserMax").Width = 50
            UncertaintyGrid.Columns("UserMin").TextAlignment = ContentAlignment.MiddleCenter
            UncertaintyGrid.Columns("UserMax").TextAlignment = ContentAlignment.MiddleCenter
            ' The cast needs these two columns to be created as decimal columns. The step sets how
            ' much the spin control changes the value per click.
            DirectCast(UncertaintyGrid.Columns("UserMin"), GridViewDecimalColumn).Step = 0.1D
            DirectCast(UncertaintyGrid.Columns("UserMax"), GridViewDecimalColumn).Step = 0.1D

            UncertaintyGrid.Columns("UserMax").Width = 50

            .ColumnGroups.Add(New GridViewColumnGroup("Mid-range Estimate"))
            .ColumnGroups(3).Rows.Add(New GridViewColumnGroupRow())
            .ColumnGroups(3).Rows(0).Columns.Add(UncertaintyGrid.Columns("MidRangeEstimate"))
            UncertaintyGrid.Columns("MidRangeEstimate").ReadOnly = True
            UncertaintyGrid.Columns("MidRangeEstimate").HeaderText = " "
            UncertaintyGrid.Columns("MidRangeEstimate").Width = 79
            UncertaintyGrid.Columns("MidRangeEstimate").TextAlignment = ContentAlignment.MiddleCenter

            .ColumnGroups.Add(New GridViewColumnGroup("Estimated Range"))
            .ColumnGroups(4).Rows.Add(New GridViewColumnGroupRow())
            .ColumnGroups(4).Rows(0).Columns.Add(UncertaintyGrid.Columns("EstRangeMin"))
            .ColumnGroups(4).Rows(0).Columns.Add(UncertaintyGrid.Columns("EstRangeMax"))
            UncertaintyGrid.Columns("EstRangeMin").ReadOnly = True
            UncertaintyGrid.Columns("EstRangeMax").ReadOnly = True
            UncertaintyGrid.Columns("EstRangeMin").HeaderText = "Minimum"
            UncertaintyGrid.Columns("EstRangeMax").HeaderText = "Maximum"
            UncertaintyGrid.Columns("EstRangeMin").Width = 91
            UncertaintyGrid.Columns("EstRangeMax").Width = 79
            UncertaintyGrid.Columns("EstRangeMin").TextAlignment = ContentAlignment.MiddleCenter
            UncertaintyGrid.Columns("EstRangeMax").TextAlignment = ContentAlignment.MiddleCenter

        End With

        ' The view is assigned only after all groups are filled, so the grid lays out the complete
        ' grouping at once.
        UncertaintyGrid.ViewDefinition = _View

        ' Only rows that exist now get the 30-pixel height. Rows bound later by Refresh are not
        ' touched here.
        For Each row As GridViewDataRowInfo In UncertaintyGrid.Rows
            row.Height = 30
        Next

    End Sub
#Region " Row Data "
    ''' <summary>
    ''' Fills the derived columns for every loaded row. An empty table leaves the loop without
    ''' running.
    ''' </summary>
    Private Sub LoadDefaults()
        Dim existingRow As DataRow
        Dim index As Integer

        For index = 0 To _UncertaintyData.Rows.Count - 1
            existingRow = _UncertaintyData.Rows(index)
            CalculateRow(index)
        Next
    End Sub
    Private Sub LoadSummaryValues()

    End Sub

    ''' <summary>
    ''' Each row is written by its UncertaintyID with its current UserMin and UserMax. The
    ''' calculated columns are not sent.
    ''' </summary>
    Private Sub SaveData()
        Dim dataRow As DataRow
        Dim index As Integer

        For index = 0 To _UncertaintyData.Rows.Count - 1
            dataRow = _UncertaintyData.Rows(index)
            _DataFacade.Uncertainty_Update(dataRow("UncertaintyID"), dataRow("UserMin"), dataRow("UserMax"))
        Next

    End Sub

    ''' <summary>
    ''' Row position decides which summary total is used: 0 is land-based carbon and 9 is avoided
    ''' emissions. A blank label, or a row index beyond 9, leaves the result at its default of 0.
    ''' Non-blank label text is converted to Double implicitly, so text that is not a number raises
    ''' a conversion error, which the cell-edit handler passes to handleError.
    ''' </summary>
    Private Function GetMidRangeEst(ByVal rowIndex) As Double
        Select Case rowIndex
            Case 0
                ' Trim keeps a label that holds only spaces from being converted. Such a row gets
                ' an estimate of 0.
                If _Summary.LandBasedCarbonLabel.Text.Trim.Length > 0 Then _
                GetMidRangeEst = _Summary.LandBasedCarbonLabel.Text
            Case 1
                If _Summary.CarbonInProductLabel.Text.Trim.Length > 0 Then _
                GetMidRangeEst = _Summary.CarbonInProductLabel.Text
            Case 2
                If _Summary.ManTotalLabel.Text.Trim.Length > 0 Then _
                GetMidRangeEst = _Summary.ManTotalLabel.Text
            Case 3
                If _Summary.FiberTotalLabel.Text.Trim.Length > 0 Then _
                GetMidRangeEst = _Summary.FiberTotalLabel.Text
            Case 4
                If _Summary.OtherTotalLabel.Text.Trim.Length > 0 Then _
                GetMidRangeEst = _Summary.OtherTotalLabel.Text
            Case 5
                If _Summary.ElectricityTotalLabel.Text.Trim.Length > 0 Then _
                GetMidRangeEst = _Summary.ElectricityTotalLabel.Text
            Case 6
                If _Summary.TransTotalLabel.Text.Trim.Length > 0 Then _
                GetMidRangeEst = _Summary.TransTotalLabel.Text
            Case 7
                If _Summary.ProdUseTotalLabel.Text.Trim.Length > 0 Then _
                GetMidRangeEst = _Summary.ProdUseTotalLabel.Text
            Case 8
                If _Summary.EOLTotalLabel.Text.Trim.Length > 0 Then _
                GetMidRangeEst = _Summary.EOLTotalLabel.Text
            Case 9
                ' The last mapped row. Any further rows in the table fall through the Select and
                ' get a mid-range of 0, so their estimated range is also 0.
                If _Summary.AvoidedTotalLabel.Text.Trim.Length > 0 Then _
                GetMidRangeEst = _Summary.AvoidedTotalLabel.Text
        End Select
    End Function
#End Region

End Class
