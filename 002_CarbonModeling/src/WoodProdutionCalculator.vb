' Calculates the greenhouse-gas emissions of one fiber production record from three sources:
' forestry fuel use, on-site burning of biomass, and chemicals. Each fuel or fire edit follows the
' same path: an update method reads the editable grid cells and saves them through DataFacade.
' GetData then re-reads the record, and LoadData rebuilds the fuel, fire and GHG grids from the
' stored row, so their derived rows show what the data layer returns. UpdateTotal sums the three
' sources into the labels. The record's emission values are captured when the form opens, so
' closing can either keep the calculator results or write the originals back.
Option Explicit On

Imports DataFacade
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Data
Imports System.Configuration

Public Class WoodProdutionCalculator

    Private _DataFacade As New DataFacade.DataFacade

    ''' <summary>
    ''' Holds the record selected by _FiberProductionID; every reader uses Rows(0) only.
    ''' </summary>
    Private _FiberProductionData As DataTable
    Private _FiberProductionChemicalData As DataTable
    Private _ChemicalLookup As DataTable

    Private _FiberProductionID As Guid

    ''' <summary>
    ''' Read from application settings once per form instance, before the constructor body runs;
    ''' they fill the grids' default column, and wood density and biomass also replace zero stored
    ''' values in LoadData.
    ''' </summary>
    Dim _DieselAmountDefault As Decimal = CDec(System.Configuration.ConfigurationManager.AppSettings("DieselAmountDefault"))
    Dim _GasAmountDefault As Decimal = CDec(System.Configuration.ConfigurationManager.AppSettings("GasAmountDefault"))

    Dim _DieselFactorDefault As Decimal = CDec(System.Configuration.ConfigurationManager.AppSettings("DieselFactorDefault"))
    Dim _GasFactorDefault As Decimal = CDec(System.Configuration.ConfigurationManager.AppSettings("GasFactorDefault"))

    Dim _WoodDensityDefault As Decimal = CDec(System.Configuration.ConfigurationManager.AppSettings("WoodDensityDefault"))
    Dim _BiomassDefault As Decimal = CDec(System.Configuration.ConfigurationManager.AppSettings("BiomassDefault"))
    Dim _BurnedDefault As Decimal = CDec(System.Configuration.ConfigurationManager.AppSettings("BurnedDefault"))

    ''' <summary>
    ''' Emission values as stored when the form opened; the closing handler writes them back if the
    ''' user declines the calculator values.
    ''' </summary>
    Private _FossilFuelEmissions As Decimal
    Private _FireEmissions As Decimal
    Private _ChemicalEmissions As Decimal
    Private _TotalEmissions As Decimal
    Private m_IntensityID As Guid

    Public Sub New(ByVal FiberProductionID As Guid)
        ' Set before LoadBurnTypes selects the stored burn type, so the selection-changed handler
        ' does not save during construction.
        _Loading = True
        ' This call is required by the designer.
        InitializeComponent()
        _FiberProductionID = FiberProductionID

        SetupGrids()
        ' GetData must precede LoadData and LoadBurnTypes, because both read Rows(0) of the
        ' fetched record.
        GetData()
        LoadData()
        LoadBurnTypes()

        Me.Text = "Wood production calculator for " + _FiberProductionData.Rows(0)("Source")
        Step1.IsSelected = True

        ' Captured before the update call and the recalculations below can change the stored
        ' record.
        _FossilFuelEmissions = CType(_FiberProductionData.Rows(0)("FossilFuelEmissions"), Decimal)
        _FireEmissions = CType(_FiberProductionData.Rows(0)("FireEmissions"), Decimal)
        _ChemicalEmissions = CType(_FiberProductionData.Rows(0)("ChemicalEmissions"), Decimal)
        _TotalEmissions = CType(_FiberProductionData.Rows(0)("TotalEmissions"), Decimal)
        m_IntensityID = CType(_FiberProductionData.Rows(0)("IntensityID"), Guid)

        _DataFacade.FiberProduction_Update(_FiberProductionID, Guid.Empty, "", -1, -1, -1, -1, -1, -1, TriState.True, "")

        ' Each update saves the current grid values and reloads, so the record is recomputed once
        ' on opening; UpdateChemical does nothing here unless a chemical row is already selected.
        UpdateFuel()
        UpdateFire()
        UpdateChemical()
        UpdateTotal()
        _Loading = False
    End Sub

    Private Sub GHGGrid_CellBeginEdit(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellCancelEventArgs) Handles GHGGrid.CellBeginEdit
        ' Only row 0, the CH4 and N2O emission factors, is editable; the rows below it are
        ' computed.
        If e.RowIndex > 0 Then
            e.Cancel = True
        End If

    End Sub

    Private Sub FuelGrid_CellBeginEdit(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellCancelEventArgs) Handles FuelGrid.CellBeginEdit
        Try
            Select Case e.RowIndex
                ' Rows 4 and 5 are derived (kg per cubic meter and tonnes per year), so they are
                ' locked.
                Case 4 To 5
                    e.Cancel = True
            End Select
        Catch ex As Exception
            handleError(ex, "Fuel grid start edit")
        End Try
    End Sub

    Private Sub FuelGrid_CellEndEdit(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles FuelGrid.CellEndEdit
        Try
            UpdateFuel()
        Catch ex As Exception
            handleError(ex, "Fuel grid end edit")
        End Try
    End Sub

    Private Sub FireGrid_CellBeginEdit(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellCancelEventArgs) Handles FireGrid.CellBeginEdit
        Try
            Select Case e.RowIndex
                ' Even rows hold the harvested quantity and derived tonnes; only rows 1, 3 and 5
                ' accept input.
                Case 0, 2, 4, 6
                    e.Cancel = True
            End Select
        Catch ex As Exception
            handleError(ex, "Fire grid start edit")
        End Try
    End Sub

    Private Sub FireGrid_CellEndEdit(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles FireGrid.CellEndEdit
        Try
            UpdateFire()
        Catch ex As Exception
            handleError(ex, "Fire grid end edit")
        End Try
    End Sub

    ''' <summary>
    ''' True only while the constructor runs; it blocks saves triggered by binding the burn type
    ''' combo.
    ''' </summary>
    Private _Loading As Boolean
    Private Sub BurnTypeComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BurnTypeComboBox.SelectedIndexChanged
        Try
            ' Outside construction, a new burn type replaces the CH4 and N2O factors with the ones
            ' from its lookup information.
            If Not _Loading Then
                UpdateFire(True)
            End If
        Catch ex As Exception
            handleError(ex, "Burn type select changed")
        End Try
    End Sub

    Private Sub AddChemicalMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddChemicalMenu.Click
        Try
            ' Saves a chemical line with empty IDs, zero quantity and -1 upstream emissions, then
            ' reloads both tables so the grid shows what was stored.
            _DataFacade.FiberProductionChemical_Save(Guid.Empty, _FiberProductionID, Guid.Empty, 0, -1)
            GetData()
            LoadData()
        Catch ex As Exception
            handleError(ex, "Add Chemical")
        End Try
    End Sub

    Private Sub DeleteChemicalMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteChemicalMenu.Click
        Try
            ' Uses the first selected row; with none selected the index throws and handleError
            ' reports it.
            Dim _ID As Guid = CType(ChemicalGrid.SelectedRows(0).Cells("FiberProductionChemicalID").Value, Guid)
            _DataFacade.FiberProductionChemical_Delete(_ID)
            GetData()
            LoadData()
        Catch ex As Exception
            handleError(ex, "Delete Chemical")
        End Try
    End Sub

    Private Sub ChemicalGrid_CellEndEdit(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles ChemicalGrid.CellEndEdit
        Try
            ' Column 0 is the Chemical combo, so changing the chemical pulls its emission factor
            ' from the lookup; other edits keep the row's current upstream emissions.
            UpdateChemical(e.ColumnIndex = 0)
        Catch ex As Exception
            handleError(ex, "Chemical Grid Update")
        End Try
    End Sub

    Private Sub WoodProdutionCalculator_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim message As String = "Do you want to use the calculator values?"
        Dim result = (MsgBoxResult.Yes = MsgBox(message, MsgBoxStyle.YesNo, "Use Calculator?"))
        ' On No, the emission values captured when the form opened are written back with the
        ' original IntensityID.
        If result Then

            ' Sends the same placeholder arguments as the constructor's update call, with an
            ' empty-GUID string as the last argument.
            _DataFacade.FiberProduction_Update( _
                _FiberProductionID, _
                Guid.Empty, _
                "", -1, -1, -1, -1, -1, -1, _
                TriState.True, _
                Guid.Empty.ToString())
        Else
            _DataFacade.FiberProduction_Update( _
                _FiberProductionID, _
                Guid.Empty, _
                "", -1, _FossilFuelEmissions, _FireEmissions, _ChemicalEmissions, -1, _TotalEmissions, _
                TriState.False, _
                m_IntensityID.ToString())
        End If
    End Sub

#Region "Data and Load"
    Private Sub SetupGrids()
        FuelGrid.MasterGridViewTemplate.AutoGenerateColumns = False
        FireGrid.MasterGridViewTemplate.AutoGenerateColumns = False
        GHGGrid.MasterGridViewTemplate.AutoGenerateColumns = False
        ChemicalGrid.MasterGridViewTemplate.AutoGenerateColumns = False

        Dim ChemicalColumn As New Telerik.WinControls.UI.GridViewComboBoxColumn
        ChemicalColumn = CType(ChemicalGrid.Columns("Chemical"), Telerik.WinControls.UI.GridViewComboBoxColumn)
        ' Also sets _ChemicalLookup, which UpdateChemical searches for emission factors, so
        ' SetupGrids must run before any chemical edit.
        ChemicalColumn.DataSource = GetWoodCalculatorChemicalLookupList()
        ChemicalColumn.ValueMember = "ChemicalLookupID"
        ChemicalColumn.DisplayMember = "ChemicalName"
        ChemicalColumn.FieldName = "ChemicalLookupID"

    End Sub

    Private Function GetChemicalLookupList() As DataTable
        _ChemicalLookup = _DataFacade.Chemical_Lookup(Guid.Empty, GetSystemLookupID("CHEMICALTYPE", "FOREST"))
        AddBlankRow(_ChemicalLookup, "ChemicalName")
        Return _ChemicalLookup
    End Function

    Private Function GetWoodCalculatorChemicalLookupList() As DataTable
        _ChemicalLookup = _DataFacade.Chemical_Lookup(Guid.Empty, GetSystemLookupID("CHEMICALTYPE", "FOREST"))
        AddBlankRow(_ChemicalLookup, "ChemicalName")
        Return _ChemicalLookup
    End Function

    Private Sub GetData()
        ' First table of the selection by ID; code elsewhere assumes it has at least one row.
        _FiberProductionData = _DataFacade.FiberProduction_Select(_FiberProductionID, Guid.Empty).Tables(0)
        _FiberProductionChemicalData = _DataFacade.FiberProductionChemical_Select(Guid.Empty, _FiberProductionID)
    End Sub

    Private Sub LoadBurnTypes()
        Dim _LookupData As DataTable = _DataFacade.GetLookups(False, "FIBERBURNTYPE", "")
        AddBlankRow(_LookupData, "Description")
        With BurnTypeComboBox
            .DataSource = _LookupData
            ' Assigning SelectedValue raises SelectedIndexChanged, which is why _Loading must
            ' still be True here.
            .SelectedValue = _FiberProductionData.Rows(0)("FireBurnTypeID")
        End With

    End Sub

    Private Sub LoadData()

        ' LoadData runs after every save; without clearing, rows would accumulate and the fixed
        ' row indexes used by the update methods would point at stale rows.
        FuelGrid.Rows.Clear()
        FireGrid.Rows.Clear()
        GHGGrid.Rows.Clear()

        With _FiberProductionData.Rows(0)
            ' Row order is fixed: UpdateFuel reads rows 0 to 3 by index, and rows 4 and 5 are
            ' locked as derived.
            FuelGrid.Rows.Add("Diesel used in forestry operation including harvesting and reforestation (not including road transport), L/m3 wood", _DieselAmountDefault.ToString, .Item("FuelDieselAmount"))
            FuelGrid.Rows.Add("Gasoline (petrol) used in forestry operation including harvesting and reforestation (not including road transport), L/m3 wood", _GasAmountDefault.ToString, .Item("FuelGasAmount"))
            FuelGrid.Rows.Add("Emission factor for diesel, kgCO2/l from GHGProtocol", _DieselFactorDefault.ToString, .Item("FuelDieselFactor"))
            FuelGrid.Rows.Add("Emission factor for gasoline kgCO2/l from GHGProtocol", _GasFactorDefault.ToString, .Item("FuelGasFactor"))
            FuelGrid.Rows.Add("kg CO2eq emissions per cubic meter", "", .Item("FuelEmissionsPerUnit"))
            FuelGrid.Rows.Add("tonnes CO2eq/yr", "", .Item("FuelEmissionCO2eq"))

            ' A zero density or biomass factor is treated as unset and replaced by the default in
            ' the in-memory row only; it is saved only when the next UpdateFire sends the grid
            ' values.
            If .Item("FireWoodDensity") = 0 Then
                .Item("FireWoodDensity") = _WoodDensityDefault
            End If
            If .Item("FireBiomassFactor") = 0 Then
                .Item("FireBiomassFactor") = _BiomassDefault
            End If
            ' Input rows 1, 3 and 5 alternate with the read-only quantity and derived tonnes,
            ' matching the indexes UpdateFire reads.
            FireGrid.Rows.Add("Cubic meters of merchantable wood harvested", "", .Item("Quantity"))
            FireGrid.Rows.Add("Merchantable wood density, dry tonnes/m3", _WoodDensityDefault, .Item("FireWoodDensity"))
            FireGrid.Rows.Add("Tonnes of merchantable wood harvested", "", .Item("FireTonnesHarvested"))
            FireGrid.Rows.Add("Merchantable wood/total aboveground biomass", _BiomassDefault, .Item("FireBiomassFactor"))
            FireGrid.Rows.Add("Non-merchantable aboveground biomass, tonnes", "", .Item("FireTonnesBiomass"))
            FireGrid.Rows.Add("Fraction of non-merchantable aboveground biomass burned on site", _BurnedDefault, .Item("FireFractionBurned"))
            FireGrid.Rows.Add("Tonnes of aboveground biomass burned on site", "", .Item("FireTonnesBurned"))


            ' Row 0 carries the CH4 and N2O factors in the two value columns that UpdateFire reads
            ' back; the last row adds the fire total in a third column.
            GHGGrid.Rows.Add("Emission factors, kg GHG per dry tonne burned", .Item("FireEmissionFactorCH4"), .Item("FireEmissionFactorN2O"))
            GHGGrid.Rows.Add("Emissions, kg GHG", .Item("FireEmissionGHGCH4"), .Item("FireEmissionGHGN2O"))
            GHGGrid.Rows.Add("Emissions kg CO2 eq", .Item("FireEmissionEqCH4"), .Item("FireEmissionEqN2O"))
            GHGGrid.Rows.Add("Emissions, tonnes CO2 eq.", .Item("FireEmissionCH4"), .Item("FireEmissionN2O"), .Item("FireTotalEmissions"))

            ' Rebinds to the freshly fetched chemical table, so added or deleted lines appear.
            ChemicalGrid.DataSource = _FiberProductionChemicalData

        End With

        UpdateTotal()
    End Sub

#End Region

#Region "Updates"

    Private Sub UpdateFire(Optional ByVal UpdateBurnType As Boolean = False)

        Dim _FireBurnTypeID As Guid = CType(BurnTypeComboBox.SelectedValue, Guid)
        ' Reads the user values of rows 1, 3 and 5, the only editable fire rows.
        Dim _FireTonnesHarvested = CDec(FireGrid.Rows(1).Cells("UserValue").Value) 'D
        Dim _FireBiomassFactor = CDec(FireGrid.Rows(3).Cells("UserValue").Value) 'F
        Dim _FireFractionBurned = CDec(FireGrid.Rows(5).Cells("UserValue").Value) 'H

        Dim _CH4Default As Decimal
        Dim _N20Default As Decimal


        If UpdateBurnType Then
            ' Looks up the chosen burn type's Information text; its first four characters are
            ' parsed as the CH4 factor and its last four as the N2O factor.
            Dim text As String = SystemLookups.Select("LookupID = '" & _FireBurnTypeID.ToString & "'")(0)("Information").ToString()
            _CH4Default = CDec(Mid(text, 1, 4))
            ' Mid from Len - 3 takes the last four characters; for a 12-character text that is
            ' Mid(text, 9, 4), characters 9 to 12.
            _N20Default = CDec(Mid(text, Len(text) - 3, 4))
        Else
            ' Without a burn type change, the factors come from GHG row 0, which the user may have
            ' edited.
            _CH4Default = CDec(GHGGrid.Rows(0).Cells("DefaultValue").Value)
            _N20Default = CDec(GHGGrid.Rows(0).Cells("UserValue").Value)
        End If


        ' Saves the inputs, then reloads so the derived fire and GHG rows come from the stored
        ' record.
        _DataFacade.FiberProductionFire_Update(_FiberProductionID, _FireBurnTypeID, _FireTonnesHarvested, _FireBiomassFactor, _FireFractionBurned, _CH4Default, _N20Default)
        GetData()
        LoadData()

    End Sub

    Private Sub UpdateChemical(Optional ByVal UpdateEmissions As Boolean = False)
        ' Nothing to save when no chemical row is selected.
        If ChemicalGrid.SelectedRows.Count = 0 Then
            Exit Sub
        End If
        Dim _Row = ChemicalGrid.SelectedRows(0)
        Dim _FiberProductionChemicalID As Guid = CType(_Row.Cells("FiberProductionChemicalID").Value, Guid)
        ' A cleared chemical cell is saved as an empty Guid.
        Dim _ChemicalLookupID As Guid = CType(IIf(IsDBNull(_Row.Cells("Chemical").Value), Guid.Empty, _Row.Cells("Chemical").Value), Guid)
        Dim _Quantity As Decimal = CDec(_Row.Cells("Quantity").Value)
        Dim _UpstreamEmissions As Decimal
        If UpdateEmissions Then
            _UpstreamEmissions = CDec(_ChemicalLookup.Select(String.Format("ChemicalLookupID = '{0}'", _ChemicalLookupID.ToString))(0)("EmissionFactor"))
        Else
            ' A null upstream value is sent as 0.
            _UpstreamEmissions = CDec(IIf(IsDBNull(_Row.Cells("UpstreamEmissions").Value), 0, _Row.Cells("UpstreamEmissions").Value))
        End If
        _Row = Nothing

        _DataFacade.FiberProductionChemical_Save(_FiberProductionChemicalID, _FiberProductionID, _ChemicalLookupID, CDec(_Quantity), _UpstreamEmissions)
        ' Re-read after saving to pick up the values computed for the saved line.
        _FiberProductionChemicalData = _DataFacade.FiberProductionChemical_Select(Guid.Empty, _FiberProductionID)
        Dim _DataRows() As DataRow = _FiberProductionChemicalData.Select("FiberProductionchemicalID = '" & _FiberProductionChemicalID.ToString() & "'")
        ' Copies the three computed fields into the selected row instead of rebinding the grid.
        With ChemicalGrid.SelectedRows(0)
            .Cells("UpstreamEmissions").Value = _DataRows(0)("UpstreamEmissions")
            .Cells("DefaultEmissionFactor").Value = _DataRows(0)("DefaultEmissionFactor")
            .Cells("EmissionsCO2Eq").Value = _DataRows(0)("EmissionsCO2Eq")
        End With

        ' The totals use the chemical table just re-read.
        UpdateTotal()
    End Sub

    Private Sub UpdateTotal()
        Dim _Fuel As Decimal = 0
        Dim _Fire As Decimal = 0
        Dim _Chemical As Decimal = 0
        ' Compute runs only on non-empty tables; otherwise a source stays 0 in the labels.
        If _FiberProductionData.Rows.Count > 0 Then
            _Fuel = CDec(_FiberProductionData.Compute("Sum(FuelEmissionCO2eq)", ""))
            _Fire = CDec(_FiberProductionData.Compute("Sum(FireTotalEmissions)", ""))
        End If
        If _FiberProductionChemicalData.Rows.Count > 0 Then
            _Chemical = CDec(_FiberProductionChemicalData.Compute("Sum(EmissionsCO2Eq)", ""))
        End If

        FuelEmissionsLabel.Text = _Fuel.ToString
        FireEmissionsLabel.Text = _Fire.ToString
        ChemicalEmissionsLabel.Text = _Chemical.ToString
        ' The total is the plain sum of the three sources; for example, fuel 1.5, fire 2.25 and
        ' chemical 0.25 give 4.
        TotalEmissionsLabel.Text = (_Fuel + _Fire + _Chemical).ToString

    End Sub

    Private Sub UpdateFuel()

        ' Rows 0 to 3 hold the diesel amount, gasoline amount, diesel factor and gasoline factor,
        ' in the order LoadData adds them.
        Dim _FuelDieselAmount As Decimal = CDec(FuelGrid.Rows(0).Cells("UserValue").Value)
        Dim _FuelGasAmount As Decimal = CDec(FuelGrid.Rows(1).Cells("UserValue").Value)
        Dim _FuelDieselFactor As Decimal = CDec(FuelGrid.Rows(2).Cells("UserValue").Value)
        Dim _FuelGasFactor As Decimal = CDec(FuelGrid.Rows(3).Cells("UserValue").Value)

        _DataFacade.FiberProductionFuel_Update(_FiberProductionID, _FuelDieselAmount, _FuelGasAmount, _FuelDieselFactor, _FuelGasFactor)

        ' Reloading replaces derived rows 4 and 5 with the values stored after the save.
        GetData()
        LoadData()
    End Sub

#End Region

    Private Sub GHGGrid_CellEndEdit(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles GHGGrid.CellEndEdit
        Try
            ' GHG factor edits go through UpdateFire with UpdateBurnType False, so the edited grid
            ' factors are saved instead of the burn type's lookup values.
            UpdateFire()
        Catch ex As Exception
            handleError(ex, "GHG grid end edit")
        End Try
    End Sub

    Private Sub FuelGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FuelGrid.Click

    End Sub
End Class
