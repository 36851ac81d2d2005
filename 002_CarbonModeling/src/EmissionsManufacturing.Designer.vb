<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EmissionsManufacturing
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
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn
        Dim GridViewComboBoxColumn1 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn
        Dim GridViewComboBoxColumn2 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn
        Dim GridViewDecimalColumn3 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn
        Dim GridViewTextBoxColumn10 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn
        Dim GridViewTextBoxColumn11 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn
        Dim GridViewTextBoxColumn12 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn
        Dim GridViewComboBoxColumn3 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn
        Dim GridViewDecimalColumn4 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn
        Dim GridViewTextBoxColumn13 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn
        Dim GridViewTextBoxColumn14 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn
        Dim GridViewTextBoxColumn15 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn
        Dim ThemeSource1 As Telerik.WinControls.ThemeSource = New Telerik.WinControls.ThemeSource
        Me.MainMenu = New System.Windows.Forms.MenuStrip
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IntroductionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NotesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.RadTabStrip1 = New Telerik.WinControls.UI.RadTabStrip
        Me.TabItem1 = New Telerik.WinControls.UI.TabItem
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.EmissionsGridView = New Telerik.WinControls.UI.RadGridView
        Me.LUALabel = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.FECSLabel = New Telerik.WinControls.UI.RadLabel
        Me.CalculationGrid = New Telerik.WinControls.UI.RadGridView
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.AreaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuNewSource = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuDeleteSelectedArea = New System.Windows.Forms.ToolStripMenuItem
        Me.BiomassLabel = New System.Windows.Forms.LinkLabel
        Me.TabItem2 = New Telerik.WinControls.UI.TabItem
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel
        Me.ImportsGrid = New Telerik.WinControls.UI.RadGridView
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel
        Me.ImportsSummaryGrid = New Telerik.WinControls.UI.RadGridView
        Me.GHGMenu = New System.Windows.Forms.MenuStrip
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.TabItem3 = New Telerik.WinControls.UI.TabItem
        Me.WasteGrid = New Telerik.WinControls.UI.RadGridView
        Me.WasteSummaryGrid = New Telerik.WinControls.UI.RadGridView
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel
        Me.RadThemeManager1 = New Telerik.WinControls.RadThemeManager
        Me.MainMenu.SuspendLayout()
        CType(Me.RadTabStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadTabStrip1.SuspendLayout()
        Me.TabItem1.ContentPanel.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.EmissionsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmissionsGridView.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FECSLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CalculationGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CalculationGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.TabItem2.ContentPanel.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImportsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImportsGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImportsSummaryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImportsSummaryGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GHGMenu.SuspendLayout()
        Me.TabItem3.ContentPanel.SuspendLayout()
        CType(Me.WasteGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WasteGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WasteSummaryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WasteSummaryGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu
        '
        Me.MainMenu.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem, Me.NotesToolStripMenuItem1})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(800, 24)
        Me.MainMenu.TabIndex = 0
        Me.MainMenu.Text = "MenuStrip1"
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
        Me.IntroductionToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.IntroductionToolStripMenuItem.Text = "Introduction"
        '
        'NotesToolStripMenuItem1
        '
        Me.NotesToolStripMenuItem1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.NotesToolStripMenuItem1.Name = "NotesToolStripMenuItem1"
        Me.NotesToolStripMenuItem1.Size = New System.Drawing.Size(47, 20)
        Me.NotesToolStripMenuItem1.Text = "Notes"
        '
        'RadTabStrip1
        '
        Me.RadTabStrip1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.RadTabStrip1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.RadTabStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.RadTabStrip1.ForeColor = System.Drawing.Color.Black
        Me.RadTabStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.TabItem1, Me.TabItem2, Me.TabItem3})
        Me.RadTabStrip1.ItemsOffset = 0
        Me.RadTabStrip1.Location = New System.Drawing.Point(2, 24)
        Me.RadTabStrip1.Name = "RadTabStrip1"
        Me.RadTabStrip1.RootElement.ForeColor = System.Drawing.Color.Black
        Me.RadTabStrip1.ScrollOffsetStep = 5
        Me.RadTabStrip1.Size = New System.Drawing.Size(800, 563)
        Me.RadTabStrip1.TabIndex = 23
        Me.RadTabStrip1.TabScrollButtonsPosition = Telerik.WinControls.UI.TabScrollButtonsPosition.LeftAndRight
        Me.RadTabStrip1.Text = "RadTabStrip1"
        Me.RadTabStrip1.ThemeName = "SELDENIX_FICAT"
        '
        'TabItem1
        '
        Me.TabItem1.Alignment = System.Drawing.ContentAlignment.BottomLeft
        Me.TabItem1.CanFocus = True
        Me.TabItem1.Class = "TabItem"
        Me.TabItem1.ContentPanel.BackColor = System.Drawing.Color.Transparent
        Me.TabItem1.ContentPanel.CausesValidation = True
        Me.TabItem1.ContentPanel.Controls.Add(Me.SplitContainer1)
        Me.TabItem1.ContentPanel.Controls.Add(Me.MenuStrip1)
        Me.TabItem1.ContentPanel.Controls.Add(Me.BiomassLabel)
        Me.TabItem1.ContentPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabItem1.ContentPanel.ForeColor = System.Drawing.Color.Black
        Me.TabItem1.IsSelected = True
        Me.TabItem1.Name = "TabItem1"
        Me.TabItem1.StretchHorizontally = False
        Me.TabItem1.Text = "Combustion Sources"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.White
        Me.SplitContainer1.Location = New System.Drawing.Point(2, 27)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.EmissionsGridView)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LUALabel)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label4)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.FECSLabel)
        Me.SplitContainer1.Panel2.Controls.Add(Me.CalculationGrid)
        Me.SplitContainer1.Size = New System.Drawing.Size(793, 506)
        Me.SplitContainer1.SplitterDistance = 324
        Me.SplitContainer1.TabIndex = 35
        '
        'EmissionsGridView
        '
        Me.EmissionsGridView.AutoScroll = True
        Me.EmissionsGridView.Cursor = System.Windows.Forms.Cursors.Default
        Me.EmissionsGridView.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmissionsGridView.ForeColor = System.Drawing.Color.Black
        Me.EmissionsGridView.Location = New System.Drawing.Point(3, 32)
        '
        'EmissionsGridView.MasterGridViewTemplate
        '
        Me.EmissionsGridView.MasterGridViewTemplate.AllowAddNewRow = False
        Me.EmissionsGridView.MasterGridViewTemplate.AllowColumnChooser = False
        Me.EmissionsGridView.MasterGridViewTemplate.AllowColumnHeaderContextMenu = False
        Me.EmissionsGridView.MasterGridViewTemplate.AllowColumnReorder = False
        Me.EmissionsGridView.MasterGridViewTemplate.AllowDeleteRow = False
        Me.EmissionsGridView.MasterGridViewTemplate.AllowDragToGroup = False
        Me.EmissionsGridView.MasterGridViewTemplate.AllowNaturalSort = False
        Me.EmissionsGridView.MasterGridViewTemplate.AllowRowResize = False
        Me.EmissionsGridView.MasterGridViewTemplate.AutoExpandGroups = True
        Me.EmissionsGridView.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.FieldAlias = "EmissionID"
        GridViewTextBoxColumn1.FieldName = "EmissionID"
        GridViewTextBoxColumn1.HeaderText = "EmissionID"
        GridViewTextBoxColumn1.IsVisible = False
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.UniqueName = "EmissionID"
        GridViewTextBoxColumn1.WrapText = True
        GridViewTextBoxColumn2.FieldAlias = "SourceName"
        GridViewTextBoxColumn2.FieldName = "SourceName"
        GridViewTextBoxColumn2.HeaderText = "Source description"
        GridViewTextBoxColumn2.UniqueName = "SourceName"
        GridViewTextBoxColumn2.Width = 132
        GridViewTextBoxColumn2.WrapText = True
        GridViewComboBoxColumn1.DisplayMember = Nothing
        GridViewComboBoxColumn1.FieldAlias = "EmissionType"
        GridViewComboBoxColumn1.FieldName = "EmissionType"
        GridViewComboBoxColumn1.HeaderText = "Source emission type"
        GridViewComboBoxColumn1.UniqueName = "EmissionType"
        GridViewComboBoxColumn1.ValueMember = Nothing
        GridViewComboBoxColumn1.Width = 108
        GridViewTextBoxColumn3.FieldAlias = "SumFuelsBurned"
        GridViewTextBoxColumn3.FieldName = "SumFuelsBurned"
        GridViewTextBoxColumn3.HeaderText = "Sum quantity of fuels burned (GJ LHV/yr)"
        GridViewTextBoxColumn3.ReadOnly = True
        GridViewTextBoxColumn3.UniqueName = "SumFuelsBurned"
        GridViewTextBoxColumn3.Width = 138
        GridViewTextBoxColumn3.WrapText = True
        GridViewDecimalColumn1.DataType = GetType(Decimal)
        GridViewDecimalColumn1.FieldAlias = "SumCO2Eq"
        GridViewDecimalColumn1.FieldName = "SumCO2Eq"
        GridViewDecimalColumn1.HeaderText = "Sum CO2 eq. – not including CO2 from biomas" & _
            "s (tonnes/yr)"
        GridViewDecimalColumn1.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        GridViewDecimalColumn1.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        GridViewDecimalColumn1.UniqueName = "SumCO2Eq"
        GridViewDecimalColumn1.Width = 151
        GridViewDecimalColumn1.WrapText = True
        GridViewDecimalColumn2.DataType = GetType(Decimal)
        GridViewDecimalColumn2.FieldName = "BiomassCO2eq"
        GridViewDecimalColumn2.HeaderText = "Biomass-derived CO2 (tonnes/yr)"
        GridViewDecimalColumn2.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        GridViewDecimalColumn2.Minimum = New Decimal(New Integer() {999999999, 0, 0, -2147483648})
        GridViewDecimalColumn2.UniqueName = "BiomassCO2eq"
        GridViewDecimalColumn2.Width = 142
        GridViewCommandColumn1.FieldAlias = "ButtonColumn"
        GridViewCommandColumn1.HeaderText = "Calculate emissions from fuel use data"
        GridViewCommandColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn1.UniqueName = "ButtonColumn"
        GridViewCommandColumn1.Width = 116
        GridViewCommandColumn1.WrapText = True
        Me.EmissionsGridView.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn1)
        Me.EmissionsGridView.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn2)
        Me.EmissionsGridView.MasterGridViewTemplate.Columns.Add(GridViewComboBoxColumn1)
        Me.EmissionsGridView.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn3)
        Me.EmissionsGridView.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn1)
        Me.EmissionsGridView.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn2)
        Me.EmissionsGridView.MasterGridViewTemplate.Columns.Add(GridViewCommandColumn1)
        Me.EmissionsGridView.MasterGridViewTemplate.EnableGrouping = False
        Me.EmissionsGridView.MasterGridViewTemplate.ShowGroupedColumns = True
        Me.EmissionsGridView.MasterGridViewTemplate.ShowRowHeaderColumn = False
        Me.EmissionsGridView.Name = "EmissionsGridView"
        Me.EmissionsGridView.RootElement.ForeColor = System.Drawing.Color.Black
        Me.EmissionsGridView.ShowGroupPanel = False
        Me.EmissionsGridView.Size = New System.Drawing.Size(789, 289)
        Me.EmissionsGridView.TabIndex = 31
        Me.EmissionsGridView.Text = "RadGridView1"
        Me.EmissionsGridView.ThemeName = "SELDENIX_FICAT"
        '
        'LUALabel
        '
        Me.LUALabel.AutoSize = True
        Me.LUALabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LUALabel.Location = New System.Drawing.Point(3, 16)
        Me.LUALabel.Name = "LUALabel"
        Me.LUALabel.Size = New System.Drawing.Size(147, 13)
        Me.LUALabel.TabIndex = 28
        Me.LUALabel.Text = "Manufacturing Emissions"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(432, 2)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(354, 27)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "To calculate emissions from fuel use data, create a new source and then click on " & _
            "the button in the right hand column of the row for that source."
        '
        'FECSLabel
        '
        Me.FECSLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FECSLabel.ForeColor = System.Drawing.Color.Black
        Me.FECSLabel.Location = New System.Drawing.Point(3, 3)
        Me.FECSLabel.Name = "FECSLabel"
        Me.FECSLabel.RootElement.ForeColor = System.Drawing.Color.Black
        Me.FECSLabel.Size = New System.Drawing.Size(81, 15)
        Me.FECSLabel.TabIndex = 29
        Me.FECSLabel.Text = "Source Totals"
        Me.FECSLabel.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CalculationGrid
        '
        Me.CalculationGrid.EnableHotTracking = False
        Me.CalculationGrid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CalculationGrid.ForeColor = System.Drawing.Color.Black
        Me.CalculationGrid.Location = New System.Drawing.Point(3, 23)
        '
        'CalculationGrid.MasterGridViewTemplate
        '
        Me.CalculationGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.CalculationGrid.MasterGridViewTemplate.AllowColumnChooser = False
        Me.CalculationGrid.MasterGridViewTemplate.AllowColumnHeaderContextMenu = False
        Me.CalculationGrid.MasterGridViewTemplate.AllowColumnReorder = False
        Me.CalculationGrid.MasterGridViewTemplate.AllowDeleteRow = False
        Me.CalculationGrid.MasterGridViewTemplate.AllowDragToGroup = False
        Me.CalculationGrid.MasterGridViewTemplate.AllowEditRow = False
        Me.CalculationGrid.MasterGridViewTemplate.AllowRowResize = False
        Me.CalculationGrid.MasterGridViewTemplate.AutoGenerateColumns = False
        Me.CalculationGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn4.FieldAlias = "EmissionType"
        GridViewTextBoxColumn4.FieldName = "EmissionType"
        GridViewTextBoxColumn4.HeaderText = "Emission type"
        GridViewTextBoxColumn4.UniqueName = "EmissionType"
        GridViewTextBoxColumn4.Width = 203
        GridViewTextBoxColumn4.WrapText = True
        GridViewTextBoxColumn5.FieldAlias = "SumFuelsBurned"
        GridViewTextBoxColumn5.FieldName = "SumFuelsBurned"
        GridViewTextBoxColumn5.HeaderText = "Sum quantity of fuels burned (GJ LHV/yr)"
        GridViewTextBoxColumn5.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn5.UniqueName = "SumFuelsBurned"
        GridViewTextBoxColumn5.Width = 202
        GridViewTextBoxColumn5.WrapText = True
        GridViewTextBoxColumn6.FieldAlias = "SumCO2Eq"
        GridViewTextBoxColumn6.FieldName = "SumCO2Eq"
        GridViewTextBoxColumn6.HeaderText = "Sum CO2 eq. – not including CO2 from biomas" & _
            "s (tonnes/yr)"
        GridViewTextBoxColumn6.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn6.UniqueName = "SumCO2Eq"
        GridViewTextBoxColumn6.Width = 198
        GridViewTextBoxColumn6.WrapText = True
        GridViewTextBoxColumn7.FieldAlias = "SumBiomassCO2Eq"
        GridViewTextBoxColumn7.FieldName = "SumBiomassCO2Eq"
        GridViewTextBoxColumn7.HeaderText = "Sum biomass CO2 (tonnes/yr)"
        GridViewTextBoxColumn7.UniqueName = "SumBiomassCO2Eq"
        GridViewTextBoxColumn7.Width = 182
        GridViewTextBoxColumn7.WrapText = True
        Me.CalculationGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn4)
        Me.CalculationGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn5)
        Me.CalculationGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn6)
        Me.CalculationGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn7)
        Me.CalculationGrid.MasterGridViewTemplate.EnableGrouping = False
        Me.CalculationGrid.MasterGridViewTemplate.ShowGroupedColumns = True
        Me.CalculationGrid.MasterGridViewTemplate.ShowRowHeaderColumn = False
        Me.CalculationGrid.Name = "CalculationGrid"
        Me.CalculationGrid.RootElement.ForeColor = System.Drawing.Color.Black
        Me.CalculationGrid.ShowGroupPanel = False
        Me.CalculationGrid.Size = New System.Drawing.Size(789, 142)
        Me.CalculationGrid.TabIndex = 30
        Me.CalculationGrid.Text = "Project Summary"
        Me.CalculationGrid.ThemeName = "SELDENIX_FICAT"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AreaToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(800, 24)
        Me.MenuStrip1.TabIndex = 34
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'AreaToolStripMenuItem
        '
        Me.AreaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuNewSource, Me.MenuDeleteSelectedArea})
        Me.AreaToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AreaToolStripMenuItem.Name = "AreaToolStripMenuItem"
        Me.AreaToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.AreaToolStripMenuItem.Text = "Source"
        '
        'MenuNewSource
        '
        Me.MenuNewSource.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuNewSource.Name = "MenuNewSource"
        Me.MenuNewSource.Size = New System.Drawing.Size(190, 22)
        Me.MenuNewSource.Text = "New Combustion Source"
        '
        'MenuDeleteSelectedArea
        '
        Me.MenuDeleteSelectedArea.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuDeleteSelectedArea.Name = "MenuDeleteSelectedArea"
        Me.MenuDeleteSelectedArea.Size = New System.Drawing.Size(190, 22)
        Me.MenuDeleteSelectedArea.Text = "Delete Selected"
        '
        'BiomassLabel
        '
        Me.BiomassLabel.AutoSize = True
        Me.BiomassLabel.Location = New System.Drawing.Point(2, 588)
        Me.BiomassLabel.Name = "BiomassLabel"
        Me.BiomassLabel.Size = New System.Drawing.Size(191, 13)
        Me.BiomassLabel.TabIndex = 32
        Me.BiomassLabel.TabStop = True
        Me.BiomassLabel.Text = "Additional information on Biomass CO2"
        '
        'TabItem2
        '
        Me.TabItem2.Alignment = System.Drawing.ContentAlignment.BottomLeft
        Me.TabItem2.CanFocus = True
        Me.TabItem2.Class = "TabItem"
        Me.TabItem2.ContentPanel.BackColor = System.Drawing.Color.Transparent
        Me.TabItem2.ContentPanel.CausesValidation = True
        Me.TabItem2.ContentPanel.Controls.Add(Me.SplitContainer2)
        Me.TabItem2.ContentPanel.Controls.Add(Me.GHGMenu)
        Me.TabItem2.ContentPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabItem2.ContentPanel.ForeColor = System.Drawing.Color.Black
        Me.TabItem2.Name = "TabItem2"
        Me.TabItem2.StretchHorizontally = False
        Me.TabItem2.Text = "Imports/Exports of Greenhouse Gases"
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BackColor = System.Drawing.Color.White
        Me.SplitContainer2.Location = New System.Drawing.Point(2, 27)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.RadLabel3)
        Me.SplitContainer2.Panel1.Controls.Add(Me.ImportsGrid)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.RadLabel1)
        Me.SplitContainer2.Panel2.Controls.Add(Me.ImportsSummaryGrid)
        Me.SplitContainer2.Size = New System.Drawing.Size(798, 506)
        Me.SplitContainer2.SplitterDistance = 329
        Me.SplitContainer2.TabIndex = 35
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel3.ForeColor = System.Drawing.Color.Black
        Me.RadLabel3.Location = New System.Drawing.Point(1, 3)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.RootElement.ForeColor = System.Drawing.Color.Black
        Me.RadLabel3.Size = New System.Drawing.Size(100, 15)
        Me.RadLabel3.TabIndex = 33
        Me.RadLabel3.Text = "Imports/Exports"
        Me.RadLabel3.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ImportsGrid
        '
        Me.ImportsGrid.AutoScroll = True
        Me.ImportsGrid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportsGrid.ForeColor = System.Drawing.Color.Black
        Me.ImportsGrid.Location = New System.Drawing.Point(1, 21)
        '
        'ImportsGrid.MasterGridViewTemplate
        '
        Me.ImportsGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.ImportsGrid.MasterGridViewTemplate.AllowColumnChooser = False
        Me.ImportsGrid.MasterGridViewTemplate.AllowColumnHeaderContextMenu = False
        Me.ImportsGrid.MasterGridViewTemplate.AllowColumnReorder = False
        Me.ImportsGrid.MasterGridViewTemplate.AllowDeleteRow = False
        Me.ImportsGrid.MasterGridViewTemplate.AllowDragToGroup = False
        Me.ImportsGrid.MasterGridViewTemplate.AllowRowResize = False
        Me.ImportsGrid.MasterGridViewTemplate.AutoExpandGroups = True
        Me.ImportsGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn8.FieldAlias = "Description"
        GridViewTextBoxColumn8.FieldName = "Description"
        GridViewTextBoxColumn8.HeaderText = "Product description"
        GridViewTextBoxColumn8.UniqueName = "Description"
        GridViewTextBoxColumn8.Width = 496
        GridViewTextBoxColumn8.WrapText = True
        GridViewComboBoxColumn2.DisplayMember = Nothing
        GridViewComboBoxColumn2.FieldAlias = "ImportExport"
        GridViewComboBoxColumn2.HeaderText = "Import/Export Type"
        GridViewComboBoxColumn2.UniqueName = "ImportExport"
        GridViewComboBoxColumn2.ValueMember = Nothing
        GridViewComboBoxColumn2.Width = 173
        GridViewDecimalColumn3.DataType = GetType(Decimal)
        GridViewDecimalColumn3.DecimalPlaces = 4
        GridViewDecimalColumn3.FieldAlias = "Quantity"
        GridViewDecimalColumn3.FieldName = "Quantity"
        GridViewDecimalColumn3.HeaderText = "Quantity (tonnes CO2 eq./yr)"
        GridViewDecimalColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewDecimalColumn3.UniqueName = "Quantity"
        GridViewDecimalColumn3.Width = 102
        GridViewTextBoxColumn9.FieldAlias = "EmissionImportID"
        GridViewTextBoxColumn9.FieldName = "EmissionImportID"
        GridViewTextBoxColumn9.HeaderText = "EmissionImportID"
        GridViewTextBoxColumn9.IsVisible = False
        GridViewTextBoxColumn9.UniqueName = "EmissionImportID"
        GridViewTextBoxColumn9.WrapText = True
        Me.ImportsGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn8)
        Me.ImportsGrid.MasterGridViewTemplate.Columns.Add(GridViewComboBoxColumn2)
        Me.ImportsGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn3)
        Me.ImportsGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn9)
        Me.ImportsGrid.MasterGridViewTemplate.ShowGroupedColumns = True
        Me.ImportsGrid.Name = "ImportsGrid"
        Me.ImportsGrid.RootElement.ForeColor = System.Drawing.Color.Black
        Me.ImportsGrid.ShowGroupPanel = False
        Me.ImportsGrid.Size = New System.Drawing.Size(794, 305)
        Me.ImportsGrid.TabIndex = 4
        Me.ImportsGrid.Text = "RadGridView1"
        Me.ImportsGrid.ThemeName = "SELDENIX_FICAT"
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.ForeColor = System.Drawing.Color.Black
        Me.RadLabel1.Location = New System.Drawing.Point(3, 3)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.RootElement.ForeColor = System.Drawing.Color.Black
        Me.RadLabel1.Size = New System.Drawing.Size(146, 15)
        Me.RadLabel1.TabIndex = 31
        Me.RadLabel1.Text = "Import/Export Summary"
        Me.RadLabel1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ImportsSummaryGrid
        '
        Me.ImportsSummaryGrid.EnableHotTracking = False
        Me.ImportsSummaryGrid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ImportsSummaryGrid.ForeColor = System.Drawing.Color.Black
        Me.ImportsSummaryGrid.Location = New System.Drawing.Point(3, 23)
        '
        'ImportsSummaryGrid.MasterGridViewTemplate
        '
        Me.ImportsSummaryGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.ImportsSummaryGrid.MasterGridViewTemplate.AllowColumnChooser = False
        Me.ImportsSummaryGrid.MasterGridViewTemplate.AllowColumnHeaderContextMenu = False
        Me.ImportsSummaryGrid.MasterGridViewTemplate.AllowColumnReorder = False
        Me.ImportsSummaryGrid.MasterGridViewTemplate.AllowDeleteRow = False
        Me.ImportsSummaryGrid.MasterGridViewTemplate.AllowDragToGroup = False
        Me.ImportsSummaryGrid.MasterGridViewTemplate.AllowEditRow = False
        Me.ImportsSummaryGrid.MasterGridViewTemplate.AllowRowResize = False
        Me.ImportsSummaryGrid.MasterGridViewTemplate.AutoGenerateColumns = False
        Me.ImportsSummaryGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn10.FieldAlias = "Type"
        GridViewTextBoxColumn10.FieldName = "Type"
        GridViewTextBoxColumn10.HeaderText = "Emission type"
        GridViewTextBoxColumn10.UniqueName = "Type"
        GridViewTextBoxColumn10.Width = 393
        GridViewTextBoxColumn10.WrapText = True
        GridViewTextBoxColumn11.FieldAlias = "SumOfFuel"
        GridViewTextBoxColumn11.FieldName = "SumOfFuel"
        GridViewTextBoxColumn11.HeaderText = "Sum quantity (tonnes CO2 eq./yr)"
        GridViewTextBoxColumn11.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn11.UniqueName = "SumOfFuel"
        GridViewTextBoxColumn11.Width = 393
        GridViewTextBoxColumn11.WrapText = True
        Me.ImportsSummaryGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn10)
        Me.ImportsSummaryGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn11)
        Me.ImportsSummaryGrid.MasterGridViewTemplate.EnableGrouping = False
        Me.ImportsSummaryGrid.MasterGridViewTemplate.ShowGroupedColumns = True
        Me.ImportsSummaryGrid.MasterGridViewTemplate.ShowRowHeaderColumn = False
        Me.ImportsSummaryGrid.Name = "ImportsSummaryGrid"
        Me.ImportsSummaryGrid.RootElement.ForeColor = System.Drawing.Color.Black
        Me.ImportsSummaryGrid.ShowGroupPanel = False
        Me.ImportsSummaryGrid.Size = New System.Drawing.Size(791, 142)
        Me.ImportsSummaryGrid.TabIndex = 5
        Me.ImportsSummaryGrid.Text = "Project Summary"
        Me.ImportsSummaryGrid.ThemeName = "SELDENIX_FICAT"
        '
        'GHGMenu
        '
        Me.GHGMenu.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GHGMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.GHGMenu.Location = New System.Drawing.Point(0, 0)
        Me.GHGMenu.Name = "GHGMenu"
        Me.GHGMenu.Size = New System.Drawing.Size(800, 24)
        Me.GHGMenu.TabIndex = 34
        Me.GHGMenu.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripMenuItem3})
        Me.ToolStripMenuItem1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(87, 20)
        Me.ToolStripMenuItem1.Text = "Import/Export"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(166, 22)
        Me.ToolStripMenuItem2.Text = "New Import/Export"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(166, 22)
        Me.ToolStripMenuItem3.Text = "Delete Selected"
        '
        'TabItem3
        '
        Me.TabItem3.Alignment = System.Drawing.ContentAlignment.BottomLeft
        Me.TabItem3.CanFocus = True
        Me.TabItem3.Class = "TabItem"
        Me.TabItem3.ContentPanel.BackColor = System.Drawing.Color.Transparent
        Me.TabItem3.ContentPanel.CausesValidation = True
        Me.TabItem3.ContentPanel.Controls.Add(Me.WasteGrid)
        Me.TabItem3.ContentPanel.Controls.Add(Me.WasteSummaryGrid)
        Me.TabItem3.ContentPanel.Controls.Add(Me.RadLabel2)
        Me.TabItem3.ContentPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabItem3.ContentPanel.ForeColor = System.Drawing.Color.Black
        Me.TabItem3.Name = "TabItem3"
        Me.TabItem3.StretchHorizontally = False
        Me.TabItem3.Text = "Methane from Manufacturing Waste Landfills"
        Me.TabItem3.Visibility = Telerik.WinControls.ElementVisibility.Hidden
        '
        'WasteGrid
        '
        Me.WasteGrid.EnableHotTracking = False
        Me.WasteGrid.Font = New System.Drawing.Font("Arial Narrow", 8.25!)
        Me.WasteGrid.ForeColor = System.Drawing.Color.White
        Me.WasteGrid.Location = New System.Drawing.Point(3, 1)
        '
        'WasteGrid.MasterGridViewTemplate
        '
        Me.WasteGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.WasteGrid.MasterGridViewTemplate.AllowColumnChooser = False
        Me.WasteGrid.MasterGridViewTemplate.AllowColumnHeaderContextMenu = False
        Me.WasteGrid.MasterGridViewTemplate.AllowColumnReorder = False
        Me.WasteGrid.MasterGridViewTemplate.AllowColumnResize = False
        Me.WasteGrid.MasterGridViewTemplate.AllowDeleteRow = False
        Me.WasteGrid.MasterGridViewTemplate.AllowDragToGroup = False
        Me.WasteGrid.MasterGridViewTemplate.AllowEditRow = False
        Me.WasteGrid.MasterGridViewTemplate.AllowRowResize = False
        Me.WasteGrid.MasterGridViewTemplate.AutoGenerateColumns = False
        Me.WasteGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn12.FieldAlias = "Description"
        GridViewTextBoxColumn12.FieldName = "Description"
        GridViewTextBoxColumn12.HeaderText = "Description"
        GridViewTextBoxColumn12.UniqueName = "Description"
        GridViewTextBoxColumn12.Width = 197
        GridViewTextBoxColumn12.WrapText = True
        GridViewComboBoxColumn3.DisplayMember = Nothing
        GridViewComboBoxColumn3.FieldAlias = "GeneralQuantity"
        GridViewComboBoxColumn3.FieldName = "GeneralQuantity"
        GridViewComboBoxColumn3.HeaderText = " Quantity (Dry tonnes/yr)"
        GridViewComboBoxColumn3.UniqueName = "GeneralQuantity"
        GridViewComboBoxColumn3.ValueMember = Nothing
        GridViewComboBoxColumn3.Width = 197
        GridViewComboBoxColumn3.WrapText = True
        GridViewDecimalColumn4.DataType = GetType(Decimal)
        GridViewDecimalColumn4.FieldAlias = "FractionLandfilled"
        GridViewDecimalColumn4.FieldName = "FractionLandfilled"
        GridViewDecimalColumn4.HeaderText = "Fraction landfilled"
        GridViewDecimalColumn4.UniqueName = "FractionLandfilled"
        GridViewDecimalColumn4.Width = 197
        GridViewDecimalColumn4.WrapText = True
        GridViewTextBoxColumn13.FieldAlias = "Total"
        GridViewTextBoxColumn13.FieldName = "Total"
        GridViewTextBoxColumn13.HeaderText = "CH4 emissions (CO2 eq./yr)"
        GridViewTextBoxColumn13.UniqueName = "Total"
        GridViewTextBoxColumn13.Width = 199
        GridViewTextBoxColumn13.WrapText = True
        Me.WasteGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn12)
        Me.WasteGrid.MasterGridViewTemplate.Columns.Add(GridViewComboBoxColumn3)
        Me.WasteGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn4)
        Me.WasteGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn13)
        Me.WasteGrid.MasterGridViewTemplate.EnableGrouping = False
        Me.WasteGrid.MasterGridViewTemplate.ShowGroupedColumns = True
        Me.WasteGrid.MasterGridViewTemplate.ShowRowHeaderColumn = False
        Me.WasteGrid.Name = "WasteGrid"
        Me.WasteGrid.RootElement.ForeColor = System.Drawing.Color.White
        Me.WasteGrid.ShowGroupPanel = False
        Me.WasteGrid.Size = New System.Drawing.Size(794, 432)
        Me.WasteGrid.TabIndex = 78
        Me.WasteGrid.Text = "RadGridView4"
        '
        'WasteSummaryGrid
        '
        Me.WasteSummaryGrid.EnableHotTracking = False
        Me.WasteSummaryGrid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WasteSummaryGrid.ForeColor = System.Drawing.Color.White
        Me.WasteSummaryGrid.Location = New System.Drawing.Point(2, 457)
        '
        'WasteSummaryGrid.MasterGridViewTemplate
        '
        Me.WasteSummaryGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.WasteSummaryGrid.MasterGridViewTemplate.AllowColumnChooser = False
        Me.WasteSummaryGrid.MasterGridViewTemplate.AllowColumnHeaderContextMenu = False
        Me.WasteSummaryGrid.MasterGridViewTemplate.AllowColumnReorder = False
        Me.WasteSummaryGrid.MasterGridViewTemplate.AllowColumnResize = False
        Me.WasteSummaryGrid.MasterGridViewTemplate.AllowDeleteRow = False
        Me.WasteSummaryGrid.MasterGridViewTemplate.AllowDragToGroup = False
        Me.WasteSummaryGrid.MasterGridViewTemplate.AllowEditRow = False
        Me.WasteSummaryGrid.MasterGridViewTemplate.AllowRowResize = False
        Me.WasteSummaryGrid.MasterGridViewTemplate.AutoGenerateColumns = False
        Me.WasteSummaryGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn14.FieldAlias = "Description"
        GridViewTextBoxColumn14.FieldName = "Description"
        GridViewTextBoxColumn14.HeaderText = "Product type"
        GridViewTextBoxColumn14.UniqueName = "Description"
        GridViewTextBoxColumn14.Width = 394
        GridViewTextBoxColumn14.WrapText = True
        GridViewTextBoxColumn15.FieldAlias = "SumCO2"
        GridViewTextBoxColumn15.FieldName = "SumCO2"
        GridViewTextBoxColumn15.HeaderText = "Sum CO2 eq. (tonnes/yr)"
        GridViewTextBoxColumn15.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn15.UniqueName = "SumCO2"
        GridViewTextBoxColumn15.Width = 394
        GridViewTextBoxColumn15.WrapText = True
        Me.WasteSummaryGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn14)
        Me.WasteSummaryGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn15)
        Me.WasteSummaryGrid.MasterGridViewTemplate.EnableGrouping = False
        Me.WasteSummaryGrid.MasterGridViewTemplate.ShowGroupedColumns = True
        Me.WasteSummaryGrid.MasterGridViewTemplate.ShowRowHeaderColumn = False
        Me.WasteSummaryGrid.Name = "WasteSummaryGrid"
        Me.WasteSummaryGrid.RootElement.ForeColor = System.Drawing.Color.White
        Me.WasteSummaryGrid.ShowGroupPanel = False
        Me.WasteSummaryGrid.Size = New System.Drawing.Size(794, 142)
        Me.WasteSummaryGrid.TabIndex = 77
        Me.WasteSummaryGrid.Text = "Project Summary"
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel2.ForeColor = System.Drawing.Color.White
        Me.RadLabel2.Location = New System.Drawing.Point(2, 437)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.RootElement.ForeColor = System.Drawing.Color.White
        Me.RadLabel2.Size = New System.Drawing.Size(161, 15)
        Me.RadLabel2.TabIndex = 76
        Me.RadLabel2.Text = "Manufacturing Waste Summary"
        Me.RadLabel2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RadThemeManager1
        '
        ThemeSource1.StorageType = Telerik.WinControls.ThemeStorageType.FromResource
        ThemeSource1.ThemeLocation = "CarbonModeling.Narrow.xml"
        Me.RadThemeManager1.LoadedThemes.AddRange(New Telerik.WinControls.ThemeSource() {ThemeSource1})
        '
        'EmissionsManufacturing
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.RadTabStrip1)
        Me.Controls.Add(Me.MainMenu)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "EmissionsManufacturing"
        Me.Size = New System.Drawing.Size(800, 590)
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        CType(Me.RadTabStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadTabStrip1.ResumeLayout(False)
        Me.TabItem1.ContentPanel.ResumeLayout(False)
        Me.TabItem1.ContentPanel.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.EmissionsGridView.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmissionsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FECSLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CalculationGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CalculationGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabItem2.ContentPanel.ResumeLayout(False)
        Me.TabItem2.ContentPanel.PerformLayout()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImportsGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImportsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImportsSummaryGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImportsSummaryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GHGMenu.ResumeLayout(False)
        Me.GHGMenu.PerformLayout()
        Me.TabItem3.ContentPanel.ResumeLayout(False)
        Me.TabItem3.ContentPanel.PerformLayout()
        CType(Me.WasteGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WasteGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WasteSummaryGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WasteSummaryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents RadTabStrip1 As Telerik.WinControls.UI.RadTabStrip
    Friend WithEvents TabItem1 As Telerik.WinControls.UI.TabItem
    Friend WithEvents BiomassLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents LUALabel As System.Windows.Forms.Label
    Friend WithEvents TabItem2 As Telerik.WinControls.UI.TabItem
    Friend WithEvents TabItem3 As Telerik.WinControls.UI.TabItem
    Friend WithEvents FECSLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents RadThemeManager1 As Telerik.WinControls.RadThemeManager
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IntroductionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GHGMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents AreaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuNewSource As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuDeleteSelectedArea As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Private WithEvents EmissionsGridView As Telerik.WinControls.UI.RadGridView
    Private WithEvents CalculationGrid As Telerik.WinControls.UI.RadGridView
    Private WithEvents ImportsSummaryGrid As Telerik.WinControls.UI.RadGridView
    Private WithEvents WasteSummaryGrid As Telerik.WinControls.UI.RadGridView
    Private WithEvents WasteGrid As Telerik.WinControls.UI.RadGridView
    Private WithEvents ImportsGrid As Telerik.WinControls.UI.RadGridView

End Class
