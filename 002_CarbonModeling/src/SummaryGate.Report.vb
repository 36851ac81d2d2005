' Builds the model's PDF report and refreshes the on-screen summary figures for the model
' identified by Utility.ModelID. GenerateReport pulls each section's data through _DataFacade and
' reshapes some tables by adding text columns or replacing values with "N/A" or blanks. It then
' merges each table into a single Aspose.Words document with a WordMerge instance, in report
' order, and finally attaches the appendix and exports a PDF. RefreshCalcs first resets the stored
' totals and labels with ClearAllFields, then runs a fixed sequence of section getters, of which
' GetAvoided fills the avoided-emission labels.
Imports DataFacade

Partial Public Class SummaryGate
    Inherits UserControl
    Implements SummaryInterface

    '***code to generate report
    Private Sub GenerateReport()
        ' One WordMerge instance is used for every step, and each merge writes into the same doc,
        ' so the sections appear in the order of the calls below.
        Dim wm As New WordMerge
        Dim ds As DataSet
        Dim ds2 As DataSet
        Dim doc As Aspose.Words.Document
        Dim dt As DataTable

        Try


            '************************************************************************
            '* Main Document (0. Introduction)
            '***************************************************************************
            ds = _DataFacade.GetReportData(Utility.ModelID)
            ds.Tables(0).Rows(0.0)("ModelVersion") = String.Format("Version {0}.{1}.{2}.{3}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Build, My.Application.Info.Version.Revision)

            ' GetMainDocument creates the document that every later merge appends to, so it has to
            ' run before any other merge.
            doc = wm.GetMainDocument(ds)

            ds = _DataFacade.GetReportData_LandBasedCarbon(Utility.ModelID)
            ' MultiTableMerge takes the whole DataSet, a template from the project resources and
            ' the section to fill.
            wm.MultiTableMerge(ds, doc, My.Resources.LBCProject, WordMerge.DocSection.LandBasedCarbonAreas)

            ds = _DataFacade.GetReportData_LandBasedCarbonCalculations(Utility.ModelID)
            wm.MultiTableMerge(ds, doc, My.Resources.LBCCalcs, WordMerge.DocSection.LandBasedCarbonCalculations)

            dt = _DataFacade.GetLandUseSummaryData(Utility.ModelID)
            ' Blanks the project carbon values on the Total row before merging. Select returns an
            ' array, so a table with no Total row throws here and the Catch below stops the whole
            ' report.
            dt.Select("AreaName = 'Total'")(0.0)("DiffProjectCarbon") = String.Empty
            dt.Select("AreaName = 'Total'")(0.0)("TonsProjectCarbon") = String.Empty
            wm.SummaryMerge(dt, doc, My.Resources.LBCSummary, WordMerge.DocSection.LandBasedCarbonSummary, Aspose.Words.Orientation.Landscape)

            ds = _DataFacade.GetCarbonInProductReportItems(Utility.ModelID)
            wm.MultiTableMerge(ds, doc, My.Resources.CarbonInProduct, WordMerge.DocSection.CarbonInProducts)

            dt = _DataFacade.GetCarbonInProductTotals(Utility.ModelID)
            ' Adds string columns for the template to display. The loop fills only some of them.
            dt.Columns.Add("CarbonInProductsText", GetType(String))
            dt.Columns.Add("BiomassCoEqText", GetType(String))
            dt.Columns.Add("BiomassCoEqGateText", GetType(String))
            dt.Columns.Add("LandfilledCarbonCO2eqText", GetType(String))
            dt.Columns.Add("MfgWasteCO2eqText", GetType(String))
            dt.Columns.Add("TotalCO2EqText", GetType(String))
            ' For each row, the gate biomass value and the manufacturing waste value are copied as
            ' text, and the waste value also serves as TotalCO2EqText. Biomass and landfilled
            ' carbon read "not applicable".
            For Each drow As DataRow In dt.Rows
                drow("BiomassCoEqGateText") = drow("BiomassCoEqGate").ToString()
                drow("BiomassCoEqText") = "not applicable"
                drow("LandfilledCarbonCO2eqText") = "not applicable"
                drow("TotalCO2EqText") = drow("MfgWasteCO2eq").ToString()
                drow("MfgWasteCO2eqText") = drow("MfgWasteCO2eq").ToString()

            Next
            wm.SummaryMerge(dt, doc, My.Resources.CarbonInProductSummary, WordMerge.DocSection.CarbonInProductsSummary, Aspose.Words.Orientation.Landscape)


            ds = _DataFacade.ManufacturingDetailReport(Utility.ModelID)
            wm.MultiTableMerge(ds, doc, My.Resources.ManufacturingDetail, WordMerge.DocSection.ManufacturingDetail)

            dt = _DataFacade.EmissionFuelTotal_Get(Utility.ModelID)
            wm.SummaryMerge(dt, doc, My.Resources.ManufacturingSummary, WordMerge.DocSection.ManufacturingSummary, Aspose.Words.Orientation.Landscape)

            dt = _DataFacade.EmissionsImport(Utility.ModelID)
            wm.SummaryMerge(dt, doc, My.Resources.ImportExport, WordMerge.DocSection.ImportExport, Aspose.Words.Orientation.Landscape)

            ds2 = GetWoodProductionData()
            wm.MultiTableMerge(ds2, doc, My.Resources.WoodProdNew, WordMerge.DocSection.WoodFiber)

            ' Passes Guid.Empty as the first argument and uses only the fourth table of the result
            ' as the wood summary.
            dt = _DataFacade.FiberProduction_Select(Guid.Empty, Utility.ModelID).Tables(3)
            wm.SummaryMerge(dt, doc, My.Resources.WoodProdSummary, WordMerge.DocSection.WoodSummary, Aspose.Words.Orientation.Landscape)

            dt = _DataFacade.GetFuelsTotal(Utility.ModelID)
            Dim UserEnteredTotal As Decimal = 0
            If dt.Rows.Count > 0 Then
                ' Compute returns an Object, which is implicitly converted to Decimal. The
                ' row-count guard keeps the total at 0 for an empty table.
                UserEnteredTotal = dt.Compute("SUM(Total)", "")
            End If
            Dim FuelTotal As Decimal = 0
            'Get Fuels total from the other totals table
            Dim ghgdt As DataTable = _DataFacade.GetOtherTotal(Utility.ModelID)
            ' When the other-totals table has rows, it must contain a Fuels row or indexing the
            ' Select result throws. FuelTotal stays 0 when that row's UpTotal is DBNull.
            If ghgdt.Rows.Count > 0 AndAlso Not IsDBNull(ghgdt.Select("Description ='Fuels'")(0)("UpTotal")) Then
                FuelTotal = ghgdt.Select("Description ='Fuels'")(0)("UpTotal")
            End If
            ' Both totals are copied onto every fuel row so the template can print them next to
            ' the detail lines.
            dt.Columns.Add(New DataColumn("UserEnteredTotal", GetType(Decimal)))
            dt.Columns.Add(New DataColumn("FuelTotal", GetType(Decimal)))
            For Each drow As DataRow In dt.Rows
                drow("UserEnteredTotal") = UserEnteredTotal
                drow("FuelTotal") = FuelTotal
            Next

            ' The result is assigned back because AddTextFieldsToTable returns the table that the
            ' merge should use. Later code writes to "...Text" columns only after this call.
            dt = Utility.AddTextFieldsToTable(dt)
            wm.SummaryMerge(dt, doc, My.Resources.OtherDetail, WordMerge.DocSection.OtherDetail, Aspose.Words.Orientation.Landscape)

            'For Each table, format numbers to 4 places and add *
            ds = _DataFacade.GetProjectReportCarbonInProductsChemicals(Utility.ModelID)
            For Each table As DataTable In ds.Tables
                For Each row As DataRow In table.Rows
                    ' FormatNumber with 4 decimals, a leading zero, no parentheses for negatives
                    ' and no digit grouping turns 1234.5 into "1234.5000".
                    row("UserEnteredTotal") = FormatNumber(row("Total"), 4, TriState.True, TriState.False, TriState.False)
                    ' Per-unit value is Total × 1000 / Quantity. For example, Total 2 and Quantity
                    ' 500 give "4.0000".
                    row("UserEnteredPerUnit") = FormatNumber(row("Total") * 1000 / row("Quantity"), 4, TriState.True, TriState.False, TriState.False)
                    ' When no chemical factor was entered (0), the default factor and the rounded
                    ' calculated result are shown in its place.
                    If row("ChemicalFactor") = 0 Then
                        row("DefaultChemicalFactor") = FormatNumber(row("DefaultFactor"), 4, TriState.True, TriState.False, TriState.False)
                        row("ChemicalFactor") = FormatNumber(row("RoundedResults"), 4, TriState.True, TriState.False, TriState.False)
                    End If

                Next
                ' The text columns are added only after the numeric fields are formatted, and the
                ' second pass works on the returned table, where those columns exist.
                table = Utility.AddTextFieldsToTable(table)
                For Each row As DataRow In table.Rows
                    ' Rows that do not use the calculator show "N/A" for the factor and quantity
                    ' text.
                    If row("UseCalculator") = 0 Then
                        row("DefaultChemicalFactorText") = "N/A"
                        row("ChemicalFactorText") = "N/A"
                        row("ChemicalQuantityText") = "N/A"
                    End If
                    ' Compares the report-formatted strings rather than the raw numbers, so a
                    ' difference that vanishes at display precision does not add the "*" marker.
                    If Utility.FormatForReport(row("RoundedResults")) <> Utility.FormatForReport(row("DefaultFactor")) Then
                        row("UserEnteredPerUnitText") = "*" + row("UserEnteredPerUnitText")
                    End If

                Next
            Next
            ' Merges the chemical rows after the formatting and marking above.
            wm.MultiTableMerge(ds, doc, My.Resources.OtherUserEnteredDetail, WordMerge.DocSection.OtherUserEnteredDetail)

            dt = _DataFacade.GetOtherTotal(Utility.ModelID)
            ' A DataColumn created with only a name holds strings. Every row gets the Total row's
            ' UpTotal so the template can show the grand total, which requires a Total row to
            ' exist.
            dt.Columns.Add(New DataColumn("SumUpTotal"))
            For Each drow As DataRow In dt.Rows
                drow("SumUpTotal") = dt.Select("Description ='Total'")(0)("UpTotal")
            Next
            wm.SummaryMerge(dt, doc, My.Resources.OtherSummary, WordMerge.DocSection.OtherSummary, Aspose.Words.Orientation.Landscape)

            'get detail electric report data
            wm.SummaryMerge(_DataFacade.GetElectricityEmission(Utility.ModelID).Tables(0), doc, My.Resources.ElectricityDetail, WordMerge.DocSection.Electricity, Aspose.Words.Orientation.Landscape)

            'get detail steam report data
            wm.SummaryMerge(_DataFacade.GetElectricityEmission(Utility.ModelID).Tables(1), doc, My.Resources.SteamDetail, WordMerge.DocSection.Steam, Aspose.Words.Orientation.Landscape)
            'get electricity summary report data
            wm.SummaryMerge(_DataFacade.GetElectricityEmission(Utility.ModelID).Tables(2), doc, My.Resources.ElectricitySummary, WordMerge.DocSection.ElectricitySummary, Aspose.Words.Orientation.Landscape)

            'get transportation summary report data
            dt = _DataFacade.GetTransportationData(Utility.ModelID)
            ' The transportation rows are reshaped by ProcessTransportationData before merging,
            ' and the table it returns is the one used.
            dt = ProcessTransportationData(dt)

            wm.SummaryMerge(dt, doc, My.Resources.TransportationDetail, WordMerge.DocSection.TransportationDetail, Aspose.Words.Orientation.Landscape)


            dt = _DataFacade.GetTransportationTotal(Utility.ModelID)
            ' The transportation totals are likewise replaced by the table
            ' ProcessTransportationSummaryData returns.
            dt = ProcessTransportationSummaryData(dt)
            wm.SummaryMerge(dt, doc, My.Resources.TransportationSummary, WordMerge.DocSection.TransportationSummary, Aspose.Words.Orientation.Landscape)

            'Get product use data
            dt = _DataFacade.GetProductUse(Utility.ModelID).Tables(0)
            ' Text fields are added once here and again after the four Decimal columns, so those
            ' new columns also get the Text counterparts written in the loop.
            dt = Utility.AddTextFieldsToTable(dt)
            dt.Columns.Add("DirectTotal", GetType(Decimal))
            dt.Columns.Add("DirectEmissions", GetType(Decimal))
            dt.Columns.Add("IndirectTotal", GetType(Decimal))
            dt.Columns.Add("IndirectEmissions", GetType(Decimal))
            dt = Utility.AddTextFieldsToTable(dt)

            ' Every product-use row has all of its amount text fields set to "N/A".
            For Each drow As DataRow In dt.Rows
                drow("TotalText") = "N/A"
                drow("EmissionsText") = "N/A"
                drow("EmissionTypeText") = "N/A"
                drow("DirectTotalText") = "N/A"
                drow("DirectEmissionsText") = "N/A"
                drow("IndirectTotalText") = "N/A"
                drow("IndirectEmissionsText") = "N/A"
            Next
            wm.SummaryMerge(dt, doc, My.Resources.ProductUseTemplate, WordMerge.DocSection.ProductUse, Aspose.Words.Orientation.Landscape)

            'Get End Of Life data
            dt = _DataFacade.EndOfLifeEmissionSummary(Utility.ModelID).Tables(0)
            dt = Utility.AddTextFieldsToTable(dt)
            ' Each end-of-life row shows "N/A" for the landfill fraction, methane and discarded
            ' emission text.
            For Each eolrow As DataRow In dt.Rows
                eolrow("FractionLandFilledText") = "N/A"
                eolrow("MethaneReleasedCO2EqText") = "N/A"
                eolrow("DiscardedEmissionText") = "N/A"
            Next
            ' The same end-of-life table fills two sections, products and wastes, each with its
            ' own template.
            wm.SummaryMerge(dt, doc, My.Resources.EndOfLifeProducts, WordMerge.DocSection.EOLProducts, Aspose.Words.Orientation.Landscape)
            wm.SummaryMerge(dt, doc, My.Resources.EndOfLifeWastes, WordMerge.DocSection.EOLWaste, Aspose.Words.Orientation.Landscape)

            ' The second table of the same end-of-life summary holds the totals for their own
            ' section.
            dt = _DataFacade.EndOfLifeEmissionSummary(Utility.ModelID).Tables(1)

            'Added formatting
            dt = Utility.AddTextFieldsToTable(dt)


            wm.SummaryMerge(dt, doc, My.Resources.EndOfLifeSummary, WordMerge.DocSection.EOLTotals, Aspose.Words.Orientation.Landscape)


            'Get avoided recycling data
            dt = _DataFacade.AvoidedRecycled(Utility.ModelID).Tables(0)
            ' Text fields are added to the avoided-recycling detail before merging.
            dt = Utility.AddTextFieldsToTable(dt)

            wm.SummaryMerge(dt, doc, My.Resources.AvoidedRecycling, WordMerge.DocSection.AvoidedRecycling, Aspose.Words.Orientation.Landscape)

            dt = _DataFacade.AvoidedRecycled(Utility.ModelID).Tables(1)
            ' The second avoided-recycling table goes into the same AvoidedRecycling section with
            ' a separate template, without added text fields.
            wm.SummaryMerge(dt, doc, My.Resources.AvoidedRecycling2, WordMerge.DocSection.AvoidedRecycling, Aspose.Words.Orientation.Landscape)


            ' Avoided combustion rows get text fields, then all four amount texts are set to
            ' "N/A".
            dt = _DataFacade.AvoidedCombusion(Utility.ModelID).Tables(0)
            dt = Utility.AddTextFieldsToTable(dt)
            For Each drow As DataRow In dt.Rows
                drow("QuantityBurnedEOLText") = "N/A"
                drow("ReportEnergyContentText") = "N/A"
                drow("FuelReplacedText") = "N/A"
                drow("AvoidedEmissionsText") = "N/A"
            Next
            wm.SummaryMerge(dt, doc, My.Resources.AvoidedCombustion, WordMerge.DocSection.AvoidedCombustion, Aspose.Words.Orientation.Landscape)

            'Added avoided exports to the report
            dt = _DataFacade.AvoidedExport_List(Utility.ModelID)
            ' Avoided exports and additional avoided emissions are merged as returned, without
            ' reshaping.
            wm.SummaryMerge(dt, doc, My.Resources.AvoidedExports, WordMerge.DocSection.AvoidedExports, Aspose.Words.Orientation.Landscape)


            'Added additional avoided emissions
            dt = _DataFacade.AvoidedAdditional_Get(Utility.ModelID)
            wm.SummaryMerge(dt, doc, My.Resources.AvoidedAdditional, WordMerge.DocSection.AvoidedAdditional, Aspose.Words.Orientation.Landscape)


            'Add Summary Data
            wm.SimpleMerge(GetSummaryDataset().Tables(0), doc, My.Resources.SummaryGate, WordMerge.DocSection.Summary)
            ' GetSummaryDataset is called again for each use. Its first table is merged before and
            ' after this detail table, around the SummaryDetail section.
            dt = Utility.AddTextFieldsToTable(GetSummaryDataset().Tables(1))
            ' Requires a row described as product use, or indexing the Select result throws and
            ' the report stops.
            dt.Select("Description = '8. Emissions - Product Use'")(0.0)("DirectText") = "N/A"
            dt.Select("Description = '8. Emissions - Product Use'")(0.0)("IndirectText") = "N/A"
            dt.Select("Description = '8. Emissions - Product Use'")(0.0)("TotalText") = "N/A"
            wm.SummaryMerge(dt, doc, My.Resources.SummaryDetail, WordMerge.DocSection.SummaryDetail, Aspose.Words.Orientation.Landscape)
            wm.SimpleMerge(GetSummaryDataset().Tables(0), doc, My.Resources.SummaryEnd, WordMerge.DocSection.SummaryEnd)


            ' Uses the _UncertaintyData field as already loaded. The product-use element row must
            ' exist for the seven "N/A" assignments below.
            dt = Utility.AddTextFieldsToTable(_UncertaintyData)
            dt.Select("Element = 'Emissions associated with product use'")(0.0)("DefaultMinText") = "N/A"
            dt.Select("Element = 'Emissions associated with product use'")(0.0)("DefaultMaxText") = "N/A"
            dt.Select("Element = 'Emissions associated with product use'")(0.0)("UserMinText") = "N/A"
            dt.Select("Element = 'Emissions associated with product use'")(0.0)("UserMaxText") = "N/A"
            dt.Select("Element = 'Emissions associated with product use'")(0.0)("MidRangeEstimateText") = "N/A"
            dt.Select("Element = 'Emissions associated with product use'")(0.0)("EstRangeMinText") = "N/A"
            dt.Select("Element = 'Emissions associated with product use'")(0.0)("EstRangeMaxText") = "N/A"
            wm.SummaryMerge(dt, doc, My.Resources.Uncertainty1, WordMerge.DocSection.Uncertainty, Aspose.Words.Orientation.Landscape)

            '****************************************************
            'Append Appendix
            '***************************************************
            wm.AttachAppendix(doc)


            '****************************************************
            'Save PDF
            '***************************************************
            wm.ExportToPdf(doc)


        Catch ex As Exception
            ' The PDF export is the last step inside the Try, so any failure in an earlier section
            ' means no PDF is produced and the error goes to Utility.handleError.
            Utility.handleError(ex, "Run Report")
        End Try

    End Sub


    ''' <summary>
    ''' ClearAllFields runs first so that a getter that finds no data leaves a 0 on screen. For
    ''' example, GetAvoided writes its labels only when its total is non-zero.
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
        Me.GetEndOfLife()
        Me.GetAvoided()
        Me.GetEmissionTotals()
        Me.GetBiomassCO2Eq()
        Me.AllNotesEntered()
    End Sub

    ''' <summary>
    ''' Zeroes the stored manufacturing, emission and carbon totals and sets the summary labels to
    ''' "0" or empty. It also makes the notes, wood-missing and model-description labels visible
    ''' again before the getters run.
    ''' </summary>
    Private Sub ClearAllFields()
        Me._EmissionTotal = 0
        Me._EmissionDirectTotal = 0
        Me._EmissionIndirectTotal = 0
        Me._LandBasedCarbonTotal = 0
        Me._CarbonInProductTotal = 0
        Me._ForestCarbonFlux = 0
        Me._EmissionTotal = 0
        Me._EmissionDirectTotal = 0
        Me._EmissionIndirectTotal = 0

        Me._ManufacturingTotal = 0
        Me._ManufacturingDirectTotal = 0
        Me._ManufacturingIndirectTotal = 0

        ' Assigning the integer 0 to Text stores the string "0" through implicit conversion.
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
        ' The forest carbon flux and wood percent labels are cleared to empty text rather than
        ' "0".
        Me.ForestCarbonFluxLabel.Text = String.Empty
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

        ' The notes labels start visible on every refresh.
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
    ''' Totals the avoided emissions for the summary labels. Recycling, exports and indirect
    ''' additional rows add into "other", which feeds the indirect label. The remaining additional
    ''' rows add into the local AvoidedOtherIndirect, which feeds the direct label.
    ''' </summary>
    Private Sub GetAvoided()
        'Recycling
        Dim dt As DataTable = _DataFacade.AvoidedCombusion(Utility.ModelID).Tables(1)
        Dim dr As DataRow() = dt.Select("ProductDescription = 'Total'")
        ' Looks up the ID of the INDIRECT emission type, used to classify each additional row. The
        ' lookup must return at least one row.
        Dim indirectInstanceID As Guid = _DataFacade.GetLookups(False, "EMISSIONTYPE", "INDIRECT").Rows(0)("LookupID")
        Dim other As Decimal = 0
        Dim AvoidedOtherIndirect As Decimal

        dt = _DataFacade.AvoidedRecycled(Utility.ModelID).Tables(1)
        ' The guard checks the table's row count, but dr(0) also needs a Total row to exist.
        dr = dt.Select("Source = 'Total'")
        If (dt.Rows.Count > 0 AndAlso Not IsDBNull(dr(0)("NetAvoidedCarbon"))) Then
            ' Decimal.Round to 0 places uses banker's rounding, so 1234.5 becomes 1234 and 1235.5
            ' becomes 1236.
            Me._AvoidedRecycled = Decimal.Round(dr(0)("NetAvoidedCarbon"), 0)
            other += _AvoidedRecycled
        End If

        'Export
        dt = _DataFacade.AvoidedExport_List(Utility.ModelID)
        ' Only the first export row's TotalEmissions is used.
        If dt.Rows.Count > 0 AndAlso Not IsDBNull(dt.Rows(0)("TotalEmissions")) Then
            Me._AvoidedExports = Decimal.Round(dt.Rows(0)("TotalEmissions"), 0)
            other += _AvoidedExports
        End If

        'Additional
        dt = _DataFacade.AvoidedAdditional_Get(Utility.ModelID)
        ' Only the first row's AvoidedEmissions is checked for DBNull before the loop reads every
        ' row.
        If dt.Rows.Count > 0 AndAlso Not IsDBNull(dt.Rows(0)("AvoidedEmissions")) Then
            For Each row As DataRow In dt.Rows
                ' The direct and indirect fields keep the last rounded row of their kind, while
                ' the sums add up every row. For example, indirect rows of 10.4 and 20.6 leave the
                ' field at 21 and add 10 + 21 = 31 to other.
                If indirectInstanceID = CType(row("EmissionTypeID"), Guid) Then
                    Me._AvoidedOtherIndirect = Decimal.Round(row("AvoidedEmissions"), 0)
                    other += _AvoidedOtherIndirect
                Else
                    Me._AvoidedOtherDirect = Decimal.Round(row("AvoidedEmissions"), 0)
                    AvoidedOtherIndirect += _AvoidedOtherDirect
                End If
            Next

        End If
        ' With other = 31 and direct = 5, the labels read 5, 31 and 36. When both sums are 0, the
        ' labels keep the "0" set by ClearAllFields.
        If (Not (other + AvoidedOtherIndirect) = 0) Then
            Me.AvoidedDirectLabel.Text = AvoidedOtherIndirect.ToString()
            Me.AvoidedIndirectLabel.Text = other.ToString()
            Me.AvoidedTotalLabel.Text = (other + AvoidedOtherIndirect).ToString()
        End If
    End Sub

End Class
