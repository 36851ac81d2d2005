<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Electricity
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridViewComboBoxColumn1 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewComboBoxColumn2 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn3 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn4 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewComboBoxColumn3 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn6 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Electricity))
        Dim ThemeSource1 As Telerik.WinControls.ThemeSource = New Telerik.WinControls.ThemeSource()
        Me.RadTabStrip1 = New Telerik.WinControls.UI.RadTabStrip()
        Me.ElectricityTab = New Telerik.WinControls.UI.TabItem()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ElectricitySteamGrid = New Telerik.WinControls.UI.RadGridView()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TotalGridView = New Telerik.WinControls.UI.RadGridView()
        Me.TabItem2 = New Telerik.WinControls.UI.TabItem()
        Me.SelectedValueTextBox = New Telerik.WinControls.UI.RadSpinEditor()
        Me.TotalEmissionsTextBox = New Telerik.WinControls.UI.RadSpinEditor()
        Me.FuelInputTextBox = New Telerik.WinControls.UI.RadSpinEditor()
        Me.PowerOutputTextBox = New Telerik.WinControls.UI.RadSpinEditor()
        Me.HeatOutputTextBox = New Telerik.WinControls.UI.RadSpinEditor()
        Me.MinAllowedTextBox = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.FactorElectricityTextBox = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.FactorHeatTextBox = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.MaxAllowedTextBox = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.AreaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewImportMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDeleteSelectedArea = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IntroductionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RadThemeManager1 = New Telerik.WinControls.RadThemeManager()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.RadTabStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadTabStrip1.SuspendLayout()
        Me.ElectricityTab.ContentPanel.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.ElectricitySteamGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ElectricitySteamGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotalGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotalGridView.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabItem2.ContentPanel.SuspendLayout()
        CType(Me.SelectedValueTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotalEmissionsTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FuelInputTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PowerOutputTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HeatOutputTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadTabStrip1
        '
        Me.RadTabStrip1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.RadTabStrip1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.RadTabStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.RadTabStrip1.ForeColor = System.Drawing.Color.Black
        Me.RadTabStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.ElectricityTab, Me.TabItem2})
        Me.RadTabStrip1.ItemsOffset = 0
        Me.RadTabStrip1.Location = New System.Drawing.Point(0, 24)
        Me.RadTabStrip1.Name = "RadTabStrip1"
        Me.RadTabStrip1.RootElement.ForeColor = System.Drawing.Color.Black
        Me.RadTabStrip1.ScrollOffsetStep = 5
        Me.RadTabStrip1.Size = New System.Drawing.Size(800, 563)
        Me.RadTabStrip1.TabIndex = 0
        Me.RadTabStrip1.TabScrollButtonsPosition = Telerik.WinControls.UI.TabScrollButtonsPosition.RightBottom
        Me.RadTabStrip1.Text = "RadTabStrip1"
        Me.RadTabStrip1.ThemeName = "SELDENIX_FICAT"
        '
        'ElectricityTab
        '
        Me.ElectricityTab.Alignment = System.Drawing.ContentAlignment.BottomLeft
        Me.ElectricityTab.CanFocus = True
        Me.ElectricityTab.Class = "TabItem"
        '
        'ElectricityTab.ContentPanel
        '
        Me.ElectricityTab.ContentPanel.BackColor = System.Drawing.Color.Transparent
        Me.ElectricityTab.ContentPanel.CausesValidation = True
        Me.ElectricityTab.ContentPanel.Controls.Add(Me.SplitContainer1)
        Me.ElectricityTab.ContentPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ElectricityTab.ContentPanel.ForeColor = System.Drawing.Color.Black
        Me.ElectricityTab.IsSelected = True
        Me.ElectricityTab.Name = "ElectricityTab"
        Me.ElectricityTab.StretchHorizontally = False
        Me.ElectricityTab.Text = "Import/Export Emissions"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.White
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 2)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.ElectricitySteamGrid)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label30)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label5)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TotalGridView)
        Me.SplitContainer1.Size = New System.Drawing.Size(794, 531)
        Me.SplitContainer1.SplitterDistance = 349
        Me.SplitContainer1.TabIndex = 36
        '
        'ElectricitySteamGrid
        '
        Me.ElectricitySteamGrid.AutoScroll = True
        Me.ElectricitySteamGrid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ElectricitySteamGrid.ForeColor = System.Drawing.Color.Black
        Me.ElectricitySteamGrid.Location = New System.Drawing.Point(5, 16)
        '
        'ElectricitySteamGrid
        '
        Me.ElectricitySteamGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.ElectricitySteamGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewComboBoxColumn1.DisplayMember = Nothing
        GridViewComboBoxColumn1.FieldAlias = "PowerTypeID"
        GridViewComboBoxColumn1.FieldName = "PowerTypeID"
        GridViewComboBoxColumn1.HeaderText = "Import Type"
        GridViewComboBoxColumn1.UniqueName = "PowerType"
        GridViewComboBoxColumn1.ValueMember = Nothing
        GridViewComboBoxColumn1.Width = 68
        GridViewComboBoxColumn1.WrapText = True
        GridViewTextBoxColumn1.FieldAlias = "Description"
        GridViewTextBoxColumn1.FieldName = "Description"
        GridViewTextBoxColumn1.HeaderText = "Description"
        GridViewTextBoxColumn1.UniqueName = "Description"
        GridViewTextBoxColumn1.Width = 66
        GridViewTextBoxColumn1.WrapText = True
        GridViewDecimalColumn1.DataType = GetType(Decimal)
        GridViewDecimalColumn1.FieldAlias = "Quantity"
        GridViewDecimalColumn1.FieldName = "Quantity"
        GridViewDecimalColumn1.HeaderText = "Quantity (MWh/yr)"
        GridViewDecimalColumn1.UniqueName = "Quantity"
        GridViewDecimalColumn1.Width = 84
        GridViewDecimalColumn1.WrapText = True
        GridViewComboBoxColumn2.DisplayMember = Nothing
        GridViewComboBoxColumn2.FieldAlias = "CountryID"
        GridViewComboBoxColumn2.FieldName = "CountryID"
        GridViewComboBoxColumn2.HeaderText = "Country where generated"
        GridViewComboBoxColumn2.UniqueName = "Country"
        GridViewComboBoxColumn2.ValueMember = Nothing
        GridViewComboBoxColumn2.Width = 130
        GridViewComboBoxColumn2.WrapText = True
        GridViewDecimalColumn2.DataType = GetType(Decimal)
        GridViewDecimalColumn2.DecimalPlaces = 4
        GridViewDecimalColumn2.FieldAlias = "DefaultFactor"
        GridViewDecimalColumn2.FieldName = "DefaultFactor"
        GridViewDecimalColumn2.HeaderText = "Default CO2 emission factor (kg CO2/MWh)"
        GridViewDecimalColumn2.ReadOnly = True
        GridViewDecimalColumn2.UniqueName = "DefaultFactor"
        GridViewDecimalColumn2.Width = 80
        GridViewDecimalColumn2.WrapText = True
        GridViewDecimalColumn3.DataType = GetType(Decimal)
        GridViewDecimalColumn3.DecimalPlaces = 4
        GridViewDecimalColumn3.FieldAlias = "EmissionFactor"
        GridViewDecimalColumn3.FieldName = "EmissionFactor"
        GridViewDecimalColumn3.HeaderText = "CO2 emission factor (kg CO2/MWh)"
        GridViewDecimalColumn3.UniqueName = "EmissionFactor"
        GridViewDecimalColumn3.Width = 80
        GridViewDecimalColumn3.WrapText = True
        GridViewDecimalColumn4.DataType = GetType(Decimal)
        GridViewDecimalColumn4.DecimalPlaces = 4
        GridViewDecimalColumn4.FieldAlias = "Total"
        GridViewDecimalColumn4.FieldName = "Total"
        GridViewDecimalColumn4.HeaderText = "Indirect CO2 emissions (tonnes)"
        GridViewDecimalColumn4.ReadOnly = True
        GridViewDecimalColumn4.UniqueName = "Total"
        GridViewDecimalColumn4.Width = 80
        GridViewDecimalColumn4.WrapText = True
        GridViewComboBoxColumn3.DisplayMember = Nothing
        GridViewComboBoxColumn3.FieldAlias = "OwnershipID"
        GridViewComboBoxColumn3.FieldName = "OwnershipID"
        GridViewComboBoxColumn3.HeaderText = "Ownership of facility making purchase"
        GridViewComboBoxColumn3.UniqueName = "Ownership"
        GridViewComboBoxColumn3.ValueMember = Nothing
        GridViewComboBoxColumn3.Width = 90
        GridViewComboBoxColumn3.WrapText = True
        GridViewCommandColumn1.HeaderText = "Basis for emission factor"
        GridViewCommandColumn1.MinWidth = 90
        GridViewCommandColumn1.UniqueName = "Basis"
        GridViewCommandColumn1.Width = 90
        GridViewCommandColumn1.WrapText = True
        GridViewTextBoxColumn2.FieldAlias = "ElectricityEmissionID"
        GridViewTextBoxColumn2.FieldName = "ElectricityEmissionID"
        GridViewTextBoxColumn2.HeaderText = "ElectricityEmissionID"
        GridViewTextBoxColumn2.IsVisible = False
        GridViewTextBoxColumn2.UniqueName = "ElectricityEmissionID"
        GridViewTextBoxColumn2.Width = 5
        GridViewTextBoxColumn2.WrapText = True
        GridViewTextBoxColumn3.FieldAlias = "CountryID"
        GridViewTextBoxColumn3.FieldName = "CountryID"
        GridViewTextBoxColumn3.HeaderText = "CountryID"
        GridViewTextBoxColumn3.IsVisible = False
        GridViewTextBoxColumn3.UniqueName = "CountryID"
        GridViewTextBoxColumn3.Width = 5
        GridViewTextBoxColumn3.WrapText = True
        GridViewTextBoxColumn4.FieldAlias = "OwnershipID"
        GridViewTextBoxColumn4.FieldName = "OwnershipID"
        GridViewTextBoxColumn4.HeaderText = "OwnershipID"
        GridViewTextBoxColumn4.IsVisible = False
        GridViewTextBoxColumn4.UniqueName = "OwnershipID"
        GridViewTextBoxColumn4.Width = 5
        GridViewTextBoxColumn5.FieldAlias = "PowerTypeID"
        GridViewTextBoxColumn5.FieldName = "PowerTypeID"
        GridViewTextBoxColumn5.HeaderText = "PowerTypeID"
        GridViewTextBoxColumn5.IsVisible = False
        GridViewTextBoxColumn5.UniqueName = "PowerTypeID"
        GridViewTextBoxColumn5.Width = 5
        GridViewTextBoxColumn5.WrapText = True
        GridViewTextBoxColumn6.FieldAlias = "Explanation"
        GridViewTextBoxColumn6.FieldName = "Explanation"
        GridViewTextBoxColumn6.HeaderText = "Explanation"
        GridViewTextBoxColumn6.IsVisible = False
        GridViewTextBoxColumn6.UniqueName = "Explanation"
        GridViewTextBoxColumn6.Width = 82
        Me.ElectricitySteamGrid.MasterGridViewTemplate.Columns.Add(GridViewComboBoxColumn1)
        Me.ElectricitySteamGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn1)
        Me.ElectricitySteamGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn1)
        Me.ElectricitySteamGrid.MasterGridViewTemplate.Columns.Add(GridViewComboBoxColumn2)
        Me.ElectricitySteamGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn2)
        Me.ElectricitySteamGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn3)
        Me.ElectricitySteamGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn4)
        Me.ElectricitySteamGrid.MasterGridViewTemplate.Columns.Add(GridViewComboBoxColumn3)
        Me.ElectricitySteamGrid.MasterGridViewTemplate.Columns.Add(GridViewCommandColumn1)
        Me.ElectricitySteamGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn2)
        Me.ElectricitySteamGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn3)
        Me.ElectricitySteamGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn4)
        Me.ElectricitySteamGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn5)
        Me.ElectricitySteamGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn6)
        Me.ElectricitySteamGrid.MasterGridViewTemplate.ShowGroupedColumns = True
        Me.ElectricitySteamGrid.Name = "ElectricitySteamGrid"
        Me.ElectricitySteamGrid.RootElement.ForeColor = System.Drawing.Color.Black
        Me.ElectricitySteamGrid.ShowGroupPanel = False
        Me.ElectricitySteamGrid.Size = New System.Drawing.Size(785, 330)
        Me.ElectricitySteamGrid.TabIndex = 34
        Me.ElectricitySteamGrid.Text = "RadGridView1"
        Me.ElectricitySteamGrid.ThemeName = "SELDENIX_FICAT"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(0, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(163, 13)
        Me.Label30.TabIndex = 33
        Me.Label30.Text = "Imported Electricity/Steam"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 13)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "Totals"
        '
        'TotalGridView
        '
        Me.TotalGridView.AutoScroll = True
        Me.TotalGridView.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalGridView.ForeColor = System.Drawing.Color.Black
        Me.TotalGridView.Location = New System.Drawing.Point(3, 16)
        '
        'TotalGridView
        '
        Me.TotalGridView.MasterGridViewTemplate.AllowAddNewRow = False
        Me.TotalGridView.MasterGridViewTemplate.AllowColumnChooser = False
        Me.TotalGridView.MasterGridViewTemplate.AllowColumnHeaderContextMenu = False
        Me.TotalGridView.MasterGridViewTemplate.AllowColumnReorder = False
        Me.TotalGridView.MasterGridViewTemplate.AllowDeleteRow = False
        Me.TotalGridView.MasterGridViewTemplate.AllowDragToGroup = False
        Me.TotalGridView.MasterGridViewTemplate.AllowEditRow = False
        Me.TotalGridView.MasterGridViewTemplate.AllowRowResize = False
        Me.TotalGridView.MasterGridViewTemplate.AutoExpandGroups = True
        Me.TotalGridView.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn7.DataType = GetType(String)
        GridViewTextBoxColumn7.FieldAlias = "Description"
        GridViewTextBoxColumn7.FieldName = "Description"
        GridViewTextBoxColumn7.HeaderText = "Source"
        GridViewTextBoxColumn7.UniqueName = "Description"
        GridViewTextBoxColumn7.Width = 390
        GridViewTextBoxColumn7.WrapText = True
        GridViewDecimalColumn6.DataType = GetType(Decimal)
        GridViewDecimalColumn6.FieldAlias = "Total"
        GridViewDecimalColumn6.FieldName = "Total"
        GridViewDecimalColumn6.HeaderText = "Total (tonnes CO2 eq./yr)"
        GridViewDecimalColumn6.UniqueName = "Total"
        GridViewDecimalColumn6.Width = 390
        GridViewDecimalColumn6.WrapText = True
        Me.TotalGridView.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn7)
        Me.TotalGridView.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn6)
        Me.TotalGridView.MasterGridViewTemplate.EnableSorting = False
        Me.TotalGridView.MasterGridViewTemplate.ShowGroupedColumns = True
        Me.TotalGridView.MasterGridViewTemplate.ShowRowHeaderColumn = False
        Me.TotalGridView.Name = "TotalGridView"
        Me.TotalGridView.RootElement.ForeColor = System.Drawing.Color.Black
        Me.TotalGridView.ShowGroupPanel = False
        Me.TotalGridView.Size = New System.Drawing.Size(785, 158)
        Me.TotalGridView.TabIndex = 34
        Me.TotalGridView.Text = "RadGridView2"
        Me.TotalGridView.ThemeName = "SELDENIX_FICAT"
        '
        'TabItem2
        '
        Me.TabItem2.Alignment = System.Drawing.ContentAlignment.BottomLeft
        Me.TabItem2.CanFocus = True
        Me.TabItem2.Class = "TabItem"
        '
        'TabItem2.ContentPanel
        '
        Me.TabItem2.ContentPanel.BackColor = System.Drawing.Color.Transparent
        Me.TabItem2.ContentPanel.CausesValidation = True
        Me.TabItem2.ContentPanel.Controls.Add(Me.SelectedValueTextBox)
        Me.TabItem2.ContentPanel.Controls.Add(Me.TotalEmissionsTextBox)
        Me.TabItem2.ContentPanel.Controls.Add(Me.FuelInputTextBox)
        Me.TabItem2.ContentPanel.Controls.Add(Me.PowerOutputTextBox)
        Me.TabItem2.ContentPanel.Controls.Add(Me.HeatOutputTextBox)
        Me.TabItem2.ContentPanel.Controls.Add(Me.MinAllowedTextBox)
        Me.TabItem2.ContentPanel.Controls.Add(Me.Label26)
        Me.TabItem2.ContentPanel.Controls.Add(Me.Label27)
        Me.TabItem2.ContentPanel.Controls.Add(Me.FactorElectricityTextBox)
        Me.TabItem2.ContentPanel.Controls.Add(Me.Label24)
        Me.TabItem2.ContentPanel.Controls.Add(Me.FactorHeatTextBox)
        Me.TabItem2.ContentPanel.Controls.Add(Me.Label25)
        Me.TabItem2.ContentPanel.Controls.Add(Me.MaxAllowedTextBox)
        Me.TabItem2.ContentPanel.Controls.Add(Me.Label23)
        Me.TabItem2.ContentPanel.Controls.Add(Me.Label22)
        Me.TabItem2.ContentPanel.Controls.Add(Me.Label21)
        Me.TabItem2.ContentPanel.Controls.Add(Me.Label20)
        Me.TabItem2.ContentPanel.Controls.Add(Me.Label19)
        Me.TabItem2.ContentPanel.Controls.Add(Me.Label18)
        Me.TabItem2.ContentPanel.Controls.Add(Me.Label17)
        Me.TabItem2.ContentPanel.Controls.Add(Me.Label16)
        Me.TabItem2.ContentPanel.Controls.Add(Me.Label15)
        Me.TabItem2.ContentPanel.Controls.Add(Me.Label14)
        Me.TabItem2.ContentPanel.Controls.Add(Me.Label13)
        Me.TabItem2.ContentPanel.Controls.Add(Me.Label12)
        Me.TabItem2.ContentPanel.Controls.Add(Me.Label10)
        Me.TabItem2.ContentPanel.Controls.Add(Me.Label3)
        Me.TabItem2.ContentPanel.Controls.Add(Me.Label2)
        Me.TabItem2.ContentPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabItem2.ContentPanel.ForeColor = System.Drawing.Color.Black
        Me.TabItem2.Name = "TabItem2"
        Me.TabItem2.StretchHorizontally = False
        Me.TabItem2.Text = "CHP Emissions Allocation Tool"
        '
        'SelectedValueTextBox
        '
        Me.SelectedValueTextBox.BackColor = System.Drawing.Color.White
        Me.SelectedValueTextBox.DecimalPlaces = 2
        Me.SelectedValueTextBox.ForeColor = System.Drawing.Color.Black
        Me.SelectedValueTextBox.Location = New System.Drawing.Point(365, 202)
        Me.SelectedValueTextBox.Maximum = New Decimal(New Integer() {1410065407, 2, 0, 0})
        Me.SelectedValueTextBox.Name = "SelectedValueTextBox"
        '
        '
        '
        Me.SelectedValueTextBox.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.SelectedValueTextBox.RootElement.ForeColor = System.Drawing.Color.Black
        Me.SelectedValueTextBox.ShowBorder = True
        Me.SelectedValueTextBox.Size = New System.Drawing.Size(100, 20)
        Me.SelectedValueTextBox.TabIndex = 4
        Me.SelectedValueTextBox.Text = "RadSpinEditor1"
        '
        'TotalEmissionsTextBox
        '
        Me.TotalEmissionsTextBox.BackColor = System.Drawing.Color.White
        Me.TotalEmissionsTextBox.DecimalPlaces = 2
        Me.TotalEmissionsTextBox.ForeColor = System.Drawing.Color.Black
        Me.TotalEmissionsTextBox.Location = New System.Drawing.Point(363, 107)
        Me.TotalEmissionsTextBox.Maximum = New Decimal(New Integer() {1410065407, 2, 0, 0})
        Me.TotalEmissionsTextBox.Name = "TotalEmissionsTextBox"
        '
        '
        '
        Me.TotalEmissionsTextBox.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.TotalEmissionsTextBox.RootElement.ForeColor = System.Drawing.Color.Black
        Me.TotalEmissionsTextBox.ShowBorder = True
        Me.TotalEmissionsTextBox.Size = New System.Drawing.Size(100, 20)
        Me.TotalEmissionsTextBox.TabIndex = 3
        Me.TotalEmissionsTextBox.Text = "RadSpinEditor1"
        '
        'FuelInputTextBox
        '
        Me.FuelInputTextBox.BackColor = System.Drawing.Color.White
        Me.FuelInputTextBox.DecimalPlaces = 2
        Me.FuelInputTextBox.ForeColor = System.Drawing.Color.Black
        Me.FuelInputTextBox.Location = New System.Drawing.Point(363, 81)
        Me.FuelInputTextBox.Maximum = New Decimal(New Integer() {1410065407, 2, 0, 0})
        Me.FuelInputTextBox.Name = "FuelInputTextBox"
        '
        '
        '
        Me.FuelInputTextBox.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.FuelInputTextBox.RootElement.ForeColor = System.Drawing.Color.Black
        Me.FuelInputTextBox.ShowBorder = True
        Me.FuelInputTextBox.Size = New System.Drawing.Size(100, 20)
        Me.FuelInputTextBox.TabIndex = 2
        Me.FuelInputTextBox.Text = "RadSpinEditor1"
        '
        'PowerOutputTextBox
        '
        Me.PowerOutputTextBox.BackColor = System.Drawing.Color.White
        Me.PowerOutputTextBox.DecimalPlaces = 2
        Me.PowerOutputTextBox.ForeColor = System.Drawing.Color.Black
        Me.PowerOutputTextBox.Location = New System.Drawing.Point(363, 55)
        Me.PowerOutputTextBox.Maximum = New Decimal(New Integer() {1410065407, 2, 0, 0})
        Me.PowerOutputTextBox.Name = "PowerOutputTextBox"
        '
        '
        '
        Me.PowerOutputTextBox.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.PowerOutputTextBox.RootElement.ForeColor = System.Drawing.Color.Black
        Me.PowerOutputTextBox.ShowBorder = True
        Me.PowerOutputTextBox.Size = New System.Drawing.Size(100, 20)
        Me.PowerOutputTextBox.TabIndex = 1
        Me.PowerOutputTextBox.Text = "RadSpinEditor1"
        '
        'HeatOutputTextBox
        '
        Me.HeatOutputTextBox.BackColor = System.Drawing.Color.White
        Me.HeatOutputTextBox.DecimalPlaces = 2
        Me.HeatOutputTextBox.ForeColor = System.Drawing.Color.Black
        Me.HeatOutputTextBox.Location = New System.Drawing.Point(363, 29)
        Me.HeatOutputTextBox.Maximum = New Decimal(New Integer() {1410065407, 2, 0, 0})
        Me.HeatOutputTextBox.Name = "HeatOutputTextBox"
        '
        '
        '
        Me.HeatOutputTextBox.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.HeatOutputTextBox.RootElement.ForeColor = System.Drawing.Color.Black
        Me.HeatOutputTextBox.ShowBorder = True
        Me.HeatOutputTextBox.Size = New System.Drawing.Size(100, 20)
        Me.HeatOutputTextBox.TabIndex = 0
        Me.HeatOutputTextBox.Text = "RadSpinEditor1"
        '
        'MinAllowedTextBox
        '
        Me.MinAllowedTextBox.Location = New System.Drawing.Point(260, 203)
        Me.MinAllowedTextBox.Name = "MinAllowedTextBox"
        Me.MinAllowedTextBox.ReadOnly = True
        Me.MinAllowedTextBox.Size = New System.Drawing.Size(100, 21)
        Me.MinAllowedTextBox.TabIndex = 57
        Me.MinAllowedTextBox.TabStop = False
        Me.MinAllowedTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(471, 259)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(70, 13)
        Me.Label26.TabIndex = 54
        Me.Label26.Text = "kg CO2/MWh"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(471, 232)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(70, 13)
        Me.Label27.TabIndex = 53
        Me.Label27.Text = "kg CO2/MWh"
        '
        'FactorElectricityTextBox
        '
        Me.FactorElectricityTextBox.Location = New System.Drawing.Point(365, 255)
        Me.FactorElectricityTextBox.Name = "FactorElectricityTextBox"
        Me.FactorElectricityTextBox.ReadOnly = True
        Me.FactorElectricityTextBox.Size = New System.Drawing.Size(100, 21)
        Me.FactorElectricityTextBox.TabIndex = 52
        Me.FactorElectricityTextBox.TabStop = False
        Me.FactorElectricityTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(160, 259)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(199, 13)
        Me.Label24.TabIndex = 51
        Me.Label24.Text = "Emission factor for electricity production"
        '
        'FactorHeatTextBox
        '
        Me.FactorHeatTextBox.Location = New System.Drawing.Point(365, 228)
        Me.FactorHeatTextBox.Name = "FactorHeatTextBox"
        Me.FactorHeatTextBox.ReadOnly = True
        Me.FactorHeatTextBox.Size = New System.Drawing.Size(100, 21)
        Me.FactorHeatTextBox.TabIndex = 50
        Me.FactorHeatTextBox.TabStop = False
        Me.FactorHeatTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(184, 232)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(175, 13)
        Me.Label25.TabIndex = 49
        Me.Label25.Text = "Emission factor for heat production"
        '
        'MaxAllowedTextBox
        '
        Me.MaxAllowedTextBox.Location = New System.Drawing.Point(472, 203)
        Me.MaxAllowedTextBox.Name = "MaxAllowedTextBox"
        Me.MaxAllowedTextBox.ReadOnly = True
        Me.MaxAllowedTextBox.Size = New System.Drawing.Size(100, 21)
        Me.MaxAllowedTextBox.TabIndex = 48
        Me.MaxAllowedTextBox.TabStop = False
        Me.MaxAllowedTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(477, 187)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(90, 13)
        Me.Label23.TabIndex = 45
        Me.Label23.Text = "Maximum allowed"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(371, 187)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(77, 13)
        Me.Label22.TabIndex = 44
        Me.Label22.Text = "Selected value"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(265, 187)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(86, 13)
        Me.Label21.TabIndex = 43
        Me.Label21.Text = "Minimum allowed"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(172, 167)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(534, 13)
        Me.Label20.TabIndex = 42
        Me.Label20.Text = "Normal default is 2.3, reflecting efficiencies for steam and electricity producti" & _
            "on of 80% and 35% respectively"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(261, 146)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(357, 13)
        Me.Label19.TabIndex = 41
        Me.Label19.Text = "Ratio of heat production efficiency to power production efficiency, eh/ep"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(469, 111)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(78, 13)
        Me.Label18.TabIndex = 40
        Me.Label18.Text = "tonnes CO2/yr"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(469, 84)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(45, 13)
        Me.Label17.TabIndex = 39
        Me.Label17.Text = "MWh/yr"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(469, 57)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(45, 13)
        Me.Label16.TabIndex = 38
        Me.Label16.Text = "MWh/yr"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(469, 30)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(45, 13)
        Me.Label15.TabIndex = 37
        Me.Label15.Text = "MWh/yr"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(133, 111)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(209, 13)
        Me.Label14.TabIndex = 35
        Me.Label14.Text = "ET  Total direct emissions from CHP facility"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(252, 84)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 13)
        Me.Label13.TabIndex = 33
        Me.Label13.Text = "T Total fuel input"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(258, 57)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(84, 13)
        Me.Label12.TabIndex = 31
        Me.Label12.Text = "P  Power output"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(62, 30)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(280, 13)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "H  Heat output (district heat, process heat, other steam)"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 324)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(791, 70)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = resources.GetString("Label3.Text")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(2, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Allocation"
        '
        'MainMenu
        '
        Me.MainMenu.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AreaToolStripMenuItem, Me.HelpToolStripMenuItem, Me.NotesToolStripMenuItem1})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(800, 24)
        Me.MainMenu.TabIndex = 49
        Me.MainMenu.Text = "MenuStrip1"
        '
        'AreaToolStripMenuItem
        '
        Me.AreaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewImportMenuItem, Me.MenuDeleteSelectedArea})
        Me.AreaToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AreaToolStripMenuItem.Name = "AreaToolStripMenuItem"
        Me.AreaToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.AreaToolStripMenuItem.Text = "Source"
        '
        'NewImportMenuItem
        '
        Me.NewImportMenuItem.Name = "NewImportMenuItem"
        Me.NewImportMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.NewImportMenuItem.Text = "New Import"
        '
        'MenuDeleteSelectedArea
        '
        Me.MenuDeleteSelectedArea.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuDeleteSelectedArea.Name = "MenuDeleteSelectedArea"
        Me.MenuDeleteSelectedArea.Size = New System.Drawing.Size(192, 22)
        Me.MenuDeleteSelectedArea.Text = "Delete Selected Emission"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IntroductionToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'IntroductionToolStripMenuItem
        '
        Me.IntroductionToolStripMenuItem.Name = "IntroductionToolStripMenuItem"
        Me.IntroductionToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.IntroductionToolStripMenuItem.Text = "Introduction"
        '
        'NotesToolStripMenuItem1
        '
        Me.NotesToolStripMenuItem1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.NotesToolStripMenuItem1.Name = "NotesToolStripMenuItem1"
        Me.NotesToolStripMenuItem1.Size = New System.Drawing.Size(47, 20)
        Me.NotesToolStripMenuItem1.Text = "Notes"
        '
        'RadThemeManager1
        '
        ThemeSource1.StorageType = Telerik.WinControls.ThemeStorageType.Resource
        ThemeSource1.ThemeLocation = "CarbonModeling.Narrow.xml"
        Me.RadThemeManager1.LoadedThemes.AddRange(New Telerik.WinControls.ThemeSource() {ThemeSource1})
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.ErrorProvider1.ContainerControl = Me
        Me.ErrorProvider1.RightToLeft = True
        '
        'Electricity
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.MainMenu)
        Me.Controls.Add(Me.RadTabStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "Electricity"
        Me.Size = New System.Drawing.Size(800, 590)
        CType(Me.RadTabStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadTabStrip1.ResumeLayout(False)
        Me.ElectricityTab.ContentPanel.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.ElectricitySteamGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ElectricitySteamGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotalGridView.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotalGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabItem2.ContentPanel.ResumeLayout(False)
        Me.TabItem2.ContentPanel.PerformLayout()
        CType(Me.SelectedValueTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotalEmissionsTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FuelInputTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PowerOutputTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HeatOutputTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadTabStrip1 As Telerik.WinControls.UI.RadTabStrip
    Friend WithEvents TabItem2 As Telerik.WinControls.UI.TabItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents AreaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuDeleteSelectedArea As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RadThemeManager1 As Telerik.WinControls.RadThemeManager
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IntroductionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents FactorElectricityTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents FactorHeatTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents NotesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents MaxAllowedTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MinAllowedTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HeatOutputTextBox As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents TotalEmissionsTextBox As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents FuelInputTextBox As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents PowerOutputTextBox As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents SelectedValueTextBox As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents ElectricityTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents NewImportMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TotalGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ElectricitySteamGrid As Telerik.WinControls.UI.RadGridView

End Class
