' Manages one model's electricity and steam emission records and includes a calculator that splits
' combined heat-and-power emissions into a heat factor and an electricity factor. Load and Refresh
' bind the editable grid and the summary grid from the tables at index 3 and 2 of the dataset
' returned by GetElectricityEmission, then fill the combo columns with lookup lists. Cell edits
' and explanation changes go through SaveRow, which writes the row and then copies the recomputed
' values back from a fresh fetch. The _RecordInserted flag stops SaveRow from running while a new
' record is being inserted and the grids reloaded.
Imports Telerik.WinControls.UI 'for the RadComboBox
Imports System.Data.SqlClient
Imports System.Data
Imports Telerik.WinControls
Imports DataFacade

Public Class Electricity
    ''' <summary>
    ''' One facade instance is shared by every data call on this screen.
    ''' </summary>
    Private _DataFacade As New DataFacade.DataFacade
    Private _County As DataTable
    Private _ElectricityID As Guid
    ''' <summary>
    ''' True only during NewImportMenuItem_Click; the Finally there always resets it, even if the
    ''' insert fails.
    ''' </summary>
    Private _RecordInserted As Boolean = False

    ''' <summary>
    ''' Reloads both grids and the lookup lists from the database each time the screen is refreshed.
    ''' </summary>
    Public Overrides Sub Refresh()
        ElectricityTab.IsSelected = True
        LoadGrids()
        LoadDropDown()

    End Sub

    Public Sub New()
        InitializeComponent()
        ' Columns are defined ahead of binding, and later code finds them by name, so binding a
        ' table must not add columns of its own.
        ElectricitySteamGrid.MasterGridViewTemplate.AutoGenerateColumns = False
        ElectricitySteamGrid.MasterGridViewTemplate.BestFitColumns()
        TotalGridView.MasterGridViewTemplate.AutoGenerateColumns = False
        TotalGridView.MasterGridViewTemplate.BestFitColumns()

    End Sub
    ''' <summary>
    ''' The three inputs are read straight from their numeric boxes each time they are used, so the
    ''' calculations always see the current entries.
    ''' </summary>
    Private ReadOnly Property HeatOutput() As Decimal
        Get
            Return HeatOutputTextBox.Value
        End Get
    End Property
    Private ReadOnly Property PowerOutput() As Decimal
        Get
            Return PowerOutputTextBox.Value
        End Get
    End Property
    Private ReadOnly Property FuelInput() As Decimal
        Get
            Return FuelInputTextBox.Value
        End Get
    End Property

    ''' <summary>
    ''' Any change or loss of focus in the five inputs checks the energy balance and reruns both
    ''' calculations.
    ''' </summary>
    Private Sub Controls_ValueChanged(sender As Object, e As EventArgs) Handles HeatOutputTextBox.ValueChanged, HeatOutputTextBox.LostFocus, TotalEmissionsTextBox.ValueChanged, TotalEmissionsTextBox.LostFocus, FuelInputTextBox.ValueChanged, FuelInputTextBox.LostFocus, PowerOutputTextBox.ValueChanged, PowerOutputTextBox.LostFocus, SelectedValueTextBox.ValueChanged, SelectedValueTextBox.LostFocus
        ' Example: fuel 100, heat 60, power 50 gives 100 < 110, so the error is shown.
        If FuelInput < (HeatOutput + PowerOutput) Then
            ErrorProvider1.SetError(FuelInputTextBox, "Energy input must be greater than or equal to energy output.")

        Else
            ' An empty message clears the error icon.
            ErrorProvider1.SetError(FuelInputTextBox, String.Empty)
        End If
        DoCalculationMinMax()
        DoProdCalc()

    End Sub
    Private Sub DoProdCalc()
        Dim totalEmissions As Decimal = TotalEmissionsTextBox.Value
        Dim selectedValue As Decimal = SelectedValueTextBox.Value

        ' The heat share is H / (H + P × selected value). The guard needs a positive denominator
        ' and a non-zero heat output, because the next line divides by HeatOutput. Example: total
        ' 10, H 60, P 30, value 2 gives a denominator of 120 and a share of 0.5.
        If (HeatOutput + (PowerOutput * selectedValue)) > 0 AndAlso (HeatOutput * (HeatOutput / (HeatOutput + PowerOutput * selectedValue))) > 0 Then
            ' Heat factor = total × 1000 / H × share. With the example, 10 × 1000 / 60 × 0.5 ≈
            ' 83.33. If the guard fails, the box keeps its previous text.
            FactorHeatTextBox.Text = (((totalEmissions) * 1000 / HeatOutput) * (HeatOutput / (HeatOutput + PowerOutput * selectedValue)).ToString)
        End If


        ' The electricity factor gives the part of the total not assigned to heat to power. With
        ' the example, (10 − 5) × 1000 / 30 ≈ 166.67. It needs P > 0 to avoid dividing by zero.
        If PowerOutput > 0 AndAlso (HeatOutput + (PowerOutput * selectedValue)) > 0 Then
            FactorElectricityTextBox.Text = (((totalEmissions - (totalEmissions * (HeatOutput / (HeatOutput + (PowerOutput * selectedValue))))) * 1000) / (PowerOutput.ToString))
        End If
    End Sub
    ''' <summary>
    ''' Works out the range of selected values that the fuel, heat and power inputs allow.
    ''' </summary>
    Private Sub DoCalculationMinMax()

        ' If the outputs exceed the input, no range is shown.
        If FuelInput < (HeatOutput + PowerOutput) Then
            MinAllowedTextBox.Text = String.Empty
            MaxAllowedTextBox.Text = String.Empty
            Return
        End If

        If (FuelInput - PowerOutput) > 0 Then
            ' Minimum = H / (F − P). With F 100, H 60, P 30, this is 60 / 70 ≈ 0.857.
            MinAllowedTextBox.Text = (HeatOutput / (FuelInput - PowerOutput)).ToString
        Else
            MinAllowedTextBox.Text = String.Empty
        End If
        If PowerOutput > 0 Then
            ' Maximum = (F − H) / P. With the same inputs, 40 / 30 ≈ 1.333.
            MaxAllowedTextBox.Text = ((FuelInput - HeatOutput) / (PowerOutput)).ToString
        Else
            MaxAllowedTextBox.Text = String.Empty
        End If


    End Sub
    Private Sub NewImportMenuItem_Click(sender As Object, e As System.EventArgs) Handles NewImportMenuItem.Click
        Try
            ' A pending edit is committed first so that its save runs before the grid is rebound.
            If ElectricitySteamGrid.IsInEditMode Then
                ElectricitySteamGrid.EndEdit()
            End If
            ' Set before the insert so that cell-end-edit events during the reload do not reach
            ' SaveRow.
            _RecordInserted = True

            ' Inserts a placeholder record for the current model, with every value empty except
            ' the description "New Emission".
            _DataFacade.InsertElectricityEmission(Utility.ModelID, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, "New Emission")

            LoadGrids()
            LoadDropDown()

        Catch ex As Exception
            Utility.handleError(ex, "New Import Emission")
        Finally
            _RecordInserted = False
        End Try
    End Sub
    ''' <summary>
    ''' Each finished cell edit saves the whole row at once.
    ''' </summary>
    Private Sub ElectricitySteamGrid_CellEndEdit(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles ElectricitySteamGrid.CellEndEdit
        Try
            SaveRow(e.RowIndex)
        Catch ex As Exception
            Utility.handleError(ex, "Electricity and Steam cell edit")
        End Try
    End Sub

    Private Sub IntroductionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IntroductionToolStripMenuItem.Click
        Utility.OpenIntro(Utility.Elements.Electricity)
    End Sub
    Private Sub NotesToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles NotesToolStripMenuItem1.Click
        Dim notesForm As New Notes(Utility.Elements.Electricity)
        notesForm.ShowDialog(Me)
        ' The dialog is disposed only after ShowDialog returns.
        notesForm.Dispose()
    End Sub


    Private Sub Electricity_ClientSizeChanged(sender As Object, e As EventArgs) Handles MyBase.ClientSizeChanged
        ResizeControl()
    End Sub
    Private Sub Electricity_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try

            ElectricityTab.IsSelected = True
            LoadGrids()
            LoadDropDown()

        Catch ex As Exception
            Utility.handleError(ex, "Electricity_Load")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub MenuDeleteSelectedArea_Click(sender As System.Object, e As System.EventArgs) Handles MenuDeleteSelectedArea.Click
        Try

            ' A pending edit is committed before the delete so that the row is saved first.
            If ElectricitySteamGrid.IsInEditMode Then
                ElectricitySteamGrid.EndEdit()
            End If

            ' With nothing selected, or if the user answers No, nothing is deleted.
            If ElectricitySteamGrid.SelectedRows.Count = 0 Then
                Exit Sub
            End If
            If MsgBoxResult.No = MsgBox("Are you sure you want to delete this record?", _
                                        MsgBoxStyle.YesNo, _
                                        "Delete Record") Then
                Exit Sub
            End If
            ' Only the first selected row is deleted, using the ID held in its hidden
            ' ElectricityEmissionID cell.
            _DataFacade.DeleteElectricityEmission(CType(ElectricitySteamGrid.SelectedRows(0).Cells("ElectricityEmissionID").Value, Guid))


            ' Only the grids are reloaded here; the lookup lists stay as they are.
            LoadGrids()

        Catch ex As Exception
            Utility.handleError(ex, "Delete Selected Electricity/Steam Emission")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub ElectricitySteamGrid_CommandCellClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ElectricitySteamGrid.CommandCellClick

        Dim clickedCell As GridCellElement = CType(sender, GridCellElement)
        ' Opens the clicked row's Explanation text for editing. The row is written back and saved
        ' only if the dialog was not cancelled.
        Dim explanationText As String = CStr(ElectricitySteamGrid.Rows(clickedCell.RowIndex).Cells("Explanation").Value)
        Dim explanationForm As New Explanation(explanationText)
        explanationForm.ShowDialog(Me)
        If Not explanationForm.Cancel Then
            ElectricitySteamGrid.Rows(clickedCell.RowIndex).Cells("Explanation").Value = explanationForm.Explanation
            SaveRow(clickedCell.RowIndex)
        End If
        explanationForm.Dispose()

    End Sub
    ''' <summary>
    ''' Does nothing while _RecordInserted is set. Otherwise it sends every editable field of the
    ''' row to the database.
    ''' </summary>
    Private Sub SaveRow(ByVal rowIndex As Integer)
        If Not _RecordInserted Then
            ' CStr on DBNull throws, so a null description is replaced with an empty string first.
            If IsDBNull(ElectricitySteamGrid.Rows(rowIndex).Cells("Description").Value) Then
                ElectricitySteamGrid.Rows(rowIndex).Cells("Description").Value = String.Empty
            End If
            _DataFacade.UpdateElectricityEmission(CType(ElectricitySteamGrid.Rows(rowIndex).Cells("ElectricityEmissionID").Value, Guid), CType(ElectricitySteamGrid.Rows(rowIndex).Cells("PowerTypeID").Value, Guid), CType(ElectricitySteamGrid.Rows(rowIndex).Cells("CountryID").Value, Guid), CDec(ElectricitySteamGrid.Rows(rowIndex).Cells("EmissionFactor").Value), CDec(ElectricitySteamGrid.Rows(rowIndex).Cells("Quantity").Value), CStr(ElectricitySteamGrid.Rows(rowIndex).Cells("Explanation").Value), CType(ElectricitySteamGrid.Rows(rowIndex).Cells("OwnershipID").Value, Guid), CStr(ElectricitySteamGrid.Rows(rowIndex).Cells("Description").Value))

            ' Refetches the whole dataset so the values the database computes can be shown.
            Dim ds As DataSet = _DataFacade.GetElectricityEmission(Utility.ModelID) 'reload data and update grid

            ' Finds this row's record by its ID text and expects at least one match;
            ' emissionRows(0) throws if none is found.
            Dim emissionRows As DataRow() = CType(ds.Tables(3).Select("ElectricityEmissionID = '" & ElectricitySteamGrid.Rows(rowIndex).Cells("ElectricityEmissionID").Value.ToString() & "'"), DataRow())

            ' The computed cells are patched in place; only the summary grid is rebound.
            ElectricitySteamGrid.Rows(rowIndex).Cells("DefaultFactor").Value = emissionRows(0)("DefaultFactor")
            ElectricitySteamGrid.Rows(rowIndex).Cells("EmissionFactor").Value = emissionRows(0)("EmissionFactor")
            ElectricitySteamGrid.Rows(rowIndex).Cells("Total").Value = emissionRows(0)("Total")

            TotalGridView.DataSource = ds.Tables(2)
        End If
    End Sub
    ''' <summary>
    ''' Binds the power type, country and ownership combo columns to their lists. A blank row is
    ''' added to each list before binding.
    ''' </summary>
    Private Sub LoadDropDown()

        Dim powerTypeColumn As GridViewComboBoxColumn
        powerTypeColumn = CType(Me.ElectricitySteamGrid.Columns("PowerType"), GridViewComboBoxColumn)

        Dim dt As DataTable = _DataFacade.GetLookups(False, "POWERTYPE", String.Empty)
        Utility.AddBlankRow(dt, "Description")
        powerTypeColumn.DataSource = dt
        powerTypeColumn.ValueMember = "LookupID"
        powerTypeColumn.DisplayMember = "Description"

        Dim countryColumn As GridViewComboBoxColumn
        countryColumn = CType(Me.ElectricitySteamGrid.Columns("Country"), GridViewComboBoxColumn)

        ' Countries come from the emission-factor table, and CountryID is the value stored.
        Dim ds As DataTable = _DataFacade.GetElectricityEmissionFactors
        Utility.AddBlankRow(ds, "Country")
        countryColumn.DataSource = ds
        countryColumn.ValueMember = "CountryID"
        countryColumn.DisplayMember = "Country"

        Dim ownershipColumn As GridViewComboBoxColumn
        ownershipColumn = CType(Me.ElectricitySteamGrid.Columns("Ownership"), GridViewComboBoxColumn)

        Dim ownershipTable As DataTable = _DataFacade.GetLookups(False, "FACILITYOWNERSHIP", String.Empty)
        Utility.AddBlankRow(ownershipTable, "Description")
        ownershipColumn.DataSource = ownershipTable
        ownershipColumn.ValueMember = "LookupID"
        ownershipColumn.DisplayMember = "Description"


    End Sub
    Private Sub LoadGrids()

        ' Table 3 holds the individual records and table 2 holds the summary lines.
        Dim ds As DataSet = _DataFacade.GetElectricityEmission(Utility.ModelID)

        ElectricitySteamGrid.DataSource = ds.Tables(3)
        TotalGridView.DataSource = ds.Tables(2)

        ' LoadGrids runs on every load, refresh, insert and delete, so the count check adds the
        ' "Total" row highlight only once.
        If TotalGridView.Columns("Description").ConditionalFormattingObjectList.Count = 0 Then
            TotalGridView.GridElement.BeginUpdate()
            Dim totalLineFormat As New ConditionalFormattingObject("TotalLine", ConditionTypes.Equal, "Total", String.Empty, True)
            totalLineFormat.RowBackColor = Color.DarkKhaki
            TotalGridView.Columns("Description").ConditionalFormattingObjectList.Add(totalLineFormat)
            TotalGridView.GridElement.EndUpdate(True)
        End If

        ' Custom conditional formatting
        Dim newCondition As ConditionalFormattingObject = New ConditionalFormattingObject("Color", ConditionTypes.Greater, "-9999999999", "", False)
        newCondition.CellBackColor = Color.Beige

        ElectricitySteamGrid.Columns("DefaultFactor").ConditionalFormattingObjectList.Add(newCondition)
        ElectricitySteamGrid.Columns("Total").ConditionalFormattingObjectList.Add(newCondition)

        ' The Basis cell of each row gets the fixed prompt text after every binding.
        For Each row As GridViewDataRowInfo In ElectricitySteamGrid.Rows
            row.Cells("Basis").Value = "Click to edit"
        Next

        ' Every column is made resizable again after each load.
        For Each column As GridViewDataColumn In ElectricitySteamGrid.Columns
            column.AllowResize = True
        Next

    End Sub
    Private Sub ResizeControl()
        ' The tab strip fills the form minus a 50-pixel margin at the bottom.
        RadTabStrip1.Size = New System.Drawing.Size(Me.Width, Me.Height - 50)
        With SplitContainer1
            .Size = New System.Drawing.Size(RadTabStrip1.Size.Width - 5, RadTabStrip1.Size.Height)
            ' The split gives 70% of the height to the record grid and the rest to the summary
            ' grid.
            .SplitterDistance = CInt(.Height * 0.7)
            ElectricitySteamGrid.Size = New System.Drawing.Size(.Panel1.Width - 5, .Panel1.Height - 25)
            TotalGridView.Size = New System.Drawing.Size(.Panel2.Width - 5, .Panel2.Height - 50)
        End With
    End Sub

End Class
