' A form for editing one avoided-emissions record, either recycled or combusted, chosen by the
' mode given to the constructor. On load it fills the landfill list, fetches the current model's
' data for that mode, picks the row whose key matches the product ID, and fills the inputs from
' it. A stored value of zero falls back to the product group's default. On save the inputs are
' validated, written through the data facade for that mode, and the form closes. _Mode and _Row
' are set at load and read by the later steps.
Imports DataFacade

Public Class AvoidedEmissions
    Private _DataFacade As New DataFacade.DataFacade
    Private _Landfill As DataTable
    Private _ProductList As DataTable
    Private _ProductID As Guid
    Private _ProductGroup As DataTable
    Private _Mode As AvoidedMode
    Enum AvoidedMode
        Recycling
        Combustion
    End Enum
    Private _Data As DataTable
    Private _Row() As DataRow

    ''' <summary>
    ''' Mode and ID must be set here, before Load fires, because Load uses both to choose the data
    ''' source and the key column to match.
    ''' </summary>
    Sub New(ByVal Mode As AvoidedMode, ByVal ProdID As Guid)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _Mode = Mode
        _ProductID = ProdID

    End Sub
    Public Property ProductID() As Guid
        Get
            Return _ProductID
        End Get
        Set(ByVal value As Guid)
            _ProductID = value

        End Set
    End Property
    ''' <summary>
    ''' LoadLandFill runs first so the list already has its DataSource and ValueMember when the mode
    ''' loaders set SelectedValue. The biomass controls start hidden and only LoadRecycled shows
    ''' them.
    ''' </summary>
    Private Sub FuelDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadLandFill()
        LoadProductGroup()
        BiomassCarbonLabel.Visible = False
        BiomassCarbonTextBox.Visible = False
        BiomassFractionLabel.Visible = False
        BiomassDefaultLabel.Visible = False

        Select Case _Mode
            Case AvoidedMode.Recycling
                _Data = _DataFacade.AvoidedRecycled(Utility.ModelID).Tables(0)
                ' Select returns every matching row; an ID with no match gives an empty array.
                _Row = _Data.Select(String.Format("AvoidedRecycledID = '{0}'", ProductID.ToString))
                LoadRecycled()
            Case AvoidedMode.Combustion
                _Data = _DataFacade.GetCarbonInProductDataDetail(Utility.ModelID)
                _Row = _Data.Select(String.Format("CarbonInProductDetailID = '{0}'", ProductID.ToString))
                LoadCombustion()
        End Select

    End Sub

    ''' <summary>
    ''' With no matching row nothing is filled, and the inputs keep their load-time state.
    ''' </summary>
    Private Sub LoadCombustion()
        If _Row.Length > 0 Then
            Dim dt As DataTable = _DataFacade.GetProductGroupFromProductType(_Row(0).Item("ProductTypeID"))
            CarbonDefaultLabel.Text = dt.Rows(0).Item("CarbonPermanentlySequestered")
            MethDefLabel.Text = dt.Rows(0).Item("UncollectedMethaneOxidized")

            LandfillTypeList.SelectedValue = _Row(0).Item("ACLandFillTypeID")

            ' Zero counts as "not set", so the product group default is shown. For example,
            ' ACCarbon of 0 shows CarbonPermanentlySequestered, while 0.35 would be shown as is.
            If CDec(_Row(0).Item("ACCarbon")) = 0 Then
                'use the default value.
                CarbonTextBox.Text = dt.Rows(0).Item("CarbonPermanentlySequestered")
            Else
                CarbonTextBox.Text = _Row(0).Item("ACCarbon")
            End If
            If CDec(_Row(0).Item("ACUncollected")) = 0 Then
                'use the default value.
                UncollectedTextBox.Text = dt.Rows(0).Item("UncollectedMethaneOxidized")
            Else
                UncollectedTextBox.Text = _Row(0).Item("ACUncollected")
            End If

            GeneratedTextBox.Text = _Row(0).Item("ACGenerated")

            ' The record's description is appended to the window caption to identify it.
            Text += " - " + _Row(0).Item("Description")

        End If

    End Sub

    ''' <summary>
    ''' Fills the inputs with the same zero-means-default rule as combustion, plus a third, biomass
    ''' value that only this mode uses.
    ''' </summary>
    Private Sub LoadRecycled()
        BiomassCarbonLabel.Visible = True
        BiomassCarbonTextBox.Visible = True
        BiomassFractionLabel.Visible = True
        BiomassDefaultLabel.Visible = True

        Dim dt As DataTable = _DataFacade.GetProductGroupFromProductType(_Row(0).Item("ProductGroupID"))
        CarbonDefaultLabel.Text = dt.Rows(0).Item("CarbonPermanentlySequestered")
        MethDefLabel.Text = dt.Rows(0).Item("UncollectedMethaneOxidized")
        BiomassDefaultLabel.Text = dt.Rows(0).Item("BiomassCarbonContentOfProduct")

        LandfillTypeList.SelectedValue = _Row(0).Item("LandfillTypeID")

        If CDec(_Row(0).Item("StoredCarbon")) = 0 Then
            'use the default value.
            CarbonTextBox.Text = dt.Rows(0).Item("CarbonPermanentlySequestered")
        Else
            CarbonTextBox.Text = _Row(0).Item("StoredCarbon")
        End If
        If CDec(_Row(0).Item("MethaneOxidized")) = 0 Then
            'use the default value.
            UncollectedTextBox.Text = dt.Rows(0).Item("UncollectedMethaneOxidized")
        Else
            UncollectedTextBox.Text = _Row(0).Item("MethaneOxidized")
        End If

        If CDec(_Row(0).Item("BiomassCarbon")) = 0 Then
            BiomassCarbonTextBox.Text = dt.Rows(0).Item("BiomassCarbonContentOfProduct")
        Else
            BiomassCarbonTextBox.Text = _Row(0).Item("BiomassCarbon")
        End If
        ' The generated value has no default fallback and is shown even when zero.
        GeneratedTextBox.Text = _Row(0).Item("MethaneBurned")

        Text += " - " + _Row(0).Item("Source")

    End Sub

    Private Sub LoadProductGroup()
        _ProductGroup = _DataFacade.GetProductGroup(Guid.Empty)
    End Sub
    Private Sub LoadLandFill()
        _Landfill = _DataFacade.GetLandFill

        ' Binding a copy keeps the list's rows separate from the _Landfill table.
        LandfillTypeList.DataSource = _Landfill.Copy
        Me.LandfillTypeList.DisplayMember = "Description"
        Me.LandfillTypeList.ValueMember = "LandFillTypeID"
        ' The first entry is only the initial choice; a loader replaces it when a matching row
        ' exists.
        Me.LandfillTypeList.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' The mode fixed at construction decides which save routine and field set are used.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Select Case _Mode
            Case AvoidedMode.Combustion
                SaveAvoidedCombustion()

            Case AvoidedMode.Recycling

                SaveAvoidedRecycling()

        End Select

    End Sub

    Private Sub SaveAvoidedCombustion()
        If Me.IsValidData Then

            ' The text values are passed as strings, which IsValidData has checked are numeric.
            ' The form closes only after a successful save; if validation fails it stays open.
            _DataFacade.AvoidedCombustion_Save(_ProductID, LandfillTypeList.SelectedValue, CarbonTextBox.Text, UncollectedTextBox.Text, GeneratedTextBox.Text)
            Me.Close()
        End If

    End Sub
    Private Sub SaveAvoidedRecycling()
        If Me.IsValidData Then
            ' Arguments follow this method's own order: carbon, biomass, landfill, uncollected,
            ' then generated, unlike the combustion call.
            _DataFacade.AvoidedRecycled_Save(_ProductID, Decimal.MinValue, Decimal.MinValue, CarbonTextBox.Text, BiomassCarbonTextBox.Text, LandfillTypeList.SelectedValue, UncollectedTextBox.Text, GeneratedTextBox.Text)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Every check runs and appends its message, so the user sees all problems at once. For
    ''' example, empty carbon and generated boxes give two lines. The biomass check applies only in
    ''' Recycling mode, because its box is hidden otherwise.
    ''' </summary>
    Private Function IsValidData() As Boolean
        Dim ErrMsg As String = String.Empty
        If _ProductID.Equals(Guid.Empty) Then
            ErrMsg = "There is no product associated with this record please close the form and try again."
        End If
        If IsNothing(LandfillTypeList.SelectedValue) Then
            ErrMsg += vbNewLine + "Please select a landfill type."
        End If
        If CarbonTextBox.Text.Trim.Length = 0 OrElse Not IsNumeric(CarbonTextBox.Text) Then
            ErrMsg += vbNewLine + "Please enter a quantity for Carbon that is 'Permanently Sequestered'."
        End If
        If UncollectedTextBox.Text.Trim.Length = 0 OrElse Not IsNumeric(UncollectedTextBox.Text) Then
            ErrMsg += vbNewLine + "Please enter a quantity for Uncollected Methane Oxidized."
        End If
        If GeneratedTextBox.Text.Trim.Length = 0 OrElse Not IsNumeric(GeneratedTextBox.Text) Then
            ErrMsg += vbNewLine + "Please enter a quantity for Generated Methane that is Collected and Burned."
        End If
        If _Mode = AvoidedMode.Recycling AndAlso (BiomassCarbonTextBox.Text.Trim.Length = 0 OrElse Not IsNumeric(BiomassCarbonTextBox.Text)) Then
            ErrMsg += vbNewLine + "Please enter a quantity for Biomass Carbon Content of Product."
        End If

        ' Any text at all in ErrMsg means failure; the save methods then skip both the write and
        ' the close.
        If ErrMsg.Length > 0 Then
            MsgBox("Error processing your request: " + ErrMsg, MsgBoxStyle.Information, "Error Saving Data")
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Closes without writing anything, discarding edits.
    ''' </summary>
    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub
End Class
