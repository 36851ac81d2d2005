' Edits one carbon-in-products record in a three-tab form with General, End of Life and
' Manufacturing Waste tabs. The form starts blank or is filled from a passed DataRow. DataFacade
' lookups fill a cascading product menu and two landfill-type combos, and picking a product grade
' loads that grade's defaults into the fields and their default labels. Nearly every input change
' rebuilds a two-column summary grid, but only while _Loading is False. Saving runs an ordered
' chain of checks and jumps to the tab of the first failure; on success it writes every field
' through DataFacade.ProductDetailUpdate and closes the form.
Imports Telerik.WinControls.UI
Imports DataFacade.DataFacade
Imports System.ComponentModel
Imports Microsoft.Practices.EnterpriseLibrary.Data

Public Class ProductsDetail

    Private _DataFacade As New DataFacade.DataFacade
    ''' <summary>
    ''' Both constructors set this to True while they fill the controls. Change handlers check it so
    ''' they skip summary rebuilds, default loading and help updates until loading has finished.
    ''' </summary>
    Private _Loading As Boolean
    ''' <summary>
    ''' Product groups from LoadProductType, with a row holding an empty Guid inserted first.
    ''' </summary>
    Private _List As DataTable
    ''' <summary>
    ''' Landfill types with an empty-Guid placeholder at index 0. Copies of this table are bound to
    ''' both landfill combos, and the original is searched by description to find help text.
    ''' </summary>
    Private _Landfill As DataTable
    Private _LookupDatabase As Database = _DataFacade.CarbonDatabase
    ''' <summary>
    ''' A new product keeps the Guid default, Guid.Empty. LoadExistingData sets it from the row's
    ''' detail ID so that the save targets that record.
    ''' </summary>
    Private _ProductID As Guid

#Region " Constructor and Loading "

    ''' <summary>
    ''' Blank form: the controls and lookups are filled, but UpdateSummary is not called here, so
    ''' the summary grid stays empty until the first control change.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _Loading = True
        LoadForm()
        _Loading = False

    End Sub

    ''' <summary>
    ''' Edit form: the existing values are applied while _Loading is True. The summary is then built
    ''' once, and BestFitColumns runs only after the grid has a data source to measure.
    ''' </summary>
    Public Sub New(ByVal CarbonInProductsData As DataRow)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _Loading = True
        LoadForm()
        LoadExistingData(CarbonInProductsData)
        _Loading = False

        UpdateSummary()

        Me.SummaryGrid.MasterGridViewTemplate.BestFitColumns()

    End Sub

    ''' <summary>
    ''' Order matters here: LoadLandFill must fill _Landfill before LoadLists binds the combos to
    ''' copies of it. Each LoadLists call selects index 0, which is the empty placeholder row.
    ''' </summary>
    Private Sub LoadForm()

        Me.LoadDropDownButton()
        Me.LoadProductType()
        Me.LoadLandFill()
        LoadLists(EndOfLifeLandfillTypeList)
        LoadLists(ManufacturingWasteTypeList)

        Me.GeneralTab.IsSelected = True

    End Sub

    Private Sub ProductsDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Puts focus on the description, the first required field, when the form opens.
        Me.GDescriptionTextBox.Focus()

    End Sub

    ''' <summary>
    ''' Shows help for the waste quantity field only while it has focus. UpdateHelp is given an
    ''' empty Guid and a fixed key, and the Leave handler clears the text.
    ''' </summary>
    Private Sub MQuantityTextBox_Enter(sender As Object, e As EventArgs) Handles MQuantityTextBox.Enter
        UpdateHelp(System.Guid.Empty, Me.HelpTextbox, "WASTEGENRATE")
    End Sub

    Private Sub MQuantityTextBox_Leave(sender As Object, e As EventArgs) Handles MQuantityTextBox.Leave
        Me.HelpTextbox.Text = ""
    End Sub

    ''' <summary>
    ''' Shared handler for the inputs that appear in the summary. ManufacturingWasteTypeList's
    ''' change is also handled by LandfillTypeList_SelectedIndexChanged, which rebuilds the summary
    ''' a second time.
    ''' </summary>
    Private Sub ControlEvents(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
     GDescriptionTextBox.Validated, _
     GQuantityTextBox.ValueChanged, _
     GBiomassTextBox.ValueChanged, _
     GBiomassTextBox.TextChanged, _
     GHalfLifeTextBox.ValueChanged, _
     ManufacturingWasteTypeList.SelectedIndexChanged, _
     BurnedTextBox.ValueChanged, _
     RecycledTextBox.ValueChanged, _
     LandfilledTextBox.ValueChanged, _
     CarbonTextBox.ValueChanged, _
     UncollectedTextBox.ValueChanged, _
     GeneratedTextBox.ValueChanged, _
     MQuantityTextBox.ValueChanged, _
     MQuantityTextBox.ValueChanged, _
     MBiomassTextBox.ValueChanged, _
     MFractionTextBox.ValueChanged

        If Not _Loading Then UpdateSummary()

    End Sub

    ''' <summary>
    ''' Rebuilds the summary and shows the selected landfill type's Information text in the help
    ''' box. A description with no match, such as the placeholder row, clears the help box.
    ''' </summary>
    Private Sub LandfillTypeList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    ManufacturingWasteTypeList.SelectedIndexChanged, _
    EndOfLifeLandfillTypeList.SelectedIndexChanged

        Dim oCombo As ComboBox = sender

        Try

            If Not _Loading Then

                ' The summary is rebuilt before the lookup. In the filter below, any quote in the
                ' text is doubled, so A'B becomes A''B and the DataTable expression still parses.
                Me.UpdateSummary()

                ' Find the landfill information in the table
                Dim drow_Landfill() As DataRow = _Landfill.Select("Description = '" & oCombo.Text.Replace("'", "''") & "'")

                ' If there is a match then populate the infomation textbox
                If drow_Landfill.Length > 0 Then
                    Me.HelpTextbox.Text = drow_Landfill(0).Item("Information").ToString
                Else
                    Me.HelpTextbox.Text = ""
                End If

            End If

        Catch ex As Exception
            CarbonModeling.Utility.handleError(ex, "End of Life Landfill Type List selection changed")

        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub


    ''' <summary>
    ''' Tab order runs General, End of Life, Manufacturing Waste. When the End of Life tab is
    ''' hidden, General's Next and Manufacturing's Previous go straight to each other; otherwise
    ''' both go to End of Life. Buttons are matched by their Name, so a renamed button falls into
    ''' Case Else and does nothing.
    ''' </summary>
    Private Sub NavButtons(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        GeneralNextButton.Click, _
        ManufacturePreviousButton.Click, _
        EndOfLifeNextButton.Click, _
        EndOfLifePreviousButton.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Select Case CType(sender, Telerik.WinControls.UI.RadButton).Name
                Case "GeneralNextButton"
                    If Me.EndOfLifeTab.Visibility = Telerik.WinControls.ElementVisibility.Hidden Then
                        Me.ManufacturingWasteTab.IsSelected = True
                    Else : Me.EndOfLifeTab.IsSelected = True
                    End If
                Case "ManufacturePreviousButton"
                    If Me.EndOfLifeTab.Visibility = Telerik.WinControls.ElementVisibility.Hidden Then
                        Me.GeneralTab.IsSelected = True
                    Else : Me.EndOfLifeTab.IsSelected = True
                    End If
                Case "EndOfLifeNextButton"
                    Me.ManufacturingWasteTab.IsSelected = True
                Case "EndOfLifePreviousButton"
                    Me.GeneralTab.IsSelected = True
                Case Else
            End Select
        Catch ex As Exception
            CarbonModeling.Utility.handleError(ex, "NavButton_Click")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The product is saved and the form closed only when ValidateData(True) passes. A failed check
    ''' leaves the form open on the tab of the offending field.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click

        Try
            Me.Cursor = Cursors.WaitCursor
            If ValidateData(True) Then SaveProduct()
        Catch ex As Exception
            CarbonModeling.Utility.handleError(ex, "SaveButton_Click")
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Runs the combined check when any of the three end-of-life fractions is validated. The result
    ''' is ignored and e.Cancel is never set, so focus still moves on and only the error icons
    ''' change.
    ''' </summary>
    Private Sub EOLField_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) _
         Handles BurnedTextBox.Validating, _
         RecycledTextBox.Validating, _
         LandfilledTextBox.Validating
        ValidateCombinedFraction()
    End Sub

    ''' <summary>
    ''' Each of the three fractions must pass ValidateFraction before their sum is checked. Example:
    ''' 0.5 + 0.3 + 0.4 = 1.2 puts the same error on all three fields, while 0.2 + 0.3 + 0.5 = 1.0
    ''' clears their errors. If any single field fails, no Return runs and the function yields
    ''' False, its default, and that field's own error stays in place.
    ''' </summary>
    Private Function ValidateCombinedFraction() As Boolean

        If ValidateFraction(Me.BurnedTextBox, Me.ErrorProvider1) AndAlso _
                    ValidateFraction(Me.RecycledTextBox, Me.ErrorProvider1) AndAlso _
                    ValidateFraction(Me.LandfilledTextBox, Me.ErrorProvider1) Then

            Dim oFractionSum As Double = CType(Me.BurnedTextBox.Value, Double) + CType(Me.RecycledTextBox.Value, Double) + CType(Me.LandfilledTextBox.Value, Double)

            If oFractionSum < 0 Or oFractionSum > 1 Then
                Me.ErrorProvider1.SetError(Me.BurnedTextBox, "The values of Burned, Recycled and Landfilled must be between 0 and 1.")
                Me.ErrorProvider1.SetError(Me.RecycledTextBox, "The values of Burned, Recycled and Landfilled must be between 0 and 1.")
                Me.ErrorProvider1.SetError(Me.LandfilledTextBox, "The values of Burned, Recycled and Landfilled must be between 0 and 1.")
                Return False
            Else
                Me.ErrorProvider1.SetError(Me.BurnedTextBox, "")
                Me.ErrorProvider1.SetError(Me.RecycledTextBox, "")
                Me.ErrorProvider1.SetError(Me.LandfilledTextBox, "")
                Return True
            End If

        End If

    End Function

#Region " Form Fill and Button Actions"

    ''' <summary>
    ''' Binds to a copy of _Landfill so each combo gets its own binding position. Two combos bound
    ''' to the same table would share a CurrencyManager and change their selection together. Index 0
    ''' is the empty-Guid placeholder.
    ''' </summary>
    Private Sub LoadLists(ByVal ComboToFill As ComboBox)
        ComboToFill.DataSource = _Landfill.Copy
        ComboToFill.DisplayMember = "Description"
        ComboToFill.ValueMember = "LandFillTypeID"
        ComboToFill.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Builds the type menu in three levels, product, subgroup and grade, with one DataFacade call
    ''' per product and one per subgroup. Only grade items get a Click handler. Each grade item's
    ''' Tag holds the grade ID and the group type ID joined by a comma, which ProductGradeSelected
    ''' later splits.
    ''' </summary>
    Private Sub LoadDropDownButton()

        Dim oRefrigerant As DataTable = Me._DataFacade.GetProductData
        Dim oRefrigerantMenuItem(oRefrigerant.Rows.Count) As Telerik.WinControls.UI.RadMenuItem

        For r As Integer = 0 To oRefrigerant.Rows.Count - 1
            oRefrigerantMenuItem(r) = New Telerik.WinControls.UI.RadMenuItem
            oRefrigerantMenuItem(r).Text = oRefrigerant.Rows(r).Item("Description")
            oRefrigerantMenuItem(r).Tag = oRefrigerant.Rows(r).Item("ProductID")

            Dim oProductSubGroup As DataTable = _
                    _DataFacade.GetProductSubGroupData(CType(oRefrigerant.Rows(r).Item("ProductID"), Guid))
            Dim oProductSubGroupMenuItem(oProductSubGroup.Rows.Count) As Telerik.WinControls.UI.RadMenuItem

            For pg As Integer = 0 To oProductSubGroup.Rows.Count - 1

                Dim oProductGrade As DataTable = _DataFacade.GetProductGrade(CType(oProductSubGroup.Rows(pg).Item("ProductSubGroupID"), Guid))
                Dim oProductGradeMenuItem(oProductGrade.Rows.Count) As Telerik.WinControls.UI.RadMenuItem

                oProductSubGroupMenuItem(pg) = New Telerik.WinControls.UI.RadMenuItem
                oProductSubGroupMenuItem(pg).Text = oProductSubGroup.Rows(pg).Item("Description")
                oProductSubGroupMenuItem(pg).Tag = oProductSubGroup.Rows(pg).Item("ProductSubGroupID")

                For pgr As Integer = 0 To oProductGrade.Rows.Count - 1

                    oProductGradeMenuItem(pgr) = New Telerik.WinControls.UI.RadMenuItem
                    oProductGradeMenuItem(pgr).Text = oProductGrade.Rows(pgr).Item("Description")
                    oProductGradeMenuItem(pgr).Tag = oProductGrade.Rows(pgr).Item("ProductGradeID").ToString & "," & oProductGrade.Rows(pgr).Item("ProductGroupTypeID").ToString

                    AddHandler oProductGradeMenuItem(pgr).Click, AddressOf ProductGradeSelected
                    CType(oProductSubGroupMenuItem(pg), Telerik.WinControls.UI.RadMenuItem).Items.Add(CType(oProductGradeMenuItem(pgr), Telerik.WinControls.UI.RadMenuItem))

                Next pgr

                oRefrigerantMenuItem(r).Items.Add(CType(oProductSubGroupMenuItem(pg), Telerik.WinControls.UI.RadMenuItem))

            Next pg

            Me.radButtonType.Items.Add(CType(oRefrigerantMenuItem(r), Telerik.WinControls.UI.RadMenuItem))

        Next r

    End Sub

    ''' <summary>
    ''' Reads Rows(0) of the grade's detail table without a check, so the table must have at least
    ''' one row. With LabelsOnly False, the six fields take the defaults; otherwise only the labels
    ''' change, so loaded values are kept. Labels show four decimals, for example 0.5 appears as
    ''' Default: 0.5000 (fraction).
    ''' </summary>
    Private Sub UpdateDefaults(ByVal ProductGradeID As Guid, ByVal LabelsOnly As Boolean)
        Dim oDefaults As DataTable = _DataFacade.GetProductDetail(ProductGradeID)

        Dim oDefaultMessage As String = "Default: {0} (fraction)"
        Dim oCarbonDefaultMessage As String = "Default: {0} (weight fraction)"
        Dim oYearDefaultMessage As String = "Default: {0} (years)"

        If Not LabelsOnly Then
            Me.GBiomassTextBox.Value = oDefaults.Rows(0).Item("BiomassCarbonContentOfProduct")
            GHalfLifeTextBox.Value = oDefaults.Rows(0).Item("HalfLifeOfEachProduct")
            Me.CarbonTextBox.Value = oDefaults.Rows(0).Item("CarbonPermanentlySequestered")
            Me.UncollectedTextBox.Value = oDefaults.Rows(0).Item("UncollectedMethaneOxidized")
            Me.MQuantityTextBox.Value = oDefaults.Rows(0).Item("QuantityPerTonneProduction")
            Me.MBiomassTextBox.Value = oDefaults.Rows(0).Item("BiomassCarbonContentOfTreatmentPlantSolids")
        End If
        Me.GBiomassDefaultLabel.Text = String.Format(oCarbonDefaultMessage, FormatNumber(oDefaults.Rows(0).Item("BiomassCarbonContentOfProduct"), 4))
        Me.HalfLifeDefaultLabel.Text = String.Format(oYearDefaultMessage, FormatNumber(oDefaults.Rows(0).Item("HalfLifeOfEachProduct"), 4))
        Me.CarbonDefaultLabel.Text = String.Format(oCarbonDefaultMessage, FormatNumber(oDefaults.Rows(0).Item("CarbonPermanentlySequestered"), 4))
        Me.UncollectedDeafultLabel.Text = String.Format(oDefaultMessage, FormatNumber(oDefaults.Rows(0).Item("UncollectedMethaneOxidized"), 4))
        Me.MQuantityDefaultLabel.Text = String.Format(oDefaultMessage, FormatNumber(oDefaults.Rows(0).Item("QuantityPerTonneProduction"), 4))
        Me.MBiomassDefaultLabel.Text = String.Format(oDefaultMessage, FormatNumber(oDefaults.Rows(0).Item("BiomassCarbonContentOfTreatmentPlantSolids"), 4))

    End Sub

    ''' <summary>
    ''' Splits the Tag at its first comma. The part before the comma becomes the grade ID, which is
    ''' stored in radButtonType.Tag for saving. The part after is parsed as the group type ID. For
    ''' g,t the two substrings are g (from 0 up to IndexOf) and t (from IndexOf + 1 to the end).
    ''' </summary>
    Private Sub ProductGradeSelected(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim TagArray As String = CType(CType(sender, Telerik.WinControls.UI.RadMenuItem).Tag, String)
        Dim oProductIDString As Guid = New Guid(TagArray.Substring(0, TagArray.IndexOf(",")))
        Dim oProductGroupTypeIDString As Guid = New Guid(TagArray.Substring(TagArray.IndexOf(",") + 1, TagArray.Length - (TagArray.IndexOf(",") + 1)))

        Me.radButtonType.Text = CType(sender, RadMenuItem).Text
        Me.radButtonType.Tag = oProductIDString

        ' The summary, the default values and the help text are updated only outside loading.
        If Not _Loading Then
            Me.UpdateSummary()

            Call Me.UpdateDefaults(oProductIDString, False)
            UpdateHelp(oProductIDString, Me.HelpTextbox, "ProductGrade")
        End If

        ' Biomass Energy Product disables six end-of-life controls. Their values are not cleared,
        ' so SaveProduct still sends them. LoadExistingData applies the same rule to loaded
        ' records.
        If Me.radButtonType.Text = "Biomass Energy Product" Then

            With Me.BurnedTextBox
                .Enabled = False
            End With
            With Me.RecycledTextBox
                .Enabled = False
            End With
            With Me.LandfilledTextBox
                .Enabled = False
            End With
            With Me.EndOfLifeLandfillTypeList
                .Enabled = False
            End With
            With Me.UncollectedTextBox
                .Enabled = False
            End With
            With Me.GeneratedTextBox
                .Enabled = False
            End With

        Else

            With Me.BurnedTextBox
                .Enabled = True
            End With
            With Me.RecycledTextBox
                .Enabled = True
            End With
            With Me.LandfilledTextBox
                .Enabled = True
            End With
            With Me.EndOfLifeLandfillTypeList
                .Enabled = True
            End With
            With Me.UncollectedTextBox
                .Enabled = True
            End With
            With Me.GeneratedTextBox
                .Enabled = True
            End With

        End If


        ' Refreshes the first control hosted in ModelOutline's AvoidedTab panel after every grade
        ' pick, whether or not the form is loading.
        ModelOutline.AvoidedTab.ContentPanel.Controls.Item(0).Refresh()

    End Sub

#End Region

#Region " Summary Grid "

    ''' <summary>
    ''' Builds a fresh Field/Value table from the current control values on every call and rebinds
    ''' the grid to it. AutoGenerateColumns lets the grid create its columns from the table. Numbers
    ''' show four decimals, and a landfill combo left on its empty-Guid placeholder shows as blank.
    ''' </summary>
    Private Sub UpdateSummary()

        Dim summaryTable As DataTable = New DataTable

        With summaryTable
            .Clear()
            .Columns.Add("Field")
            .Columns.Add("Value")

            ' The following displays the summary of the input fields
            .Rows.Add("Description", Me.GDescriptionTextBox.Text)
            .Rows.Add("Type", Me.radButtonType.Text)
            .Rows.Add("Quantity", FormatNumber(Me.GQuantityTextBox.Value, 4))
            .Rows.Add("Biomass Carbon", FormatNumber(Me.GBiomassTextBox.Value, 4))
            .Rows.Add("Half Life in Use", FormatNumber(Me.GHalfLifeTextBox.Value, 4))
            .Rows.Add("Fraction burned", FormatNumber(Me.BurnedTextBox.Value, 4))
            .Rows.Add("Fraction Recycled", FormatNumber(Me.RecycledTextBox.Value, 4))
            .Rows.Add("Fraction Landfilled", FormatNumber(Me.LandfilledTextBox.Value, 4))
            .Rows.Add("Type of Landfill", IIf(CType(Me.EndOfLifeLandfillTypeList.SelectedValue, Guid) = Guid.Empty, "", Me.EndOfLifeLandfillTypeList.Text))
            .Rows.Add("Permanently Sequestered", FormatNumber(Me.CarbonTextBox.Value, 4))
            .Rows.Add("Methane Oxidized", FormatNumber(Me.UncollectedTextBox.Value, 4))
            .Rows.Add("Methane that is Collected", FormatNumber(Me.GeneratedTextBox.Value, 4))
            .Rows.Add("Quantity Manuf. Wastes Per Product (fraction)", FormatNumber(Me.MQuantityTextBox.Value, 4))
            .Rows.Add("Biomass carbon", FormatNumber(Me.MBiomassTextBox.Value, 4))
            .Rows.Add("Fraction Landfilled", FormatNumber(Me.MFractionTextBox.Value, 4))
            .Rows.Add("Type of Mill Landfill ", IIf(CType(Me.ManufacturingWasteTypeList.SelectedValue, Guid) = Guid.Empty, "", Me.ManufacturingWasteTypeList.Text))

        End With

        Me.SummaryGrid.MasterGridViewTemplate.AutoGenerateColumns = True
        Me.SummaryGrid.DataSource = summaryTable

    End Sub

#End Region

#Region " Validation "

    ''' <summary>
    ''' Loads the product groups and puts a row with an empty Guid in column 0 at the top, the same
    ''' placeholder pattern that LoadLandFill uses.
    ''' </summary>
    Private Sub LoadProductType()

        _List = _DataFacade.GetProductGroup(Guid.Empty)
        Dim NewRow As DataRow = _List.NewRow

        NewRow(0) = New Guid("00000000-0000-0000-0000-000000000000")

        _List.Rows.InsertAt(NewRow, 0)

    End Sub
    ''' <summary>
    ''' The placeholder's first column gets Guid.Empty, which UpdateSummary shows as no landfill
    ''' type. Combos bound by LoadLists start on this row.
    ''' </summary>
    Private Sub LoadLandFill()

        _Landfill = _DataFacade.GetLandFill
        Dim NewRow As DataRow = _Landfill.NewRow
        NewRow(0) = New Guid("00000000-0000-0000-0000-000000000000")
        _Landfill.Rows.InsertAt(NewRow, 0)

    End Sub

    ''' <summary>
    ''' Checks run in tab order and stop at the first failure, which selects that field's tab,
    ''' focuses the field and shows its error. The Saving flag only gates the description and type
    ''' checks. The half life must be at least 0.01, so 0.005 fails. A landfill type list is
    ''' required only when its fraction is above zero: LandfilledTextBox for the end-of-life list
    ''' and MFractionTextBox for the mill list.
    ''' </summary>
    Private Function ValidateData(ByVal Saving As Boolean) As Boolean

        ValidateData = True
        If Not CarbonModeling.Utility.ValidateText(GDescriptionTextBox, Me.ErrorProvider1) AndAlso Saving Then
            MsgBox("You must enter a product description.", MsgBoxStyle.Information, "Description")
            Me.GeneralTab.IsSelected = True
            Me.GDescriptionTextBox.Focus()
            Threading.Thread.Sleep(1)
            ValidateData = False
        ElseIf Me.radButtonType.Text = "Select Type" AndAlso Saving Then
            MsgBox("You must select a product type.", MsgBoxStyle.Information, "Description")
            Me.GeneralTab.IsSelected = True
            Me.radButtonType.Focus()
            Threading.Thread.Sleep(1)
            ValidateData = False
        ElseIf Not CarbonModeling.Utility.ValidateFraction(Me.GBiomassTextBox, Me.ErrorProvider1) Then
            Me.GeneralTab.IsSelected = True
            Me.GBiomassTextBox.Focus()
            Threading.Thread.Sleep(1)
            MsgBox(Me.ErrorProvider1.GetError(Me.GBiomassTextBox), MsgBoxStyle.Information, "Error")
            ValidateData = False
        ElseIf Me.GHalfLifeTextBox.Value < 0.01 Then
            Me.GeneralTab.IsSelected = True
            Me.GHalfLifeTextBox.Focus()
            Threading.Thread.Sleep(1)
            Me.ErrorProvider1.SetError(GHalfLifeTextBox, "Half Life must be greater than or equal to 0.01.")
            MsgBox(Me.ErrorProvider1.GetError(Me.GHalfLifeTextBox), MsgBoxStyle.Information, "Error")
            ValidateData = False
        Else
            ' The general-tab checks have all passed at this point, so the half-life error is
            ' cleared before the end-of-life and manufacturing checks run.
            Me.ErrorProvider1.SetError(GHalfLifeTextBox, "")
            If Not CarbonModeling.Utility.ValidateFraction(Me.BurnedTextBox, Me.ErrorProvider1) Then
                Me.EndOfLifeTab.IsSelected = True
                Me.BurnedTextBox.Focus()
                Threading.Thread.Sleep(1)
                MsgBox(Me.ErrorProvider1.GetError(Me.BurnedTextBox), MsgBoxStyle.Information, "Error")
                ValidateData = False
            ElseIf Not CarbonModeling.Utility.ValidateFraction(Me.RecycledTextBox, Me.ErrorProvider1) Then
                Me.EndOfLifeTab.IsSelected = True
                Me.RecycledTextBox.Focus()
                Threading.Thread.Sleep(1)
                MsgBox(Me.ErrorProvider1.GetError(Me.RecycledTextBox), MsgBoxStyle.Information, "Error")
                ValidateData = False
            ElseIf Not CarbonModeling.Utility.ValidateFraction(Me.LandfilledTextBox, Me.ErrorProvider1) Then
                Me.EndOfLifeTab.IsSelected = True
                Me.LandfilledTextBox.Focus()
                Threading.Thread.Sleep(1)
                MsgBox(Me.ErrorProvider1.GetError(Me.LandfilledTextBox), MsgBoxStyle.Information, "Error")
                ValidateData = False
            ElseIf Not ValidateCombinedFraction() Then

                ' ValidateCombinedFraction set the same message on all three fields, so the Burned
                ' field's error is the one shown.
                Me.EndOfLifeTab.IsSelected = True
                Me.BurnedTextBox.Focus()
                Threading.Thread.Sleep(1)
                MsgBox(Me.ErrorProvider1.GetError(Me.BurnedTextBox), MsgBoxStyle.Information, "Error")
                ValidateData = False
            ElseIf Me.LandfilledTextBox.Value > 0 AndAlso Not CarbonModeling.Utility.ValidateList(Me.EndOfLifeLandfillTypeList, Me.ErrorProvider1) Then
                Me.EndOfLifeTab.IsSelected = True
                Me.EndOfLifeLandfillTypeList.Focus()
                Threading.Thread.Sleep(1)
                MsgBox(Me.ErrorProvider1.GetError(Me.EndOfLifeLandfillTypeList), MsgBoxStyle.Information, "Error")
                ValidateData = False
            ElseIf Not CarbonModeling.Utility.ValidateFraction(Me.UncollectedTextBox, Me.ErrorProvider1) Then
                Me.EndOfLifeTab.IsSelected = True
                Me.UncollectedTextBox.Focus()
                Threading.Thread.Sleep(1)
                MsgBox(Me.ErrorProvider1.GetError(Me.UncollectedTextBox), MsgBoxStyle.Information, "Error")
                ValidateData = False
            ElseIf Not CarbonModeling.Utility.ValidateFraction(Me.GeneratedTextBox, Me.ErrorProvider1) Then
                Me.EndOfLifeTab.IsSelected = True
                Me.GeneratedTextBox.Focus()
                Threading.Thread.Sleep(1)
                MsgBox(Me.ErrorProvider1.GetError(Me.GeneratedTextBox), MsgBoxStyle.Information, "Error")
                ValidateData = False
            ElseIf Not CarbonModeling.Utility.ValidateFraction(Me.MQuantityTextBox, Me.ErrorProvider1) Then
                Me.ManufacturingWasteTab.IsSelected = True
                Me.MQuantityTextBox.Focus()
                Threading.Thread.Sleep(1)
                MsgBox(Me.ErrorProvider1.GetError(Me.MQuantityTextBox), MsgBoxStyle.Information, "Error")
                ValidateData = False
            ElseIf Not CarbonModeling.Utility.ValidateFraction(Me.MBiomassTextBox, Me.ErrorProvider1) Then
                Me.ManufacturingWasteTab.IsSelected = True
                Me.MBiomassTextBox.Focus()
                Threading.Thread.Sleep(1)
                MsgBox(Me.ErrorProvider1.GetError(Me.MBiomassTextBox), MsgBoxStyle.Information, "Error")
                ValidateData = False
            ElseIf Not CarbonModeling.Utility.ValidateFraction(Me.MFractionTextBox, Me.ErrorProvider1) Then
                Me.ManufacturingWasteTab.IsSelected = True
                Me.MFractionTextBox.Focus()
                Threading.Thread.Sleep(1)
                MsgBox(Me.ErrorProvider1.GetError(Me.MFractionTextBox), MsgBoxStyle.Information, "Error")
                ValidateData = False
            ElseIf Me.MFractionTextBox.Value > 0 AndAlso Not CarbonModeling.Utility.ValidateList(Me.ManufacturingWasteTypeList, Me.ErrorProvider1) Then
                Me.ManufacturingWasteTab.IsSelected = True
                Me.ManufacturingWasteTypeList.Focus()
                Threading.Thread.Sleep(1)
                MsgBox(Me.ErrorProvider1.GetError(Me.ManufacturingWasteTypeList), MsgBoxStyle.Information, "Error")
                ValidateData = False
            End If
        End If

    End Function

#End Region

#Region " Product Saving and Data Loading "

    ''' <summary>
    ''' Sends every field to ProductDetailUpdate together with ModelID. Each combo's SelectedValue
    ''' is sent as a Guid, so an unselected list sends the placeholder's Guid.Empty.
    ''' radButtonType.Tag must already be set, either by a grade pick or by LoadExistingData, before
    ''' ToString is called on it. The form closes after the update returns.
    ''' </summary>
    Private Sub SaveProduct()

        ' _ProductID is empty for a new product, otherwise the existing ID is passed into the save.

        _DataFacade.ProductDetailUpdate( _
        ModelID, _
        _ProductID, _
            GetStringValue(Me.GDescriptionTextBox.Text), _
            GetGuidValue(Me.radButtonType.Tag.ToString), _
            GetDecimalValue(CStr(Me.GQuantityTextBox.Value)), _
            GetDecimalValue(Me.GBiomassTextBox.Value.ToString), _
            GetDecimalValue(Me.GHalfLifeTextBox.Value.ToString), _
            GetDecimalValue(Me.BurnedTextBox.Value.ToString), _
            GetDecimalValue(Me.RecycledTextBox.Value.ToString), _
            GetDecimalValue(Me.LandfilledTextBox.Value.ToString), _
            CType(Me.EndOfLifeLandfillTypeList.SelectedValue, Guid), _
            GetDecimalValue(Me.CarbonTextBox.Value.ToString), _
            GetDecimalValue(Me.UncollectedTextBox.Value.ToString), _
            GetDecimalValue(Me.GeneratedTextBox.Value.ToString), _
            GetDecimalValue(Me.MQuantityTextBox.Value.ToString), _
            GetDecimalValue(Me.MBiomassTextBox.Value.ToString), _
            GetDecimalValue(Me.MFractionTextBox.Value.ToString), _
            CType(Me.ManufacturingWasteTypeList.SelectedValue, Guid), _
            Guid.Empty, Guid.Empty, Guid.Empty)

        Me.Close()

    End Sub

    ''' <summary>
    ''' Copies the row into the controls, using 0 for any null numeric column and Select Type for a
    ''' missing type description. Setting each combo's SelectedValue selects the matching landfill
    ''' row. UpdateDefaults then runs with LabelsOnly True, so the grade's defaults appear in the
    ''' labels without overwriting the stored values.
    ''' </summary>
    Private Sub LoadExistingData(ByVal CarbonInProductsData As DataRow)

        Me._ProductID = CarbonInProductsData.Item("CarbonInProductDetailID")
        'Set all section fields to data values retrieved via command
        Me.GDescriptionTextBox.Text = CType(CarbonInProductsData.Item("Description"), String)
        Me.GQuantityTextBox.Value = CType(IIf(CarbonInProductsData.Item("GeneralQuantity") Is DBNull.Value, 0, CarbonInProductsData.Item("GeneralQuantity")), Decimal)
        Me.GBiomassTextBox.Value = CType(IIf(CarbonInProductsData.Item("GeneralBiomassCarbon") Is DBNull.Value, 0, CarbonInProductsData.Item("GeneralBiomassCarbon")), Decimal)
        Me.GHalfLifeTextBox.Value = CType(IIf(CarbonInProductsData.Item("HalfLifeInUse") Is DBNull.Value, 0, CarbonInProductsData.Item("HalfLifeInUse")), Decimal)
        Me.BurnedTextBox.Value = CType(IIf(CarbonInProductsData.Item("FractionBurned") Is DBNull.Value, 0, CarbonInProductsData.Item("FractionBurned")), Decimal)
        Me.RecycledTextBox.Value = CType(IIf(CarbonInProductsData.Item("FractionRecycled") Is DBNull.Value, 0, CarbonInProductsData.Item("FractionRecycled")), Decimal)
        Me.LandfilledTextBox.Value = CType(IIf(CarbonInProductsData.Item("FractionLandfilled") Is DBNull.Value, 0, CarbonInProductsData.Item("FractionLandfilled")), Decimal)
        Me.CarbonTextBox.Value = CType(IIf(CarbonInProductsData.Item("PermanentlySequestered") Is DBNull.Value, 0, CarbonInProductsData.Item("PermanentlySequestered")), Decimal)
        Me.UncollectedTextBox.Value = CType(IIf(CarbonInProductsData.Item("UncollectedMethane") Is DBNull.Value, 0, CarbonInProductsData.Item("UncollectedMethane")), Decimal)
        Me.GeneratedTextBox.Value = CType(IIf(CarbonInProductsData.Item("GeneratedMethane") Is DBNull.Value, 0, CarbonInProductsData.Item("GeneratedMethane")), Decimal)
        Me.MQuantityTextBox.Value = CType(IIf(CarbonInProductsData.Item("ManufacturedQuantity") Is DBNull.Value, 0, CarbonInProductsData.Item("ManufacturedQuantity")), Decimal)
        Me.MBiomassTextBox.Value = CType(IIf(CarbonInProductsData.Item("ManufacturedBiomassCarbon") Is DBNull.Value, 0, CarbonInProductsData.Item("ManufacturedBiomassCarbon")), Decimal)
        Me.MFractionTextBox.Value = CType(IIf(CarbonInProductsData.Item("FractionNotLandfilled") Is DBNull.Value, 0, CarbonInProductsData.Item("FractionNotLandfilled")), Decimal)
        Me.ManufacturingWasteTypeList.SelectedValue = CarbonInProductsData.Item("TypeOfMillLandfill")
        Me.EndOfLifeLandfillTypeList.SelectedValue = CarbonInProductsData.Item("TypeOfLandfill")
        Me.radButtonType.Text = CType(IIf(CarbonInProductsData.Item("ProductTypeDescription") Is DBNull.Value, "Select Type", CarbonInProductsData.Item("ProductTypeDescription")), String)
        radButtonType.Tag = CarbonInProductsData.Item("ProductTypeID")

        If Me.radButtonType.Text = "Biomass Energy Product" Then

            With Me.BurnedTextBox
                .Enabled = False
            End With
            With Me.RecycledTextBox
                .Enabled = False
            End With
            With Me.LandfilledTextBox
                .Enabled = False
            End With
            With Me.EndOfLifeLandfillTypeList
                .Enabled = False
            End With
            With Me.UncollectedTextBox
                .Enabled = False
            End With
            With Me.GeneratedTextBox
                .Enabled = False
            End With

        Else

            With Me.BurnedTextBox
                .Enabled = True
            End With
            With Me.RecycledTextBox
                .Enabled = True
            End With
            With Me.LandfilledTextBox
                .Enabled = True
            End With
            With Me.EndOfLifeLandfillTypeList
                .Enabled = True
            End With
            With Me.UncollectedTextBox
                .Enabled = True
            End With
            With Me.GeneratedTextBox
                .Enabled = True
            End With

        End If

        'Set the defaults according to Product Grade
        UpdateDefaults(Me.radButtonType.Tag, True)

    End Sub

#End Region

    ''' <summary>
    ''' The type button's own Click, DropDownClosed and Validated handlers do nothing. Grade picks
    ''' arrive through the menu item Click handlers added in LoadDropDownButton.
    ''' </summary>
    Private Sub radButtonType_Click(sender As Object, e As EventArgs) Handles radButtonType.Click

    End Sub

    Private Sub radButtonType_DropDownClosed(sender As Object, e As EventArgs) Handles radButtonType.DropDownClosed

    End Sub


    Private Sub radButtonType_Validated(sender As Object, e As EventArgs) Handles radButtonType.Validated

    End Sub
End Class
