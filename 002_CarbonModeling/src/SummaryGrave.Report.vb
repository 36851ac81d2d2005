' Builds the grave-scope report document and refreshes the on-screen summary totals for the
' current model. GenerateReport pulls one data set or table per report section from _DataFacade,
' keyed by Utility.ModelID, and reshapes some of them with added text or total columns. It passes
' each one to a single WordMerge instance with a resource template, so every section goes into the
' one Aspose.Words document built first from the main report data, which is then given its
' appendix and exported to PDF. RefreshCalcs resets cached totals and labels through
' ClearAllFields, then calls the section routines in a fixed order, ending with totals and notes.
Partial Public Class SummaryGrave
    Inherits System.Windows.Forms.UserControl
    Implements SummaryInterface

#Region "REPORT GENERATION"
    ''' <summary>
    ''' CREATE REPORT
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GenerateReport()
        ' One WordMerge instance and the one doc object created by GetMainDocument are shared by
        ' every merge call below, so all sections are written into the same document in the order
        ' of these calls.
        Dim w As New WordMerge
        Dim ds As DataSet
        Dim data As DataTable
        Dim doc As Aspose.Words.Document

        ' Any failure in a query or merge jumps to the handler, and because ExportToPdf is the
        ' last step inside the Try, a partly built document is never exported.
        Try
            'LCF-190 added model version to report data table
            ds = _DataFacade.GetReportData(Utility.ModelID)
            ' The version text is written into the first row of the first table before
            ' GetMainDocument runs, so the main document is built with it, formatted as
            ' Major.Minor.Build.Revision after the word "Version"; the table needs at least one
            ' row and a ModelVersion column.
            ds.Tables(0).Rows(0).Item("ModelVersion") = String.Format("Version {0}.{1}.{2}.{3}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Build, My.Application.Info.Version.Revision)

            'get Main document using reportdata
            doc = w.GetMainDocument(ds)
            ' The ds and data variables are reused for each section, so each merge must finish
            ' with its data before the next query replaces it.
            ds = _DataFacade.GetReportData_LandBasedCarbon(Utility.ModelID)
            w.MultiTableMerge(ds, doc, My.Resources.LBCProject, WordMerge.DocSection.LandBasedCarbonAreas)
            ds = _DataFacade.GetReportData_LandBasedCarbonCalculations(Utility.ModelID)
            w.MultiTableMerge(ds, doc, My.Resources.LBCCalcs, WordMerge.DocSection.LandBasedCarbonCalculations)
            data = _DataFacade.GetLandUseSummaryData(Utility.ModelID)
            ' Blanks both project-carbon values on the Total row before the summary merge, so that
            ' row shows no project-carbon figures; a table without a Total row throws here and
            ' goes to the handler.
            data.Select("AreaName = 'Total'")(0).Item("DiffProjectCarbon") = String.Empty
            data.Select("AreaName = 'Total'")(0).Item("TonsProjectCarbon") = String.Empty
            w.SummaryMerge(data, doc, My.Resources.LBCSummary, WordMerge.DocSection.LandBasedCarbonSummary, Aspose.Words.Orientation.Portrait)

            ds = _DataFacade.GetCarbonInProductReportItems(Utility.ModelID)
            w.MultiTableMerge(ds, doc, My.Resources.CarbonInProduct, WordMerge.DocSection.CarbonInProducts)
            data = _DataFacade.GetCarbonInProductTotals(Utility.ModelID)
            ' Text copies of the numeric totals are added so the template can merge them as plain
            ' strings; ToString turns a DBNull value into an empty string, so missing totals merge
            ' as blanks.
            data.Columns.Add("CarbonInProductsText", GetType(String))
            data.Columns.Add("BiomassCoEqText", GetType(String))
            data.Columns.Add("BiomassCoEqGateText", GetType(String))
            data.Columns.Add("LandfilledCarbonCO2eqText", GetType(String))
            data.Columns.Add("MfgWasteCO2eqText", GetType(String))
            data.Columns.Add("TotalCO2EqText", GetType(String))
            For Each r As DataRow In data.Rows
                r.Item("BiomassCoEqGateText") = r.Item("BiomassCoEqGate").ToString
                r.Item("BiomassCoEqText") = r.Item("BiomassCoEq").ToString
                r.Item("LandfilledCarbonCO2eqText") = r.Item("LandfilledCarbonCO2eq").ToString
                r.Item("TotalCO2EqText") = r.Item("TotalCO2Eq").ToString
                r.Item("MfgWasteCO2eqText") = r.Item("MfgWasteCO2eq").ToString
            Next
            w.SummaryMerge(data, doc, My.Resources.CarbonInProductSummary, WordMerge.DocSection.CarbonInProductsSummary, Aspose.Words.Orientation.Portrait)

            'WordMerge: Manufacturing Detail
            ds = _DataFacade.ManufacturingDetailReport(Utility.ModelID)
            w.MultiTableMerge(ds, doc, My.Resources.ManufacturingDetail, WordMerge.DocSection.ManufacturingDetail)

            'WordMerge: Manufacturing Totals
            data = _DataFacade.EmissionFuelTotal_Get(Utility.ModelID)
            w.SummaryMerge(data, doc, My.Resources.ManufacturingSummary, WordMerge.DocSection.ManufacturingSummary, Aspose.Words.Orientation.Portrait)

            'WordMerge: Import/Export Detail
            data = _DataFacade.EmissionsImport(Utility.ModelID)
            w.SummaryMerge(data, doc, My.Resources.ImportExport, WordMerge.DocSection.ImportExport, Aspose.Words.Orientation.Portrait)

            'WordMerge: Fiber
            ds = Me.GetWoodProductionData
            w.MultiTableMerge(ds, doc, My.Resources.WoodProdNew, WordMerge.DocSection.WoodFiber)

            'WordMerge: Fiber Totals
            data = _DataFacade.FiberProduction_Select(Nothing, Utility.ModelID).Tables(3)
            w.SummaryMerge(data, doc, My.Resources.WoodProdSummary, WordMerge.DocSection.WoodSummary, Aspose.Words.Orientation.Portrait)

            'WordMerge: Other
            data = _DataFacade.GetFuelsTotal(Utility.ModelID)
            ' Assigning Nothing to a Decimal gives 0, so both values stay 0 when their source has
            ' no rows or the value is null.
            Dim valueToDisplay As Decimal = Nothing
            If data.Rows.Count > 0 Then
                ' Sums Total over every row, e.g. rows of 10 and 2.5 give 12.5, which is then
                ' copied onto every row below.
                valueToDisplay = CDec(data.Compute("SUM(Total)", ""))
            End If

            Dim fuelTotal As Decimal = Nothing

            ' The UpTotal of the row described as Fuels becomes fuelTotal; an empty table leaves
            ' it at 0.
            Dim UpTotal As DataTable = _DataFacade.GetOtherTotal(Utility.ModelID)
            If UpTotal.Rows.Count > 0 Then
                If Not IsDBNull(UpTotal.Select("Description ='Fuels'").First.Item("UpTotal")) Then
                    fuelTotal = UpTotal.Select("Description ='Fuels'").First.Item("UpTotal")
                End If
            End If

            ' Each row gets the same two values, so the template can read the grand total and fuel
            ' total from whichever row it merges.
            data.Columns.Add(New DataColumn("UserEnteredTotal", GetType(Decimal)))
            data.Columns.Add(New DataColumn("FuelTotal", GetType(Decimal)))
            For Each r As DataRow In data.Rows
                r.Item("UserEnteredTotal") = valueToDisplay
                r.Item("FuelTotal") = fuelTotal
            Next

            ' The returned table replaces data, and that table is the one merged.
            data = Utility.AddTextFieldsToTable(data)

            w.SummaryMerge(data, doc, My.Resources.OtherDetail, WordMerge.DocSection.OtherDetail, Aspose.Words.Orientation.Portrait)

            'WordMerge: Other Other
            ds = _DataFacade.GetProjectReportCarbonInProductsChemicals(Utility.ModelID)
            ' First pass formats each chemical row to four decimals; TriState.True is the
            ' leading-digit option, so 0.5 is shown as 0.5000. Per-unit is Total times 1000
            ' divided by Quantity, e.g. Total 2 and Quantity 500 give 4.0000.
            For Each table As DataTable In ds.Tables
                For Each row As DataRow In table.Rows
                    row.Item("UserEnteredTotal") = FormatNumber(row.Item("Total"), 4, TriState.True)
                    row.Item("UserEnteredPerUnit") = FormatNumber(row.Item("Total") * 1000 / row.Item("Quantity"), 4, TriState.True)
                    ' When no chemical factor was entered (value 0), the default factor and the
                    ' rounded result are shown in their place.
                    If row.Item("ChemicalFactor") = 0 Then
                        row.Item("DefaultChemicalFactor") = FormatNumber(row.Item("DefaultFactor"), 4, TriState.True)
                        row.Item("ChemicalFactor") = FormatNumber(row.Item("RoundedResults"), 4, TriState.True)
                    End If
                Next
                ' Second pass runs over the table returned by AddTextFieldsToTable, after the
                ' formatted values above are in place.
                table = Utility.AddTextFieldsToTable(table)
                For Each row As DataRow In table.Rows
                    ' Rows not using the calculator, or tables without that column, get "N/A" for
                    ' factor and quantity text; each column is checked first, so tables lacking
                    ' one of them don't throw.
                    If Not table.Columns.Contains("UseCalculator") OrElse row.Item("UseCalculator") = 0 Then
                        If table.Columns.Contains("DefaultChemicalFactorText") Then row.Item("DefaultChemicalFactorText") = "N/A"
                        If table.Columns.Contains("ChemicalFactorText") Then row.Item("ChemicalFactorText") = "N/A"
                        If table.Columns.Contains("ChemicalQuantityText") Then row.Item("ChemicalQuantityText") = "N/A"
                    End If

                    ' Both values are formatted the same way before comparing, so an asterisk
                    ' marks only a difference that shows up in the report, not a difference in
                    ' unseen decimals.
                    If Utility.FormatForReport(CDec(row.Item("RoundedResults"))) <> Utility.FormatForReport(CDec(row.Item("DefaultFactor"))) Then
                        row.Item("UserEnteredPerUnitText") = "*" + row.Item("UserEnteredPerUnitText")
                    End If

                Next
            Next

            ' The whole data set is merged only after both passes have changed every table in it.
            w.MultiTableMerge(ds, doc, My.Resources.OtherUserEnteredDetail, WordMerge.DocSection.OtherUserEnteredDetail)
            data = _DataFacade.GetOtherTotal(Utility.ModelID)
            ' A DataColumn made with no type holds strings, and every row gets the UpTotal of the
            ' Total row, which must exist or the Select indexing throws.
            data.Columns.Add(New DataColumn("SumUpTotal"))

            For Each r As DataRow In data.Rows
                r.Item("SumUpTotal") = data.Select("Description ='Total'")(0).Item("UpTotal")
            Next

            w.SummaryMerge(data, doc, My.Resources.OtherSummary, WordMerge.DocSection.OtherSummary, Aspose.Words.Orientation.Portrait)

            'WordMerge: Emissions detail
            w.SummaryMerge(_DataFacade.GetElectricityEmission(Utility.ModelID).Tables(0), doc, My.Resources.ElectricityDetail, WordMerge.DocSection.Electricity, Aspose.Words.Orientation.Portrait)
            ' GetElectricityEmission is queried again for each of its three tables, one per
            ' section: electricity, steam, then the electricity summary.
            w.SummaryMerge(_DataFacade.GetElectricityEmission(Utility.ModelID).Tables(1), doc, My.Resources.SteamDetail, WordMerge.DocSection.Steam, Aspose.Words.Orientation.Portrait)

            'Summary
            w.SummaryMerge(_DataFacade.GetElectricityEmission(Utility.ModelID).Tables(2), doc, My.Resources.ElectricitySummary, WordMerge.DocSection.ElectricitySummary, Aspose.Words.Orientation.Portrait)

            'WordMerge: Trans back
            data = _DataFacade.GetTransportationData(Utility.ModelID)
            ' Detail and totals both go through ProcessTransportationData before merging, so both
            ' sections are prepared the same way.
            data = ProcessTransportationData(data)
            w.SummaryMerge(data, doc, My.Resources.TransportationDetail, WordMerge.DocSection.TransportationDetail, Aspose.Words.Orientation.Portrait)

            'WordMerge: Trans Totals
            data = _DataFacade.GetTransportationTotal(Utility.ModelID)
            data = ProcessTransportationData(data)
            w.SummaryMerge(data, doc, My.Resources.TransportationSummary, WordMerge.DocSection.TransportationSummary, Aspose.Words.Orientation.Portrait)

            'WordMerge: ProdUse
            data = _DataFacade.GetProductUse(Utility.ModelID).Tables(0)
            ' Table 1 is read as direct totals in its first row and indirect totals in its second;
            ' both pairs are copied onto the first row of table 0 only, so table 0 needs at least
            ' one row and table 1 at least two.
            Dim dtSummaryData1 As DataTable = _DataFacade.GetProductUse(Utility.ModelID).Tables(1)
            data.Columns.Add("DirectTotal", GetType(Decimal))
            data.Columns.Add("DirectEmissions", GetType(Decimal))
            data.Columns.Add("IndirectTotal", GetType(Decimal))
            data.Columns.Add("IndirectEmissions", GetType(Decimal))

            data.Rows(0).Item("DirectTotal") = CDec(dtSummaryData1.Rows(0).Item("Total").ToString)
            data.Rows(0).Item("DirectEmissions") = CDec(dtSummaryData1.Rows(0).Item("Emissions").ToString)
            data.Rows(0).Item("IndirectTotal") = CDec(dtSummaryData1.Rows(1).Item("Total").ToString)
            data.Rows(0).Item("IndirectEmissions") = CDec(dtSummaryData1.Rows(1).Item("Emissions").ToString)

            data = Utility.AddTextFieldsToTable(data)
            w.SummaryMerge(data, doc, My.Resources.ProductUseGrave, WordMerge.DocSection.ProductUse, Aspose.Words.Orientation.Portrait)

            'WordMerge: Wastes EOL Waste Data
            data = _DataFacade.EndOfLifeEmissionSummary(Utility.ModelID).Tables(0)
            data = Utility.AddTextFieldsToTable(data)

            ' The same end-of-life table feeds two sections, each shaped by a different template.
            w.SummaryMerge(data, doc, My.Resources.EndOfLifeProducts, WordMerge.DocSection.EOLProducts, Aspose.Words.Orientation.Portrait)
            w.SummaryMerge(data, doc, My.Resources.EndOfLifeWastes, WordMerge.DocSection.EOLWaste, Aspose.Words.Orientation.Portrait)

            'WordMerge: Wastes EOL Waste Totals
            data = _DataFacade.EndOfLifeEmissionSummary(Utility.ModelID).Tables(1)
            data = Utility.AddTextFieldsToTable(data)
            w.SummaryMerge(data, doc, My.Resources.EndOfLifeSummary, WordMerge.DocSection.EOLTotals, Aspose.Words.Orientation.Portrait)

            'WordMerge: Avoided Recycling
            data = _DataFacade.AvoidedRecycled(Utility.ModelID).Tables(0)
            data = Utility.AddTextFieldsToTable(data)
            w.SummaryMerge(data, doc, My.Resources.AvoidedRecycling, WordMerge.DocSection.AvoidedRecycling, Aspose.Words.Orientation.Portrait)
            ' Both recycling tables merge into the AvoidedRecycling section, each with its own
            ' template, the second after the first.
            data = _DataFacade.AvoidedRecycled(Utility.ModelID).Tables(1)
            data = Utility.AddTextFieldsToTable(data)
            w.SummaryMerge(data, doc, My.Resources.AvoidedRecycling2, WordMerge.DocSection.AvoidedRecycling, Aspose.Words.Orientation.Portrait)

            'WordMerge: AvoidedCombustion
            data = _DataFacade.AvoidedCombusion(Utility.ModelID).Tables(0)
            data = Utility.AddTextFieldsToTable(data)
            w.SummaryMerge(data, doc, My.Resources.AvoidedCombustion, WordMerge.DocSection.AvoidedCombustion, Aspose.Words.Orientation.Portrait)

            'WordMerge: Avoided Exports
            data = _DataFacade.AvoidedExport_List(Utility.ModelID)
            w.SummaryMerge(data, doc, My.Resources.AvoidedExports, WordMerge.DocSection.AvoidedExports, Aspose.Words.Orientation.Portrait)

            'AvoidedAdditional

            data = _DataFacade.AvoidedAdditional_Get(Utility.ModelID)
            w.SummaryMerge(data, doc, My.Resources.AvoidedAdditional, WordMerge.DocSection.AvoidedAdditional, Aspose.Words.Orientation.Portrait)

            'Summary
            w.SimpleMerge(Me.GetSummaryDataset.Tables(0), doc, My.Resources.Summary, WordMerge.DocSection.Summary)
            data = Utility.AddTextFieldsToTable(Me.GetSummaryDataset.Tables(1))
            w.SummaryMerge(data, doc, My.Resources.SummaryDetail, WordMerge.DocSection.SummaryDetail, Aspose.Words.Orientation.Portrait)
            w.SimpleMerge(Me.GetSummaryDataset.Tables(0), doc, My.Resources.SummaryEnd, WordMerge.DocSection.SummaryEnd)

            'WordMerge: Uncertainty
            data = Utility.AddTextFieldsToTable(_UncertaintyData)
            w.SummaryMerge(data, doc, My.Resources.Uncertainty1, WordMerge.DocSection.Uncertainty, Aspose.Words.Orientation.Portrait)

            'save doc
            w.AttachAppendix(doc)
            w.ExportToPdf(doc)

        Catch ex As Exception
            Utility.handleError(ex, "Run Report")
        End Try

    End Sub
#End Region
#Region "Update Emission Values"
    ''' <summary>
    ''' Clears first so no value from an earlier model or run remains, then runs each section
    ''' routine; GetEmissionTotals and GetBiomassCO2Eq run after all section routines, and
    ''' AllNotesEntered runs last.
    ''' </summary>
    Public Sub RefreshCalcs() Implements SummaryInterface.RefreshCalcs


        Me.ClearAllFields()
        Me.UpdateModelInfo()
        Me.GetLandBasedCarbonTotal()
        Me.GetCarbonInProductsTotal()
        Me.GetForestCarbonFlux()
        Me.GetManufacturing()
        Me.GetFiber()
        Me.GetOther()
        Me.GetElectricity()
        Me.GetTransportation()
        Me.GetProdUse()
        Me.GetEndOfLife()
        Me.GetAvoided()
        Me.GetEmissionTotals()
        Me.GetBiomassCO2Eq()
        Me.AllNotesEntered()

    End Sub
    ''' <summary>
    ''' Resets the cached totals to Nothing and every summary label to "0", the integer being turned
    ''' into text on assignment. Wood percent is blanked and every notes and warning label is made
    ''' visible again, so a refresh starts from this same state each time.
    ''' </summary>
    Private Sub ClearAllFields()
        Me._EmissionTotal = Nothing
        Me._EmissionDirectTotal = Nothing
        Me._EmissionIndirectTotal = Nothing
        Me._LandBasedCarbonTotal = Nothing
        Me._CarbonInProductTotal = Nothing
        Me._ForestCarbonFlux = Nothing
        Me._EmissionTotal = Nothing
        Me._EmissionDirectTotal = Nothing
        Me._EmissionIndirectTotal = Nothing
        Me._ManufacturingTotal = Nothing
        Me._ManufacturingDirectTotal = Nothing
        Me._ManufacturingIndirectTotal = Nothing

        Me.LandBasedCarbonLabel.Text = 0
        Me.AvoidedDirectLabel.Text = 0
        Me.AvoidedIndirectLabel.Text = 0
        Me.AvoidedTotalLabel.Text = 0
        Me.EOLTotalLabel.Text = 0
        Me.EOLIndirectLabel.Text = 0
        Me.EOLDirectLabel.Text = 0
        Me.ProdUseDirectLabel.Text = 0
        Me.ProdUseIndirectLabel.Text = 0
        Me.ProdUseTotalLabel.Text = 0
        Me.TransIndirectLabel.Text = 0
        Me.TransTotalLabel.Text = 0
        Me.ElectricityIndirectLabel.Text = 0
        Me.ElectricityTotalLabel.Text = 0
        Me.OtherDirectLabel.Text = 0
        Me.OtherIndirectLabel.Text = 0
        Me.OtherTotalLabel.Text = 0
        Me.FiberIndirectLabel.Text = 0
        Me.FiberTotalLabel.Text = 0
        Me.ManDirectLabel.Text = 0
        Me.ManIndirectLabel.Text = 0
        Me.ManTotalLabel.Text = 0
        Me.LandBasedCarbonLabel.Text = 0
        Me.CarbonInProductLabel.Text = 0
        Me.ForestCarbonFluxLabel.Text = 0
        Me.EmissionDirectLabel.Text = 0
        Me.EmissionIndirectLabel.Text = 0
        Me.EmissionTotalLabel.Text = 0
        Me.BiomassDirectLabel.Text = 0
        Me.BiomassIndirectLabel.Text = 0
        Me.BiomassTotalLabel.Text = 0
        Me.ScopeOneLabel.Text = 0
        Me.ScopeTwoLabel.Text = 0
        Me.ScopeThreeLabel.Text = 0
        Me.WoodPercentLabel.Text = String.Empty

        Me.NotesLabel10.Visible = True
        Me.NotesLabel6.Visible = True
        Me.NotesLabel9.Visible = True
        Me.NotesLabel4.Visible = True
        Me.NotesLabel2.Visible = True
        Me.NotesLabel1.Visible = True
        Me.NotesLabel3.Visible = True
        Me.NotesLabel5.Visible = True
        Me.NotesLabel8.Visible = True
        Me.NotesLabel7.Visible = True
        Me.NotesLabel11.Visible = True
        Me.WoodMissingLabel.Visible = True
        Me.ModelDescriptionLabel.Visible = True


    End Sub
    ''' <summary>
    ''' Adds combustion, recycling, export and indirect additional avoided emissions into one
    ''' indirect sum, and direct additional rows into a direct sum. Each value is rounded to a whole
    ''' number before it is added, and the three avoided labels are written only at the end.
    ''' </summary>
    Private Sub GetAvoided()
        Dim lkupData As Object
        Dim avoidedEmissions As Decimal
        Dim avoidedDirectEmissions As Decimal
        Dim dt As DataTable
        Dim emissionTypeID As Guid
        Dim dr As DataRow()

        'Combustion Total
        dt = _DataFacade.AvoidedCombusion(Utility.ModelID).Tables(1)
        dr = dt.Select("ProductDescription = 'Total'")
        ' The ID of the INDIRECT emission-type lookup is read once and later used to sort each
        ' additional avoided row into indirect or direct.
        lkupData = _DataFacade.GetLookups(False, "EMISSIONTYPE", "INDIRECT").Rows(0).Item("LookupID")
        emissionTypeID = DirectCast(lkupData, Guid)
        If Not IsDBNull(dr(0).Item("AvoidedEmissions")) Then
            ' Decimal.Round with zero places uses banker's rounding, so 2.5 becomes 2 and 3.5
            ' becomes 4 before the value is stored and added.
            Me._AvoidedCombustion = CDec(Decimal.Round(dr(0).Item("AvoidedEmissions"), 0))
            avoidedEmissions += Me._AvoidedCombustion
        End If
        'End Combustion

        'Beginning Recycling Data  LCF-369  "AvoidedRecycled"
        dt = _DataFacade.AvoidedRecycled(Utility.ModelID).Tables(1)
        dr = dt.Select("Source = 'Total'")
        ' The recycling net value is added only when the table has rows and the Total row's value
        ' is not null.
        If dt.Rows.Count > 0 Then
            If Not IsDBNull(dr(0).Item("NetAvoidedCarbon")) Then
                Me._AvoidedRecycled = CDec(Decimal.Round(dr(0).Item("NetAvoidedCarbon"), 0))
                avoidedEmissions += Me._AvoidedRecycled
            End If
        End If
        '******** END RECYCLED  *****************************


        'LCF-359 Beginning additional avoided emissions block
        'Beginning AvoidedExports  
        dt = _DataFacade.AvoidedExport_List(Utility.ModelID)
        If dt.Rows.Count > 0 Then
            If Not IsDBNull(dt.Rows(0).Item("TotalEmissions")) Then
                ' Only the first row's TotalEmissions is counted as the export avoided emissions.
                Me._AvoidedExports = CDec(Decimal.Round(dt.Rows(0).Item("TotalEmissions"), 0))
                avoidedEmissions += Me._AvoidedExports
            End If
        End If
        '******** END AVOIDED EXPORTS  *****************************


        'Begin AvoidedAdditional_Get
        dt = _DataFacade.AvoidedAdditional_Get(Utility.ModelID)
        If dt.Rows.Count > 0 Then
            ' The null check looks only at the first row; when it passes, every row is then sorted
            ' and added.
            If Not IsDBNull(dt.Rows(0).Item("AvoidedEmissions")) Then

                For Each laRow As DataRow In dt.Rows

                    'LCF-406 Need to subtract Avoided Emissions from Gross Emissions for Indirect Avoided
                    'LCF-411 Set both Direct and Indirect Avoided Emissions, sum each for total Direct and Total Indirect emissions
                    'Indirect Avoided
                    If emissionTypeID = DirectCast(laRow.Item("EmissionTypeID"), Guid) Then
                        Me._AvoidedOtherIndirect = CDec(Decimal.Round(laRow.Item("AvoidedEmissions"), 0))
                        avoidedEmissions += Me._AvoidedOtherIndirect
                    Else
                        ' direct avoided emissions
                        Me._AvoidedOtherDirect = CDec(Decimal.Round(laRow.Item("AvoidedEmissions"), 0))
                        avoidedDirectEmissions += Me._AvoidedOtherDirect
                    End If
                Next

            End If
        End If
        'LCF-359 end additional avoided emissions block

        ' *****LCF-204 Put summary table display data here
        'note indirect totals not shown in summary table included to provide totals that take the direct total into account with the indirect
        If (avoidedEmissions + avoidedDirectEmissions) <> 0 Then
            Me.AvoidedDirectLabel.Text = avoidedDirectEmissions.ToString
            Me.AvoidedIndirectLabel.Text = avoidedEmissions.ToString
            Me.AvoidedTotalLabel.Text = (avoidedEmissions + avoidedDirectEmissions).ToString
        End If

    End Sub
#End Region
End Class
