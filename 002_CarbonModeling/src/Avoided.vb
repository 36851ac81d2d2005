' Shows a model's avoided emissions on four tabbed grids (recycled, combustion, energy exports and
' additional), reading each from DataFacade by Utility.ModelID and writing cell edits back through
' it. The constructor sets up the combo lookup columns before LoadGrids binds any data, so the
' combo columns already have their lists when rows arrive. After a save, the combustion and
' recycled grids reload, the exports grid patches its calculated cells in place, and the
' additional grid is not reloaded. In the recycled and combustion grids, rows labelled "Total"
' cannot be edited and get no edit-button text. Command cells open AvoidedEmissions dialogs, and
' data is reloaded once they close.
Imports DataFacade
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI
Imports Telerik.WinControls

Public Class Avoided

#Region " Variables "

    ''' <summary>
    ''' Single facade instance through which every read, save and delete on this control goes.
    ''' </summary>
    Private _DataFacade As New DataFacade.DataFacade
    ''' <summary>
    ''' Holds the fuel list most recently bound to the FuelReplacedID combo; LoadCombustionGrid
    ''' replaces it on each call.
    ''' </summary>
    Private _FuelListTable As DataTable
    ''' <summary>
    ''' Set to True after a record is added to or deleted from the additional grid.
    ''' </summary>
    Private _RowsChanged As Boolean = False

#End Region

#Region " Constructor "

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        RecycledGrid.MasterGridViewTemplate.AutoGenerateColumns = False
        ' With auto-generation off, only the designer's columns show, so the column names used
        ' throughout this class must exist in the designer.
        CombustionGrid.MasterGridViewTemplate.AutoGenerateColumns = False
        ExportsGrid.MasterGridViewTemplate.AutoGenerateColumns = False
        AdditionalGrid.MasterGridViewTemplate.AutoGenerateColumns = False

        ' SetupGrids must run before LoadGrids so the EmissionTypeID, EnergyType and CountryID
        ' combo columns have their data sources before rows are bound to them.
        SetupGrids()
        LoadGrids()

        ' Column widths are fitted after loading so they reflect the data just bound.
        RecycledGrid.MasterGridViewTemplate.BestFitColumns()
        CombustionGrid.MasterGridViewTemplate.BestFitColumns()
        ExportsGrid.MasterGridViewTemplate.BestFitColumns()
        AdditionalGrid.MasterGridViewTemplate.BestFitColumns()

        ' setup the line formatting object to change the background on the SubTotal or GrandTotal lines
        Me.CombustionGrid.GridElement.BeginUpdate()

        ' Cell-level rule on EnergyContent: any value other than "0" gets a white cell background.
        Dim objNullValueFormatting As New Telerik.WinControls.UI.ConditionalFormattingObject("Color", Telerik.WinControls.UI.ConditionTypes.NotEqual, "0", "", False)
        objNullValueFormatting.CellBackColor = Color.White
        Me.CombustionGrid.Columns("EnergyContent").ConditionalFormattingObjectList.Add(objNullValueFormatting)

        ' Row-level rule: a row whose ProductDescription does not contain "0" is shaded beige. A
        ' "Total" row also satisfies this, so both this rule and the next one match it.
        Dim objSubTotalFormatting As New Telerik.WinControls.UI.ConditionalFormattingObject("Color", Telerik.WinControls.UI.ConditionTypes.NotContains, "0", String.Empty, True)
        objSubTotalFormatting.RowBackColor = Color.Beige
        Me.CombustionGrid.Columns("ProductDescription").ConditionalFormattingObjectList.Add(objSubTotalFormatting)

        ' Row-level rule: the row whose ProductDescription equals "Total" is shaded dark khaki.
        Dim objTotalFormat As New Telerik.WinControls.UI.ConditionalFormattingObject("TotalLine", Telerik.WinControls.UI.ConditionTypes.Equal, "Total", String.Empty, True)
        objTotalFormat.RowBackColor = Color.DarkKhaki
        Me.CombustionGrid.Columns("ProductDescription").ConditionalFormattingObjectList.Add(objTotalFormat)

        ' Closes the BeginUpdate batch so the grid applies the three formatting rules in one
        ' update.
        Me.CombustionGrid.GridElement.EndUpdate(True)

    End Sub

#End Region

    ''' <summary>
    ''' Reloads every grid and the combustion tab visibility on refresh; the combo lookup lists
    ''' built by SetupGrids are not rebuilt here.
    ''' </summary>
    Public Overrides Sub Refresh()
        MyBase.Refresh()

        LoadGrids()
    End Sub

#Region " Combustion Grid "

    Private Sub CombustionGrid_CellBeginEdit(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellCancelEventArgs) Handles CombustionGrid.CellBeginEdit
        Try
            ' Reads the current row rather than e.RowIndex to decide whether the edit should be
            ' cancelled.
            If CType(sender, RadGridView).CurrentRow.Cells("ProductDescription").Value = "Total" Then

                ' Don't allow edit of Total cell
                e.Cancel = True

            End If
        Catch ex As Exception
            handleError(ex, "Combustion grid begin edit.")
        End Try
    End Sub

    Private Sub CombustionGrid_CellEndEdit(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles CombustionGrid.CellEndEdit
        Try
            ' The Total row is skipped so it is never sent to the facade.
            If CType(sender, RadGridView).CurrentRow.Cells("ProductDescription").Value = "Total" Then Return

            ' check to see if there is a fuel replaced
            If Not IsDBNull(CombustionGrid.Rows(e.RowIndex).Cells("FuelReplacedID").Value) Then

                ' update both values

                _DataFacade.UpdateAvoidedCombustion(CType(CombustionGrid.Rows(e.RowIndex).Cells("CarbonInProductDetailID").Value, Guid), _
                                                    CType(CombustionGrid.Rows(e.RowIndex).Cells("EnergyContent").Value, Decimal), _
                                                    CType(CombustionGrid.Rows(e.RowIndex).Cells("FuelReplacedID").Value, Guid))
            Else
                ' update just the combustion value
                _DataFacade.UpdateAvoidedCombustion(CType(CombustionGrid.Rows(e.RowIndex).Cells("CarbonInProductDetailID").Value, Guid), _
                                                    CType(CombustionGrid.Rows(e.RowIndex).Cells("EnergyContent").Value, Decimal), _
                                                    Guid.Empty)
            End If


            ' Rebinding re-reads both the combustion grid and its summary after the save,
            ' including the Total row.
            LoadCombustionGrid()
        Catch ex As Exception
            handleError(ex, "Combustion grid end edit.")
        End Try

    End Sub

#End Region

    Private Sub IntroductionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            OpenIntro(Utility.Elements.Avoided)

        Catch ex As Exception
            handleError(ex, "Tool strip click")
        End Try

    End Sub

    Private Sub Avoided_ClientSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ClientSizeChanged
        ResizeControl()
    End Sub

    Private Sub Avoided_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Makes the RecycleNew tab the selected one when the control loads.
        RecycleNew.IsSelected = True
    End Sub

#Region " Indirect Exports Tab "

    Private Sub NewEnergyExportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Saves an export record from zero and Guid.Empty defaults, then reloads every grid.
        _DataFacade.AvoidedExport_Save(Guid.Empty, Utility.ModelID, Guid.Empty, 0, 0, Guid.Empty, 0)
        LoadGrids()

    End Sub

    Private Sub ExportsGrid_CellEndEdit(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles ExportsGrid.CellEndEdit
        Try
            ' Sends every editable column of the edited row, not just the changed cell, so each
            ' save writes the whole record.
            _DataFacade.AvoidedExport_Save(CType(ExportsGrid.Rows(e.RowIndex).Cells("EnergyExportID").Value, Guid), _
                                          Utility.ModelID, _
                                          CType(ExportsGrid.Rows(e.RowIndex).Cells("EnergyType").Value, Guid), _
                                          CType(ExportsGrid.Rows(e.RowIndex).Cells("Amount").Value, Decimal), _
                                          CType(ExportsGrid.Rows(e.RowIndex).Cells("EmissionFactor").Value, Decimal), _
                                          CType(ExportsGrid.Rows(e.RowIndex).Cells("CountryID").Value, Guid), _
                                          CType(ExportsGrid.Rows(e.RowIndex).Cells("DisplacedEmissionFactor").Value, Decimal))

            ' Patches calculated cells in the existing rows instead of rebinding the grid.
            UpdateExportsGrid()
        Catch ex As Exception
            handleError(ex, "Exports grid end edit")
        End Try
    End Sub

#End Region

#Region " Indirect Additional Tab "
    Private Sub mnuAddAdditional_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddAdditional.Click
        Try
            ' Saves a record built from empty defaults, then rebinds the additional grid to pick
            ' up the change.
            _DataFacade.AvoidedAdditional_Save(Guid.Empty, Utility.ModelID, "", Guid.Empty, 0, "")
            _RowsChanged = True
            LoadAdditionalGrid()
        Catch ex As Exception
            handleError(ex, "New Click")
        End Try
    End Sub

    Private Sub mnuDeleteAdditional_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteAdditional.Click
        Try
            ' Does nothing when no row is selected. Only the first selected row is ever deleted.
            If Me.AdditionalGrid.SelectedRows.Count = 0 Then Return

            If MsgBoxResult.No = MsgBox("Are you sure you want to delete this record?", _
                                        MsgBoxStyle.YesNo, _
                                        "Delete Record") Then
                Return
            End If

            ' The deletion is keyed on AvoidedAdditionalID from the first selected row.
            _DataFacade.AvoidedAdditional_Delete(CType(Me.AdditionalGrid.SelectedRows(0).Cells("AvoidedAdditionalID").Value, Guid))

            ' refresh grid
            _RowsChanged = True
            LoadAdditionalGrid()

        Catch ex As Exception
            handleError(ex, "Delete avoided click")
        End Try
    End Sub
#End Region

#Region " Indirect Exports Tab "
    Private Sub mnuAddExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddExport.Click
        Try
            ' Ending the edit raises ExportsGrid_CellEndEdit, so a pending cell value is saved
            ' before LoadGrids replaces every grid's data source.
            If ExportsGrid.IsInEditMode Then ExportsGrid.EndEdit()

            _DataFacade.AvoidedExport_Save(Guid.Empty, Utility.ModelID, Guid.Empty, 0, 0, Guid.Empty, 0)

            LoadGrids()

        Catch ex As Exception
            handleError(ex, "Export Click")
        End Try
    End Sub

    Private Sub mnuDeleteExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteExport.Click
        Try
            If ExportsGrid.SelectedRows.Count = 0 Then Return

            If MsgBoxResult.No = MsgBox("Are you sure you want to delete this record?", _
                                        MsgBoxStyle.YesNo, "Delete Record") Then
                Return
            End If

            ' Only the exports grid is reloaded after a delete, which also resets TotalLabel.
            _DataFacade.AvoidedExport_Delete(CType(ExportsGrid.SelectedRows(0).Cells("EnergyExportID").Value, Guid))
            LoadExportsGrid()

        Catch ex As Exception
            handleError(ex, "Delete Export Click")
        End Try
    End Sub

#End Region

    Private Sub IntroductionToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IntroductionToolStripMenuItem.Click
        Try
            OpenIntro(Utility.Elements.Avoided)
        Catch ex As Exception
            handleError(ex, "Menu Click")
        End Try

    End Sub

    Private Sub AdditionalGrid_CellEndEdit(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles AdditionalGrid.CellEndEdit
        Try
            ' Saves the whole row. No reload follows, so the grid keeps showing the values as
            ' typed.
            _DataFacade.AvoidedAdditional_Save(CType(AdditionalGrid.Rows(e.RowIndex).Cells("AvoidedAdditionalID").Value, Guid), _
                                              Utility.ModelID, _
                                              CType(AdditionalGrid.Rows(e.RowIndex).Cells("Description").Value, String), _
                                              CType(AdditionalGrid.Rows(e.RowIndex).Cells("EmissionTypeID").Value, Guid), _
                                              CType(AdditionalGrid.Rows(e.RowIndex).Cells("AvoidedEmissions").Value, Decimal), _
                                              CType(AdditionalGrid.Rows(e.RowIndex).Cells("Explaination").Value, String))

        Catch ex As Exception
            handleError(ex, "Additional grid cell end edit")
        End Try

    End Sub

    Private Sub NotesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotesToolStripMenuItem1.Click
        Try
            ' The notes dialog is modal, so it is disposed only after the user closes it.
            Dim frm As New Notes(Utility.Elements.Avoided)
            frm.ShowDialog(Me)
            frm.Dispose()
        Catch ex As Exception
            handleError(ex, "Delete avoided click")
        End Try
    End Sub

    Private Sub CombustionGrid_DataBindingComplete(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewBindingCompleteEventArgs) Handles CombustionGrid.DataBindingComplete

    End Sub

#Region " Recycled Tab "
    Private Sub RecycledGrid_CellBeginEdit(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellCancelEventArgs) Handles RecycledGrid.CellBeginEdit
        Try
            ' As in the combustion grid, the current row's Source decides whether the edit is
            ' cancelled.
            If CType(sender, RadGridView).CurrentRow.Cells("Source").Value = "Total" Then
                ' Don't allow edit of Total cell
                e.Cancel = True

            End If
        Catch ex As Exception
            handleError(ex, "Recycled grid begin edit")
        End Try
    End Sub

    Private Sub RecycledGrid_CellEndEdit(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles RecycledGrid.CellEndEdit
        Try

            With CType(sender, RadGridView)

                If .CurrentRow.Cells("Source").Value = "Total" Then Return

                ' Only the ID, AmountUsed and LandfillPotential come from the row; the remaining
                ' arguments are the fixed values -1 and Guid.Empty.
                _DataFacade.AvoidedRecycled_Save(CType(.Rows(e.RowIndex).Cells("AvoidedRecycledID").Value, Guid), _
                                                 CType(.Rows(e.RowIndex).Cells("AmountUsed").Value, Decimal), _
                                                 CType(.Rows(e.RowIndex).Cells("LandfillPotential").Value, Decimal), _
                                                 -1, -1, Guid.Empty, -1, -1)

                ' Reloading rebinds both the recycled grid and its summary grid after the save.
                LoadRecycledGrid()

            End With

        Catch ex As Exception
            handleError(ex, "Recycle Grid Edit")
        End Try
    End Sub

    Private Sub RecycledGrid_CommandCellClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RecycledGrid.CommandCellClick
        Dim frm As AvoidedEmissions = Nothing
        ' The sender is the clicked cell element, so its RowIndex identifies the row.
        Dim sdr As GridCellElement = CType(sender, GridCellElement)

        ' A row with no AvoidedRecycledID opens no dialog.
        If Not IsDBNull(RecycledGrid.Rows(sdr.RowIndex).Cells("AvoidedRecycledID").Value) Then

            Try
                Me.Cursor = Cursors.WaitCursor

                ' Recycled rows open the dialog in Recycling mode; the combustion grid opens the same
                ' dialog in Combustion mode.
                frm = New AvoidedEmissions(AvoidedEmissions.AvoidedMode.Recycling, CType(RecycledGrid.Rows(sdr.RowIndex).Cells("AvoidedRecycledID").Value, Guid))
                ' The dialog is modal, so LoadGrids runs only after it closes and then picks up
                ' whatever it changed in all four grids.
                frm.ShowDialog(Me.ParentForm)
                frm.Dispose()

                ' refresh
                LoadGrids()

            Catch ex As Exception
                handleError(ex, "Open Emission")

            Finally
                frm.Dispose()

                ' The Finally block restores the cursor whether the dialog succeeded or threw.
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    Private Sub RecycledGrid_DataBindingComplete(ByVal sender As Object, ByVal e As GridViewBindingCompleteEventArgs) Handles RecycledGrid.DataBindingComplete
        Dim rgvRadGrid As RadGridView
        Try
            rgvRadGrid = CType(sender, RadGridView)

            ' After each bind, gives every row except Total and blank-Source rows the edit-button
            ' caption, and sets every row, Total included, to 45 pixels high.
            For Each ROW As GridViewDataRowInfo In rgvRadGrid.Rows
                If Not IsDBNull(ROW.Cells("Source").Value) Then
                    If ROW.Cells("Source").Value <> "Total" Then
                        ROW.Cells("ButtonColumn").Value = "Click here to edit"
                    End If
                End If

                ROW.Height = 45

            Next

        Catch ex As Exception
            handleError(ex, "Recycled grid data binding complete")
        End Try
    End Sub
#End Region

#Region " Note Menu Items "
    Private Sub NotesMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotesMenuItem.Click
        Dim frm As New Notes(Utility.Elements.Avoided)
        frm.ShowDialog(Me)
        frm.Dispose()

    End Sub

    Private Sub IntroMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IntroMenuItem.Click
        OpenIntro(Utility.Elements.Avoided)

    End Sub
#End Region

#Region " Methods "

    Private Sub ResizeControl()

        ' Every size is derived from the control's own size. For example, an 800 by 600 control
        ' gives a 795 by 550 tab strip, 790 by 500 split containers and a recycling splitter
        ' distance of CInt(550 * 0.6) = 330.
        RadTabStrip1.Size = New Drawing.Size(Me.Width - 5, Me.Height - 50)

        ' Recycling
        Me.SplitContainer2.Size = New Size(RadTabStrip1.Size.Width - 5, RadTabStrip1.Size.Height - 50)
        Me.SplitContainer2.SplitterDistance = CInt(RadTabStrip1.Size.Height * 0.6)
        Me.RecycledGrid.Size = New Size(Me.SplitContainer2.Panel1.Width - 5, Me.SplitContainer2.Panel1.Height)
        Me.RecyclingSummaryGrid.Size = New Size(Me.SplitContainer2.Panel2.Width - 5, Me.SplitContainer2.Panel2.Height - 75)

        ' combustion
        Me.SplitContainer3.Size = New Size(RadTabStrip1.Size.Width - 5, RadTabStrip1.Size.Height - 50)
        Me.CombustionGrid.Size = New Size(Me.SplitContainer3.Panel1.Width - 5, Me.SplitContainer3.Panel1.Height - 5)
        Me.CombustionSummaryGrid.Size = New Size(Me.SplitContainer3.Panel2.Width - 5, Me.SplitContainer3.Panel2.Height - 65)

        ' exports
        Me.SplitContainer1.Size = New Size(RadTabStrip1.Size.Width - 5, RadTabStrip1.Size.Height - 50)
        ' The exports grid is sized from the split container itself rather than from one of its
        ' panels.
        Me.ExportsGrid.Size = New Size(Me.SplitContainer1.Size.Width - 5, Me.SplitContainer1.Size.Height - 60)


        ' other
        Me.AdditionalGrid.Size = New Size(RadTabStrip1.Width - 5, RadTabStrip1.Height - 50)

        ' Both menus are stretched to the full width of the tab strip.
        mnuExport.Width = RadTabStrip1.Size.Width
        mnuAdd.Width = RadTabStrip1.Size.Width

    End Sub

    Private Sub LoadGrids()

        ' Sets combustion tab visibility before any data is bound.
        SetupScreen()

        LoadRecycledGrid()

        LoadCombustionGrid()

        LoadExportsGrid()

        LoadAdditionalGrid()

    End Sub

    Private Sub SetupGrids()

        Dim clEmissionType As New GridViewComboBoxColumn
        Dim drowNew As DataRow
        Dim dtLookups As DataTable

        ' The placeholder row is inserted at index 0 so "< Select One >" is listed first in the
        ' emission type combo.
        dtLookups = _DataFacade.GetLookups(False, "EMISSIONTYPE", String.Empty)
        drowNew = dtLookups.NewRow()
        drowNew("LookupId") = New Guid("00000000-0000-0000-0000-000000000000")
        drowNew("Description") = "< Select One >"
        dtLookups.Rows.InsertAt(drowNew, 0)

        ' The combo column is taken from the designer's columns by name, so the New instance
        ' created above is replaced here.
        clEmissionType = CType(AdditionalGrid.Columns("EmissionTypeID"), GridViewComboBoxColumn)
        With clEmissionType
            .DataSource = dtLookups
            .ValueMember = "LookupId"
            .DisplayMember = "Description"
        End With

        SetupExportsGrid()

    End Sub

    Private Sub LoadAdditionalGrid()
        AdditionalGrid.DataSource = _DataFacade.AvoidedAdditional_Get(Utility.ModelID)
    End Sub

    Private Sub LoadRecycledGrid()
        ' Table 0 feeds the detailed grid and table 1 the summary; each line makes its own
        ' AvoidedRecycled call.
        RecycledGrid.DataSource = _DataFacade.AvoidedRecycled(Utility.ModelID).Tables(0)
        RecyclingSummaryGrid.DataSource = _DataFacade.AvoidedRecycled(Utility.ModelID).Tables(1)
    End Sub

    Private Sub SetupExportsGrid()

        Dim dtLookups As DataTable
        Dim clEnergyType As GridViewComboBoxColumn
        Dim dtCountries As DataTable
        Dim clCountry As GridViewComboBoxColumn
        Dim drowNew As DataRow

        ' load the energy type combobox
        dtLookups = _DataFacade.GetLookups(False, "POWERTYPE", "")
        drowNew = dtLookups.NewRow
        drowNew("LookupID") = New Guid("00000000-0000-0000-0000-000000000000")
        drowNew("Description") = "< Select One >"
        dtLookups.Rows.InsertAt(drowNew, 0)

        clEnergyType = CType(ExportsGrid.Columns("EnergyType"), GridViewComboBoxColumn)
        With clEnergyType
            .DataSource = dtLookups
            .ValueMember = "LookupID"
            .DisplayMember = "Description"
        End With

        ' load the country combobox
        dtCountries = _DataFacade.GetElectricityEmissionFactors()
        clCountry = CType(ExportsGrid.Columns("CountryID"), GridViewComboBoxColumn)
        drowNew = dtCountries.NewRow
        drowNew("CountryID") = New Guid("00000000-0000-0000-0000-000000000000")
        drowNew("Country") = "< Select One >"
        dtCountries.Rows.InsertAt(drowNew, 0)

        With clCountry
            .DataSource = dtCountries
            .ValueMember = "CountryID"
            .DisplayMember = "Country"
        End With

    End Sub

    Private Sub LoadExportsGrid()
        ' Rebinds the exports grid from a fresh list on each call.
        ExportsGrid.DataSource = _DataFacade.AvoidedExport_List(Utility.ModelID)
        If CType(ExportsGrid.DataSource, DataTable).Rows.Count > 0 Then
            ' The total is read from the first row only. With no rows, it is 0.
            Me.TotalLabel.Text = CType(CType(ExportsGrid.DataSource, DataTable).Rows(0)("TotalEmissions"), String)
        Else
            Me.TotalLabel.Text = "0"
        End If
    End Sub

    Private Sub UpdateExportsGrid()

        ' Fetches a fresh list to read calculated values from without rebinding the grid.
        Dim dta As DataTable = _DataFacade.AvoidedExport_List(Utility.ModelID)
        Dim rows() As DataRow

        For Each row In ExportsGrid.Rows
            ' Matches rows by ID through a DataTable.Select filter. A grid row with ID X gives the
            ' filter EnergyExportID = 'X', and grid rows with no match are left unchanged.
            rows = dta.Select(String.Format("EnergyExportID = '{0}'", row.Cells("EnergyExportID").Value))

            If rows.Length > 0 Then
                row.Cells("AvoidedEmissions").Value = rows(0)("AvoidedEmissions")
                ' The grid's DisplacedEmissionFactor cell takes the list's DefaultEmission column.
                row.Cells("DisplacedEmissionFactor").Value = rows(0)("DefaultEmission")
            End If
        Next

        ' Unlike LoadExportsGrid, an empty list leaves TotalLabel at its previous text rather than
        ' setting it to "0".
        If dta.Rows.Count > 0 Then
            Me.TotalLabel.Text = CType(dta.Rows(0)("TotalEmissions"), String)
        End If

    End Sub

    Private Sub LoadCombustionGrid()
        Dim clFuel As GridViewComboBoxColumn

        clFuel = CType(CombustionGrid.Columns("FuelReplacedID"), GridViewComboBoxColumn)

        ' The fuel combo is rebuilt on every combustion reload, so the placeholder is inserted
        ' into each newly fetched list.
        _FuelListTable = _DataFacade.AvoidedFuelList()
        Dim drNew As DataRow = _FuelListTable.NewRow
        drNew("FuelLookupID") = New Guid("00000000-0000-0000-0000-000000000000")
        drNew("FuelName") = "< Select One >"
        _FuelListTable.Rows.InsertAt(drNew, 0)

        With clFuel
            .DataSource = _FuelListTable
            .DisplayMember = "FuelName"
            .ValueMember = "FuelLookupID"
        End With

        ' load combustion
        CombustionGrid.DataSource = _DataFacade.AvoidedCombusion(Utility.ModelID).Tables(0)

        ' load combustion summary
        CombustionSummaryGrid.DataSource = _DataFacade.AvoidedCombusion(Utility.ModelID).Tables(1)
    End Sub

    Private Sub SetupScreen()

        ' A BoundaryType of 0 hides the combustion tab, and any other value shows it.
        Select Case Utility.BoundaryType
            Case 0
                CombustionTab.Visibility = Telerik.WinControls.ElementVisibility.Hidden
            Case Else
                CombustionTab.Visibility = Telerik.WinControls.ElementVisibility.Visible
        End Select
    End Sub

    ''' <summary>
    ''' This handler is attached to CombustionGrid. After each bind it gives every row except the
    ''' Total row the edit-button caption; unlike the recycled grid's handler, it has no DBNull
    ''' check and does not set row height.
    ''' </summary>
    Private Sub RecyclingGrid_DataBindingComplete(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewBindingCompleteEventArgs) Handles CombustionGrid.DataBindingComplete
        Dim rgvRadGrid As RadGridView

        rgvRadGrid = CType(sender, RadGridView)

        For Each ROW As GridViewDataRowInfo In rgvRadGrid.Rows
            If ROW.Cells("ProductDescription").Value <> "Total" Then
                ROW.Cells("ButtonColumn").Value = "Click here to edit"
            End If

        Next
    End Sub

    Private Sub CombustionGrid_CommandCellClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CombustionGrid.CommandCellClick
        Dim sdr As GridCellElement = CType(sender, GridCellElement)
        Try

            ' The Total test reads the first selected row, while the ID passed to the dialog comes
            ' from the clicked cell's row. With no selection, SelectedRows(0) throws and
            ' handleError receives the exception.
            If CType(CombustionGrid.SelectedRows(0).Cells("ProductDescription").Value, String) <> "Total" Then

                ' open the screen
                Dim frm As New AvoidedEmissions(AvoidedEmissions.AvoidedMode.Combustion, _
                                                CType(Me.CombustionGrid.Rows(sdr.RowIndex).Cells("CarbonInProductDetailID").Value, Guid))
                ' Modal dialog; after it closes, only the combustion grid and its summary are
                ' reloaded, not all four grids.
                frm.ShowDialog(Me.ParentForm)
                frm.Dispose()

                ' refresh
                LoadCombustionGrid()


            End If
        Catch ex As Exception
            handleError(ex, "Avoided-Combustion Landfill Info.")

        End Try
    End Sub

#End Region

End Class
