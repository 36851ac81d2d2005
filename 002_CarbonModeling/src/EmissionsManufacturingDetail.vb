' A form that lists the fuel rows of one emission record in a grid and lets the user add, edit or
' delete them. The caller sets EmissionID before the form loads. On Load, data is fetched only
' when that ID is non-empty. Add and edit open a FuelDetail dialog with the same EmissionID, and
' afterwards LoadData re-reads the fuel list and the caption. Clear resets both IDs and empties
' the grid so the form can be reused.
Imports DataFacade

Public Class EmissionsManufacturingDetail

    Private _Data As DataFacade.DataFacade = New DataFacade.DataFacade()
    Private WithEvents _Fuels As DataTable
    Private _EmissionID As Guid
    Private _EmissionFuelID As Guid

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        CalculationGrid.MasterGridViewTemplate.AutoGenerateColumns = False

    End Sub

    Public Property EmissionID() As Guid
        Get
            Return _EmissionID
        End Get
        Set(ByVal value As Guid)
            _EmissionID = value
        End Set
    End Property

    Public Property EmissionFuelID() As Guid
        Get
            Return _EmissionFuelID
        End Get
        Set(ByVal value As Guid)
            _EmissionFuelID = value
        End Set
    End Property

    Private Sub EmissionsManufacturingDetail_Load(ByVal sender As System.Object, _
                                        ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call LoadForm()
        Catch ex As Exception
            handleError(ex, "Emission Load")
        Finally
            ' LoadForm switches to the wait cursor, so it is reset here even when loading fails.
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub CalculationGrid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CalculationGrid.DoubleClick
        Dim f As New FuelDetail()
        Try
            f.EmissionID = _EmissionID
            ' Uses the first selected row; with no selection, SelectedRows(0) throws and the error
            ' is reported under "Add".
            f.EmissionFuelID = CType(Me.CalculationGrid.SelectedRows(0).Cells("EmissionFuelID").Value, Guid)
            f.ShowDialog()
            ' Reloads after the dialog closes, whether or not anything was saved, so the grid and
            ' caption show any change.
            Call LoadData()
        Catch ex As Exception
            handleError(ex, "Add")
        Finally
            f.Dispose()
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub AddFuelMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddFuelMenu.Click
        Dim f As New FuelDetail()
        Try
            Cursor = Cursors.WaitCursor
            f.EmissionID = _EmissionID
            f.ShowDialog()
            Call LoadData()
        Catch ex As Exception
            handleError(ex, "Add Fuel")
        Finally
            f.Dispose()
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub DeleteChemicalMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteChemicalMenu.Click
        Dim f As New FuelDetail()
        Try

            ' Deletes only when exactly one row is selected; otherwise nothing is deleted but the
            ' grid is still reloaded.
            If CalculationGrid.SelectedRows.Count = 1 Then
                _Data.EmissionFuel_Delete(CType(Me.CalculationGrid.SelectedRows(0).Cells("EmissionFuelID").Value, Guid))
            End If

            Call LoadData()

        Catch ex As Exception
            handleError(ex, "Delete Fuel")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub LoadForm()
        Cursor = Cursors.WaitCursor

        'Load data in grid
        If Not _EmissionID.Equals(Guid.Empty) Then
            Call LoadData()
        End If

    End Sub

    Private Sub LoadFuels()
        _Fuels = _Data.EmissionFuel_GetList(_EmissionID)
        CalculationGrid.DataSource() = _Fuels
    End Sub

    Private Sub LoadData()
        LoadFuels()
        Dim data As DataTable = _Data.Emission_Get(_EmissionID)
        ' Expects Emission_Get to return at least one row; an ID with no match makes Rows(0)
        ' throw, and the calling handler reports it.
        Me.Text = "GHG Fuel Calculator - " + data.Rows(0)("SourceName") + " (" + data.Rows(0)("EmissionType") + ")"

    End Sub

    Public Sub Clear()
        _EmissionID = Guid.Empty
        _EmissionFuelID = Guid.Empty
        Me.Text = "GHG Fuel Calculator"
        CalculationGrid.DataSource() = New DataTable()
        ' With the ID now empty, LoadForm only sets the wait cursor, which the next line puts
        ' back.
        Call LoadForm()
        Cursor = Cursors.Default
    End Sub

    Private Sub CalculationGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CalculationGrid.Click

    End Sub
End Class
