''' <summary>
''' Shows a fiber supply table in an editable grid with grouped column headers and derives emission
''' rows from the entered rows. The rows are addressed by position: rows 0 to 2 hold owned
''' quantities, other quantities and the factor. Rows 4 to 6 are computed as owned times factor,
''' other times factor, and their sum. The grid and the calculations share the same DataTable, so
''' results written into it show in the grid right away. After each edit, the form recomputes the
''' rows, refreshes the three total labels, then resolves the ownership lookup ids and hands the
''' three entered rows to SaveData, one call per row.
''' </summary>
Public Class Fiber


  ''' <summary>
  ''' Used only to fetch the OWNERSHIP lookup table in ValidateAndSaveData.
  ''' </summary>
  Private _DataFacade As New DataFacade.DataFacade
  Private _FilterSupplyId As System.Guid
  ''' <summary>
  ''' Column group layout that FormatFiberGrid fills and then sets as the grid's view definition.
  ''' </summary>
  Private _View As New Telerik.WinControls.UI.ColumnGroupsViewDefinition
  Private _FiberData As DataTable

  ''' <summary>
  ''' Each value is a row index into _FiberData, so the table's row order must match it. Defaults
  ''' (3) is never read or written by the calculations.
  ''' </summary>
  Private Enum RowType
    Owned = 0
    Other = 1
    MGCO2 = 2
    Defaults = 3
    Direct = 4
    Indirect = 5
    Total = 6
  End Enum

  Public Property FiberData() As DataTable
    Get
      Return _FiberData
    End Get
    Set(ByVal value As DataTable)
      _FiberData = value
    End Set
  End Property

  ''' <summary>
  ''' The table must be stored before LoadFields runs, because binding and the calculations all read
  ''' _FiberData.
  ''' </summary>
  Public Sub New(ByVal FiberData As DataTable)

    ' This call is required by the designer.
    InitializeComponent()
    _FiberData = FiberData

    ' Add any initialization after the InitializeComponent() call.
    LoadFields()
  End Sub

  Private Sub NotesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotesToolStripMenuItem1.Click

    Dim notes As New Notes(Utility.Elements.Fiber)
    notes.ShowDialog(Me)
    notes.Dispose()

  End Sub

  Private Sub IntroductionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IntroductionToolStripMenuItem.Click

    Utility.OpenIntro(Utility.Elements.Fiber)

  End Sub

  ''' <summary>
  ''' Only the first three rows (the entered owned, other and factor rows) and column indexes up to
  ''' 6 can be edited; rows from index 3 down, including the computed rows, are locked.
  ''' </summary>
  Private Sub FiberGrid_CellBeginEdit(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellCancelEventArgs) Handles FiberGrid.CellBeginEdit

    If e.RowIndex > 2 Or e.ColumnIndex > 6 Then e.Cancel = True

  End Sub

  ''' <summary>
  ''' The order matters: CalculateTotals sums the Direct, Indirect and Total rows, so those rows
  ''' must be recomputed first, and the save step then sees the final state of the table.
  ''' </summary>
  Private Sub FiberGrid_CellEndEdit(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles FiberGrid.CellEndEdit

    CalculateGrid()

    CalculateTotals()

    ValidateAndSaveData()

  End Sub

  ''' <summary>
  ''' The table is bound before formatting because FormatFiberGrid looks up the grid columns by
  ''' name. This runs once from the constructor, so the column groups are added only once.
  ''' </summary>
  Private Sub LoadFields()
    FiberGrid.DataSource = _FiberData

    FormatFiberGrid()
    CalculateGrid()
    CalculateTotals()
  End Sub

  ''' <summary>
  ''' For each of the six quantity columns, Direct = Owned × MGCO2, Indirect = Other × MGCO2 and
  ''' Total = Direct + Indirect. For example, with Harvesting Owned 100, Other 40 and factor 0.5,
  ''' the result is Direct 50, Indirect 20 and Total 70. Other columns, such as Description, are
  ''' left alone.
  ''' </summary>
  Public Sub CalculateGrid()


    ' Total is row index 6, so a table with 6 or fewer rows is left untouched rather than indexed
    ' out of range.
    If _FiberData.Rows.Count > 6 Then

      For Each _column As DataColumn In _FiberData.Columns

        Select Case _column.ColumnName
          Case "Harvesting", "Burning", "Fertilizers", "BurnPest", "RecoveredFiber", "NonWoodFiber"

            _FiberData.Rows(RowType.Direct)(_column.ColumnName) = _FiberData.Rows(RowType.Owned)(_column.ColumnName) * _FiberData.Rows(RowType.MGCO2)(_column.ColumnName)
            _FiberData.Rows(RowType.Indirect)(_column.ColumnName) = _FiberData.Rows(RowType.Other)(_column.ColumnName) * _FiberData.Rows(RowType.MGCO2)(_column.ColumnName)
            _FiberData.Rows(RowType.Total)(_column.ColumnName) = _FiberData.Rows(RowType.Direct)(_column.ColumnName) + _FiberData.Rows(RowType.Indirect)(_column.ColumnName)



        End Select
      Next

    End If

  End Sub

  ''' <summary>
  ''' Each label shows the sum of the six quantity columns of one computed row. For example, a
  ''' Direct row of 50, 0, 0, 0, 10 and 5 shows 65. Like CalculateGrid, it does nothing unless the
  ''' Total row exists.
  ''' </summary>
  Public Sub CalculateTotals()

    If _FiberData.Rows.Count > 6 Then

      With _FiberData.Rows(CInt(RowType.Direct))

        Dim RowTotal As Double
        RowTotal = .Item("Harvesting") + .Item("Burning") + .Item("Fertilizers") + .Item("BurnPest") + .Item("RecoveredFiber") + .Item("NonWoodFiber")
        ' The conversion to String uses the current culture's number format.
        Me.DirectTotalLabel.Text = CType(RowTotal, String)

      End With

      With _FiberData.Rows(CInt(RowType.Indirect))

        Dim RowTotal As Double
        RowTotal = .Item("Harvesting") + .Item("Burning") + .Item("Fertilizers") + .Item("BurnPest") + .Item("RecoveredFiber") + .Item("NonWoodFiber")
        Me.IndirectTotalLabel.Text = CType(RowTotal, String)

      End With

      With _FiberData.Rows(CInt(RowType.Total))

        Dim RowTotal As Double
        RowTotal = .Item("Harvesting") + .Item("Burning") + .Item("Fertilizers") + .Item("BurnPest") + .Item("RecoveredFiber") + .Item("NonWoodFiber")
        Me.GrandTotalLabel.Text = CType(RowTotal, String)

      End With

    End If
  End Sub

  ''' <summary>
  ''' Builds five header groups: Description spanning five header rows, the four virgin wood columns
  ''' together, single groups for recovered and non-wood fiber, and a last group holding the Empty
  ''' column. Every group is added to the shared _View, so calling this again would append a second
  ''' set of groups.
  ''' </summary>
  Private Sub FormatFiberGrid()

    Dim view As Telerik.WinControls.UI.ColumnGroupsViewDefinition = Me._View

    view.ColumnGroups.Add(New Telerik.WinControls.UI.GridViewColumnGroup("Description"))
    view.ColumnGroups.Add(New Telerik.WinControls.UI.GridViewColumnGroup("Virgin Wood Fiber (by type or management practice)"))
    view.ColumnGroups.Add(New Telerik.WinControls.UI.GridViewColumnGroup("Recovered Fiber"))
    view.ColumnGroups.Add(New Telerik.WinControls.UI.GridViewColumnGroup("Non-Wood Fiber"))
    view.ColumnGroups.Add(New Telerik.WinControls.UI.GridViewColumnGroup(" "))


    ' The taller span lets the blank Description header line up beside the long wrapped headers of
    ' the quantity columns.
    view.ColumnGroups(0).RowSpan = 5
    view.ColumnGroups(0).Rows.Add(New Telerik.WinControls.UI.GridViewColumnGroupRow)
    view.ColumnGroups(0).Rows(0).Columns.Add(Me.FiberGrid.Columns("Description"))
    Me.FiberGrid.Columns("Description").HeaderText = " "
    Me.FiberGrid.Columns("Description").WrapText = True
    Me.FiberGrid.Columns("Description").ReadOnly = True
    Me.FiberGrid.Columns("Description").Width = 152
    


    view.ColumnGroups(1).Rows.Add(New Telerik.WinControls.UI.GridViewColumnGroupRow)
    view.ColumnGroups(1).Rows(0).Columns.Add(FiberGrid.Columns("Harvesting"))
    Me.FiberGrid.Columns("Harvesting").HeaderText = "Cubic meters where only management is harvesting (including thinning)"
    Me.FiberGrid.Columns("Harvesting").WrapText = True
    Me.FiberGrid.Columns("Harvesting").Width = 82
    ' The cast throws if the bound column is not a decimal column. DecimalPlaces sets the
    ' displayed precision to four digits.
    CType(Me.FiberGrid.Columns("Harvesting"), Telerik.WinControls.UI.GridViewDecimalColumn).DecimalPlaces = 4

    view.ColumnGroups(1).Rows(0).Columns.Add(Me.FiberGrid.Columns("Burning"))
    Me.FiberGrid.Columns("Burning").HeaderText = "Cubic meters where, in addition to harvesting, burning issued for site preparation or undergrowth control"
    Me.FiberGrid.Columns("Burning").WrapText = True
    Me.FiberGrid.Columns("Burning").Width = 96
    CType(Me.FiberGrid.Columns("Burning"), Telerik.WinControls.UI.GridViewDecimalColumn).DecimalPlaces = 4

    view.ColumnGroups(1).Rows(0).Columns.Add(Me.FiberGrid.Columns("Fertilizers"))
    Me.FiberGrid.Columns("Fertilizers").HeaderText = "Cubic meters where, in addition to harvesting, there is use of fertilizers, herbicides or pesticides"
    Me.FiberGrid.Columns("Fertilizers").WrapText = True
    Me.FiberGrid.Columns("Fertilizers").Width = 95
    CType(Me.FiberGrid.Columns("Fertilizers"), Telerik.WinControls.UI.GridViewDecimalColumn).DecimalPlaces = 4

    view.ColumnGroups(1).Rows(0).Columns.Add(Me.FiberGrid.Columns("BurnPest"))
    Me.FiberGrid.Columns("BurnPest").HeaderText = "Cubic meters where, in addition to harvesting, management includes burning and there is use of fertilizers, herbicides or pesticides"
    Me.FiberGrid.Columns("BurnPest").WrapText = True
    Me.FiberGrid.Columns("BurnPest").Width = 50
    CType(Me.FiberGrid.Columns("BurnPest"), Telerik.WinControls.UI.GridViewDecimalColumn).DecimalPlaces = 4

    view.ColumnGroups(2).Rows.Add(New Telerik.WinControls.UI.GridViewColumnGroupRow)
    view.ColumnGroups(2).Rows(0).Columns.Add(Me.FiberGrid.Columns("RecoveredFiber"))
    Me.FiberGrid.Columns("RecoveredFiber").HeaderText = "All recovered fiber in units that match the emission factor used"
    Me.FiberGrid.Columns("RecoveredFiber").WrapText = True
    Me.FiberGrid.Columns("RecoveredFiber").Width = 58
    CType(Me.FiberGrid.Columns("RecoveredFiber"), Telerik.WinControls.UI.GridViewDecimalColumn).DecimalPlaces = 4

    view.ColumnGroups(3).Rows.Add(New Telerik.WinControls.UI.GridViewColumnGroupRow)
    view.ColumnGroups(3).Rows(0).Columns.Add(Me.FiberGrid.Columns("NonWoodFiber"))
    Me.FiberGrid.Columns("NonWoodFiber").HeaderText = "All Non-Wood fiber in units that match the emission factor used"
    Me.FiberGrid.Columns("NonWoodFiber").WrapText = True
    Me.FiberGrid.Columns("NonWoodFiber").Width = 62
    CType(Me.FiberGrid.Columns("NonWoodFiber"), Telerik.WinControls.UI.GridViewDecimalColumn).DecimalPlaces = 4

    ' The Empty column is placed in all four rows of the last group and then collapsed to zero
    ' width, so that group adds no visible width.
    view.ColumnGroups(4).Rows.Add(New Telerik.WinControls.UI.GridViewColumnGroupRow)
    view.ColumnGroups(4).Rows.Add(New Telerik.WinControls.UI.GridViewColumnGroupRow)
    view.ColumnGroups(4).Rows.Add(New Telerik.WinControls.UI.GridViewColumnGroupRow)
    view.ColumnGroups(4).Rows.Add(New Telerik.WinControls.UI.GridViewColumnGroupRow)
    view.ColumnGroups(4).Rows(0).Columns.Add(Me.FiberGrid.Columns("Empty"))
    view.ColumnGroups(4).Rows(1).Columns.Add(Me.FiberGrid.Columns("Empty"))
    view.ColumnGroups(4).Rows(2).Columns.Add(Me.FiberGrid.Columns("Empty"))
    view.ColumnGroups(4).Rows(3).Columns.Add(Me.FiberGrid.Columns("Empty"))
    Me.FiberGrid.Columns("Empty").HeaderText = " "
    Me.FiberGrid.Columns("Empty").Width = 0

    ' SortOrder stays in the data but is hidden from the user.
    Me.FiberGrid.Columns("SortOrder").IsVisible = False

    ' Assigned only after every group is filled, so the grid lays out the finished structure.
    Me.FiberGrid.ViewDefinition = _View

    ' A fixed height of 30 is applied to every row present at this point.
    For r As Integer = 0 To Me.FiberGrid.Rows.Count - 1
      Me.FiberGrid.Rows(r).Height = 30
    Next

    ' Description values that compare greater than "@" tint their whole row beige. The two rules
    ' below set the cell back color to white for descriptions starting with "Cubic" or "Emission".
    Dim _description As New Telerik.WinControls.UI.ConditionalFormattingObject("Color", Telerik.WinControls.UI.ConditionTypes.Greater, "@", "", True)
    _description.RowBackColor = Color.Beige
    Me.FiberGrid.Columns("Description").ConditionalFormattingObjectList.Add(_description)

    Dim _background As New Telerik.WinControls.UI.ConditionalFormattingObject("Color", Telerik.WinControls.UI.ConditionTypes.StartsWith, "Cubic", "", True)
    _background.CellBackColor = Color.White
    Me.FiberGrid.Columns("Description").ConditionalFormattingObjectList.Add(_background)

    Dim _background2 As New Telerik.WinControls.UI.ConditionalFormattingObject("Color", Telerik.WinControls.UI.ConditionTypes.StartsWith, "Emission", "", True)
    _background2.CellBackColor = Color.White
    Me.FiberGrid.Columns("Description").ConditionalFormattingObjectList.Add(_background2)

  End Sub


  ''' <summary>
  ''' The ownership ids are fetched again on each edit. Indexing (0) on the Select result throws if
  ''' a code is missing from the lookup table. Only the three entered rows are passed on; the
  ''' computed rows are never sent.
  ''' </summary>
  Private Sub ValidateAndSaveData()

    Dim _lookups As DataTable = _DataFacade.GetLookups(False, "OWNERSHIP", "")

    Dim _ownershipOwned As Guid = _lookups.Select("Code = 'OWNED'")(0).Item("LookupId")
    Dim _ownershipOther As Guid = _lookups.Select("Code = 'OTHER'")(0).Item("LookupId")
    Dim _ownershipMGCO2 As Guid = _lookups.Select("Code = 'MGCO2'")(0).Item("LookupId")

    ' The grid's data source is the same table as _FiberData, so these rows already include the
    ' latest calculations.
    With CType(Me.FiberGrid.DataSource, DataTable).Rows(CInt(RowType.Owned))
      SaveData(.Item("FiberSupplyID"), _ownershipOwned, .Item("Harvesting"), .Item("Burning"), .Item("Fertilizers"), .Item("BurnPest"), .Item("RecoveredFiber"), .Item("NonWoodFiber"))
    End With

    With CType(Me.FiberGrid.DataSource, DataTable).Rows(CInt(RowType.Other))
      SaveData(.Item("FiberSupplyID"), _ownershipOther, .Item("Harvesting"), .Item("Burning"), .Item("Fertilizers"), .Item("BurnPest"), .Item("RecoveredFiber"), .Item("NonWoodFiber"))
    End With

    With CType(Me.FiberGrid.DataSource, DataTable).Rows(CInt(RowType.MGCO2))
      SaveData(.Item("FiberSupplyID"), _ownershipMGCO2, .Item("Harvesting"), .Item("Burning"), .Item("Fertilizers"), .Item("BurnPest"), .Item("RecoveredFiber"), .Item("NonWoodFiber"))
    End With

  End Sub

  Private Sub SaveData(ByVal FiberSupplyID As Guid, ByVal OwnershipID As Guid, ByVal Harvesting As Decimal, ByVal Burning As Decimal, ByVal Fertilizers As Decimal, ByVal BurnPest As Decimal, ByVal Recovered As Decimal, ByVal NonWoodFiber As Decimal)

  End Sub

  ''' <summary>
  ''' The split container is sized to the form's outer Size, not its client size. The grid is then
  ''' fitted to Panel1 with a 10 pixel margin in each direction.
  ''' </summary>
  Private Sub Fiber_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
    With Me.SplitContainer1
      .Size = Me.Size
      Me.FiberGrid.Size = New System.Drawing.Size(.Panel1.Width - 10, .Panel1.Height - 10)
    End With
  End Sub

End Class
