' Fills text report columns on data rows for a gate summary: fuel, fire and chemical emissions per
' unit, their CO2-equivalent amounts, and row totals. GetWoodProductionData loads a dataset, adds
' the text columns to each table with AddReportColumns, then runs a fixed sequence of fuel, fire
' and chemical steps on each row, followed by the two total steps. Later steps read text columns
' that earlier steps wrote. Rows whose FuelIntensity is one of three management-intensity labels
' skip the detailed inputs: those inputs become "N/A" and fixed per-unit rates stand in. Two other
' functions prepare transportation tables, marking Final Products rows as not applicable and
' filling the Total row with sums.
Imports System.Configuration
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Export
Imports Telerik.WinControls.Data
Partial Public Class SummaryGate
    Inherits UserControl
    Implements SummaryInterface


#Region " Fields "


#End Region

#Region " Utility Functions "
    ''' <summary>
    ''' Fills the fuel text columns. It first sets a per-unit figure, then derives the CO2eq amount
    ''' and the tonnes from that figure and Quantity.
    ''' </summary>
    Private Sub CalculateFuelValues(myTempRow As DataRow)
        Dim intensity As Object = myTempRow("FuelIntensity")
        ' The three labels are matched exactly. Matching rows show "N/A" for diesel and gas and
        ' use a fixed per-unit value of 15; any other text formats the row's own fuel inputs.
        If intensity = "Low Management Intensity" OrElse intensity = "Medium Management Intensity" OrElse intensity = "High Management Intensity" Then
            myTempRow("FuelDieselAmountText") = "N/A"
            myTempRow("FuelGasAmountText") = "N/A"
            myTempRow("FuelDieselFactorText") = "N/A"
            myTempRow("FuelGasFactorText") = "N/A"
            myTempRow("FuelEmissionsPerUnitText") = Utility.FormatForReport(15)

        Else
            myTempRow("FuelDieselAmountText") = Utility.FormatForReport(myTempRow("FuelDieselAmount"))
            myTempRow("FuelGasAmountText") = Utility.FormatForReport(myTempRow("FuelGasAmount"))
            myTempRow("FuelDieselFactorText") = Utility.FormatForReport(myTempRow("FuelDieselFactor"))
            myTempRow("FuelGasFactorText") = Utility.FormatForReport(myTempRow("FuelGasFactor"))
            myTempRow("FuelEmissionsPerUnitText") = Utility.FormatForReport(myTempRow("FuelEmissionsPerUnit"))

        End If

        ' Example: per-unit 15 and Quantity 40 give 600 here and 0.6 tonnes on the next line. The
        ' products are computed from the formatted text, so FormatForReport output must convert
        ' back to a number.
        If myTempRow("Quantity") <> 0 Then
            myTempRow("FuelEmissionCO2eqText") = Utility.FormatForReport(CDec(myTempRow("FuelEmissionsPerUnitText") * myTempRow("Quantity")))
            myTempRow("FuelTonnesCO2eqText") = Utility.FormatForReport(CDec(myTempRow("FuelEmissionCO2eqText") / 1000))
        Else
            myTempRow("FuelEmissionCO2eqText") = Utility.FormatForReport(Decimal.Zero)
            myTempRow("FuelTonnesCO2eqText") = Utility.FormatForReport(Decimal.Zero)
        End If


    End Sub
    ''' <summary>
    ''' Fills the fire default columns. Intensity rows get "N/A" and rows with no burn type get
    ''' zeros. Otherwise wood density and biomass come from the WoodDensityDefault and
    ''' BiomassDefault app settings, and the CH4 and N2O defaults are cut from the burn type's
    ''' lookup text.
    ''' </summary>
    Private Sub CalculateFireDefaults(myTempRow As DataRow)
        'formatting and etc. should probably happen only once - right now, the saved value gets converted to decimal and formatted 
        'every time this is recalculated - looks nice, though
        Dim tempStr As String
        Dim lookupID As String

        Dim intensity As Object = myTempRow("FuelIntensity")
        If intensity = "Low Management Intensity" OrElse intensity = "Medium Management Intensity" OrElse intensity = "High Management Intensity" Then
            myTempRow("WoodDensityDefaultText") = "N/A"
            myTempRow("BiomassDefaultText") = "N/A"
            myTempRow("FireEmissionCH4DefaultText") = "N/A"
            myTempRow("FireEmissionN2ODefaultText") = "N/A"
        Else

            ' The lookup below needs a burn type, so rows without one get zero defaults instead.
            If Not myTempRow("FireBurnTypeID").Equals(DBNull.Value) Then
                myTempRow("WoodDensityDefaultText") = Utility.FormatForReport(CDec(ConfigurationManager.AppSettings("WoodDensityDefault")))
                myTempRow("BiomassDefaultText") = Utility.FormatForReport(CDec(ConfigurationManager.AppSettings("BiomassDefault")))
                lookupID = myTempRow("FireBurnTypeID").ToString()
                ' Select returns every lookup row whose LookupID matches, but only the first is
                ' used. A match must therefore exist, or indexing the empty result throws.
                tempStr = Utility.SystemLookups.Select("LookupID = " & "'" & lookupID & "'")(0).Item("Information").ToString
                ' The CH4 default is the first four characters of the lookup text and the N2O
                ' default is the last four, so both slices must parse as decimals. For a
                ' 12-character string, the N2O slice starts at position 9 and covers positions 9
                ' to 12.
                myTempRow("FireEmissionCH4DefaultText") = Utility.FormatForReport(CDec(Mid(tempStr, 1, 4)))
                myTempRow("FireEmissionN2ODefaultText") = Utility.FormatForReport(CDec(Mid(tempStr, (Len(tempStr) - 3), 4)))
            Else
                myTempRow("WoodDensityDefaultText") = Utility.FormatForReport(Decimal.Zero)
                myTempRow("BiomassDefaultText") = Utility.FormatForReport(Decimal.Zero)
                myTempRow("FireEmissionCH4DefaultText") = Utility.FormatForReport(Decimal.Zero)
                myTempRow("FireEmissionN2ODefaultText") = Utility.FormatForReport(Decimal.Zero)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Fills the fire value columns in the same three ways as the defaults. The difference is that
    ''' it formats the row's own fraction burned, tonnes burned and CH4/N2O factors, while reusing
    ''' the app-setting density and biomass. For intensity rows, FireBurnType itself is overwritten
    ''' with "N/A".
    ''' </summary>
    Private Sub CalculateFireValues(myTempRow As DataRow)

        Dim lookupID As String
        Dim tempStr As String

        Dim intensity As Object = myTempRow("FuelIntensity")
        If intensity = "Low Management Intensity" OrElse intensity = "Medium Management Intensity" OrElse intensity = "High Management Intensity" Then
            myTempRow("FireWoodDensityText") = "N/A"
            myTempRow("FireBiomassFactorText") = "N/A"
            myTempRow("FireFractionBurnedText") = "N/A"
            myTempRow("FireTonnesBurnedText") = "N/A"
            myTempRow("FireBurnType") = "N/A"
            myTempRow("FireEmissionFactorCH4Text") = "N/A"
            myTempRow("FireEmissionFactorN2OText") = "N/A"
        Else

            If Not myTempRow("FireBurnTypeID").Equals(DBNull.Value) Then
                myTempRow("FireWoodDensityText") = Utility.FormatForReport(CDec(ConfigurationManager.AppSettings("WoodDensityDefault")))
                myTempRow("FireBiomassFactorText") = Utility.FormatForReport(CDec(ConfigurationManager.AppSettings("BiomassDefault")))
                myTempRow("FireFractionBurnedText") = Utility.FormatForReport(CDec(myTempRow("FireFractionBurned")))
                myTempRow("FireTonnesBurnedText") = Utility.FormatForReport(CDec(myTempRow("FireTonnesBurned")))
                lookupID = myTempRow("FireBurnTypeID").ToString()
                tempStr = Utility.SystemLookups.Select("LookupID = " & "'" & lookupID & "'")(0).Item("Information").ToString
                myTempRow("FireEmissionFactorCH4Text") = Utility.FormatForReport(CDec(myTempRow("FireEmissionFactorCH4")))
                myTempRow("FireEmissionFactorN2OText") = Utility.FormatForReport(CDec(myTempRow("FireEmissionFactorN2O")))
            Else
                myTempRow("FireWoodDensityText") = Utility.FormatForReport(Decimal.Zero)
                myTempRow("FireBiomassFactorText") = Utility.FormatForReport(Decimal.Zero)
                myTempRow("FireFractionBurnedText") = Utility.FormatForReport(Decimal.Zero)
                myTempRow("FireTonnesBurnedText") = Utility.FormatForReport(Decimal.Zero)
                myTempRow("FireEmissionFactorCH4Text") = Utility.FormatForReport(Decimal.Zero)
                myTempRow("FireEmissionFactorN2OText") = Utility.FormatForReport(Decimal.Zero)
            End If
        End If


        ' This runs after both branches and reads the fire factor text columns written above, so
        ' it must stay after them. Outside the three intensity labels, a zero Quantity gives a
        ' per-unit value of zero.
        myTempRow("FireEmissionsPerUnitText") = GetFireEmissionsPerUnit(myTempRow)
        ' Example: per-unit 600 and Quantity 4 give 2400 here and 2.4 on the next line. There is
        ' no Quantity guard here as in the fuel step, so Quantity must be numeric; a zero Quantity
        ' simply yields zero.
        myTempRow("FireEmissionsPerUnitCO2EqText") = Utility.FormatForReport(CDec(myTempRow("FireEmissionsPerUnitText") * myTempRow("Quantity")))
        myTempRow("FireTotalEmissionsText") = Utility.FormatForReport(CDec(myTempRow("FireEmissionsPerUnitCO2EqText") / 1000))

    End Sub

#End Region

#Region " Calculations "


    ''' <summary>
    ''' Returns the formatted fire emissions per unit of Quantity. The three intensity labels map to
    ''' 0, 5 and 10. Any other value weights the CH4 and N2O factor texts by the project's GWP
    ''' values and scales the result by tonnes burned per unit. Example: CH4 2 with GwpMethane 10,
    ''' N2O 1 with GwpNitrous 100, 20 tonnes and Quantity 4 give (20 + 100) × 5 = 600.
    ''' </summary>
    Private Function GetFireEmissionsPerUnit(tempRow As DataRow) As String
        Dim totalEmissionspound As String
        ' The project table is fetched on every call, even for the intensity cases that ignore it.
        ' Only its first row supplies the GWP values, so it must hold a row whenever the Else
        ' branch runs.
        Dim factors As DataTable = _DataFacade.GetProjects(Utility.ModelID)
        ' The intensity cases never read the factor text columns, which hold "N/A" for those rows
        ' and would not convert to a number.
        Select Case tempRow.Item("FuelIntensity") 'note tried to use existing sub but doing low intensity overly complicated
            Case "Low Management Intensity"
                totalEmissionspound = Utility.FormatForReport(Decimal.Zero)
            Case "Medium Management Intensity" 'medium intensity will have emissions factors of 5
                totalEmissionspound = Utility.FormatForReport(5)
            Case "High Management Intensity"
                totalEmissionspound = Utility.FormatForReport(10)
            Case Else

                ' A zero Quantity returns zero instead of dividing by it.
                If CDec(tempRow.Item("Quantity")) = 0 Then
                    totalEmissionspound = Utility.FormatForReport(Decimal.Zero)
                Else
                    totalEmissionspound = Utility.FormatForReport(((CDec(tempRow.Item("FireEmissionFactorCH4Text")) * CDec(factors.Rows(0).Item("GwpMethane"))) + _
                                                               (CDec(tempRow.Item("FireEmissionFactorN2OText")) * CDec(factors.Rows(0).Item("GwpNitrous")))) * _
                                                               (CDec(tempRow.Item("FireTonnesBurnedText")) / CDec(tempRow.Item("Quantity"))))
                End If
        End Select
        Return totalEmissionspound
    End Function


    ''' <summary>
    ''' Returns the formatted chemical emissions per unit of Quantity. The three intensity labels
    ''' give 0, 5 or 10; any other value gives ChemicalEmissionsKgCO2EqText divided by Quantity,
    ''' with a zero Quantity giving zero. Example: 2000 kg over Quantity 4 gives 500.
    ''' </summary>
    Private Function GetChemicalEmissionsPerUnit(tempRow As DataRow) As String
        Dim chemicalEmissions As String

        Select Case tempRow.Item("FuelIntensity") 'note tried to use existing sub but doing low intensity overly complicated
            Case "Low Management Intensity"
                chemicalEmissions = Utility.FormatForReport(Decimal.Zero)
            Case "Medium Management Intensity"   'medium intensity will have emissions factors of 5
                chemicalEmissions = Utility.FormatForReport(5)
            Case "High Management Intensity"
                chemicalEmissions = Utility.FormatForReport(10)
            Case Else
                If CDec(tempRow.Item("Quantity")) = 0 Then
                    chemicalEmissions = Utility.FormatForReport(Decimal.Zero)
                Else
                    chemicalEmissions = Utility.FormatForReport((CDec(tempRow.Item("ChemicalEmissionsKgCO2EqText") / CDec(tempRow.Item("Quantity")))))
                End If
        End Select
        Return chemicalEmissions

    End Function

    ''' <summary>
    ''' Fills the chemical columns. Non-intensity rows format the raw chemical inputs and convert
    ''' ChemicalEmissions to kg by multiplying by 1000. Intensity rows get "N/A" in the inputs and
    ''' in the two total columns, which the later total steps overwrite.
    ''' </summary>
    Private Sub CalculateChemicalValues(myTempRow As DataRow)
        Dim intensity As Object = myTempRow("FuelIntensity")
        If intensity = "Low Management Intensity" OrElse intensity = "Medium Management Intensity" OrElse intensity = "High Management Intensity" Then
            myTempRow("ChemicalName") = "N/A"
            myTempRow("ChemicalEmissionFactorText") = "N/A"
            myTempRow("ChemicalUpstreamEmissionsText") = "N/A"
            myTempRow("ChemicalEmissionsCO2EqText") = "N/A"
            myTempRow("ChemicalEmissionsKgCO2EqText") = "N/A"
            myTempRow("ChemicalEmissionsText") = "N/A"
            myTempRow("TotalEmissionPerUnitText") = "N/A"
            myTempRow("TotalEmissionsText") = "N/A"
            myTempRow("ChemicalQuantityText") = "N/A"
        Else
            myTempRow("ChemicalEmissionFactorText") = Utility.FormatForReport(CDec(myTempRow("ChemicalEmissionFactor")))
            myTempRow("ChemicalUpstreamEmissionsText") = Utility.FormatForReport(CDec(myTempRow("ChemicalUpstreamEmissions")))
            myTempRow("ChemicalQuantityText") = Utility.FormatForReport(CDec(myTempRow("ChemicalQuantity")))
            myTempRow("ChemicalEmissionsText") = Utility.FormatForReport(CDec(myTempRow("ChemicalEmissions")))
            ' This must precede the per-unit step below, which divides this kg value by Quantity.
            myTempRow("ChemicalEmissionsKgCO2EqText") = Utility.FormatForReport(CDec(myTempRow("ChemicalEmissionsText")) * 1000)
        End If
        ' The kg value is then rebuilt as per-unit × Quantity, and the emissions as that over
        ' 1000, replacing the values set above. For a normal row with emissions 2 and Quantity 4,
        ' the values run 2000 kg, 500 per unit, back to 2000, and 2. For a Medium row with
        ' Quantity 200, they run 5 per unit, 1000 kg, and 1, so the "N/A" written above for these
        ' two columns does not survive.
        myTempRow("ChemicalEmissionsKgText") = GetChemicalEmissionsPerUnit(myTempRow)
        myTempRow("ChemicalEmissionsKgCO2EqText") = Utility.FormatForReport(CDec(myTempRow("ChemicalEmissionsKgText") * myTempRow("Quantity")))
        myTempRow("ChemicalEmissionsText") = Utility.FormatForReport(CDec(myTempRow("ChemicalEmissionsKgCO2EqText") / 1000))

    End Sub
    ''' <summary>
    ''' Adds the report columns to a table before any calculation writes to them. Columns.Add with
    ''' only a name creates a String column, so formatted numbers and "N/A" can share one column. A
    ''' name that is already present raises an exception, so each table must get this call once.
    ''' ChemicalName, FireBurnType and the raw input columns are not added here and must come with
    ''' the source table.
    ''' </summary>
    Private Sub AddReportColumns(myTable As DataTable)

        myTable.Columns.Add("DieselAmountDefaultText")
        myTable.Columns.Add("GasAmountDefaultText")
        myTable.Columns.Add("DieselFactorDefaultText")
        myTable.Columns.Add("GasFactorDefaultText")
        myTable.Columns.Add("FuelEmissionsPerUnitDefaultText")
        myTable.Columns.Add("FuelDieselAmountText")
        myTable.Columns.Add("FuelGasAmountText")
        myTable.Columns.Add("FuelDieselFactorText")
        myTable.Columns.Add("FuelGasFactorText")
        myTable.Columns.Add("FuelEmissionsPerUnitText")
        myTable.Columns.Add("FuelEmissionCO2eqText")
        myTable.Columns.Add("FuelTonnesCO2eqText")

        myTable.Columns.Add("WoodDensityDefaultText")
        myTable.Columns.Add("BiomassDefaultText")
        myTable.Columns.Add("FireEmissionCH4DefaultText")
        myTable.Columns.Add("FireEmissionN2ODefaultText")
        myTable.Columns.Add("FireWoodDensityText")
        myTable.Columns.Add("FireBiomassFactorText")
        myTable.Columns.Add("FireFractionBurnedText")
        myTable.Columns.Add("FireTonnesBurnedText")
        myTable.Columns.Add("FireEmissionFactorCH4Text")
        myTable.Columns.Add("FireEmissionFactorN2OText")
        myTable.Columns.Add("FireEmissionsPerUnitText")
        myTable.Columns.Add("FireEmissionsPerUnitCO2EqText")
        myTable.Columns.Add("FireTotalEmissionsText")

        myTable.Columns.Add("ChemicalEmissionFactorText")
        myTable.Columns.Add("ChemicalUpstreamEmissionsText")
        myTable.Columns.Add("ChemicalEmissionsCO2EqText")
        myTable.Columns.Add("ChemicalEmissionsKgText")
        myTable.Columns.Add("ChemicalEmissionsKgCO2EqText")
        myTable.Columns.Add("ChemicalEmissionsText")

        myTable.Columns.Add("ChemicalQuantityText")
        myTable.Columns.Add("TotalEmissionPerUnitText")
        myTable.Columns.Add("TotalEmissionsText")
        myTable.Columns.Add("BurnedDefault")
        myTable.Columns.Add("FuelEmissionsPerUnitDefault")
        myTable.Columns.Add("ChemicalEmissionsKg")
        myTable.Columns.Add("FireEmissionsPerUnit")
        myTable.Columns.Add("FireEmissionCH4Default")
        myTable.Columns.Add("FireEmissionN2ODefault")
        myTable.Columns.Add("TotalEmissionPerUnit")

        myTable.Columns.Add("TotalEmissionsPerUnitCO2EqText")
        myTable.Columns.Add("FuelEmissionCO2eqDefaultText")
        myTable.Columns.Add("FuelTonnesCO2eqDefaultText")
        myTable.Columns.Add("FuelEmissionsPerUnitCO2EqText")

    End Sub

    ''' <summary>
    ''' Sums the fuel, chemical and fire per-unit texts into TotalEmissionPerUnitText, counting
    ''' "N/A" as zero. Example for intensity rows, where fuel is always 15: Low gives 15 + 0 + 0 =
    ''' 15, Medium gives 15 + 5 + 5 = 25, and High gives 15 + 10 + 10 = 35.
    ''' </summary>
    Private Sub GetTotalEmissionsPerUnit(myTempRow As DataRow)
        Dim myFuelEmissions As Decimal
        Dim myChemicalEmissions As Decimal
        Dim myFireEmissions As Decimal

        If myTempRow("FuelEmissionsPerUnitText") <> "N/A" Then
            myFuelEmissions = CDec(myTempRow("FuelEmissionsPerUnitText"))
        Else
            myFuelEmissions = Decimal.Zero
        End If

        If myTempRow("ChemicalEmissionsKgText") <> "N/A" Then
            myChemicalEmissions = CDec(myTempRow("ChemicalEmissionsKgText"))
        Else
            myChemicalEmissions = Decimal.Zero
        End If
        If myTempRow("FireEmissionsPerUnitText") <> "N/A" Then
            myFireEmissions = CDec(myTempRow("FireEmissionsPerUnitText"))
        Else
            myFireEmissions = Decimal.Zero
        End If

        myTempRow("TotalEmissionPerUnitText") = Utility.FormatForReport(myFuelEmissions + myChemicalEmissions + myFireEmissions)
    End Sub

    ''' <summary>
    ''' Sums the fuel, fire and chemical CO2eq texts (per-unit figures already multiplied by
    ''' Quantity), counting "N/A" as zero. Example: a Medium row with Quantity 100 gives 1500 + 500
    ''' + 500 = 2500, which GetWoodProductionData then divides by 1000 for a total of 2.5.
    ''' </summary>
    Private Sub GetTotalEmissionsPerUnitCOEq(myTempRow As DataRow)
        Dim myFuelEmissionsCO2eq As Decimal
        Dim myChemicalEmissionsCO2eq As Decimal
        Dim myFireEmissionsCO2eq As Decimal
        If myTempRow("FuelEmissionCO2eqText") <> "N/A" Then
            myFuelEmissionsCO2eq = CDec(myTempRow("FuelEmissionCO2eqText"))
        Else
            myFuelEmissionsCO2eq = Decimal.Zero
        End If
        If myTempRow("FireEmissionsPerUnitCO2EqText") <> "N/A" Then
            myFireEmissionsCO2eq = CDec(myTempRow("FireEmissionsPerUnitCO2EqText"))
        Else
            myFireEmissionsCO2eq = Decimal.Zero
        End If
        If myTempRow("ChemicalEmissionsKgCO2EqText") <> "N/A" Then
            myChemicalEmissionsCO2eq = CDec(myTempRow("ChemicalEmissionsKgCO2EqText"))
        Else
            myChemicalEmissionsCO2eq = Decimal.Zero
        End If
        myTempRow("TotalEmissionsPerUnitCO2EqText") = Utility.FormatForReport(myFuelEmissionsCO2eq + myChemicalEmissionsCO2eq + myFireEmissionsCO2eq)
    End Sub

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Returns all tables required for the Wood Production Summary.
    ''' </summary>
    ''' <returns></returns>
    Private Function GetWoodProductionData() As DataSet
        ' Builds the wood production report dataset for the current model. Every table in it gets
        ' the report columns, every row gets the calculation sequence below, and the rows are
        ' changed in place.
        Dim myGateWoodProduction As DataSet = _DataFacade.FiberProduction_Report(Utility.ModelID)
        Dim thisTable As DataTable

        ' CALCULATIONS WILL ALL OCCUR HERE
        For Each thisTable In myGateWoodProduction.Tables
            AddReportColumns(thisTable)

            ' Order matters because the two total steps read the text columns that the fuel, fire
            ' and chemical steps write.
            For Each thisRow As DataRow In thisTable.Rows
                'get defaults for fuel
                CalculateFuelDefaults(thisRow)
                'get values for fuel
                CalculateFuelValues(thisRow)
                'get defaults for fire
                CalculateFireDefaults(thisRow)
                'get values for fire
                CalculateFireValues(thisRow)
                'get values for chemical
                CalculateChemicalValues(thisRow)
                'Get Total Emissions for row
                GetTotalEmissionsPerUnit(thisRow)
                ' The line after this divides the CO2eq total by 1000 into TotalEmissionsText,
                ' replacing the "N/A" that the chemical step writes for intensity rows.
                GetTotalEmissionsPerUnitCOEq(thisRow)
                'Get Total Emissions for row
                thisRow("TotalEmissionsText") = Utility.FormatForReport(CDec(thisRow("TotalEmissionsPerUnitCO2EqText")) / 1000)

            Next
        Next


        Return myGateWoodProduction

    End Function


    ''' <summary>
    ''' Sets To Not Applicable value if rows contain Final Products in FreightType column. 
    ''' </summary>
    ''' <param name="theData"></param>
    ''' <returns></returns>
    Private Function ProcessTransportationData( _
     ByVal theData As DataTable) As DataTable

        ' Adds the text fields through the utility, then replaces six display columns with "Not
        ' Applicable" on Final Products rows. Other rows are left as they are.
        Utility.AddTextFieldsToTable(theData)

        For Each thisRow As DataRow In theData.Rows
            If thisRow("FreightType") = "Final Products" Then
                thisRow("EmissionType") = "Not Applicable"
                thisRow("AmountText") = "Not Applicable"
                thisRow("TransportationType") = "Not Applicable"
                thisRow("OneWayDistanceText") = "Not Applicable"
                thisRow("EmissionFactorText") = "Not Applicable"
                thisRow("TotalText") = "Not Applicable"
            End If
        Next

        Return theData


    End Function


    ''' <summary>
    ''' Sets Final Products rows to Not Applicable and fills the Total row with the sums of the other rows.
    ''' </summary>
    ''' <param name="theData">The table of results to process.</param>
    ''' <returns></returns>
    Private Function ProcessTransportationSummaryData( _
     ByVal theData As DataTable) As DataTable
        ' The table returned by the utility replaces the argument, and the rest of the function
        ' works on that table.
        theData = Utility.AddTextFieldsToTable(theData)
        Dim row As DataRow
        For Each row In theData.Rows
            If row("FreightType") = "Final Products" Then
                row("TotalAmountText") = "Not Applicable"
                row("TotalText") = "Not Applicable"
            End If
        Next

        ' Takes the first row whose FreightType is Total. The table must contain one, or indexing
        ' the empty result throws.
        row = theData.Select("FreightType = 'Total'")(0)

        ' The sum excludes Final Products rows, whose values are marked not applicable, and the
        ' Total row itself, so it is not counted twice. Example: two other rows of 10 and 5 plus a
        ' Final Products row of 7 give 15. With no qualifying rows, Compute returns DBNull, which
        ' CDec cannot convert.
        row("TotalAmountText") = Utility.FormatForReport(CDec(theData.Compute("SUM(TotalAmount)", "FreightType <> 'Final Products' AND FreightType <> 'Total'")))


        ' Uses the same filter as the amount sum, so both totals cover exactly the same rows.
        row("TotalText") = Utility.FormatForReport(CDec(theData.Compute("SUM(Total)", "FreightType <> 'Final Products' AND FreightType <> 'Total'")))


        Return theData
    End Function

#End Region


End Class
