' Edits one fuel entry of an emission source. The fuel lookup table fills the list, and a stored
' record, if any, fills the fields. Emissions are recalculated whenever an input changes, and the
' result is saved through the data facade. Set EmissionFuelID before the form loads, because Load
' reads it, and set EmissionID before saving, because validation rejects an empty one. _Loading
' blocks only the calculation that the selection handler starts during Load.
Imports DataFacade

Public Class FuelDetail
    Private _Data As New DataFacade.DataFacade
    ''' <summary>
    ''' Loaded when the form object is built; the list binding and FillDefaults both use this table.
    ''' </summary>
    Private _Fuels As DataTable = _Data.FuelLookup_Get()
    Private _EmissionID As Guid
    Private _EmissionFuelID As Guid
    ''' <summary>
    ''' Tells DoCalcs whether CO2 goes to the biomass total or into CO2eq.
    ''' </summary>
    Private _BiomassFuel As Boolean = False
    Private _Loading As Boolean = False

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

    Private Sub FuelDetail_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        'boolean to prevent extra calculations
        _Loading = True

        LoadFuelType()
        LoadDetail()

        _Loading = False
    End Sub

    Private Sub LoadDetail()
        ' With no row for the ID, the fields keep the defaults of the fuel that the binding
        ' selected.
        Dim _dt As DataTable = _Data.EmissionFuel_Get(_EmissionFuelID)

        If _dt.Rows.Count > 0 Then
            ' Setting the fuel runs FillDefaults, so the stored factors must be assigned after
            ' this line to win over the lookup defaults.
            FuelList.SelectedValue = _dt.Rows(0)("FuelLookupID")
            ' Quantity in UI is manually entered
            QuantityTextBox.Value = CDec(_dt.Rows(0)("Quantity"))
            ' defaults
            CO2TextBox.Value = CDec(_dt.Rows(0)("CO2Emission"))
            CH4TextBox.Value = CDec(_dt.Rows(0)("CH4Emission"))
            N2OTextBox.Value = CDec(_dt.Rows(0)("N2OEmission"))
            'GJlhv = calculated
            'CO2eq = calculated
            CO2EqTextBox.Text = CStr(Decimal.Round(CDec(_dt.Rows(0)("CO2Eq")), 2))
            'biomass fuel property holder
            _BiomassFuel = _dt.Rows(0)("BiomassFuel")
        End If
    End Sub

    Private Sub LoadFuelType()
        FuelList.DisplayMember = "FuelName"
        ' ValueMember is set before DataSource so that SelectedValue returns the lookup ID and not
        ' a row.
        FuelList.ValueMember = "FuelLookupID"
        FuelList.DataSource = _Fuels
    End Sub

    Private Sub FuelList_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles FuelList.SelectedIndexChanged
        FillDefaults()
        If _Loading = False Then
            DoCalcs()
        End If
    End Sub

    Private Sub FillDefaults()
        ' The selected ID is quoted into a filter string, for example FuelLookupID = 'id'. At
        ' least one row must match, and only the first row is used.
        Dim tmp() As DataRow = _Fuels.Select("FuelLookupID = '" & FuelList.SelectedValue.ToString & "'")
        ' defaults
        CO2TextBox.Value = CDec(tmp(0)("CO2Factor"))
        CH4TextBox.Value = CDec(tmp(0)("CH4Factor"))
        N2OTextBox.Value = CDec(tmp(0)("N2OFactor"))
        'set labels
        CO2DefaultLabel.Text = String.Format("({0})", tmp(0)("CO2Factor").ToString)
        CH4DefaultLabel.Text = String.Format("({0})", tmp(0)("CH4Factor").ToString)
        N2ODefaultLabel.Text = String.Format("({0})", tmp(0)("N2OFactor").ToString)
        CO2EqDefaultLabel.Text = String.Format("({0})", tmp(0)("CO2EqFactor").ToString)
        ' The selected fuel replaces any biomass flag that was loaded from the record.
        _BiomassFuel = tmp(0)("BiomassFuel")
    End Sub

    Private Sub SaveButton_Click(sender As System.Object, e As System.EventArgs) Handles SaveButton.Click
        SaveEmissionFuel()
    End Sub

    Private Sub SaveEmissionFuel()
        ' Nothing is saved unless validation passes. An empty fuel selection is saved as an empty
        ' Guid.
        If IsValidData() Then
            '_EmissionFuelID, _EmissionID, Fuel type, qty, co2,ch4,n2o, co2eq, co2eqbio
            _Data.EmissionFuel_Save(_EmissionFuelID, _
                                    _EmissionID, _
                                    If(FuelList.SelectedValue Is Nothing, New Guid, _
                                        CType(FuelList.SelectedValue, Guid)), _
                                    QuantityTextBox.Value, _
                                    CO2TextBox.Value, _
                                    CH4TextBox.Value, _
                                    N2OTextBox.Value, _
                                    CDec(CO2EqTextBox.Text), _
                                    CDec(BiomassCO2EqTextBox.Text), _
                                    Decimal.MinValue)
            ' Closes only after a save call, so a failed validation leaves the form open.
            Me.Close()
        End If
    End Sub

    Private Function IsValidData() As Boolean
        Dim msg As String = String.Empty
        ' This message is assigned, not appended, so it always comes first; every later message is
        ' added on a new line.
        If _EmissionID.Equals(Guid.Empty) Then msg = "There is no source associated with this record please close the form and try again."

        'qty = required
        If QuantityTextBox.Value = 0 Then msg &= vbCrLf & "Please enter a quantity."

        'co2 factor = required

        If CO2TextBox.Value = 0 Then msg &= vbCrLf & "Please enter a CO2 factor."
        'ch4 factor = required

        If CH4TextBox.Value = 0 Then msg &= vbCrLf & "Please enter a CH4 factor."
        'n2o factor = required

        If N2OTextBox.Value = 0 Then msg &= vbCrLf & "Please enter a N2O factor."

        ' All problems are shown together in one box instead of stopping at the first.
        If msg.Length > 0 Then
            MsgBox("Error processing your request: " & msg, MsgBoxStyle.Information, "Error Saving Data")
            Return False
        End If
        Return True
    End Function

    Private Sub CancelButton_Click(sender As System.Object, e As System.EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub

    Private Sub Controls_TextChanged(sender As System.Object, e As System.EventArgs) Handles CH4TextBox.ValueChanged, CO2TextBox.ValueChanged, FuelList.SelectedIndexChanged, N2OTextBox.ValueChanged, QuantityTextBox.ValueChanged
        ' Runs on every input change, including the changes made during Load.
        DoCalcs()
    End Sub

    Private Sub DoCalcs()
        Dim GJlhv As Decimal = QuantityTextBox.Value
        Dim CO2, CH4, N2O, CO2eq As Decimal
        ' variables from textboxes
        Dim CO2fac, CH4fac, N2Ofac As Decimal
        CO2fac = CO2TextBox.Value
        CH4fac = CH4TextBox.Value
        N2Ofac = N2OTextBox.Value


        ' Each factor is per thousand units of quantity: a quantity of 500 with a factor of 56.1
        ' gives 28.05.
        CO2 = (GJlhv * CO2fac) / 1000
        CH4 = (GJlhv * CH4fac) / 1000
        N2O = (GJlhv * N2Ofac) / 1000
        'get the gwp values to use in the calculation
        Dim dt As DataTable = _Data.GetProjects(Utility.ModelID)

        If _BiomassFuel = True Then
            ' For biomass fuel, CO2 is left out of CO2eq. With CH4 of 0.5 at 25 and N2O of 0.1 at
            ' 298, CO2eq is 12.5 + 29.8 = 42.3.
            CO2eq = (CH4 * dt.Rows(0)("GwpMethane")) + (N2O * dt.Rows(0)("GwpNitrous"))
            CO2EqTextBox.Text = Decimal.Round(CO2eq, 2).ToString
            BiomassCO2EqTextBox.Text = Decimal.Round(CO2, 2).ToString
        Else
            ' For other fuels CO2 is included, so 28.05 + 42.3 = 70.35.
            CO2eq = CO2 + (CH4 * dt.Rows(0)("GwpMethane")) + (N2O * dt.Rows(0)("GwpNitrous"))
            CO2EqTextBox.Text = Decimal.Round(CO2eq, 2).ToString
            BiomassCO2EqTextBox.Text = "0.00"
        End If

    End Sub
End Class
