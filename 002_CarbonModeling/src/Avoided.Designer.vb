<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Avoided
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
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn3 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn4 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn5 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewComboBoxColumn1 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewDecimalColumn6 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewComboBoxColumn2 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewDecimalColumn7 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewComboBoxColumn3 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewDecimalColumn8 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn9 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn10 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewComboBoxColumn4 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewDecimalColumn11 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.IntroMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IntroductionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNewAdditional = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDeleteAvoided = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNewExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.RadTabStrip1 = New Telerik.WinControls.UI.RadTabStrip()
        Me.RecycleNew = New Telerik.WinControls.UI.TabItem()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.RecycledGrid = New Telerik.WinControls.UI.RadGridView()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.RecyclingSummaryGrid = New Telerik.WinControls.UI.RadGridView()
        Me.CombustionTab = New Telerik.WinControls.UI.TabItem()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.CombustionGrid = New Telerik.WinControls.UI.RadGridView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CombustionSummaryGrid = New Telerik.WinControls.UI.RadGridView()
        Me.ExportsTab = New Telerik.WinControls.UI.TabItem()
        Me.mnuExport = New Telerik.WinControls.UI.RadMenu()
        Me.RadMenuItem1 = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuAddExport = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuDeleteExport = New Telerik.WinControls.UI.RadMenuItem()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ExportsGrid = New Telerik.WinControls.UI.RadGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TotalLabel = New System.Windows.Forms.Label()
        Me.TotalLabel1 = New System.Windows.Forms.Label()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.AdditionalTab = New Telerik.WinControls.UI.TabItem()
        Me.mnuAdd = New Telerik.WinControls.UI.RadMenu()
        Me.mnuAdditional = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuAddAdditional = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuDeleteAdditional = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem2 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem3 = New Telerik.WinControls.UI.RadMenuItem()
        Me.AdditionalGrid = New Telerik.WinControls.UI.RadGridView()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.RadThemeManager1 = New Telerik.WinControls.RadThemeManager()
        Me.MainMenu.SuspendLayout()
        Me.RadTabStrip1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu
        '
        Me.MainMenu.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.NotesMenuItem})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(800, 24)
        Me.MainMenu.TabIndex = 1
        Me.MainMenu.Text = "MenuStrip1"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IntroMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = "Help"
        '
        'IntroMenuItem
        '
        Me.IntroMenuItem.Name = "IntroMenuItem"
        Me.IntroMenuItem.Text = "Introduction"
        '
        'NotesMenuItem
        '
        Me.NotesMenuItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.NotesMenuItem.Name = "NotesMenuItem"
        Me.NotesMenuItem.Text = "Notes"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IntroductionToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Text = "Help"
        Me.IntroductionToolStripMenuItem.Name = "IntroductionToolStripMenuItem"
        Me.IntroductionToolStripMenuItem.Text = "Introduction"
        Me.NotesToolStripMenuItem1.Name = "NotesToolStripMenuItem1"
        Me.NotesToolStripMenuItem1.Text = "Notes"
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewAdditional, Me.mnuDeleteAvoided})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Text = "Other"
        Me.mnuNewAdditional.Name = "mnuNewAdditional"
        Me.mnuNewAdditional.Text = "New"
        Me.mnuDeleteAvoided.Name = "mnuDeleteAvoided"
        Me.mnuDeleteAvoided.Text = "Delete Selected"
        Me.ToolStripMenuItem8.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewExport, Me.mnuDelete})
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Text = "Export"
        Me.mnuNewExport.Name = "mnuNewExport"
        Me.mnuNewExport.Text = "New Energy Export"
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Text = "Delete Selected"
        '
        'RadTabStrip1
        '
        Me.RadTabStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RecycleNew, Me.CombustionTab, Me.ExportsTab, Me.AdditionalTab})
        Me.RadTabStrip1.Location = New System.Drawing.Point(0, 24)
        Me.RadTabStrip1.Name = "RadTabStrip1"
        Me.RadTabStrip1.Size = New System.Drawing.Size(800, 563)
        Me.RadTabStrip1.TabIndex = 0
        Me.RadTabStrip1.Text = "RadTabStrip1"
        Me.RadTabStrip1.ThemeName = "SELDENIX_FICAT"
        '
        'RecycleNew
        '
        Me.RecycleNew.ContentPanel.BackColor = System.Drawing.Color.White
        Me.RecycleNew.ContentPanel.Controls.Add(Me.SplitContainer2)
        Me.RecycleNew.IsSelected = True
        Me.RecycleNew.Name = "RecycleNew"
        Me.RecycleNew.Text = "Recycling"
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BackColor = System.Drawing.Color.White
        Me.SplitContainer2.Location = New System.Drawing.Point(3, 2)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer2.Panel1.Controls.Add(Me.RecycledGrid)
        Me.SplitContainer2.Panel2.Controls.Add(Me.RecyclingSummaryGrid)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label6)
        Me.SplitContainer2.Size = New System.Drawing.Size(790, 500)
        Me.SplitContainer2.SplitterDistance = 330
        Me.SplitContainer2.TabIndex = 0
        '
        'RecycledGrid
        '
        Me.RecycledGrid.Location = New System.Drawing.Point(0, 0)
        Me.RecycledGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.RecycledGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.FieldAlias = "Source"
        GridViewTextBoxColumn1.FieldName = "Source"
        GridViewTextBoxColumn1.HeaderText = "Source of recovered fiber"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.UniqueName = "Source"
        GridViewTextBoxColumn1.WrapText = True
        GridViewDecimalColumn1.DataType = GetType(Decimal)
        GridViewDecimalColumn1.DecimalPlaces = 2
        GridViewDecimalColumn1.FieldAlias = "AmountUsed"
        GridViewDecimalColumn1.FieldName = "AmountUsed"
        GridViewDecimalColumn1.HeaderText = "Recovered fiber used (air dry tonnes/yr)"
        GridViewDecimalColumn1.UniqueName = "AmountUsed"
        GridViewDecimalColumn1.WrapText = True
        GridViewDecimalColumn2.DataType = GetType(Decimal)
        GridViewDecimalColumn2.DecimalPlaces = 4
        GridViewDecimalColumn2.FieldAlias = "LandfillPotential"
        GridViewDecimalColumn2.FieldName = "LandfillPotential"
        GridViewDecimalColumn2.HeaderText = "Fraction that would otherwise be landfilled"
        GridViewDecimalColumn2.UniqueName = "LandfillPotential"
        GridViewDecimalColumn2.WrapText = True
        GridViewDecimalColumn3.DataType = GetType(Decimal)
        GridViewDecimalColumn3.DecimalPlaces = 2
        GridViewDecimalColumn3.FieldAlias = "NetAvoidedCarbon"
        GridViewDecimalColumn3.FieldName = "NetAvoidedCarbon"
        GridViewDecimalColumn3.HeaderText = "Avoided landfill methane (t CO2 eq/yr)"
        GridViewDecimalColumn3.ReadOnly = True
        GridViewDecimalColumn3.UniqueName = "NetAvoidedCarbon"
        GridViewDecimalColumn3.WrapText = True
        GridViewCommandColumn1.FieldAlias = "ButtonColumn"
        GridViewCommandColumn1.HeaderText = "Landfill assumptions"
        GridViewCommandColumn1.UniqueName = "ButtonColumn"
        GridViewCommandColumn1.WrapText = True
        GridViewTextBoxColumn2.FieldAlias = "AvoidedRecycledID"
        GridViewTextBoxColumn2.FieldName = "AvoidedRecycledID"
        GridViewTextBoxColumn2.HeaderText = "AvoidedRecycledID"
        GridViewTextBoxColumn2.IsVisible = False
        GridViewTextBoxColumn2.UniqueName = "AvoidedRecycledID"
        Me.RecycledGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn1)
        Me.RecycledGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn1)
        Me.RecycledGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn2)
        Me.RecycledGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn3)
        Me.RecycledGrid.MasterGridViewTemplate.Columns.Add(GridViewCommandColumn1)
        Me.RecycledGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn2)
        Me.RecycledGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RecycledGrid.Name = "RecycledGrid"
        Me.RecycledGrid.ShowGroupPanel = False
        Me.RecycledGrid.Size = New System.Drawing.Size(785, 330)
        Me.RecycledGrid.TabIndex = 0
        Me.RecycledGrid.ThemeName = "SELDENIX_FICAT"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 3)
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Recycling Summary"
        '
        'RecyclingSummaryGrid
        '
        Me.RecyclingSummaryGrid.Location = New System.Drawing.Point(0, 20)
        Me.RecyclingSummaryGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.RecyclingSummaryGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        Me.RecyclingSummaryGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RecyclingSummaryGrid.Name = "RecyclingSummaryGrid"
        Me.RecyclingSummaryGrid.MasterGridViewTemplate.AllowEditRow = False
        Me.RecyclingSummaryGrid.ShowGroupPanel = False
        Me.RecyclingSummaryGrid.Size = New System.Drawing.Size(785, 140)
        Me.RecyclingSummaryGrid.TabIndex = 1
        Me.RecyclingSummaryGrid.ThemeName = "SELDENIX_FICAT"
        '
        'CombustionTab
        '
        Me.CombustionTab.ContentPanel.BackColor = System.Drawing.Color.White
        Me.CombustionTab.ContentPanel.Controls.Add(Me.SplitContainer3)
        Me.CombustionTab.Name = "CombustionTab"
        Me.CombustionTab.Text = "Combustion"
        '
        'SplitContainer3
        '
        Me.SplitContainer3.BackColor = System.Drawing.Color.White
        Me.SplitContainer3.Location = New System.Drawing.Point(3, 2)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer3.Panel1.Controls.Add(Me.CombustionGrid)
        Me.SplitContainer3.Panel2.Controls.Add(Me.CombustionSummaryGrid)
        Me.SplitContainer3.Panel2.Controls.Add(Me.Label3)
        Me.SplitContainer3.Size = New System.Drawing.Size(790, 500)
        Me.SplitContainer3.SplitterDistance = 330
        Me.SplitContainer3.TabIndex = 0
        '
        'CombustionGrid
        '
        Me.CombustionGrid.Location = New System.Drawing.Point(0, 0)
        Me.CombustionGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.CombustionGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn3.FieldAlias = "ProductDescription"
        GridViewTextBoxColumn3.FieldName = "ProductDescription"
        GridViewTextBoxColumn3.HeaderText = "Product"
        GridViewTextBoxColumn3.ReadOnly = True
        GridViewTextBoxColumn3.UniqueName = "ProductDescription"
        GridViewTextBoxColumn3.WrapText = True
        GridViewDecimalColumn4.DataType = GetType(Decimal)
        GridViewDecimalColumn4.DecimalPlaces = 2
        GridViewDecimalColumn4.FieldAlias = "QuantityBurnedEOL"
        GridViewDecimalColumn4.FieldName = "QuantityBurnedEOL"
        GridViewDecimalColumn4.HeaderText = "Quantity burned at end of life (tonnes/yr)"
        GridViewDecimalColumn4.ReadOnly = True
        GridViewDecimalColumn4.UniqueName = "QuantityBurnedEOL"
        GridViewDecimalColumn4.WrapText = True
        GridViewDecimalColumn5.DataType = GetType(Decimal)
        GridViewDecimalColumn5.DecimalPlaces = 2
        GridViewDecimalColumn5.FieldAlias = "EnergyContent"
        GridViewDecimalColumn5.FieldName = "EnergyContent"
        GridViewDecimalColumn5.HeaderText = "Energy content (GJ/tonne)"
        GridViewDecimalColumn5.UniqueName = "EnergyContent"
        GridViewDecimalColumn5.WrapText = True
        GridViewComboBoxColumn1.FieldAlias = "FuelReplacedID"
        GridViewComboBoxColumn1.FieldName = "FuelReplacedID"
        GridViewComboBoxColumn1.HeaderText = "Fossil fuel replaced"
        GridViewComboBoxColumn1.UniqueName = "FuelReplacedID"
        GridViewComboBoxColumn1.WrapText = True
        GridViewDecimalColumn6.DataType = GetType(Decimal)
        GridViewDecimalColumn6.DecimalPlaces = 2
        GridViewDecimalColumn6.FieldAlias = "AvoidedEmissions"
        GridViewDecimalColumn6.FieldName = "AvoidedEmissions"
        GridViewDecimalColumn6.HeaderText = "Avoided emissions (t CO2 eq/yr)"
        GridViewDecimalColumn6.ReadOnly = True
        GridViewDecimalColumn6.UniqueName = "AvoidedEmissions"
        GridViewDecimalColumn6.WrapText = True
        GridViewCommandColumn2.FieldAlias = "ButtonColumn"
        GridViewCommandColumn2.FieldName = "ButtonColumn"
        GridViewCommandColumn2.HeaderText = "Landfill assumptions"
        GridViewCommandColumn2.UniqueName = "ButtonColumn"
        GridViewCommandColumn2.WrapText = True
        GridViewTextBoxColumn4.FieldAlias = "CarbonInProductDetailID"
        GridViewTextBoxColumn4.FieldName = "CarbonInProductDetailID"
        GridViewTextBoxColumn4.HeaderText = "CarbonInProductDetailID"
        GridViewTextBoxColumn4.IsVisible = False
        GridViewTextBoxColumn4.UniqueName = "CarbonInProductDetailID"
        Me.CombustionGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn3)
        Me.CombustionGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn4)
        Me.CombustionGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn5)
        Me.CombustionGrid.MasterGridViewTemplate.Columns.Add(GridViewComboBoxColumn1)
        Me.CombustionGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn6)
        Me.CombustionGrid.MasterGridViewTemplate.Columns.Add(GridViewCommandColumn2)
        Me.CombustionGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn4)
        Me.CombustionGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CombustionGrid.Name = "CombustionGrid"
        Me.CombustionGrid.ShowGroupPanel = False
        Me.CombustionGrid.Size = New System.Drawing.Size(785, 325)
        Me.CombustionGrid.TabIndex = 0
        Me.CombustionGrid.ThemeName = "SELDENIX_FICAT"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 3)
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Combustion Summary"
        '
        'CombustionSummaryGrid
        '
        Me.CombustionSummaryGrid.Location = New System.Drawing.Point(0, 20)
        Me.CombustionSummaryGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.CombustionSummaryGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        Me.CombustionSummaryGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CombustionSummaryGrid.Name = "CombustionSummaryGrid"
        Me.CombustionSummaryGrid.MasterGridViewTemplate.AllowEditRow = False
        Me.CombustionSummaryGrid.ShowGroupPanel = False
        Me.CombustionSummaryGrid.Size = New System.Drawing.Size(785, 140)
        Me.CombustionSummaryGrid.TabIndex = 1
        Me.CombustionSummaryGrid.ThemeName = "SELDENIX_FICAT"
        '
        'ExportsTab
        '
        Me.ExportsTab.ContentPanel.BackColor = System.Drawing.Color.White
        Me.ExportsTab.ContentPanel.Controls.Add(Me.SplitContainer1)
        Me.ExportsTab.ContentPanel.Controls.Add(Me.mnuExport)
        Me.ExportsTab.Name = "ExportsTab"
        Me.ExportsTab.Text = "Exports"
        '
        'mnuExport
        '
        Me.mnuExport.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadMenuItem1})
        Me.mnuExport.Location = New System.Drawing.Point(0, 0)
        Me.mnuExport.Name = "mnuExport"
        Me.mnuExport.Size = New System.Drawing.Size(795, 20)
        Me.mnuExport.TabIndex = 0
        Me.RadMenuItem1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuAddExport, Me.mnuDeleteExport})
        Me.RadMenuItem1.Name = "RadMenuItem1"
        Me.RadMenuItem1.Text = "Export"
        Me.mnuAddExport.Name = "mnuAddExport"
        Me.mnuAddExport.Text = "New Energy Export"
        Me.mnuDeleteExport.Name = "mnuDeleteExport"
        Me.mnuDeleteExport.Text = "Delete Selected Export"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.White
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 22)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.Panel1.Controls.Add(Me.ExportsGrid)
        Me.SplitContainer1.Panel1.Controls.Add(Me.RadLabel1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TotalLabel)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TotalLabel1)
        Me.SplitContainer1.Size = New System.Drawing.Size(790, 500)
        Me.SplitContainer1.SplitterDistance = 465
        Me.SplitContainer1.TabIndex = 1
        '
        'ExportsGrid
        '
        Me.ExportsGrid.Location = New System.Drawing.Point(0, 20)
        Me.ExportsGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.ExportsGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewComboBoxColumn2.FieldAlias = "EnergyType"
        GridViewComboBoxColumn2.FieldName = "EnergyType"
        GridViewComboBoxColumn2.HeaderText = "Energy type"
        GridViewComboBoxColumn2.UniqueName = "EnergyType"
        GridViewComboBoxColumn2.WrapText = True
        GridViewDecimalColumn7.DataType = GetType(Decimal)
        GridViewDecimalColumn7.DecimalPlaces = 2
        GridViewDecimalColumn7.FieldAlias = "Amount"
        GridViewDecimalColumn7.FieldName = "Amount"
        GridViewDecimalColumn7.HeaderText = "Amount exported (MWh/yr)"
        GridViewDecimalColumn7.UniqueName = "Amount"
        GridViewDecimalColumn7.WrapText = True
        GridViewComboBoxColumn3.FieldAlias = "CountryID"
        GridViewComboBoxColumn3.FieldName = "CountryID"
        GridViewComboBoxColumn3.HeaderText = "Country where used"
        GridViewComboBoxColumn3.UniqueName = "CountryID"
        GridViewComboBoxColumn3.WrapText = True
        GridViewDecimalColumn8.DataType = GetType(Decimal)
        GridViewDecimalColumn8.DecimalPlaces = 4
        GridViewDecimalColumn8.FieldAlias = "DefaultEmission"
        GridViewDecimalColumn8.FieldName = "DefaultEmission"
        GridViewDecimalColumn8.HeaderText = "Default displaced emission factor (kg CO2/MWh)"
        GridViewDecimalColumn8.ReadOnly = True
        GridViewDecimalColumn8.UniqueName = "DisplacedEmissionFactor"
        GridViewDecimalColumn8.WrapText = True
        GridViewDecimalColumn9.DataType = GetType(Decimal)
        GridViewDecimalColumn9.DecimalPlaces = 4
        GridViewDecimalColumn9.FieldAlias = "EmissionFactor"
        GridViewDecimalColumn9.FieldName = "EmissionFactor"
        GridViewDecimalColumn9.HeaderText = "Displaced emission factor used (kg CO2/MWh)"
        GridViewDecimalColumn9.UniqueName = "EmissionFactor"
        GridViewDecimalColumn9.WrapText = True
        GridViewDecimalColumn10.DataType = GetType(Decimal)
        GridViewDecimalColumn10.DecimalPlaces = 2
        GridViewDecimalColumn10.FieldAlias = "AvoidedEmissions"
        GridViewDecimalColumn10.FieldName = "AvoidedEmissions"
        GridViewDecimalColumn10.HeaderText = "Avoided emissions (t CO2/yr)"
        GridViewDecimalColumn10.ReadOnly = True
        GridViewDecimalColumn10.UniqueName = "AvoidedEmissions"
        GridViewDecimalColumn10.WrapText = True
        GridViewTextBoxColumn5.FieldAlias = "EnergyExportID"
        GridViewTextBoxColumn5.FieldName = "EnergyExportID"
        GridViewTextBoxColumn5.HeaderText = "EnergyExportID"
        GridViewTextBoxColumn5.IsVisible = False
        GridViewTextBoxColumn5.UniqueName = "EnergyExportID"
        Me.ExportsGrid.MasterGridViewTemplate.Columns.Add(GridViewComboBoxColumn2)
        Me.ExportsGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn7)
        Me.ExportsGrid.MasterGridViewTemplate.Columns.Add(GridViewComboBoxColumn3)
        Me.ExportsGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn8)
        Me.ExportsGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn9)
        Me.ExportsGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn10)
        Me.ExportsGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn5)
        Me.ExportsGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ExportsGrid.Name = "ExportsGrid"
        Me.ExportsGrid.ShowGroupPanel = False
        Me.ExportsGrid.Size = New System.Drawing.Size(785, 440)
        Me.ExportsGrid.TabIndex = 0
        Me.ExportsGrid.ThemeName = "SELDENIX_FICAT"
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.Location = New System.Drawing.Point(3, 2)
        Me.RadLabel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(300, 15)
        Me.RadLabel1.Text = "Exported electricity and steam"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Total avoided emissions:"
        '
        'TotalLabel
        '
        Me.TotalLabel.AutoSize = True
        Me.TotalLabel.Location = New System.Drawing.Point(170, 8)
        Me.TotalLabel.Name = "TotalLabel"
        Me.TotalLabel.Text = "0"
        '
        'TotalLabel1
        '
        Me.TotalLabel1.AutoSize = True
        Me.TotalLabel1.Location = New System.Drawing.Point(290, 8)
        Me.TotalLabel1.Name = "TotalLabel1"
        Me.TotalLabel1.Text = "tonnes CO2/yr"
        '
        'AdditionalTab
        '
        Me.AdditionalTab.ContentPanel.BackColor = System.Drawing.Color.White
        Me.AdditionalTab.ContentPanel.Controls.Add(Me.AdditionalGrid)
        Me.AdditionalTab.ContentPanel.Controls.Add(Me.Label7)
        Me.AdditionalTab.ContentPanel.Controls.Add(Me.mnuAdd)
        Me.AdditionalTab.Name = "AdditionalTab"
        Me.AdditionalTab.Text = "Other"
        '
        'mnuAdd
        '
        Me.mnuAdd.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuAdditional})
        Me.mnuAdd.Location = New System.Drawing.Point(0, 0)
        Me.mnuAdd.Name = "mnuAdd"
        Me.mnuAdd.Size = New System.Drawing.Size(795, 20)
        Me.mnuAdd.TabIndex = 0
        Me.mnuAdditional.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuAddAdditional, Me.mnuDeleteAdditional})
        Me.mnuAdditional.Name = "mnuAdditional"
        Me.mnuAdditional.Text = "Other"
        Me.mnuAddAdditional.Name = "mnuAddAdditional"
        Me.mnuAddAdditional.Text = "New Avoided Emission"
        Me.mnuDeleteAdditional.Name = "mnuDeleteAdditional"
        Me.mnuDeleteAdditional.Text = "Delete Selected Avoided Emission"
        Me.RadMenuItem2.Name = "RadMenuItem2"
        Me.RadMenuItem2.Text = "RadMenuItem2"
        Me.RadMenuItem3.Name = "RadMenuItem3"
        Me.RadMenuItem3.Text = "RadMenuItem3"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Other avoided emissions"
        '
        'AdditionalGrid
        '
        Me.AdditionalGrid.Location = New System.Drawing.Point(0, 42)
        Me.AdditionalGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.AdditionalGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn6.FieldAlias = "Description"
        GridViewTextBoxColumn6.FieldName = "Description"
        GridViewTextBoxColumn6.HeaderText = "Description"
        GridViewTextBoxColumn6.UniqueName = "Description"
        GridViewTextBoxColumn6.WrapText = True
        GridViewComboBoxColumn4.FieldAlias = "EmissionTypeID"
        GridViewComboBoxColumn4.FieldName = "EmissionTypeID"
        GridViewComboBoxColumn4.HeaderText = "Emission type"
        GridViewComboBoxColumn4.UniqueName = "EmissionTypeID"
        GridViewComboBoxColumn4.WrapText = True
        GridViewDecimalColumn11.DataType = GetType(Decimal)
        GridViewDecimalColumn11.DecimalPlaces = 2
        GridViewDecimalColumn11.FieldAlias = "AvoidedEmissions"
        GridViewDecimalColumn11.FieldName = "AvoidedEmissions"
        GridViewDecimalColumn11.HeaderText = "Avoided emissions (t CO2 eq/yr)"
        GridViewDecimalColumn11.UniqueName = "AvoidedEmissions"
        GridViewDecimalColumn11.WrapText = True
        GridViewTextBoxColumn7.FieldAlias = "Explaination"
        GridViewTextBoxColumn7.FieldName = "Explaination"
        GridViewTextBoxColumn7.HeaderText = "Explanation"
        GridViewTextBoxColumn7.UniqueName = "Explaination"
        GridViewTextBoxColumn7.WrapText = True
        GridViewTextBoxColumn8.FieldAlias = "AvoidedAdditionalID"
        GridViewTextBoxColumn8.FieldName = "AvoidedAdditionalID"
        GridViewTextBoxColumn8.HeaderText = "AvoidedAdditionalID"
        GridViewTextBoxColumn8.IsVisible = False
        GridViewTextBoxColumn8.UniqueName = "AvoidedAdditionalID"
        Me.AdditionalGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn6)
        Me.AdditionalGrid.MasterGridViewTemplate.Columns.Add(GridViewComboBoxColumn4)
        Me.AdditionalGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn11)
        Me.AdditionalGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn7)
        Me.AdditionalGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn8)
        Me.AdditionalGrid.Name = "AdditionalGrid"
        Me.AdditionalGrid.ShowGroupPanel = False
        Me.AdditionalGrid.Size = New System.Drawing.Size(785, 500)
        Me.AdditionalGrid.TabIndex = 1
        Me.AdditionalGrid.ThemeName = "SELDENIX_FICAT"
        '
        'Avoided
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.MainMenu)
        Me.Controls.Add(Me.RadTabStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "Avoided"
        Me.Size = New System.Drawing.Size(800, 590)
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        Me.SplitContainer2.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.Panel2.PerformLayout()
        Me.SplitContainer3.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.RadTabStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RadTabStrip1 As Telerik.WinControls.UI.RadTabStrip
    Friend WithEvents CombustionTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ExportsTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents CombustionGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents ExportsGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadThemeManager1 As Telerik.WinControls.RadThemeManager
    Friend WithEvents TotalLabel As System.Windows.Forms.Label
    Friend WithEvents TotalLabel1 As System.Windows.Forms.Label
    Friend WithEvents AdditionalTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents AdditionalGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadMenuItem2 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem3 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IntroductionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNewAdditional As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeleteAvoided As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNewExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NotesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecycleNew As Telerik.WinControls.UI.TabItem
    Friend WithEvents RecycledGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents mnuAdd As Telerik.WinControls.UI.RadMenu
    Friend WithEvents mnuAdditional As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IntroMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuExport As Telerik.WinControls.UI.RadMenu
    Friend WithEvents RadMenuItem1 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuAddExport As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuDeleteExport As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuAddAdditional As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuDeleteAdditional As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents RecyclingSummaryGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents CombustionSummaryGrid As Telerik.WinControls.UI.RadGridView
End Class
