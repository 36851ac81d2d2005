' Edits the list of chemicals attached to one carbon-in-product detail record, which is passed to
' the constructor. The constructor binds the designer's "Chemical" combo column to a table of
' manufacturing chemicals and then loads the detail's chemical rows into the grid. Adding and
' deleting write straight to the data layer and then reload the whole grid, and each finished cell
' edit writes its full row back. The edit and row-change handlers search the shared
' _ChemicalLookup table. _ChemicalEditID carries a row's chemical from the start of an edit to its
' end.
Imports System.Data.SqlClient
Imports DataFacade
Imports Telerik.WinControls.UI
Public Class CarbonInProductsChemicals
    Private _ChemicalLookup As DataTable
    Private _ChemicalList As DataTable
    ' Private variables
    Private _CarbonInProductDetailID As Guid
    Private _Data As DataFacade.DataFacade = New DataFacade.DataFacade
    Public Property CarbonInProductDetailID() As Guid
        Get
            Return _CarbonInProductDetailID
        End Get
        Set(ByVal Value As Guid)
            _CarbonInProductDetailID = Value
        End Set
    End Property

    Public Sub New(ByVal CarbonInProductDetailID As System.Guid, ByVal ProductName As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _CarbonInProductDetailID = CarbonInProductDetailID

        Me.Text = "Chemicals for Product: " + ProductName

        Me.ChemicalGrid.MasterGridViewTemplate.AutoGenerateColumns = False

        ' The lookup is loaded before the rows, because the row handlers search _ChemicalLookup
        ' and would fail while it is still Nothing.
        LoadChemicalList()

        LoadProductChemicals()
    End Sub


#Region "Navigation and Saving"

    Private Sub LoadProductChemicals()

        ' This replaces the bound table on every call, so the grid always shows what the data
        ' layer returned.
        _ChemicalList = _Data.CarbonInProductChemical_Select(Guid.Empty, _CarbonInProductDetailID)
        DeleteChemicalMenu.Enabled = _ChemicalList.Rows.Count > 0
        Me.ChemicalGrid.DataSource = _ChemicalList

    End Sub

#End Region

#Region "LookupList"


    Private Sub LoadChemicalList()
        Dim objComboBoxColumn As New GridViewComboBoxColumn
        ' The designer's column is taken by name, so its values are ChemicalLookupID guids
        ' displayed by ChemicalName.
        objComboBoxColumn = Me.ChemicalGrid.Columns("Chemical")
        objComboBoxColumn.DataSource = GetChemicalLookupList()
        objComboBoxColumn.ValueMember = "ChemicalLookupID"
        objComboBoxColumn.DisplayMember = "ChemicalName"
    End Sub

    Private Function GetChemicalLookupList() As DataTable
        ' The result is kept in _ChemicalLookup after AddBlankRow runs, so the end-edit and
        ' row-change handlers search the same rows the combo shows.
        _ChemicalLookup = _Data.Chemical_Lookup(Guid.Empty, GetSystemLookupID("CHEMICALTYPE", "MANUFACTURING"))
        AddBlankRow(_ChemicalLookup, "ChemicalName")
        Return _ChemicalLookup
    End Function

#End Region

#Region "Menu Stuff"
    Private Sub AddChemicalMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddChemicalMenu.Click

        Try

            ' Ending an open edit first raises CellEndEdit, which saves the pending cell before
            ' the reload replaces the data source.
            If Me.ChemicalGrid.IsInEditMode Then
                Me.ChemicalGrid.EndEdit()
            End If

            ' The new record starts with an empty chemical, empty texts and zero numbers, and it
            ' appears only after the reload.
            _Data.CarbonInProductChemical_Insert(_CarbonInProductDetailID, Guid.Empty, String.Empty, String.Empty, 0, 0)

            LoadProductChemicals()

        Catch ex As Exception
            handleError(ex, "Add Chemical")
        End Try
    End Sub

    Private Sub DeleteChemicalMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteChemicalMenu.Click

        Try
            If Me.ChemicalGrid.IsInEditMode Then
                Me.ChemicalGrid.EndEdit()
            End If

            ' Only the first selected row is deleted, after the user confirms.
            If Me.ChemicalGrid.SelectedRows.Count = 0 Then Exit Sub

            If MsgBoxResult.No = MsgBox("Are you sure you want to delete this record?", MsgBoxStyle.YesNo, "Delete Record") Then Exit Sub

            Dim ProductChemicalID As Guid = Me.ChemicalGrid.SelectedRows(0).Cells("CarbonInProductChemicalID").Value
            _Data.CarbonInProductChemical_Delete(ProductChemicalID)

            LoadProductChemicals()
        Catch ex As Exception
            handleError(ex, "Delete Chemical")
        End Try

    End Sub

#End Region

#Region "Grid Edit Events"

    Dim _ChemicalEditID As Guid
    Private Sub ChemicalGrid_CellBeginEdit(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellCancelEventArgs) Handles ChemicalGrid.CellBeginEdit
        Try
            ' This runs for an edit in any column and records the chemical as it was, so end-edit
            ' can tell whether the chemical changed.
            _ChemicalEditID = ChemicalGrid.Rows(e.RowIndex).Cells("Chemical").Value
        Catch ex As Exception
            handleError(ex, "ChemicalGrid_CellBeginEdit")
        End Try
    End Sub

    Private Sub ChemicalGrid_CellEndEdit(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles ChemicalGrid.CellEndEdit

        Try
            Dim chemicalID As Guid = CType(ChemicalGrid.Rows(e.RowIndex).Cells("Chemical").Value, Guid)
            ' Indexing (0) throws when no lookup row matches, and handleError then reports it and
            ' skips the update.
            Dim dRow As DataRow = _ChemicalLookup.Select("ChemicalLookupId = '" & chemicalID.ToString & "'")(0)

            With ChemicalGrid.Rows(e.RowIndex)

                ' check if we need to update it
                If _ChemicalEditID <> chemicalID Then

                    ' This runs only when the chemical changed, so the defaults overwrite the row.
                    ' When only Quantity is edited, the user's Units and EmissionFactor are kept.
                    .Cells("ChemicalName").Value = dRow("ChemicalName")

                    .Cells("Units").Value = dRow("EmissionFactorUnits")
                    .Cells("DefaultUnits").Value = dRow("EmissionFactorUnits")
                    .Cells("DefaultFactor").Value = dRow("EmissionFactor")
                    .Cells("EmissionFactor").Value = dRow("EmissionFactor")

                End If

                Select Case LCase(dRow("ChemicalName"))
                    Case "other"
                        ' ReadOnly is set on the column, not the cell, so one row whose chemical
                        ' is "other" (in any case) makes ChemicalName editable in every row until
                        ' another row resets it.
                        .Cells("ChemicalName").ColumnInfo.ReadOnly = False
                    Case Else
                        .Cells("ChemicalName").ColumnInfo.ReadOnly = True
                End Select

                ' The whole row is saved after every cell edit, keyed by its
                ' CarbonInProductChemicalID.
                _Data.CarbonInProductChemical_Update(.Cells("CarbonInProductChemicalID").Value, _CarbonInProductDetailID, .Cells("Chemical").Value, .Cells("ChemicalName").Value, .Cells("Units").Value, .Cells("EmissionFactor").Value, .Cells("Quantity").Value)

            End With
        Catch ex As Exception
            handleError(ex, "ChemicalGrid_CellEndEdit")
        End Try

    End Sub

    Private Sub ChemicalGrid_CurrentRowChanged(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.CurrentRowChangedEventArgs) Handles ChemicalGrid.CurrentRowChanged
        Try
            ' CurrentRow is Nothing when there is no current row, for example when the grid is
            ' empty.
            If e.CurrentRow Is Nothing Then Exit Sub
            Dim chemicalID As Guid = CType(e.CurrentRow.Cells("Chemical").Value, Guid)
            Dim dRow As DataRow = _ChemicalLookup.Select("ChemicalLookupId = '" & chemicalID.ToString & "'")(0)
            With e.CurrentRow

                ' This repeats the end-edit rule, so the column's read-only state follows the row
                ' the user moves to.
                Select Case LCase(dRow("ChemicalName"))
                    Case "other"
                        .Cells("ChemicalName").ColumnInfo.ReadOnly = False
                    Case Else
                        .Cells("ChemicalName").ColumnInfo.ReadOnly = True
                End Select

            End With

        Catch ex As Exception
            handleError(ex, "ChemicalGrid_CurrentRowChanged")
        End Try
    End Sub


    Private Sub ChemicalGrid_DataBindingComplete(sender As Object, e As Telerik.WinControls.UI.GridViewBindingCompleteEventArgs) Handles ChemicalGrid.DataBindingComplete
        Try
            For i As Integer = 0 To ChemicalGrid.Rows.Count - 1
                ' Row heights are set again after each bind, because every reload rebinds the
                ' grid.
                ChemicalGrid.Rows(i).Height = 30
            Next
        Catch ex As Exception
            handleError(ex, "ChemicalGrid_DataBindingComplete")
        End Try
    End Sub

#End Region


    Private Sub CloseToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        Try
            Me.Close()
        Catch ex As Exception
            handleError(ex, "CloseToolStripMenuItem_Click")
        End Try
    End Sub

End Class
