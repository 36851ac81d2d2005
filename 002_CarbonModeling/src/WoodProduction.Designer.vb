<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WoodProduction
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
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewComboBoxColumn1 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewComboBoxColumn2 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn3 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn4 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn5 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewComboBoxColumn3 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewDecimalColumn6 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn7 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn8 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewComboBoxColumn4 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewDecimalColumn9 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn10 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn11 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn12 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn13 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn14 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn15 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn16 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn17 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn18 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn19 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn20 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn21 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn22 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn23 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn24 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn25 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn26 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.SourceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewVirginWoodMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewRecoveredFiberMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewNonWoodFiberMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalculatorMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteSourceMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IntroductionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RadTabStrip1 = New Telerik.WinControls.UI.RadTabStrip()
        Me.VirginWoodTab = New Telerik.WinControls.UI.TabItem()
        Me.RecoveredFiberTab = New Telerik.WinControls.UI.TabItem()
        Me.NonWoodFiberTab = New Telerik.WinControls.UI.TabItem()
        Me.PreviousVersionTab = New Telerik.WinControls.UI.TabItem()
        Me.VirginWoodGrid = New Telerik.WinControls.UI.RadGridView()
        Me.RecoveredFiberGrid = New Telerik.WinControls.UI.RadGridView()
        Me.NonWoodFiberGrid = New Telerik.WinControls.UI.RadGridView()
        Me.VirginWoodTotalsGrid = New Telerik.WinControls.UI.RadGridView()
        Me.RecoveredFiberTotalsGrid = New Telerik.WinControls.UI.RadGridView()
        Me.NonWoodFiberTotalsGrid = New Telerik.WinControls.UI.RadGridView()
        Me.MainMenu.SuspendLayout()
        CType(Me.RadTabStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadTabStrip1.SuspendLayout()
        CType(Me.VirginWoodGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VirginWoodGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RecoveredFiberGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RecoveredFiberGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NonWoodFiberGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NonWoodFiberGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VirginWoodTotalsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VirginWoodTotalsGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RecoveredFiberTotalsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RecoveredFiberTotalsGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NonWoodFiberTotalsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NonWoodFiberTotalsGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu
        '
        Me.MainMenu.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SourceToolStripMenuItem, Me.HelpToolStripMenuItem, Me.NotesToolStripMenuItem1})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(800, 24)
        Me.MainMenu.TabIndex = 0
        Me.MainMenu.Text = "MenuStrip1"
        '
        'SourceToolStripMenuItem
        '
        Me.SourceToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewVirginWoodMenuItem, Me.NewRecoveredFiberMenuItem, Me.NewNonWoodFiberMenuItem, Me.CalculatorMenuItem, Me.DeleteSourceMenuItem})
        Me.SourceToolStripMenuItem.Name = "SourceToolStripMenuItem"
        Me.SourceToolStripMenuItem.Text = "Source"
        '
        'NewVirginWoodMenuItem
        '
        Me.NewVirginWoodMenuItem.Name = "NewVirginWoodMenuItem"
        Me.NewVirginWoodMenuItem.Text = "New Virgin Wood Source"
        '
        'NewRecoveredFiberMenuItem
        '
        Me.NewRecoveredFiberMenuItem.Name = "NewRecoveredFiberMenuItem"
        Me.NewRecoveredFiberMenuItem.Text = "New Recovered Fiber Source"
        '
        'NewNonWoodFiberMenuItem
        '
        Me.NewNonWoodFiberMenuItem.Name = "NewNonWoodFiberMenuItem"
        Me.NewNonWoodFiberMenuItem.Text = "New Non-Wood Fiber Source"
        '
        'CalculatorMenuItem
        '
        Me.CalculatorMenuItem.Name = "CalculatorMenuItem"
        Me.CalculatorMenuItem.Text = "Open Wood Production Calculator"
        '
        'DeleteSourceMenuItem
        '
        Me.DeleteSourceMenuItem.Name = "DeleteSourceMenuItem"
        Me.DeleteSourceMenuItem.Text = "Delete Selected Source"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IntroductionToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'IntroductionToolStripMenuItem
        '
        Me.IntroductionToolStripMenuItem.Name = "IntroductionToolStripMenuItem"
        Me.IntroductionToolStripMenuItem.Text = "Introduction"
        '
        'NotesToolStripMenuItem1
        '
        Me.NotesToolStripMenuItem1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.NotesToolStripMenuItem1.Name = "NotesToolStripMenuItem1"
        Me.NotesToolStripMenuItem1.Text = "Notes"
        '
        'RadTabStrip1
        '
        Me.RadTabStrip1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadTabStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.VirginWoodTab, Me.RecoveredFiberTab, Me.NonWoodFiberTab})
        Me.RadTabStrip1.Location = New System.Drawing.Point(0, 24)
        Me.RadTabStrip1.Name = "RadTabStrip1"
        Me.RadTabStrip1.Size = New System.Drawing.Size(800, 566)
        Me.RadTabStrip1.TabIndex = 1
        Me.RadTabStrip1.ThemeName = "SELDENIX_FICAT"
        '
        'VirginWoodTab
        '
        Me.VirginWoodTab.ContentPanel.Controls.Add(Me.VirginWoodGrid)
        Me.VirginWoodTab.ContentPanel.Controls.Add(Me.VirginWoodTotalsGrid)
        Me.VirginWoodTab.Name = "VirginWoodTab"
        Me.VirginWoodTab.Text = "Virgin Wood Fiber"
        '
        'RecoveredFiberTab
        '
        Me.RecoveredFiberTab.ContentPanel.Controls.Add(Me.RecoveredFiberGrid)
        Me.RecoveredFiberTab.ContentPanel.Controls.Add(Me.RecoveredFiberTotalsGrid)
        Me.RecoveredFiberTab.Name = "RecoveredFiberTab"
        Me.RecoveredFiberTab.Text = "Recovered Fiber"
        '
        'NonWoodFiberTab
        '
        Me.NonWoodFiberTab.ContentPanel.Controls.Add(Me.NonWoodFiberGrid)
        Me.NonWoodFiberTab.ContentPanel.Controls.Add(Me.NonWoodFiberTotalsGrid)
        Me.NonWoodFiberTab.Name = "NonWoodFiberTab"
        Me.NonWoodFiberTab.Text = "Non-Wood Fiber"
        '
        'PreviousVersionTab
        '
        Me.PreviousVersionTab.Name = "PreviousVersionTab"
        Me.PreviousVersionTab.Text = "Previous Version Data"
        '
        'VirginWoodGrid
        '
        Me.VirginWoodGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.VirginWoodGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.VirginWoodGrid.MasterGridViewTemplate.AllowDeleteRow = False
        Me.VirginWoodGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.FieldName = "Source"
        GridViewTextBoxColumn1.HeaderText = "Source"
        GridViewTextBoxColumn1.UniqueName = "Source"
        GridViewTextBoxColumn1.Width = 150
        GridViewTextBoxColumn1.WrapText = True
        GridViewComboBoxColumn1.DisplayMember = Nothing
        GridViewComboBoxColumn1.FieldName = "Ownership"
        GridViewComboBoxColumn1.HeaderText = "Ownership"
        GridViewComboBoxColumn1.UniqueName = "Ownership"
        GridViewComboBoxColumn1.ValueMember = Nothing
        GridViewComboBoxColumn1.Width = 110
        GridViewComboBoxColumn1.WrapText = True
        GridViewDecimalColumn1.DataType = GetType(Decimal)
        GridViewDecimalColumn1.FieldName = "Quantity"
        GridViewDecimalColumn1.HeaderText = "Wood harvested (m3/yr)"
        GridViewDecimalColumn1.UniqueName = "Quantity"
        GridViewDecimalColumn1.Width = 80
        GridViewDecimalColumn1.WrapText = True
        GridViewComboBoxColumn2.DisplayMember = Nothing
        GridViewComboBoxColumn2.FieldName = "IntensityID"
        GridViewComboBoxColumn2.HeaderText = "Forest management intensity (blank: calculator or entered values)"
        GridViewComboBoxColumn2.UniqueName = "IntensityID"
        GridViewComboBoxColumn2.ValueMember = Nothing
        GridViewComboBoxColumn2.Width = 150
        GridViewComboBoxColumn2.WrapText = True
        GridViewDecimalColumn2.DataType = GetType(Decimal)
        GridViewDecimalColumn2.FieldName = "FossilFuelEmissions"
        GridViewDecimalColumn2.HeaderText = "Fossil fuel emissions (tonnes CO2 eq./yr)"
        GridViewDecimalColumn2.UniqueName = "FossilFuelEmissions"
        GridViewDecimalColumn2.Width = 80
        GridViewDecimalColumn2.WrapText = True
        GridViewDecimalColumn3.DataType = GetType(Decimal)
        GridViewDecimalColumn3.FieldName = "FireEmissions"
        GridViewDecimalColumn3.HeaderText = "Fire emissions (tonnes CO2 eq./yr)"
        GridViewDecimalColumn3.UniqueName = "FireEmissions"
        GridViewDecimalColumn3.Width = 80
        GridViewDecimalColumn3.WrapText = True
        GridViewDecimalColumn4.DataType = GetType(Decimal)
        GridViewDecimalColumn4.FieldName = "ChemicalEmissions"
        GridViewDecimalColumn4.HeaderText = "Chemical emissions (tonnes CO2 eq./yr)"
        GridViewDecimalColumn4.UniqueName = "ChemicalEmissions"
        GridViewDecimalColumn4.Width = 80
        GridViewDecimalColumn4.WrapText = True
        GridViewDecimalColumn5.DataType = GetType(Decimal)
        GridViewDecimalColumn5.FieldName = "TotalEmissions"
        GridViewDecimalColumn5.HeaderText = "Total emissions (tonnes CO2 eq./yr)"
        GridViewDecimalColumn5.ReadOnly = True
        GridViewDecimalColumn5.UniqueName = "TotalEmissions"
        GridViewDecimalColumn5.Width = 80
        GridViewDecimalColumn5.WrapText = True
        GridViewTextBoxColumn2.FieldName = "FiberProductionID"
        GridViewTextBoxColumn2.HeaderText = "FiberProductionID"
        GridViewTextBoxColumn2.IsVisible = False
        GridViewTextBoxColumn2.UniqueName = "FiberProductionID"
        GridViewTextBoxColumn2.Width = 100
        GridViewTextBoxColumn2.WrapText = True
        Me.VirginWoodGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn1)
        Me.VirginWoodGrid.MasterGridViewTemplate.Columns.Add(GridViewComboBoxColumn1)
        Me.VirginWoodGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn1)
        Me.VirginWoodGrid.MasterGridViewTemplate.Columns.Add(GridViewComboBoxColumn2)
        Me.VirginWoodGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn2)
        Me.VirginWoodGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn3)
        Me.VirginWoodGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn4)
        Me.VirginWoodGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn5)
        Me.VirginWoodGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn2)
        Me.VirginWoodGrid.MasterGridViewTemplate.EnableGrouping = False
        Me.VirginWoodGrid.MasterGridViewTemplate.ShowRowHeaderColumn = False
        Me.VirginWoodGrid.Name = "VirginWoodGrid"
        Me.VirginWoodGrid.ShowGroupPanel = False
        Me.VirginWoodGrid.Size = New System.Drawing.Size(790, 420)
        Me.VirginWoodGrid.ThemeName = "SELDENIX_FICAT"
        '
        'RecoveredFiberGrid
        '
        Me.RecoveredFiberGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RecoveredFiberGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.RecoveredFiberGrid.MasterGridViewTemplate.AllowDeleteRow = False
        Me.RecoveredFiberGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn3.FieldName = "Source"
        GridViewTextBoxColumn3.HeaderText = "Source"
        GridViewTextBoxColumn3.UniqueName = "Source"
        GridViewTextBoxColumn3.Width = 150
        GridViewTextBoxColumn3.WrapText = True
        GridViewComboBoxColumn3.DisplayMember = Nothing
        GridViewComboBoxColumn3.FieldName = "Ownership"
        GridViewComboBoxColumn3.HeaderText = "Ownership"
        GridViewComboBoxColumn3.UniqueName = "Ownership"
        GridViewComboBoxColumn3.ValueMember = Nothing
        GridViewComboBoxColumn3.Width = 110
        GridViewComboBoxColumn3.WrapText = True
        GridViewDecimalColumn6.DataType = GetType(Decimal)
        GridViewDecimalColumn6.FieldName = "Quantity"
        GridViewDecimalColumn6.HeaderText = "Recovered fiber (units/yr, matching the emission factor)"
        GridViewDecimalColumn6.UniqueName = "Quantity"
        GridViewDecimalColumn6.Width = 100
        GridViewDecimalColumn6.WrapText = True
        GridViewDecimalColumn7.DataType = GetType(Decimal)
        GridViewDecimalColumn7.FieldName = "EmissionFactor"
        GridViewDecimalColumn7.HeaderText = "Emission factor (tonnes CO2 eq./unit)"
        GridViewDecimalColumn7.UniqueName = "EmissionFactor"
        GridViewDecimalColumn7.Width = 100
        GridViewDecimalColumn7.WrapText = True
        GridViewDecimalColumn8.DataType = GetType(Decimal)
        GridViewDecimalColumn8.FieldName = "TotalEmissions"
        GridViewDecimalColumn8.HeaderText = "Total emissions (tonnes CO2 eq./yr)"
        GridViewDecimalColumn8.ReadOnly = True
        GridViewDecimalColumn8.UniqueName = "TotalEmissions"
        GridViewDecimalColumn8.Width = 100
        GridViewDecimalColumn8.WrapText = True
        GridViewTextBoxColumn4.FieldName = "FiberProductionID"
        GridViewTextBoxColumn4.HeaderText = "FiberProductionID"
        GridViewTextBoxColumn4.IsVisible = False
        GridViewTextBoxColumn4.UniqueName = "FiberProductionID"
        GridViewTextBoxColumn4.Width = 100
        GridViewTextBoxColumn4.WrapText = True
        Me.RecoveredFiberGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn3)
        Me.RecoveredFiberGrid.MasterGridViewTemplate.Columns.Add(GridViewComboBoxColumn3)
        Me.RecoveredFiberGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn6)
        Me.RecoveredFiberGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn7)
        Me.RecoveredFiberGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn8)
        Me.RecoveredFiberGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn4)
        Me.RecoveredFiberGrid.MasterGridViewTemplate.EnableGrouping = False
        Me.RecoveredFiberGrid.MasterGridViewTemplate.ShowRowHeaderColumn = False
        Me.RecoveredFiberGrid.Name = "RecoveredFiberGrid"
        Me.RecoveredFiberGrid.ShowGroupPanel = False
        Me.RecoveredFiberGrid.Size = New System.Drawing.Size(790, 420)
        Me.RecoveredFiberGrid.ThemeName = "SELDENIX_FICAT"
        '
        'NonWoodFiberGrid
        '
        Me.NonWoodFiberGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NonWoodFiberGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.NonWoodFiberGrid.MasterGridViewTemplate.AllowDeleteRow = False
        Me.NonWoodFiberGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn5.FieldName = "Source"
        GridViewTextBoxColumn5.HeaderText = "Source"
        GridViewTextBoxColumn5.UniqueName = "Source"
        GridViewTextBoxColumn5.Width = 150
        GridViewTextBoxColumn5.WrapText = True
        GridViewComboBoxColumn4.DisplayMember = Nothing
        GridViewComboBoxColumn4.FieldName = "Ownership"
        GridViewComboBoxColumn4.HeaderText = "Ownership"
        GridViewComboBoxColumn4.UniqueName = "Ownership"
        GridViewComboBoxColumn4.ValueMember = Nothing
        GridViewComboBoxColumn4.Width = 110
        GridViewComboBoxColumn4.WrapText = True
        GridViewDecimalColumn9.DataType = GetType(Decimal)
        GridViewDecimalColumn9.FieldName = "Quantity"
        GridViewDecimalColumn9.HeaderText = "Non-wood fiber (units/yr, matching the emission factor)"
        GridViewDecimalColumn9.UniqueName = "Quantity"
        GridViewDecimalColumn9.Width = 100
        GridViewDecimalColumn9.WrapText = True
        GridViewDecimalColumn10.DataType = GetType(Decimal)
        GridViewDecimalColumn10.FieldName = "EmissionFactor"
        GridViewDecimalColumn10.HeaderText = "Emission factor (tonnes CO2 eq./unit)"
        GridViewDecimalColumn10.UniqueName = "EmissionFactor"
        GridViewDecimalColumn10.Width = 100
        GridViewDecimalColumn10.WrapText = True
        GridViewDecimalColumn11.DataType = GetType(Decimal)
        GridViewDecimalColumn11.FieldName = "TotalEmissions"
        GridViewDecimalColumn11.HeaderText = "Total emissions (tonnes CO2 eq./yr)"
        GridViewDecimalColumn11.ReadOnly = True
        GridViewDecimalColumn11.UniqueName = "TotalEmissions"
        GridViewDecimalColumn11.Width = 100
        GridViewDecimalColumn11.WrapText = True
        GridViewTextBoxColumn6.FieldName = "FiberProductionID"
        GridViewTextBoxColumn6.HeaderText = "FiberProductionID"
        GridViewTextBoxColumn6.IsVisible = False
        GridViewTextBoxColumn6.UniqueName = "FiberProductionID"
        GridViewTextBoxColumn6.Width = 100
        GridViewTextBoxColumn6.WrapText = True
        Me.NonWoodFiberGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn5)
        Me.NonWoodFiberGrid.MasterGridViewTemplate.Columns.Add(GridViewComboBoxColumn4)
        Me.NonWoodFiberGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn9)
        Me.NonWoodFiberGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn10)
        Me.NonWoodFiberGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn11)
        Me.NonWoodFiberGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn6)
        Me.NonWoodFiberGrid.MasterGridViewTemplate.EnableGrouping = False
        Me.NonWoodFiberGrid.MasterGridViewTemplate.ShowRowHeaderColumn = False
        Me.NonWoodFiberGrid.Name = "NonWoodFiberGrid"
        Me.NonWoodFiberGrid.ShowGroupPanel = False
        Me.NonWoodFiberGrid.Size = New System.Drawing.Size(790, 420)
        Me.NonWoodFiberGrid.ThemeName = "SELDENIX_FICAT"
        '
        'VirginWoodTotalsGrid
        '
        Me.VirginWoodTotalsGrid.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.VirginWoodTotalsGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.VirginWoodTotalsGrid.MasterGridViewTemplate.AllowDeleteRow = False
        Me.VirginWoodTotalsGrid.MasterGridViewTemplate.AllowEditRow = False
        Me.VirginWoodTotalsGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn7.FieldName = "Description"
        GridViewTextBoxColumn7.HeaderText = "Totals"
        GridViewTextBoxColumn7.ReadOnly = True
        GridViewTextBoxColumn7.UniqueName = "Description"
        GridViewTextBoxColumn7.Width = 150
        GridViewTextBoxColumn7.WrapText = True
        GridViewDecimalColumn12.DataType = GetType(Decimal)
        GridViewDecimalColumn12.FieldName = "Quantity"
        GridViewDecimalColumn12.HeaderText = "Quantity"
        GridViewDecimalColumn12.ReadOnly = True
        GridViewDecimalColumn12.UniqueName = "Quantity"
        GridViewDecimalColumn12.Width = 80
        GridViewDecimalColumn12.WrapText = True
        GridViewDecimalColumn13.DataType = GetType(Decimal)
        GridViewDecimalColumn13.FieldName = "FossilFuelEmissions"
        GridViewDecimalColumn13.HeaderText = "Fossil fuel emissions (tonnes CO2 eq./yr)"
        GridViewDecimalColumn13.ReadOnly = True
        GridViewDecimalColumn13.UniqueName = "FossilFuelEmissions"
        GridViewDecimalColumn13.Width = 80
        GridViewDecimalColumn13.WrapText = True
        GridViewDecimalColumn14.DataType = GetType(Decimal)
        GridViewDecimalColumn14.FieldName = "FireEmissions"
        GridViewDecimalColumn14.HeaderText = "Fire emissions (tonnes CO2 eq./yr)"
        GridViewDecimalColumn14.ReadOnly = True
        GridViewDecimalColumn14.UniqueName = "FireEmissions"
        GridViewDecimalColumn14.Width = 80
        GridViewDecimalColumn14.WrapText = True
        GridViewDecimalColumn15.DataType = GetType(Decimal)
        GridViewDecimalColumn15.FieldName = "ChemicalEmissions"
        GridViewDecimalColumn15.HeaderText = "Chemical emissions (tonnes CO2 eq./yr)"
        GridViewDecimalColumn15.ReadOnly = True
        GridViewDecimalColumn15.UniqueName = "ChemicalEmissions"
        GridViewDecimalColumn15.Width = 80
        GridViewDecimalColumn15.WrapText = True
        GridViewDecimalColumn16.DataType = GetType(Decimal)
        GridViewDecimalColumn16.FieldName = "TotalEmissions"
        GridViewDecimalColumn16.HeaderText = "Total emissions (tonnes CO2 eq./yr)"
        GridViewDecimalColumn16.ReadOnly = True
        GridViewDecimalColumn16.UniqueName = "TotalEmissions"
        GridViewDecimalColumn16.Width = 80
        GridViewDecimalColumn16.WrapText = True
        Me.VirginWoodTotalsGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn7)
        Me.VirginWoodTotalsGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn12)
        Me.VirginWoodTotalsGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn13)
        Me.VirginWoodTotalsGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn14)
        Me.VirginWoodTotalsGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn15)
        Me.VirginWoodTotalsGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn16)
        Me.VirginWoodTotalsGrid.MasterGridViewTemplate.EnableGrouping = False
        Me.VirginWoodTotalsGrid.MasterGridViewTemplate.ShowRowHeaderColumn = False
        Me.VirginWoodTotalsGrid.Name = "VirginWoodTotalsGrid"
        Me.VirginWoodTotalsGrid.ShowGroupPanel = False
        Me.VirginWoodTotalsGrid.Size = New System.Drawing.Size(790, 120)
        Me.VirginWoodTotalsGrid.ThemeName = "SELDENIX_FICAT"
        '
        'RecoveredFiberTotalsGrid
        '
        Me.RecoveredFiberTotalsGrid.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.RecoveredFiberTotalsGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.RecoveredFiberTotalsGrid.MasterGridViewTemplate.AllowDeleteRow = False
        Me.RecoveredFiberTotalsGrid.MasterGridViewTemplate.AllowEditRow = False
        Me.RecoveredFiberTotalsGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn8.FieldName = "Description"
        GridViewTextBoxColumn8.HeaderText = "Totals"
        GridViewTextBoxColumn8.ReadOnly = True
        GridViewTextBoxColumn8.UniqueName = "Description"
        GridViewTextBoxColumn8.Width = 150
        GridViewTextBoxColumn8.WrapText = True
        GridViewDecimalColumn17.DataType = GetType(Decimal)
        GridViewDecimalColumn17.FieldName = "Quantity"
        GridViewDecimalColumn17.HeaderText = "Quantity"
        GridViewDecimalColumn17.ReadOnly = True
        GridViewDecimalColumn17.UniqueName = "Quantity"
        GridViewDecimalColumn17.Width = 80
        GridViewDecimalColumn17.WrapText = True
        GridViewDecimalColumn18.DataType = GetType(Decimal)
        GridViewDecimalColumn18.FieldName = "FossilFuelEmissions"
        GridViewDecimalColumn18.HeaderText = "Fossil fuel emissions (tonnes CO2 eq./yr)"
        GridViewDecimalColumn18.ReadOnly = True
        GridViewDecimalColumn18.UniqueName = "FossilFuelEmissions"
        GridViewDecimalColumn18.Width = 80
        GridViewDecimalColumn18.WrapText = True
        GridViewDecimalColumn19.DataType = GetType(Decimal)
        GridViewDecimalColumn19.FieldName = "FireEmissions"
        GridViewDecimalColumn19.HeaderText = "Fire emissions (tonnes CO2 eq./yr)"
        GridViewDecimalColumn19.ReadOnly = True
        GridViewDecimalColumn19.UniqueName = "FireEmissions"
        GridViewDecimalColumn19.Width = 80
        GridViewDecimalColumn19.WrapText = True
        GridViewDecimalColumn20.DataType = GetType(Decimal)
        GridViewDecimalColumn20.FieldName = "ChemicalEmissions"
        GridViewDecimalColumn20.HeaderText = "Chemical emissions (tonnes CO2 eq./yr)"
        GridViewDecimalColumn20.ReadOnly = True
        GridViewDecimalColumn20.UniqueName = "ChemicalEmissions"
        GridViewDecimalColumn20.Width = 80
        GridViewDecimalColumn20.WrapText = True
        GridViewDecimalColumn21.DataType = GetType(Decimal)
        GridViewDecimalColumn21.FieldName = "TotalEmissions"
        GridViewDecimalColumn21.HeaderText = "Total emissions (tonnes CO2 eq./yr)"
        GridViewDecimalColumn21.ReadOnly = True
        GridViewDecimalColumn21.UniqueName = "TotalEmissions"
        GridViewDecimalColumn21.Width = 80
        GridViewDecimalColumn21.WrapText = True
        Me.RecoveredFiberTotalsGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn8)
        Me.RecoveredFiberTotalsGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn17)
        Me.RecoveredFiberTotalsGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn18)
        Me.RecoveredFiberTotalsGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn19)
        Me.RecoveredFiberTotalsGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn20)
        Me.RecoveredFiberTotalsGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn21)
        Me.RecoveredFiberTotalsGrid.MasterGridViewTemplate.EnableGrouping = False
        Me.RecoveredFiberTotalsGrid.MasterGridViewTemplate.ShowRowHeaderColumn = False
        Me.RecoveredFiberTotalsGrid.Name = "RecoveredFiberTotalsGrid"
        Me.RecoveredFiberTotalsGrid.ShowGroupPanel = False
        Me.RecoveredFiberTotalsGrid.Size = New System.Drawing.Size(790, 120)
        Me.RecoveredFiberTotalsGrid.ThemeName = "SELDENIX_FICAT"
        '
        'NonWoodFiberTotalsGrid
        '
        Me.NonWoodFiberTotalsGrid.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.NonWoodFiberTotalsGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.NonWoodFiberTotalsGrid.MasterGridViewTemplate.AllowDeleteRow = False
        Me.NonWoodFiberTotalsGrid.MasterGridViewTemplate.AllowEditRow = False
        Me.NonWoodFiberTotalsGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn9.FieldName = "Description"
        GridViewTextBoxColumn9.HeaderText = "Totals"
        GridViewTextBoxColumn9.ReadOnly = True
        GridViewTextBoxColumn9.UniqueName = "Description"
        GridViewTextBoxColumn9.Width = 150
        GridViewTextBoxColumn9.WrapText = True
        GridViewDecimalColumn22.DataType = GetType(Decimal)
        GridViewDecimalColumn22.FieldName = "Quantity"
        GridViewDecimalColumn22.HeaderText = "Quantity"
        GridViewDecimalColumn22.ReadOnly = True
        GridViewDecimalColumn22.UniqueName = "Quantity"
        GridViewDecimalColumn22.Width = 80
        GridViewDecimalColumn22.WrapText = True
        GridViewDecimalColumn23.DataType = GetType(Decimal)
        GridViewDecimalColumn23.FieldName = "FossilFuelEmissions"
        GridViewDecimalColumn23.HeaderText = "Fossil fuel emissions (tonnes CO2 eq./yr)"
        GridViewDecimalColumn23.ReadOnly = True
        GridViewDecimalColumn23.UniqueName = "FossilFuelEmissions"
        GridViewDecimalColumn23.Width = 80
        GridViewDecimalColumn23.WrapText = True
        GridViewDecimalColumn24.DataType = GetType(Decimal)
        GridViewDecimalColumn24.FieldName = "FireEmissions"
        GridViewDecimalColumn24.HeaderText = "Fire emissions (tonnes CO2 eq./yr)"
        GridViewDecimalColumn24.ReadOnly = True
        GridViewDecimalColumn24.UniqueName = "FireEmissions"
        GridViewDecimalColumn24.Width = 80
        GridViewDecimalColumn24.WrapText = True
        GridViewDecimalColumn25.DataType = GetType(Decimal)
        GridViewDecimalColumn25.FieldName = "ChemicalEmissions"
        GridViewDecimalColumn25.HeaderText = "Chemical emissions (tonnes CO2 eq./yr)"
        GridViewDecimalColumn25.ReadOnly = True
        GridViewDecimalColumn25.UniqueName = "ChemicalEmissions"
        GridViewDecimalColumn25.Width = 80
        GridViewDecimalColumn25.WrapText = True
        GridViewDecimalColumn26.DataType = GetType(Decimal)
        GridViewDecimalColumn26.FieldName = "TotalEmissions"
        GridViewDecimalColumn26.HeaderText = "Total emissions (tonnes CO2 eq./yr)"
        GridViewDecimalColumn26.ReadOnly = True
        GridViewDecimalColumn26.UniqueName = "TotalEmissions"
        GridViewDecimalColumn26.Width = 80
        GridViewDecimalColumn26.WrapText = True
        Me.NonWoodFiberTotalsGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn9)
        Me.NonWoodFiberTotalsGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn22)
        Me.NonWoodFiberTotalsGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn23)
        Me.NonWoodFiberTotalsGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn24)
        Me.NonWoodFiberTotalsGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn25)
        Me.NonWoodFiberTotalsGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn26)
        Me.NonWoodFiberTotalsGrid.MasterGridViewTemplate.EnableGrouping = False
        Me.NonWoodFiberTotalsGrid.MasterGridViewTemplate.ShowRowHeaderColumn = False
        Me.NonWoodFiberTotalsGrid.Name = "NonWoodFiberTotalsGrid"
        Me.NonWoodFiberTotalsGrid.ShowGroupPanel = False
        Me.NonWoodFiberTotalsGrid.Size = New System.Drawing.Size(790, 120)
        Me.NonWoodFiberTotalsGrid.ThemeName = "SELDENIX_FICAT"
        '
        'WoodProduction
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.RadTabStrip1)
        Me.Controls.Add(Me.MainMenu)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "WoodProduction"
        Me.Padding = New System.Windows.Forms.Padding(0, 0, 0, 50)
        Me.Size = New System.Drawing.Size(800, 590)
        CType(Me.VirginWoodGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VirginWoodGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RecoveredFiberGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RecoveredFiberGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NonWoodFiberGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NonWoodFiberGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VirginWoodTotalsGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VirginWoodTotalsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RecoveredFiberTotalsGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RecoveredFiberTotalsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NonWoodFiberTotalsGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NonWoodFiberTotalsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTabStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadTabStrip1.ResumeLayout(False)
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents SourceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewVirginWoodMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewRecoveredFiberMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewNonWoodFiberMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalculatorMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteSourceMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IntroductionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RadTabStrip1 As Telerik.WinControls.UI.RadTabStrip
    Friend WithEvents VirginWoodTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents RecoveredFiberTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents NonWoodFiberTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents PreviousVersionTab As Telerik.WinControls.UI.TabItem
    Private WithEvents VirginWoodGrid As Telerik.WinControls.UI.RadGridView
    Private WithEvents RecoveredFiberGrid As Telerik.WinControls.UI.RadGridView
    Private WithEvents NonWoodFiberGrid As Telerik.WinControls.UI.RadGridView
    Private WithEvents VirginWoodTotalsGrid As Telerik.WinControls.UI.RadGridView
    Private WithEvents RecoveredFiberTotalsGrid As Telerik.WinControls.UI.RadGridView
    Private WithEvents NonWoodFiberTotalsGrid As Telerik.WinControls.UI.RadGridView
End Class
