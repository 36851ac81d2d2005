' Loads each emission category for Utility.ModelID from _DataFacade, rounds it to whole units,
' writes it into its Direct, Indirect and Total labels, and adds it into the shared running fields
' _EmissionTotal, _EmissionDirectTotal and _EmissionIndirectTotal. These methods only ever add to
' those fields, so running them twice without clearing the fields would double-count.
' GetEmissionTotals then shows the running fields and derives the three scope figures, so it
' depends on the category methods having run first. Forest carbon flux combines two negated
' values, and ExportSummary reads the label text back into a table.
Imports DataFacade

Partial Public Class SummaryGrave
    Inherits System.Windows.Forms.UserControl
    Implements SummaryInterface

    Private Sub GetEndOfLife()

        ' Only the table at index 2 of the returned set is read. The Total row's MethaneEmissions
        ' value decides everything here: when it is DBNull, no label or running field changes, and
        ' the Indirect and Direct rows are not read.
        Dim dtEOL As DataTable = _DataFacade.EndOfLifeEmissionSummary(Utility.ModelID).Tables(2)
        Dim rowsEOL = dtEOL.Select("Description = 'Total'")
        Dim dec As Decimal = 0.0
        If Not IsDBNull(rowsEOL(0)("MethaneEmissions")) Then

            ' Each value is rounded to a whole number before it is shown and added, so the running
            ' fields sum rounded figures. Decimal.Round defaults to banker's rounding, so 2.5
            ' becomes 2 and 3.5 becomes 4.
            dec = Decimal.Round(rowsEOL(0)("MethaneEmissions"), 0)
            EOLTotalLabel.Text = dec.ToString
            ' The end-of-life total comes from its own Total row, not from Direct plus Indirect,
            ' so the three running fields can disagree if the source rows do not add up.
            _EmissionTotal += dec

            rowsEOL = dtEOL.Select("Description = 'Indirect'")

            dec = Decimal.Round(rowsEOL(0)("MethaneEmissions"), 0)
            EOLIndirectLabel.Text = dec.ToString
            _EmissionIndirectTotal += dec

            rowsEOL = dtEOL.Select("Description = 'Direct'")

            dec = Decimal.Round(rowsEOL(0)("MethaneEmissions"), 0)
            EOLDirectLabel.Text = dec.ToString
            _EmissionDirectTotal += dec
        End If

    End Sub

    Private Sub GetProdUse()
        Dim dtProdUse As DataTable = _DataFacade.GetProductUse(Utility.ModelID).Tables(1)

        Dim rowsProdUse = dtProdUse.Select("Description = 'Indirect Total'")
        Dim indirectdec As Decimal = 0.0
        Dim directdec As Decimal = 0.0

        ' A missing row or a DBNull value leaves the figure at zero instead of failing.
        If rowsProdUse.Length > 0 Then
            If Not IsDBNull(rowsProdUse(0)("Emissions")) Then
                indirectdec = Decimal.Round(rowsProdUse(0)("Emissions"), 0)
            End If
        End If

        rowsProdUse = dtProdUse.Select("Description = 'Direct Total'")
        If rowsProdUse.Length > 0 Then
            If Not IsDBNull(rowsProdUse(0)("Emissions")) Then
                directdec = Decimal.Round(rowsProdUse(0)("Emissions"), 0)
            End If
        End If

        ' Labels are written only when the combined value is nonzero; otherwise they keep whatever
        ' text they already had.
        If directdec + indirectdec <> 0 Then
            ProdUseIndirectLabel.Text = indirectdec.ToString
            ProdUseDirectLabel.Text = directdec.ToString
            ' The total is the sum of two already rounded parts: 10.4 and 5.4 give 10 + 5 = 15,
            ' not the 16 that rounding 15.8 would give.
            ProdUseTotalLabel.Text = (directdec + indirectdec).ToString
        End If

        ' These additions run even when the labels were skipped; adding zeros leaves the running
        ' fields unchanged.
        _EmissionIndirectTotal += indirectdec
        _EmissionDirectTotal += directdec
        _EmissionTotal += directdec + indirectdec


    End Sub

    Private Sub GetTransportation()
        ' This call yields a DataTable directly, and its rows are filtered on FreightType rather
        ' than Description. The Total column alone decides whether the Indirect and Direct columns
        ' are read.
        Dim dtTrans As DataTable = _DataFacade.GetTransportationTotal(Utility.ModelID)

        Dim rowsTrans = dtTrans.Select("FreightType = 'Total'")
        Dim dec As Decimal = 0.0
        If Not IsDBNull(rowsTrans(0)("Total")) Then
            TransIndirectLabel.Text = Decimal.Round(rowsTrans(0)("Indirect"), 0).ToString
            TransDirectLabel.Text = Decimal.Round(rowsTrans(0)("Direct"), 0).ToString
            _EmissionIndirectTotal += Decimal.Round(rowsTrans(0)("Indirect"), 0)
            _EmissionDirectTotal += Decimal.Round(rowsTrans(0)("Direct"), 0)

            ' The running total takes the source Total column, not the sum of the separately
            ' rounded direct and indirect values.
            dec = Decimal.Round(rowsTrans(0)("Total"), 0)
            TransTotalLabel.Text = dec.ToString
            _EmissionTotal += dec
        End If

    End Sub

    Private Sub GetElectricity()
        ' Electricity counts only as indirect emissions, so the direct running field is left
        ' alone. The Decimal is assigned to Text through implicit conversion.
        Dim dtElectric As DataTable = _DataFacade.GetElectricityEmission(Utility.ModelID).Tables(2)

        Dim rowsElectric = dtElectric.Select("Description = 'Total'")
        Dim dec As Decimal = 0.0
        If Not IsDBNull(rowsElectric(0)("Total")) Then
            dec = Decimal.Round(rowsElectric(0)("Total"), 0)
            ElectricityIndirectLabel.Text = dec
            ElectricityTotalLabel.Text = dec
            _EmissionIndirectTotal += dec
            _EmissionTotal += dec
        End If

        ' Scope 2 comes from a separate row, read only when the Total row's value is present;
        ' otherwise ScopeTwoLabel keeps its prior text, which feeds the Scope 3 calculation in
        ' GetEmissionTotals.
        If Not IsDBNull(rowsElectric(0)("Total")) Then
            rowsElectric = dtElectric.Select("Description = 'Scope 2'")

            ScopeTwoLabel.Text = Decimal.Round(rowsElectric(0)("Total"), 0)
        End If


    End Sub

    Private Sub GetOther()
        Dim dtOther As DataTable = _DataFacade.GetOtherTotal(Utility.ModelID)

        Dim rowsOther = dtOther.Select("Description = 'Total'")
        Dim dec As Decimal = 0.0
        ' The UpTotal column of the Total row counts as indirect only.
        If Not IsDBNull(rowsOther(0)("UpTotal")) Then
            dec = Decimal.Round(rowsOther(0)("UpTotal"), 0)
            OtherIndirectLabel.Text = dec.ToString
            OtherTotalLabel.Text = dec.ToString
            _EmissionIndirectTotal += dec
            _EmissionTotal += dec
        End If
    End Sub

    Private Sub GetFiber()
        ' Direct sums the SortOrder 0 rows of the virgin-wood and non-wood tables; indirect sums
        ' their SortOrder 1 rows plus the first row of the recovered-fiber table.
        Dim ds As DataSet = _DataFacade.FiberProduction_Select(Guid.Empty, Utility.ModelID)
        Dim direct As Decimal = ds.Tables("VirginWoodTotals").Select("SortOrder = 0")(0).Item("TotalEmissions") + ds.Tables("NonWoodFiberTotals").Select("SortOrder = 0")(0).Item("TotalEmissions")
        Dim indirect As Decimal = ds.Tables("VirginWoodTotals").Select("SortOrder = 1")(0).Item("TotalEmissions") + ds.Tables("RecoveredFiberTotals").Rows(0).Item("TotalEmissions") + ds.Tables("NonWoodFiberTotals").Select("SortOrder = 1")(0).Item("TotalEmissions")

        FiberDirectLabel.Text = Decimal.Round(direct, 0).ToString
        FiberIndirectLabel.Text = Decimal.Round(indirect, 0).ToString
        ' The total rounds the unrounded sum, so it can differ from the two parts shown: 1.4 and
        ' 2.4 show as 1 and 2, while the total shows round(3.8) = 4.
        FiberTotalLabel.Text = Decimal.Round(direct + indirect, 0).ToString

        ' The running fields take the rounded label text, converted back to Decimal implicitly, so
        ' in the example above the direct and indirect fields gain 3 in all while the total gains
        ' 4.
        _EmissionDirectTotal += FiberDirectLabel.Text
        _EmissionIndirectTotal += FiberIndirectLabel.Text
        _EmissionTotal += FiberTotalLabel.Text

    End Sub

    Private Sub GetManufacturing()
        Dim dt As DataTable = _DataFacade.EmissionFuelTotal_Get(Utility.ModelID)

        ' With no rows, the method returns before touching any label or running field.
        If dt.Rows.Count = 0 Then Exit Sub

        Dim rows = dt.Select("EmissionType = 'Direct'")
        If rows.Length > 0 Then
            If Not IsDBNull(rows(0)("SumCO2eq")) Then
                ' The manufacturing fields keep unrounded values; only the labels are rounded.
                ' When a row is missing or DBNull, its field keeps whatever value it held before
                ' this call, and that value is still added below.
                _ManufacturingDirectTotal = rows(0)("SumCO2eq")
                ManDirectLabel.Text = Decimal.Round(_ManufacturingDirectTotal, 0)
            End If
        End If

        rows = dt.Select("EmissionType = 'Indirect'")
        If rows.Length > 0 Then
            If Not IsDBNull(rows(0)("SumCO2eq")) Then
                _ManufacturingIndirectTotal = rows(0)("SumCO2eq")
                ManIndirectLabel.Text = Decimal.Round(_ManufacturingIndirectTotal, 0)
            End If
        End If

        rows = dt.Select("EmissionType = 'Total'")
        If rows.Length > 0 Then
            If Not IsDBNull(rows(0)("SumCO2eq")) Then
                _ManufacturingTotal = rows(0)("SumCO2eq")
                ManTotalLabel.Text = Decimal.Round(_ManufacturingTotal, 0)
            End If
        End If

        ' Unlike the other categories, manufacturing adds unrounded amounts to the running fields.
        _EmissionTotal += _ManufacturingTotal
        _EmissionDirectTotal += _ManufacturingDirectTotal
        _EmissionIndirectTotal += _ManufacturingIndirectTotal

    End Sub

    Private Sub GetLandBasedCarbonTotal()
        Dim rowLandBasedCarbonFlux = _DataFacade.GetLandUseSummaryData(Utility.ModelID).Select("AreaName = 'Total'")
        If Not IsDBNull(rowLandBasedCarbonFlux(0)("YearlyEmissions")) Then
            ' The stored value is the negated, rounded YearlyEmissions, so 1200 becomes -1200.
            _LandBasedCarbonTotal = -Decimal.Round(rowLandBasedCarbonFlux(0)("YearlyEmissions"), 0)
            LandBasedCarbonLabel.Text = _LandBasedCarbonTotal.ToString
        End If
    End Sub

    Public Overridable Sub GetCarbonInProductsTotal()
        Dim rowCarbonInProductsTotals = _DataFacade.GetCarbonInProductTotals(Utility.ModelID).Select("Description = 'Total'")
        If Not IsDBNull(rowCarbonInProductsTotals(0)("TotalCO2eq")) Then
            ' This value is negated in the same way as the land-based figure, so
            ' GetForestCarbonFlux can add the two directly. Being Overridable, a subclass may
            ' replace how this value is obtained.
            _CarbonInProductTotal = -Decimal.Round(rowCarbonInProductsTotals(0)("TotalCO2eq"), 0)
            CarbonInProductLabel.Text = _CarbonInProductTotal.ToString
        End If
    End Sub

    Private Sub GetForestCarbonFlux()
        ' Reads the fields set by GetCarbonInProductsTotal and GetLandBasedCarbonTotal, so the
        ' result is current only when this runs after both: -1200 and -300 give -1500. A zero
        ' result leaves the label unchanged.
        _ForestCarbonFlux = _CarbonInProductTotal + _LandBasedCarbonTotal
        If _ForestCarbonFlux <> 0 Then
            ForestCarbonFluxLabel.Text = Decimal.Round(_ForestCarbonFlux, 0).ToString
        End If
    End Sub

    Private Sub GetEmissionTotals()
        ' Reads the running fields filled by the category methods; when the grand total is zero,
        ' no label is written.
        If _EmissionTotal <> 0 Then
            EmissionDirectLabel.Text = Decimal.Round(_EmissionDirectTotal, 0).ToString
            EmissionIndirectLabel.Text = Decimal.Round(_EmissionIndirectTotal, 0).ToString
            EmissionTotalLabel.Text = Decimal.Round(_EmissionTotal, 0).ToString
            ScopeOneLabel.Text = EmissionDirectLabel.Text
            ' Scope 3 is what remains of the total after Scope 1 (all direct emissions) and Scope
            ' 2: a total of 500 with 120 direct and 80 Scope 2 gives 300. If any of the three
            ' label texts is not numeric, for example when ScopeTwoLabel never received a number,
            ' Scope 3 shows 0.
            If IsNumeric(ScopeOneLabel.Text) And IsNumeric(ScopeTwoLabel.Text) And IsNumeric(EmissionTotalLabel.Text) Then
                ScopeThreeLabel.Text = CDbl(EmissionTotalLabel.Text) - CDbl(ScopeOneLabel.Text) - CDbl(ScopeTwoLabel.Text)
            Else
                ScopeThreeLabel.Text = 0
            End If
        End If
    End Sub

    Private Sub GetBiomassCO2Eq()
        ' Reads the same table as GetManufacturing but uses the SumBiomassCO2eq column. It only
        ' sets labels, so biomass figures never enter the running emission fields.
        Dim dt As DataTable = _DataFacade.EmissionFuelTotal_Get(Utility.ModelID)

        If dt.Rows.Count = 0 Then Exit Sub

        Dim rows = dt.Select("EmissionType = 'Direct'")
        If rows.Length > 0 Then
            If Not IsDBNull(rows(0)("SumBiomassCO2eq")) Then
                BiomassDirectLabel.Text = Decimal.Round(rows(0)("SumBiomassCO2eq"), 0)
            End If
        End If

        rows = dt.Select("EmissionType = 'Indirect'")
        If rows.Length > 0 Then
            If Not IsDBNull(rows(0)("SumBiomassCO2eq")) Then
                BiomassIndirectLabel.Text = Decimal.Round(rows(0)("SumBiomassCO2eq"), 0)
            End If
        End If

        rows = dt.Select("EmissionType = 'Total'")
        If rows.Length > 0 Then
            If Not IsDBNull(rows(0)("SumBiomassCO2eq")) Then
                BiomassTotalLabel.Text = Decimal.Round(rows(0)("SumBiomassCO2eq"), 0)
            End If
        End If

    End Sub

    Private Sub ResizeControl()

    End Sub

    Private Function ExportSummary() As DataTable
        ' Every column is typed String, so numeric values passed to Rows.Add are stored as text.
        ' Rows given fewer values than columns, such as the blank separators, leave the remaining
        ' cells at their default, DBNull.
        Dim dtSummaryExport As New DataTable

        With dtSummaryExport
            .Columns.Add("Category", GetType(String))
            .Columns.Add("Direct", GetType(String))
            .Columns.Add("Indirect", GetType(String))

            ' The forest section puts each value in the Direct column with 0 indirect. The later
            ' row holding the words Direct and Indirect repeats the column headings before the
            ' emissions section.
            .Rows.Add("Forest ecosystem", Utility.ConvToInt(LandBasedCarbonLabel.Text), 0)
            .Rows.Add("Carbon in products", Utility.ConvToInt(CarbonInProductLabel.Text), 0)
            .Rows.Add("Total forest carbon flux", Utility.ConvToInt(ForestCarbonFluxLabel.Text), 0)
            .Rows.Add("")

            .Rows.Add("", "Direct", "Indirect")
            .Rows.Add("Manufacturing emissions", Utility.ConvToInt(ManDirectLabel.Text), Utility.ConvToInt(ManIndirectLabel.Text))
            .Rows.Add("Wood production", Utility.ConvToInt(FiberDirectLabel.Text), Utility.ConvToInt(FiberIndirectLabel.Text))
            .Rows.Add("Other raw materials/fuels", Utility.ConvToInt(OtherDirectLabel.Text), Utility.ConvToInt(OtherIndirectLabel.Text))
            .Rows.Add("Electricity and steam purchases", 0, Utility.ConvToInt(ElectricityIndirectLabel.Text))
            .Rows.Add("Transportation", Utility.ConvToInt(TransDirectLabel.Text), Utility.ConvToInt(TransIndirectLabel.Text))
            .Rows.Add("Product use", Utility.ConvToInt(ProdUseDirectLabel.Text), Utility.ConvToInt(ProdUseIndirectLabel.Text))
            .Rows.Add("End-of-life", Utility.ConvToInt(EOLDirectLabel.Text), Utility.ConvToInt(EOLIndirectLabel.Text))
            .Rows.Add("Total emissions", Utility.ConvToInt(EmissionDirectLabel.Text), Utility.ConvToInt(EmissionIndirectLabel.Text))
            .Rows.Add("")
            ' The avoided-emission rows take the _Avoided fields directly rather than label text.
            .Rows.Add("Recycling", 0, _AvoidedRecycled)
            .Rows.Add("Biomass energy", 0, _AvoidedCombustion)
            .Rows.Add("Electricity exports", 0, _AvoidedExports)
            .Rows.Add("Other", _AvoidedOtherDirect, _AvoidedOtherIndirect)
            .Rows.Add("Total avoided emissions", Utility.ConvToInt(AvoidedDirectLabel.Text), Utility.ConvToInt(AvoidedIndirectLabel.Text))
            .Rows.Add("")
            .Rows.Add("% of wood used in products that is from areas entered in Element 1.", Utility.ConvToInt(WoodPercentLabel.Text))

        End With

        Return dtSummaryExport

    End Function

    ''' <summary>
    ''' Each of these properties hands the interface its matching total label, so code holding a
    ''' SummaryInterface can reach that label without depending on this control's type.
    ''' </summary>
    Private ReadOnly Property SummaryInterface_AvoidedTotalLabel() As System.Windows.Forms.Label Implements SummaryInterface.AvoidedTotalLabel
        Get
            Return AvoidedTotalLabel
        End Get
    End Property

    Private ReadOnly Property SummaryInterface_CarbonInProductLabel() As System.Windows.Forms.Label Implements SummaryInterface.CarbonInProductLabel
        Get
            Return CarbonInProductLabel
        End Get
    End Property

    Private ReadOnly Property SummaryInterface_ElectricityTotalLabel() As System.Windows.Forms.Label Implements SummaryInterface.ElectricityTotalLabel
        Get
            Return ElectricityTotalLabel
        End Get
    End Property

    Private ReadOnly Property SummaryInterface_EOLTotalLabel() As System.Windows.Forms.Label Implements SummaryInterface.EOLTotalLabel
        Get
            Return EOLTotalLabel
        End Get
    End Property

    Private ReadOnly Property SummaryInterface_FiberTotalLabel() As System.Windows.Forms.Label Implements SummaryInterface.FiberTotalLabel
        Get
            Return FiberTotalLabel
        End Get
    End Property

    Private ReadOnly Property SummaryInterface_LandBasedCarbonLabel() As System.Windows.Forms.Label Implements SummaryInterface.LandBasedCarbonLabel
        Get
            Return LandBasedCarbonLabel
        End Get
    End Property

    Private ReadOnly Property SummaryInterface_ManTotalLabel() As System.Windows.Forms.Label Implements SummaryInterface.ManTotalLabel
        Get
            Return ManTotalLabel
        End Get
    End Property

    Private ReadOnly Property SummaryInterface_OtherTotalLabel() As System.Windows.Forms.Label Implements SummaryInterface.OtherTotalLabel
        Get
            Return OtherTotalLabel
        End Get
    End Property

    Private ReadOnly Property SummaryInterface_ProdUseTotalLabel() As System.Windows.Forms.Label Implements SummaryInterface.ProdUseTotalLabel
        Get
            Return ProdUseTotalLabel
        End Get
    End Property

    Private ReadOnly Property SummaryInterface_TransTotalLabel() As System.Windows.Forms.Label Implements SummaryInterface.TransTotalLabel
        Get
            Return TransTotalLabel
        End Get
    End Property

    ''' <summary>
    ''' Runs the class's own RefreshCalcs.
    ''' </summary>
    Public Sub RefreshCalcs1()
        RefreshCalcs()
    End Sub
End Class
