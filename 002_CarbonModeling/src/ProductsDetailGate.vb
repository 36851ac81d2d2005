' Edits one product's carbon details on a two-tab form: general product values and manufacturing
' waste values, with a read-only summary grid beside them. Construction fills a three-level
' product-type menu and a landfill-type list while _Loading is True, so that change events raised
' during setup do not rebuild the summary. With a DataRow, the form also copies saved values into
' the controls and shows the grade's default values in labels only. Choosing a grade from the menu
' stores its ID in radButtonType.Tag and fills the inputs with that grade's defaults. Save runs
' ValidateData, sends every value to the data facade and closes the form.
Imports DataFacade
Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports Telerik.WinControls.UI
Imports Telerik.WinControls

Partial Public Class ProductsDetailGate
    Private _DataFacade As New DataFacade.DataFacade
    Private _Loading As Boolean
    Private _List As DataTable
    Private _Landfill As DataTable
    ''' <summary>
    ''' Field initializers run in declaration order, so _DataFacade already exists when this line
    ''' reads its CarbonDatabase.
    ''' </summary>
    Private _LookupDatabase As Database = _DataFacade.CarbonDatabase
    ''' <summary>
    ''' Stays Guid.Empty for a new product and is set from the row only by LoadExistingData;
    ''' SaveProduct passes it as the record ID.
    ''' </summary>
    Private _ProductID As Guid

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _Loading = True
        ' LoadForm runs while _Loading is True, so setting SelectedIndex and other values during
        ' setup does not call UpdateSummary.
        LoadForm()
        _Loading = False

    End Sub

    Private Sub ProductsDetail_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.GDescriptionTextBox.Focus()
    End Sub
    Public Sub New(ByVal CarbonInProductsData As DataRow)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _Loading = True
        ' LoadExistingData must follow LoadForm, because it selects a value in the landfill list
        ' that LoadForm binds and fills.
        LoadForm()
        LoadExistingData(CarbonInProductsData)
        _Loading = False

        ' The summary is built once, after loading, because the change handlers skipped it while
        ' _Loading was True.
        UpdateSummary()
        SummaryGrid.MasterGridViewTemplate.BestFitColumns()
    End Sub

    Private Sub LoadForm()
        ' LoadLandFill must run before LoadLists, which binds the combo to a copy of _Landfill.
        LoadDropDownButton()
        LoadProductType()
        LoadLandFill()
        LoadLists(ManufacturingWasteTypeList)
        Me.GeneralTab.IsSelected = True
    End Sub

    Private Sub MQuantityTextBox_Enter(sender As Object, e As System.EventArgs) Handles MQuantityTextBox.Enter
        ' Shows the help entry under the key "WASTEGENRATE" while the quantity box has focus; the
        ' Leave handler clears it again.
        UpdateHelp(Nothing, HelpTextbox, "WASTEGENRATE")
    End Sub

    Private Sub MQuantityTextBox_Leave(sender As Object, e As System.EventArgs) Handles MQuantityTextBox.Leave
        HelpTextbox.Text = ""
    End Sub

    Private Sub ControlEvents(ByVal sender As Object, ByVal e As System.EventArgs) Handles GBiomassTextBox.TextChanged, _
                                                                                            GBiomassTextBox.ValueChanged, _
                                                                                            GQuantityTextBox.ValueChanged, _
                                                                                            GHalfLifeTextBox.ValueChanged, _
                                                                                            MQuantityTextBox.ValueChanged, _
                                                                                            MQuantityTextBox.ValueChanged, _
                                                                                            MBiomassTextBox.ValueChanged, _
                                                                                            MFractionTextBox.ValueChanged, _
                                                                                            GDescriptionTextBox.Validated, _
                                                                                            ManufacturingWasteTypeList.SelectedIndexChanged
        ' Any edit after loading rebuilds the whole summary table from the current control values.
        If _Loading = False Then
            UpdateSummary()
        End If
    End Sub

    Private Sub LandfillTypeList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
     ManufacturingWasteTypeList.SelectedIndexChanged
        Dim ListWasteType As ComboBox = CType(sender, ComboBox)
        Try
            If _Loading = False Then
                UpdateSummary()
                ' The selected text is matched against the Description column of _Landfill, with
                ' single quotes doubled for the filter expression, so a name like O'Neil becomes
                ' 'O''Neil'. The Information column of the first matching row becomes the help
                ' text; with no match, such as the blank first row, the help text is cleared.
                Dim rows() As DataRow = _Landfill.Select("Description = '" + ListWasteType.Text.Replace("'", "''") + "'")
                If rows.Length > 0 Then
                    HelpTextbox.Text = rows(0)("Information").ToString

                Else
                    HelpTextbox.Text = ""
                End If
            End If
        Catch ex As Exception
            handleError(ex, "End of Life Landfill Type List selection changed")
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub NavButtons(ByVal sender As Object, ByVal e As EventArgs) Handles ManufacturePreviousButton.Click, GeneralNextButton.Click
        Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            Dim Button As Telerik.WinControls.UI.RadButton = CType(sender, Telerik.WinControls.UI.RadButton)
            ' The branch is chosen by the button's control name, so renaming either button in the
            ' designer stops its branch from running.
            Select Case Button.Name
                Case "GeneralNextButton"
                    ManufacturingWasteTab.IsSelected = True

                Case "ManufacturePreviousButton"
                    Me.GeneralTab.IsSelected = True

            End Select
        Catch ex As Exception
            handleError(ex, "NavButton_Click")
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub SaveButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            ' SaveProduct runs only if every check in ValidateData passes; ValidateData has
            ' already told the user about the first failure.
            If ValidateData(True) Then

                SaveProduct()
            End If

        Catch ex As Exception
            handleError(ex, "SaveButton_Click")
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub LoadLists(ByVal ComboToFill As ComboBox)
        ' The combo is bound to a copy, so the binding works on its own table while _Landfill
        ' stays available for the Select lookups in the selection handler.
        ComboToFill.DataSource = _Landfill.Copy
        ComboToFill.DisplayMember = "Description"
        ComboToFill.ValueMember = "LandFillTypeID"
        ' Index 0 is the blank row that LoadLandFill inserts, so the list starts with no landfill
        ' type chosen.
        ComboToFill.SelectedIndex = 0
    End Sub

    Private Sub LoadDropDownButton()

        Dim ProductGroup As DataTable = _DataFacade.GetProductData()
        ' VB array bounds are upper bounds, so each array has one slot more than there are rows.
        ' Only slots 0 to Count - 1 are filled and added to the menu.
        Dim radMenuItems1(ProductGroup.Rows.Count) As Telerik.WinControls.UI.RadMenuItem
        ' Simply adds submenus 
        For i As Integer = 0 To ProductGroup.Rows.Count - 1

            'Level 0
            radMenuItems1(i) = New Telerik.WinControls.UI.RadMenuItem()
            radMenuItems1(i).Text = ProductGroup.Rows(i)("Description")
            radMenuItems1(i).Tag = ProductGroup.Rows(i)("ProductID")

            ' The facade is queried once for each group and once for each subgroup, so load time
            ' grows with the size of the catalogue.
            Dim ProductSubGroupData As DataTable = _DataFacade.GetProductSubGroupData(CType(ProductGroup.Rows(i)("ProductID"), System.Guid))
            Dim radMenuItems2(ProductSubGroupData.Rows.Count) As Telerik.WinControls.UI.RadMenuItem


            'Level 1
            For x As Integer = 0 To ProductSubGroupData.Rows.Count - 1
                Dim Types As DataTable = _DataFacade.GetProductGrade(CType(ProductSubGroupData.Rows(x)("ProductSubGroupID"), System.Guid))
                Dim radMenuItems3(Types.Rows.Count) As Telerik.WinControls.UI.RadMenuItem

                radMenuItems2(x) = New Telerik.WinControls.UI.RadMenuItem()
                radMenuItems2(x).Text = ProductSubGroupData.Rows(x)("Description")
                radMenuItems2(x).Tag = ProductSubGroupData.Rows(x)("ProductSubGroupID")

                'Level 2
                For y As Integer = 0 To Types.Rows.Count - 1
                    radMenuItems3(y) = New Telerik.WinControls.UI.RadMenuItem()
                    radMenuItems3(y).Text = Types.Rows(y)("Description")
                    ' The tag joins the grade ID and group type ID with a comma;
                    ' ProductGradeSelected splits it at the first comma back into two Guids.
                    radMenuItems3(y).Tag = Types.Rows(y)("ProductGradeID").ToString & "," & Types.Rows(y)("ProductGroupTypeID").ToString
                    AddHandler radMenuItems3(y).Click, AddressOf ProductGradeSelected

                    radMenuItems2(x).Items.Add(radMenuItems3(y))
                Next

                radMenuItems1(i).Items.Add(radMenuItems2(x))
            Next


            radButtonType.Items.Add(radMenuItems1(i))
        Next

    End Sub

    Private Sub UpdateDefaults(ByVal ProductGradeID As Guid, ByVal LabelsOnly As Boolean)
        ' Only the first row of the result is read, so the grade is expected to return at least
        ' one detail row.
        Dim ProductDetail As DataTable = _DataFacade.GetProductDetail(ProductGradeID)

        Const FractionPhrase As String = "Default: {0} (fraction)"
        Const WeightFractionPhrase As String = "Default: {0} (weight fraction)"
        Const YearPhrase As String = "Default: {0} (years)"

        ' With LabelsOnly True, as when loading a saved product, the user's stored values stay in
        ' place and only the default labels change.
        If LabelsOnly = False Then

            GBiomassTextBox.Value = CType(ProductDetail.Rows(0)("BiomassCarbonContentOfProduct"), Decimal)
            GHalfLifeTextBox.Value = CType(ProductDetail.Rows(0)("HalfLifeOfEachProduct"), Decimal)
            MQuantityTextBox.Value = CType(ProductDetail.Rows(0)("QuantityPerTonneProduction"), Decimal)
            MBiomassTextBox.Value = CType(ProductDetail.Rows(0)("BiomassCarbonContentOfTreatmentPlantSolids"), Decimal)

        End If


        ' FormatNumber with four digits turns a default of 0.5 into "Default: 0.5000 (weight
        ' fraction)".
        GBiomassDefaultLabel.Text = String.Format(WeightFractionPhrase, FormatNumber(ProductDetail.Rows(0)("BiomassCarbonContentOfProduct"), 4))

        HalfLifeDefaultLabel.Text = String.Format(YearPhrase, FormatNumber(ProductDetail.Rows(0)("HalfLifeOfEachProduct"), 4))


        MQuantityDefaultLabel.Text = String.Format(FractionPhrase, FormatNumber(ProductDetail.Rows(0)("QuantityPerTonneProduction"), 4))


        MBiomassDefaultLabel.Text = String.Format(FractionPhrase, FormatNumber(ProductDetail.Rows(0)("BiomassCarbonContentOfTreatmentPlantSolids"), 4))

    End Sub

    Private Sub ProductGradeSelected(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim Mysender As System.Object = CType(sender, Telerik.WinControls.UI.RadMenuItem).Tag
        Dim ID As String = CType(Mysender, String)


        ' The text before the first comma becomes the grade ID, and the text after it becomes the
        ' group type ID.
        Dim DetailID As New Guid(ID.Substring(0, ID.IndexOf(",")))

        Dim GroupID As New Guid(ID.Substring(ID.IndexOf(",") + 1, ID.Length - (ID.IndexOf(",") + 1)))

        Me.radButtonType.Text = CType(sender, Telerik.WinControls.UI.RadMenuItem).Text
        ' The Tag now holds a Guid; SaveProduct reads it back through ToString and GetGuidValue.
        Me.radButtonType.Tag = DetailID


        ' While loading, the menu selection only updates the button; defaults, summary and help
        ' are left alone.
        If _Loading = False Then
            UpdateSummary()
            UpdateDefaults(DetailID, False)
            UpdateHelp(DetailID, Me.HelpTextbox, "ProductGrade")
        End If

        ' This refresh runs even while loading, and it expects the AvoidedTab content panel of
        ' ModelOutline to have at least one control.
        ModelOutline.AvoidedTab.ContentPanel.Controls(0).Refresh()

    End Sub

    Private Sub UpdateSummary()
        ' A new two-column table is built and rebound on every call, so the grid always shows the
        ' current values and never appends to older rows.
        Dim Summary As New DataTable

        Summary.Clear()

        Summary.Columns.Add("Field")
        Summary.Columns.Add("Value")


        ' Add Rows
        Summary.Rows.Add(New Object() {"Description", GDescriptionTextBox.Text})
        Summary.Rows.Add(New Object() {"Type", radButtonType.Text})
        Summary.Rows.Add(New Object() {"Quantity", FormatNumber(GQuantityTextBox.Value, 4)})
        Summary.Rows.Add(New Object() {"Biomass Carbon", FormatNumber(GBiomassTextBox.Value, 4)})

        Summary.Rows.Add(New Object() {"Half Life in Use", FormatNumber(GHalfLifeTextBox.Value, 4)})
        Summary.Rows.Add(New Object() {"Quantity Manuf. Wastes Per Product (fraction)", FormatNumber(MQuantityTextBox.Value, 4)})
        Summary.Rows.Add(New Object() {"Biomass carbon", FormatNumber(MBiomassTextBox.Value, 4)})
        Summary.Rows.Add(New Object() {"Fraction Landfilled", FormatNumber(MFractionTextBox.Value, 4)})
        ' If the blank first row of the list is selected, its value is Guid.Empty and the summary
        ' shows an empty landfill type.
        Summary.Rows.Add({"Type of Mill Landfill ", IIf(CType(ManufacturingWasteTypeList.SelectedValue, Guid) = Guid.Empty, "", ManufacturingWasteTypeList.Text)})

        Me.SummaryGrid.MasterGridViewTemplate.AutoGenerateColumns = True
        Me.SummaryGrid.DataSource = Summary
    End Sub

    Private Sub LoadProductType()
        _List = _DataFacade.GetProductGroup(Guid.Empty)
        Dim NewRow As DataRow = _List.NewRow
        ' The all-zero Guid equals Guid.Empty, the value the rest of the form treats as "nothing
        ' selected".
        NewRow(0) = New Guid("00000000-0000-0000-0000-000000000000")
        _List.Rows.InsertAt(NewRow, 0)
    End Sub

    Private Sub LoadLandFill()
        _Landfill = _DataFacade.GetLandFill
        Dim NewRow As DataRow = _Landfill.NewRow
        NewRow(0) = New Guid("00000000-0000-0000-0000-000000000000")
        ' The inserted row has only its ID column set, so it shows as a blank first entry in the
        ' landfill list.
        _Landfill.Rows.InsertAt(NewRow, 0)
    End Sub

    Private Function ValidateData(ByVal Saving As Boolean) As Boolean
        Dim results As Boolean = True

        ' Checks run in a fixed order and stop at the first failure. Each failure selects the tab
        ' that holds the control, focuses it and shows the message. The description and type
        ' checks apply only when Saving is True.
        If ValidateText(GDescriptionTextBox, ErrorProvider1) = False AndAlso Saving = True Then
            MsgBox("You must enter a product description.", MsgBoxStyle.Information, "Description")
            GeneralTab.IsSelected = True
            GDescriptionTextBox.Focus()
            System.Threading.Thread.Sleep(1)
            Return False
        End If

        ' The type counts as unset while the button still shows the placeholder "Select Type",
        ' which LoadExistingData also uses when the saved type has no description.
        If radButtonType.Text = "Select Type" AndAlso Saving = True Then
            MsgBox("You must select a product type.", MsgBoxStyle.Information, "Description")
            GeneralTab.IsSelected = True
            radButtonType.Focus()
            System.Threading.Thread.Sleep(1)
            Return False
        End If

        If ValidateFraction(GBiomassTextBox, ErrorProvider1) = False Then
            GeneralTab.IsSelected = True
            GBiomassTextBox.Focus()
            System.Threading.Thread.Sleep(1)
            MsgBox(ErrorProvider1.GetError(GBiomassTextBox), MsgBoxStyle.Information, "Error")
            Return False
        End If

        ' Half-life has a lower bound of 0.01 years, so 0.005 is rejected and 0.01 is accepted. A
        ' passing value clears any earlier error on the box.
        If Convert.ToDouble(GHalfLifeTextBox.Value) < 0.01 Then
            GeneralTab.IsSelected = True
            GHalfLifeTextBox.Focus()
            System.Threading.Thread.Sleep(1)
            ErrorProvider1.SetError(GHalfLifeTextBox, "Half Life must be greater than or equal to 0.01.")
            MsgBox(ErrorProvider1.GetError(GHalfLifeTextBox), MsgBoxStyle.Information, "Error")
            Return False
        End If
        ErrorProvider1.SetError(Me.GHalfLifeTextBox, "")

        If ValidateFraction(MQuantityTextBox, ErrorProvider1) = False Then
            ManufacturingWasteTab.IsSelected = True
            MQuantityTextBox.Focus()
            System.Threading.Thread.Sleep(1)
            MsgBox(ErrorProvider1.GetError(MQuantityTextBox), MsgBoxStyle.Information, "Error")
            Return False
        End If


        If ValidateFraction(MBiomassTextBox, ErrorProvider1) = False Then
            ManufacturingWasteTab.IsSelected = True
            MBiomassTextBox.Focus()
            System.Threading.Thread.Sleep(1)
            MsgBox(ErrorProvider1.GetError(MBiomassTextBox), MsgBoxStyle.Information, "Error")
            Return False
        End If

        If ValidateFraction(MFractionTextBox, ErrorProvider1) = False Then
            ManufacturingWasteTab.IsSelected = True
            MFractionTextBox.Focus()
            System.Threading.Thread.Sleep(1)
            MsgBox(ErrorProvider1.GetError(MFractionTextBox), MsgBoxStyle.Information, "Error")
            Return False
        End If
        ' A landfill type is required only when the fraction is above zero; with a fraction of 0,
        ' the blank list entry is accepted.
        If MFractionTextBox.Value > 0 Then
            If ValidateList(Me.ManufacturingWasteTypeList, ErrorProvider1) = False Then
                ManufacturingWasteTab.IsSelected = True
                ManufacturingWasteTypeList.Focus()
                System.Threading.Thread.Sleep(1)
                MsgBox(ErrorProvider1.GetError(ManufacturingWasteTypeList), MsgBoxStyle.Information, "Error")
                Return False
            End If
        End If

        Return results
    End Function

    Private Sub SaveProduct()

        ' Parameters for values this form does not edit are filled with Decimal.MinValue or
        ' Guid.Empty. The landfill argument is Guid.Empty when the blank list row is selected.
        _DataFacade.ProductDetailUpdate(ModelID, _
                                        _ProductID, _
                                        GetStringValue(GDescriptionTextBox.Text), _
                                        GetGuidValue(Me.radButtonType.Tag.ToString), _
                                        GetDecimalValue(GQuantityTextBox.Value), _
                                        GetDecimalValue(GBiomassTextBox.Value.ToString), _
                                        GetDecimalValue(GHalfLifeTextBox.Value.ToString), _
                                        Decimal.MinValue, _
                                        Decimal.MinValue, _
                                        Decimal.MinValue, _
                                        Guid.Empty, _
                                        Decimal.MinValue, _
                                        Decimal.MinValue, _
                                        Decimal.MinValue, _
                                        GetDecimalValue(MQuantityTextBox.Value.ToString), _
                                        GetDecimalValue(MBiomassTextBox.Value.ToString), _
                                        GetDecimalValue(MFractionTextBox.Value.ToString), _
                                        CType(ManufacturingWasteTypeList.SelectedValue, Guid), _
                                        Guid.Empty, _
                                        Guid.Empty, _
                                        Guid.Empty)

        ' The form closes only after the update call returns; an exception skips the close and
        ' reaches the error handler in SaveButton_Click.
        Me.Close()
    End Sub

    Private Sub LoadExistingData(ByVal CarbonInProductsData As DataRow)

        _ProductID = CType(CarbonInProductsData("CarbonInProductDetailID"), Global.System.Guid)
        GDescriptionTextBox.Text = CarbonInProductsData("Description")

        ' Each numeric column that is DBNull in the row is shown as 0.
        GQuantityTextBox.Value = IIf(CarbonInProductsData("GeneralQuantity") Is DBNull.Value, 0, CarbonInProductsData("GeneralQuantity"))
        GBiomassTextBox.Value = IIf(CarbonInProductsData("GeneralBiomassCarbon") Is DBNull.Value, 0, CarbonInProductsData("GeneralBiomassCarbon"))
        GHalfLifeTextBox.Value = IIf(CarbonInProductsData("HalfLifeInUse") Is DBNull.Value, 0, CarbonInProductsData("HalfLifeInUse"))

        MQuantityTextBox.Value = IIf(CarbonInProductsData("ManufacturedQuantity") Is DBNull.Value, 0, CarbonInProductsData("ManufacturedQuantity"))
        MBiomassTextBox.Value = IIf(CarbonInProductsData("ManufacturedBiomassCarbon") Is DBNull.Value, 0, CarbonInProductsData("ManufacturedBiomassCarbon"))
        MFractionTextBox.Value = IIf(CarbonInProductsData("FractionNotLandfilled") Is DBNull.Value, 0, CarbonInProductsData("FractionNotLandfilled"))
        ' Selects the matching LandFillTypeID in the bound list; this needs LoadForm to have bound
        ' the list first.
        ManufacturingWasteTypeList.SelectedValue = CarbonInProductsData("TypeOfMillLandfill")

        radButtonType.Text = IIf(CarbonInProductsData("ProductTypeDescription") Is DBNull.Value, "Select Type", CarbonInProductsData("ProductTypeDescription"))
        radButtonType.Tag = CarbonInProductsData("ProductTypeID")

        ' The CType cast expects ProductTypeID to hold a Guid. Only labels are refreshed, so the
        ' saved values loaded above are kept.
        UpdateDefaults(CType(radButtonType.Tag, Global.System.Guid), True)

    End Sub
End Class
