' Builds the wood production report data. Each table returned by FiberProduction_Report gets
' string Text columns, and each row then has its fuel, fire and chemical emission values formatted
' and combined into per-unit and total figures. GetWoodProductionData drives a fixed per-row
' order, because later steps read Text columns that earlier steps wrote, and some of them
' overwrite those columns. Rows whose FuelIntensity is Low, Medium or High Management Intensity
' skip the detailed fire and chemical inputs and get flat per-unit values of 0, 5 or 10.
' Arithmetic runs on string cells converted back to Decimal, so text written by
' Utility.FormatForReport must stay numeric.
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Data
Imports Telerik.WinControls
Imports System.Configuration

Partial Public Class SummaryGrave
    Inherits System.Windows.Forms.UserControl
    Implements SummaryInterface

    ''' <summary>
    ''' Fills the fire Text columns for one row, then derives per-unit, per-unit-times-quantity and
    ''' tonne totals from them.
    ''' </summary>
    Private Sub CalculateFireValues(ByVal myTempRow As DataRow)
        Dim fuelIntensityTest As Object = myTempRow("FuelIntensity")

        ' The three management intensity rows carry no burn inputs, so their input columns read
        ' "N/A". Their emissions still come out numeric below, from the flat per-unit values.
        If fuelIntensityTest = "Low Management Intensity" OrElse fuelIntensityTest = "Medium Management Intensity" OrElse fuelIntensityTest = "High Management Intensity" Then
            myTempRow("FireWoodDensityText") = "N/A"
            myTempRow("FireBiomassFactorText") = "N/A"
            myTempRow("FireFractionBurnedText") = "N/A"
            myTempRow("FireTonnesBurnedText") = "N/A"
            myTempRow("FireBurnType") = "N/A"
            myTempRow("FireEmissionFactorCH4Text") = "N/A"
            myTempRow("FireEmissionFactorN2OText") = "N/A"
        Else
            ' A burn type means real fire inputs exist. Without one, every input is written as a
            ' formatted zero, so the formula in GetFireEmissionsPerUnit yields zero.
            If Not myTempRow("FireBurnTypeID").Equals(DBNull.Value) Then
                ' Wood density and biomass factor come from application settings, not from the
                ' row.
                myTempRow("FireWoodDensityText") = Utility.FormatForReport(CType(ConfigurationManager.AppSettings("WoodDensityDefault"), Decimal))
                myTempRow("FireBiomassFactorText") = Utility.FormatForReport(CType(ConfigurationManager.AppSettings("BiomassDefault"), Decimal))
                myTempRow("FireFractionBurnedText") = Utility.FormatForReport(CDec(myTempRow("FireFractionBurned")))
                myTempRow("FireTonnesBurnedText") = Utility.FormatForReport(CDec(myTempRow("FireTonnesBurned")))
                ' Select(...)(0) needs a SystemLookups row whose LookupID matches the burn type,
                ' or indexing the empty result throws.
                Dim burnType As String = Utility.SystemLookups.Select("LookupID = '" + myTempRow("FireBurnTypeID").ToString + "'")(0)("Information").ToString
                myTempRow("FireEmissionFactorCH4Text") = Utility.FormatForReport(CDec(myTempRow("FireEmissionFactorCH4")))
                myTempRow("FireEmissionFactorN2OText") = Utility.FormatForReport(CDec(myTempRow("FireEmissionFactorN2O")))
            Else
                myTempRow("FireWoodDensityText") = Utility.FormatForReport(0)
                myTempRow("FireBiomassFactorText") = Utility.FormatForReport(0)
                myTempRow("FireFractionBurnedText") = Utility.FormatForReport(0)
                myTempRow("FireTonnesBurnedText") = Utility.FormatForReport(0)
                myTempRow("FireEmissionFactorCH4Text") = Utility.FormatForReport(0)
                myTempRow("FireEmissionFactorN2OText") = Utility.FormatForReport(0)
            End If
        End If

        ' GetFireEmissionsPerUnit must run after the Text inputs above are set, because its
        ' formula reads them.
        myTempRow("FireEmissionsPerUnitText") = GetFireEmissionsPerUnit(myTempRow)
        ' Late binding multiplies the two cells after converting the text to numbers. For example,
        ' a Medium row with Quantity 20 gives 5 × 20 = 100.
        myTempRow("FireEmissionsPerUnitCO2EqText") = Utility.FormatForReport(CDec((myTempRow("FireEmissionsPerUnitText") * myTempRow("Quantity"))))
        ' Divides by 1000 to turn the per-unit-times-quantity figure into tonnes, so the 100 above
        ' becomes 0.1.
        myTempRow("FireTotalEmissionsText") = Utility.FormatForReport(CDec(myTempRow("FireEmissionsPerUnitCO2EqText") / 1000))

    End Sub

    ''' <summary>
    ''' Returns the fire per-unit figure as formatted text. The branch is chosen by FuelIntensity
    ''' first and Quantity second.
    ''' </summary>
    Private Function GetFireEmissionsPerUnit(ByVal tempRow As DataRow) As String
        ' The GWP factors are taken from the first project row for the current model, so the
        ' formula branch needs at least one row.
        Dim SequestrationData As DataTable = _DataFacade.GetProjects(Utility.ModelID)
        Dim fuelIntensityTest As Object = tempRow("FuelIntensity")

        If fuelIntensityTest = "Low Management Intensity" Then
            GetFireEmissionsPerUnit = Utility.FormatForReport(0)
        ElseIf fuelIntensityTest = "Medium Management Intensity" Then
            GetFireEmissionsPerUnit = Utility.FormatForReport(5)
        ElseIf fuelIntensityTest = "High Management Intensity" Then
            GetFireEmissionsPerUnit = Utility.FormatForReport(10)
        ElseIf CDec(tempRow("Quantity")) = 0 Then
            GetFireEmissionsPerUnit = Utility.FormatForReport(0)
        Else
            ' Per unit = (CH4 factor × GWP methane + N2O factor × GWP nitrous) × tonnes burned /
            ' Quantity. It reads the formatted Text columns, so CalculateFireValues must fill them
            ' first.
            GetFireEmissionsPerUnit = Utility.FormatForReport((((CDec(tempRow("FireEmissionFactorCH4Text")) * CDec(SequestrationData.Rows(0).Item("GwpMethane"))) + (CDec(tempRow("FireEmissionFactorN2OText")) * CDec(SequestrationData.Rows(0).Item("GwpNitrous")))) * (CDec(tempRow("FireTonnesBurnedText")) / CDec(tempRow("Quantity")))))
        End If

    End Function

    ''' <summary>
    ''' Returns the chemical per-unit figure, using the same flat values and zero-quantity guard as
    ''' the fire version.
    ''' </summary>
    Private Function GetChemicalEmissionsPerUnit(ByVal tempRow As DataRow) As String
        Dim fuelIntensityTest As Object = tempRow("FuelIntensity")

        If fuelIntensityTest = "Low Management Intensity" Then
            GetChemicalEmissionsPerUnit = Utility.FormatForReport(0)
        ElseIf fuelIntensityTest = "Medium Management Intensity" Then
            GetChemicalEmissionsPerUnit = Utility.FormatForReport(5)
        ElseIf fuelIntensityTest = "High Management Intensity" Then
            GetChemicalEmissionsPerUnit = Utility.FormatForReport(10)
        ElseIf CDec(tempRow("Quantity")) = 0 Then
            GetChemicalEmissionsPerUnit = Utility.FormatForReport(0)
        Else
            ' ChemicalEmissionsKgCO2EqText still holds the row total in kg at this point, as
            ' ChemicalEmissions × 1000. For example, 0.5 tonnes and Quantity 4 give 500 / 4 = 125
            ' per unit.
            GetChemicalEmissionsPerUnit = Utility.FormatForReport(CDec(tempRow("ChemicalEmissionsKgCO2EqText") / CDec(tempRow("Quantity"))))
        End If
    End Function

    ''' <summary>
    ''' Formats the chemical inputs, then derives per-unit and total chemical emissions.
    ''' ChemicalEmissionsKgCO2EqText is used twice: first as the input total, then as the output.
    ''' </summary>
    Private Sub CalculateChemicalValues(ByVal myTempRow As DataRow)
        Dim fuelIntensityTest As Object = myTempRow("FuelIntensity")

        ' These columns become "N/A", but the three columns rewritten after this block end up
        ' numeric from the flat per-unit values.
        If fuelIntensityTest = "Low Management Intensity" OrElse fuelIntensityTest = "Medium Management Intensity" OrElse fuelIntensityTest = "High Management Intensity" Then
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
            ' Converts tonnes to kg, giving the total that GetChemicalEmissionsPerUnit divides by
            ' Quantity.
            myTempRow("ChemicalEmissionsKgCO2EqText") = Utility.FormatForReport(CDec(myTempRow("ChemicalEmissionsText")) * 1000)
        End If
        ' Must run between the two writes of ChemicalEmissionsKgCO2EqText, because it reads the
        ' first value.
        myTempRow("ChemicalEmissionsKgText") = GetChemicalEmissionsPerUnit(myTempRow)
        ' Per unit × Quantity rebuilds the kg total, so 125 × 4 returns 500 in the example above.
        myTempRow("ChemicalEmissionsKgCO2EqText") = Utility.FormatForReport(CDec(myTempRow("ChemicalEmissionsKgText") * myTempRow("Quantity")))
        ' Divides by 1000 to give tonnes, so 500 kg becomes 0.5.
        myTempRow("ChemicalEmissionsText") = Utility.FormatForReport(CDec(myTempRow("ChemicalEmissionsKgCO2EqText") / 1000))

    End Sub

    ''' <summary>
    ''' Columns.Add with only a name creates String columns, so every value stored here is text.
    ''' Adding a name that already exists throws, so this runs once per table.
    ''' </summary>
    Private Sub AddReportColumns(ByVal myTable As DataTable)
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
        myTable.Columns.Add("FireEmissionsPerUnitCO2EqText")   'Emissions per unit in CO2eq
        myTable.Columns.Add("FireTotalEmissionsText")
        myTable.Columns.Add("ChemicalEmissionFactorText")
        myTable.Columns.Add("ChemicalUpstreamEmissionsText")
        myTable.Columns.Add("ChemicalEmissionsCO2EqText")
        myTable.Columns.Add("ChemicalEmissionsKgText")
        myTable.Columns.Add("ChemicalEmissionsKgCO2EqText")
        myTable.Columns.Add("ChemicalEmissionsText")   'Tonnes CO2eq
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
    ''' Sums the fuel, chemical and fire per-unit figures, counting any "N/A" part as zero. For
    ''' example, a Medium row with fuel 3 gives 3 + 5 + 5 = 13.
    ''' </summary>
    Private Sub GetTotalEmissionsPerUnit(ByVal myTempRow As DataRow)
        Dim firePerUnit, chemicalPerUnit, fuelPerUnit As Decimal

        ' The Decimal locals start at zero, and the string cell is converted to Decimal only when
        ' it holds a number.
        If myTempRow("FuelEmissionsPerUnitText") <> "N/A" Then
            fuelPerUnit = myTempRow("FuelEmissionsPerUnitText")
        End If

        If myTempRow("ChemicalEmissionsKgText") <> "N/A" Then
            chemicalPerUnit = myTempRow("ChemicalEmissionsKgText")
        End If

        If myTempRow("FireEmissionsPerUnitText") <> "N/A" Then
            firePerUnit = myTempRow("FireEmissionsPerUnitText")
        End If

        myTempRow("TotalEmissionPerUnitText") = Utility.FormatForReport(fuelPerUnit + chemicalPerUnit + firePerUnit)

    End Sub

    ''' <summary>
    ''' Sums the three per-unit × Quantity figures in the same way, skipping "N/A" parts, to give
    ''' the row's combined kg value.
    ''' </summary>
    Private Sub GetTotalEmissionsPerUnitCOEq(ByVal myTempRow As DataRow)
        Dim chemicalPerUnit, firePerUnit, fuelPerUnit As Decimal

        If myTempRow("FuelEmissionCO2eqText") <> "N/A" Then
            fuelPerUnit = myTempRow("FuelEmissionCO2eqText")
        End If

        If myTempRow("FireEmissionsPerUnitCO2EqText") <> "N/A" Then
            firePerUnit = myTempRow("FireEmissionsPerUnitCO2EqText")
        End If

        If myTempRow("ChemicalEmissionsKgCO2EqText") <> "N/A" Then
            chemicalPerUnit = myTempRow("ChemicalEmissionsKgCO2EqText")
        End If

        myTempRow("TotalEmissionsPerUnitCO2EqText") = Utility.FormatForReport(fuelPerUnit + chemicalPerUnit + firePerUnit)

    End Sub

    ''' <summary>
    ''' Loads the fiber production report for the current model and runs the per-row calculation
    ''' chain on every table.
    ''' </summary>
    Private Function GetWoodProductionData() As DataSet
        Dim resultsData As DataSet  'The data to be returned from the QueryGrave
        resultsData = _DataFacade.FiberProduction_Report(Utility.ModelID)

        'Add the text columns.
        For Each table As DataTable In resultsData.Tables
            ' The Text columns must exist before any Calculate step writes to them.
            AddReportColumns(table)

            For Each projectDataRow As DataRow In table.Rows

                'Fuel 
                CalculateFuelDefaults(projectDataRow)
                ' Fuel runs before the totals because GetTotalEmissionsPerUnit and
                ' GetTotalEmissionsPerUnitCOEq read the fuel Text columns.
                CalculateFuelValues(projectDataRow)

                'Fire
                CalculateFireDefaults(projectDataRow)
                ' Fire defaults are set before fire values for the same row.
                CalculateFireValues(projectDataRow)

                'Chemical
                CalculateChemicalValues(projectDataRow)

                'TotalEmissions
                GetTotalEmissionsPerUnit(projectDataRow)
                ' The combined per-unit × Quantity value must be set before the next line divides
                ' it by 1000 to give the row's total tonnes.
                GetTotalEmissionsPerUnitCOEq(projectDataRow)
                projectDataRow("TotalEmissionsText") = Utility.FormatForReport(CDec(projectDataRow("TotalEmissionsPerUnitCO2EqText")) / 1000)

            Next
        Next

        Return resultsData

    End Function

    ''' <summary>
    ''' Hands the transportation table to Utility.AddTextFieldsToTable and returns that result.
    ''' </summary>
    Private Function ProcessTransportationData(ByVal theData As DataTable) As DataTable

        Return Utility.AddTextFieldsToTable(theData)  'Add TEXT fields to the table for reporting.
    End Function

End Class
