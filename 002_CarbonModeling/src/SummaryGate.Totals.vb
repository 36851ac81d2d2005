' Fills the cradle-to-gate summary labels from per-category emission queries on the data facade,
' and exports that summary. Each Get routine reads one category's table for ModelID, picks rows by
' a key column, rounds to whole units and writes labels. Most of them also add into the shared
' _EmissionTotal, _EmissionDirectTotal and _EmissionIndirectTotal fields. GetEmissionTotals reads
' those fields and the Scope 2 label, so the category routines and GetElectricity must run before
' it, and GetForestCarbonFlux needs the land-based and carbon-in-products routines first.
' ExportSummary and the PDF handler read back label text and fields rather than querying the data
' again.
Imports System.Windows.Forms
Imports Microsoft.VisualBasic

Partial Public Class SummaryGate
    Inherits UserControl
    Implements SummaryInterface

#Region "Code to populate data"

    ''' <summary>
    ''' Only the methane column is used, and the Direct and Indirect rows are read only when the
    ''' Total row's methane value is non-null; each rounded value is added to the matching running
    ''' total.
    ''' </summary>
    Private Sub GetEndOfLife()

        ''''This code is copied from the original module for Summary report
        Dim objTable As DataTable = _DataFacade.EndOfLifeEmissionSummary(ModelID).Tables(2)
        Dim rowArray() As DataRow = objTable.Select("Description = 'Total'")
        Dim convertedValue As Decimal = 0
        If Not IsDBNull(rowArray(0)("MethaneEmissions")) Then
            convertedValue = Decimal.Round(rowArray(0)("MethaneEmissions"), 0)
            EOLTotalLabel.Text = convertedValue.ToString
            ' Rounding happens before accumulation, so the running sums grow by whole numbers;
            ' Decimal.Round uses banker's rounding here, so 12.5 becomes 12 and 13.5 becomes 14.
            _EmissionTotal += convertedValue

            'removing the methane adjustment- it's always zero.
            'do direct label
            rowArray = objTable.Select("Description = 'Direct'")
            convertedValue = Decimal.Round(rowArray(0)("MethaneEmissions"), 0)
            EOLDirectLabel.Text = convertedValue.ToString
            _EmissionDirectTotal += convertedValue

            'do indirect label
            rowArray = objTable.Select("Description = 'Indirect'")
            convertedValue = Decimal.Round(rowArray(0)("MethaneEmissions"), 0)
            EOLIndirectLabel.Text = convertedValue.ToString
            _EmissionIndirectTotal += convertedValue
        End If

    End Sub

    ''' <summary>
    ''' A missing row or a null Emissions value counts as zero, so with neither row present nothing
    ''' is displayed and the running totals are unchanged.
    ''' </summary>
    Private Sub GetProdUse()
        Dim objTable As DataTable = _DataFacade.GetProductUse(ModelID).Tables(1)
        Dim rowArray() As DataRow = objTable.Select("Description = 'Indirect Total'")
        Dim IndirectUseTotal As Decimal = 0
        Dim DirectUseTotal As Decimal = 0

        If rowArray.Length > 0 Then
            If Not IsDBNull(rowArray(0)("Emissions")) Then
                IndirectUseTotal = Decimal.Round(rowArray(0)("Emissions"), 0)
            End If
        End If

        rowArray = objTable.Select("Description = 'Direct Total'")
        If rowArray.Length > 0 Then
            If Not IsDBNull(rowArray(0)("Emissions")) Then
                DirectUseTotal = Decimal.Round(rowArray(0)("Emissions"), 0)
            End If
        End If
        ' Labels are written only for a nonzero combined total; for example Direct 30 and Indirect
        ' -30 sum to 0, so the three labels keep their text while the running totals still receive
        ' +30 and -30.
        If (DirectUseTotal + IndirectUseTotal) <> 0 Then
            ProdUseIndirectLabel.Text = IndirectUseTotal.ToString()
            ProdUseDirectLabel.Text = DirectUseTotal.ToString()
            ProdUseTotalLabel.Text = (DirectUseTotal + IndirectUseTotal).ToString()
        End If

        _EmissionIndirectTotal += IndirectUseTotal
        _EmissionDirectTotal += DirectUseTotal
        _EmissionTotal += (DirectUseTotal + IndirectUseTotal)
    End Sub

    ''' <summary>
    ''' Direct and Indirect are rounded and added only when the Total column of the Total freight
    ''' row is non-null, and Total is rounded on its own; if Total holds 3.0 while Direct and
    ''' Indirect hold 1.5 each, the labels read 3, 2 and 2.
    ''' </summary>
    Private Sub GetTransportation()
        Dim objTable As DataTable = _DataFacade.GetTransportationTotal(ModelID)
        Dim rowArray() As DataRow = objTable.Select("FreightType = 'Total'")

        Dim convertedValue As Decimal = 0
        If Not IsDBNull(rowArray(0)("Total")) Then

            'indirect
            TransIndirectLabel.Text = Decimal.Round(rowArray(0)("Indirect"), 0).ToString()

            'direct
            TransDirectLabel.Text = Decimal.Round(rowArray(0)("Direct"), 0).ToString()

            'totals
            _EmissionIndirectTotal += Decimal.Round(rowArray(0)("Indirect"), 0)
            _EmissionDirectTotal += Decimal.Round(rowArray(0)("Direct"), 0)
            'total
            convertedValue = Decimal.Round(rowArray(0)("Total"), 0)
            TransTotalLabel.Text = convertedValue.ToString
            _EmissionTotal += convertedValue

        End If
    End Sub
    ''' <summary>
    ''' Electricity counts wholly as indirect emissions: the rounded Total goes into both the
    ''' indirect and total labels and both matching running sums.
    ''' </summary>
    Private Sub GetElectricity()
        '''This code is copied from the original module for Summary report
        Dim objTable As DataTable = _DataFacade.GetElectricityEmission(ModelID).Tables(2)
        Dim rowArray() As DataRow = objTable.Select("Description = 'Total'")

        Dim convertedValue As Decimal = 0
        If Not IsDBNull(rowArray(0)("Total")) Then
            convertedValue = Decimal.Round(rowArray(0)("Total"), 0)
            ElectricityIndirectLabel.Text = convertedValue
            ElectricityTotalLabel.Text = convertedValue

            _EmissionIndirectTotal += convertedValue
            _EmissionTotal += convertedValue
        End If

        ' show scope 2
        If Not IsDBNull(rowArray(0)("Total")) Then

            ' The Scope 2 row is read only when the Total row has a value; GetEmissionTotals later
            ' parses ScopeTwoLabel to derive Scope 3, so this routine must run before it.
            rowArray = objTable.Select("Description = 'Scope 2'")
            ScopeTwoLabel.Text = Decimal.Round(rowArray(0)("Total"), 0)

        End If


    End Sub

    ''' <summary>
    ''' Only the UpTotal column is used, and it counts as indirect; no direct value for this
    ''' category is set here.
    ''' </summary>
    Private Sub GetOther()

        Dim objTable As DataTable = _DataFacade.GetOtherTotal(ModelID)
        Dim rowArray() As DataRow = objTable.Select("Description = 'Total'")

        Dim convertedValue As Decimal = 0
        If Not IsDBNull(rowArray(0)("UpTotal")) Then
            convertedValue = Decimal.Round(rowArray(0)("UpTotal"), 0)
            OtherIndirectLabel.Text = convertedValue.ToString
            OtherTotalLabel.Text = convertedValue.ToString
            _EmissionIndirectTotal += convertedValue
            _EmissionTotal += convertedValue
        End If

    End Sub

    ''' <summary>
    ''' Direct fiber emissions are the SortOrder 0 rows of the virgin wood and non-wood tables;
    ''' indirect adds the SortOrder 1 rows of those tables plus the first recovered fiber row.
    ''' </summary>
    Private Sub GetFiber()
        Dim objDS As DataSet = _DataFacade.FiberProduction_Select(Guid.Empty, ModelID)

        Dim fiberDirectTotal As Decimal = objDS.Tables("VirginWoodTotals").Select("SortOrder = 0")(0)("TotalEmissions") _
            + objDS.Tables("NonWoodFiberTotals").Select("SortOrder = 0")(0)("TotalEmissions")
        Dim fiberIndirectTotal As Decimal = objDS.Tables("VirginWoodTotals").Select("SortOrder = 1")(0)("TotalEmissions") _
            + objDS.Tables("RecoveredFiberTotals").Rows(0)("TotalEmissions") _
            + objDS.Tables("NonWoodFiberTotals").Select("SortOrder = 1")(0)("TotalEmissions")

        FiberDirectLabel.Text = Decimal.Round(fiberDirectTotal, 0).ToString()
        FiberIndirectLabel.Text = Decimal.Round(fiberIndirectTotal, 0).ToString()
        FiberTotalLabel.Text = Decimal.Round((fiberDirectTotal + fiberIndirectTotal), 0).ToString()

        ' The rounded label text, converted back to Decimal, is what gets accumulated, and the
        ' total label is rounded from the unrounded sum: direct 1.5 and indirect 1.5 show 2 and 2
        ' but a total of 3, and those are the amounts added.
        _EmissionDirectTotal += FiberDirectLabel.Text
        _EmissionIndirectTotal += FiberIndirectLabel.Text
        _EmissionTotal += FiberTotalLabel.Text
    End Sub

    ''' <summary>
    ''' Unlike the other categories, the raw SumCO2eq values are kept in fields and added unrounded;
    ''' rounding is applied only to the labels.
    ''' </summary>
    Private Sub GetManufacturing()
        Dim objTable As DataTable = _DataFacade.EmissionFuelTotal_Get(ModelID)

        ' An empty result leaves the manufacturing labels and running totals untouched.
        If objTable.Rows.Count = 0 Then Exit Sub

        Dim rowArray() As DataRow = objTable.Select("EmissionType = 'Direct'")
        If rowArray.Length > 0 Then
            If Not IsDBNull(rowArray(0)("SumCO2eq")) Then
                _ManufacturingDirectTotal = rowArray(0)("SumCO2eq")
                ManDirectLabel.Text = CStr(Decimal.Round(_ManufacturingDirectTotal, 0))
            End If
        End If

        rowArray = objTable.Select("EmissionType = 'Indirect'")
        If rowArray.Length > 0 Then
            If Not IsDBNull(rowArray(0)("SumCO2eq")) Then
                _ManufacturingIndirectTotal = rowArray(0)("SumCO2eq")
                ManIndirectLabel.Text = CStr(CStr(Decimal.Round(_ManufacturingIndirectTotal, 0)))
            End If
        End If

        rowArray = objTable.Select("EmissionType = 'Total'")
        If rowArray.Length > 0 Then
            If Not IsDBNull(rowArray(0)("SumCO2eq")) Then
                _ManufacturingTotal = rowArray(0)("SumCO2eq")
                ManTotalLabel.Text = CStr(Decimal.Round(_ManufacturingTotal, 0))
            End If
        End If
        _EmissionTotal += _ManufacturingTotal
        _EmissionDirectTotal += _ManufacturingDirectTotal
        _EmissionIndirectTotal += _ManufacturingIndirectTotal
    End Sub


    ''' <summary>
    ''' Land-based carbon is shown and kept rounded in _LandBasedCarbonTotal for
    ''' GetForestCarbonFlux, but it is not added to the emission totals.
    ''' </summary>
    Private Sub GetLandBasedCarbonTotal()
        Dim objTable As DataTable = _DataFacade.GetLandUseSummaryData(ModelID)
        Dim rowArray() As DataRow = objTable.Select("AreaName = 'Total'")
        If Not IsDBNull(rowArray(0)("YearlyEmissions")) Then
            _LandBasedCarbonTotal = Decimal.Round(rowArray(0)("YearlyEmissions"), 0)
            LandBasedCarbonLabel.Text = _LandBasedCarbonTotal.ToString
        End If
    End Sub

    Private Sub GetCarbonInProductsTotal()
        '''This code is copied from the original module for Summary report
        Dim objTable As DataTable = _DataFacade.GetCarbonInProductTotals(ModelID)
        Dim rowArray() As DataRow = objTable.Select("Description = 'Total'")
        If Not IsDBNull(rowArray(0)("TotalCO2eq")) Then
            CarbonInProductLabel.Text = Decimal.Round(rowArray(0)("MfgWasteCO2eq"), 0).ToString
            CarbonInProductsSoldLabel.Text = Decimal.Round(rowArray(0)("BiomassCoEqGate"), 0).ToString

            ' Only the manufacturing-waste figure, as rounded label text, feeds the forest carbon
            ' flux; carbon in sold products is displayed but not carried forward.
            _CarbonInProductTotal = CarbonInProductLabel.Text

        End If
    End Sub

    ''' <summary>
    ''' Sums the two stored carbon figures, so both routines that set them must run first; for
    ''' example land -120 and waste 45 give -75, while a zero sum leaves the label unchanged.
    ''' </summary>
    Private Sub GetForestCarbonFlux()
        _ForestCarbonFlux = _CarbonInProductTotal + _LandBasedCarbonTotal
        If _ForestCarbonFlux <> 0 Then
            ForestCarbonFluxLabel.Text = Decimal.Round(_ForestCarbonFlux, 0).ToString
        End If
    End Sub

    Private Sub GetEmissionTotals()

        ' Nothing is written while the accumulated total is zero.
        If _EmissionTotal <> 0 Then
            EmissionDirectLabel.Text = Decimal.Round(_EmissionDirectTotal, 0).ToString
            EmissionIndirectLabel.Text = Decimal.Round(_EmissionIndirectTotal, 0).ToString
            EmissionTotalLabel.Text = Decimal.Round(_EmissionTotal, 0).ToString
            'jira 72
            ScopeOneLabel.Text = EmissionDirectLabel.Text

            ' show scope 3

            If (IsNumeric(ScopeOneLabel.Text)) And (IsNumeric(ScopeTwoLabel.Text)) And (IsNumeric(EmissionTotalLabel.Text)) Then

                ' Scope 1 equals the direct total and Scope 3 is the remainder after Scopes 1 and
                ' 2: a total of 500, direct 200 and Scope 2 of 120 give 180.
                ScopeThreeLabel.Text = CDbl(EmissionTotalLabel.Text) - CDbl(ScopeOneLabel.Text) - CDbl(ScopeTwoLabel.Text)
            Else
                ' If any of the three labels is not numeric, for example ScopeTwoLabel when
                ' GetElectricity found no total, Scope 3 is shown as 0.
                ScopeThreeLabel.Text = 0
            End If

        End If
    End Sub

    ''' <summary>
    ''' Reads the same fuel totals query as GetManufacturing but the biomass column, and only fills
    ''' labels; biomass values are not added to any running total.
    ''' </summary>
    Private Sub GetBiomassCO2Eq()
        '''This code is copied from the original module for Summary report
        Dim objTable As DataTable = _DataFacade.EmissionFuelTotal_Get(ModelID)

        If objTable.Rows.Count = 0 Then Exit Sub

        Dim rowArray() As DataRow = objTable.Select("EmissionType = 'Direct'")
        If rowArray.Length > 0 Then
            If Not IsDBNull(rowArray(0)("SumBiomassCO2eq")) Then
                BiomassDirectLabel.Text = Decimal.Round(rowArray(0)("SumBiomassCO2eq"), 0)
            End If
        End If

        rowArray = objTable.Select("EmissionType = 'Indirect'")
        If rowArray.Length > 0 Then
            If Not IsDBNull(rowArray(0)("SumBiomassCO2eq")) Then
                BiomassIndirectLabel.Text = Decimal.Round(rowArray(0)("SumBiomassCO2eq"), 0)
            End If
        End If

        rowArray = objTable.Select("EmissionType = 'Total'")
        If rowArray.Length > 0 Then
            If Not IsDBNull(rowArray(0)("SumBiomassCO2eq")) Then
                BiomassTotalLabel.Text = Decimal.Round(rowArray(0)("SumBiomassCO2eq"), 0)
            End If
        End If
    End Sub

#End Region

#Region "Summary export and resizing"
    Private Sub ResizeControl()

    End Sub

    ''' <summary>
    ''' All three columns are String, so each value added is stored as text; rows given fewer values
    ''' leave the remaining columns empty, blank rows act as spacers, and a second header row starts
    ''' the Direct/Indirect section.
    ''' </summary>
    Private Function ExportSummary() As DataTable
        Dim sumTable As New DataTable
        With sumTable
            .Columns.Add("Category", GetType(String))
            .Columns.Add("Direct", GetType(String))
            .Columns.Add("Indirect", GetType(String))

            .Rows.Add("Forest ecosystem", ConvToInt(LandBasedCarbonLabel.Text))
            .Rows.Add("Carbon stored in manufacturing wastes", ConvToInt(CarbonInProductLabel.Text))
            .Rows.Add("Carbon in sold products", ConvToInt(CarbonInProductsSoldLabel.Text))
            .Rows.Add("")
            .Rows.Add("", "Direct", "Indirect")

            .Rows.Add("Manufacturing emissions", ConvToInt(ManDirectLabel.Text), ConvToInt(ManIndirectLabel.Text))
            .Rows.Add("Wood production", ConvToInt(FiberDirectLabel.Text), ConvToInt(FiberIndirectLabel.Text))
            .Rows.Add("Other raw materials/fuels", ConvToInt(OtherDirectLabel.Text), ConvToInt(OtherIndirectLabel.Text))
            ' Electricity has no direct part, matching GetElectricity, which fills only the
            ' indirect label.
            .Rows.Add("Electricity and steam purchases", 0, ConvToInt(ElectricityIndirectLabel.Text))
            .Rows.Add("Transportation", ConvToInt(TransDirectLabel.Text), ConvToInt(TransIndirectLabel.Text))
            .Rows.Add("Product use", ConvToInt(ProdUseDirectLabel.Text), ConvToInt(ProdUseIndirectLabel.Text))
            .Rows.Add("End-of-life", ConvToInt(EOLDirectLabel.Text), ConvToInt(EOLIndirectLabel.Text))
            .Rows.Add("Total emissions", ConvToInt(EmissionDirectLabel.Text), ConvToInt(EmissionIndirectLabel.Text))
            .Rows.Add("")
            ' The avoided-emission breakdown comes from fields, while the avoided totals are read
            ' from labels.
            .Rows.Add("Recycling", 0, _AvoidedRecycled)
            .Rows.Add("Biomass energy", 0, _AvoidedCombustion)
            .Rows.Add("Electricity exports", 0, _AvoidedExports)
            .Rows.Add("Other", _AvoidedOtherDirect, _AvoidedOtherIndirect)
            .Rows.Add("Total avoided emissions", ConvToInt(AvoidedDirectLabel.Text), ConvToInt(AvoidedIndirectLabel.Text))
            .Rows.Add("")
            .Rows.Add("% of wood used in products that is from areas entered in Element 1.", ConvToInt(WoodPercentLabel.Text))
        End With

        Return sumTable

    End Function

    Private Sub ExportSummaryDataToPDFDocumnetToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' The notes dialog is modal, so the PDF export starts only after the user closes it; any
    ''' exception from either step is reported through handleError with the Export Summary to PDF
    ''' caption.
    ''' </summary>
    Private Sub AcrobatFormatpdfToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AcrobatFormatpdfToolStripMenuItem.Click

        Try
            Dim summaryNotes As New Notes(Utility.Elements.Summary)
            summaryNotes.ShowDialog(Me)
            summaryNotes.Dispose()

            Dim Merge As New WordMerge
            ' Report data and the summary dataset are passed together with the cradle-to-gate
            ' boundary type.
            Merge.ExportSummaryToPDF(_DataFacade.GetReportData(ModelID), GetSummaryDataset, Utility.BoundaryTypes.CradleToGate)

        Catch ex As Exception

            handleError(ex, "Export Summary to PDF")

        End Try

    End Sub

#End Region

End Class
