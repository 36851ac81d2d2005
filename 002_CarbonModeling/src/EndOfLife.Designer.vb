<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EndOfLife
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
        Dim GridViewComboBoxColumn1 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn4 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn5 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn6 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewComboBoxColumn2 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn8 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim ThemeSource1 As Telerik.WinControls.ThemeSource = New Telerik.WinControls.ThemeSource()
        Me.EmissionsGrid = New Telerik.WinControls.UI.RadGridView()
        Me.LUALabel = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.WasteGrid = New Telerik.WinControls.UI.RadGridView()
        Me.TotalsGrid = New Telerik.WinControls.UI.RadGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.RadThemeManager1 = New Telerik.WinControls.RadThemeManager()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IntroductionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RadTabStrip1 = New Telerik.WinControls.UI.RadTabStrip()
        Me.DiscardedTab = New Telerik.WinControls.UI.TabItem()
        Me.ManufacturingTab = New Telerik.WinControls.UI.TabItem()
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.IntroMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        CType(Me.EmissionsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmissionsGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WasteGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WasteGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotalsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotalsGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTabStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadTabStrip1.SuspendLayout()
        Me.DiscardedTab.ContentPanel.SuspendLayout()
        Me.ManufacturingTab.ContentPanel.SuspendLayout()
        Me.MainMenu.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'EmissionsGrid
        '
        Me.EmissionsGrid.AutoScroll = True
        Me.EmissionsGrid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmissionsGrid.ForeColor = System.Drawing.Color.Black
        Me.EmissionsGrid.Location = New System.Drawing.Point(2, 20)
        '
        '
        '
        Me.EmissionsGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.EmissionsGrid.MasterGridViewTemplate.AllowColumnChooser = False
        Me.EmissionsGrid.MasterGridViewTemplate.AllowColumnHeaderContextMenu = False
        Me.EmissionsGrid.MasterGridViewTemplate.AllowColumnReorder = False
        Me.EmissionsGrid.MasterGridViewTemplate.AllowDeleteRow = False
        Me.EmissionsGrid.MasterGridViewTemplate.AllowDragToGroup = False
        Me.EmissionsGrid.MasterGridViewTemplate.AllowRowResize = False
        Me.EmissionsGrid.MasterGridViewTemplate.AutoExpandGroups = True
        Me.EmissionsGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.FieldName = "ProductDescription"
        GridViewTextBoxColumn1.HeaderText = "Product description"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.UniqueName = "ProductDescription"
        GridViewTextBoxColumn1.Width = 147
        GridViewTextBoxColumn1.WrapText = True
        GridViewDecimalColumn1.DataType = GetType(Decimal)
        GridViewDecimalColumn1.FieldName = "ProductQuantity"
        GridViewDecimalColumn1.HeaderText = "Quantity (dry tonnes)"
        GridViewDecimalColumn1.ReadOnly = True
        GridViewDecimalColumn1.UniqueName = "ProductQuantity"
        GridViewDecimalColumn1.Width = 158
        GridViewDecimalColumn1.WrapText = True
        GridViewDecimalColumn2.DataType = GetType(Decimal)
        GridViewDecimalColumn2.FieldName = "FractionLandFilled"
        GridViewDecimalColumn2.HeaderText = "Fraction landfilled"
        GridViewDecimalColumn2.ReadOnly = True
        GridViewDecimalColumn2.UniqueName = "FractionLandFilled"
        GridViewDecimalColumn2.Width = 163
        GridViewDecimalColumn2.WrapText = True
        GridViewDecimalColumn3.DataType = GetType(Decimal)
        GridViewDecimalColumn3.FieldName = "MethaneReleasedCO2Eq"
        GridViewDecimalColumn3.HeaderText = "CH4 emissions  (tonnes CO2 eq./yr)"
        GridViewDecimalColumn3.ReadOnly = True
        GridViewDecimalColumn3.UniqueName = "MethaneReleasedCO2Eq"
        GridViewDecimalColumn3.Width = 169
        GridViewDecimalColumn3.WrapText = True
        GridViewComboBoxColumn1.DisplayMember = Nothing
        GridViewComboBoxColumn1.FieldAlias = "DiscardedEmissionType"
        GridViewComboBoxColumn1.FieldName = "DiscardedEmissionType"
        GridViewComboBoxColumn1.HeaderText = "Emission type"
        GridViewComboBoxColumn1.UniqueName = "EmissionType"
        GridViewComboBoxColumn1.ValueMember = Nothing
        GridViewComboBoxColumn1.Width = 147
        GridViewTextBoxColumn2.FieldAlias = "ProductID"
        GridViewTextBoxColumn2.FieldName = "ProductID"
        GridViewTextBoxColumn2.HeaderText = "ProductID"
        GridViewTextBoxColumn2.IsVisible = False
        GridViewTextBoxColumn2.UniqueName = "ProductID"
        GridViewTextBoxColumn2.Width = 44
        Me.EmissionsGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn1)
        Me.EmissionsGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn1)
        Me.EmissionsGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn2)
        Me.EmissionsGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn3)
        Me.EmissionsGrid.MasterGridViewTemplate.Columns.Add(GridViewComboBoxColumn1)
        Me.EmissionsGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn2)
        Me.EmissionsGrid.MasterGridViewTemplate.ShowGroupedColumns = True
        Me.EmissionsGrid.MasterGridViewTemplate.ShowRowHeaderColumn = False
        Me.EmissionsGrid.Name = "EmissionsGrid"
        Me.EmissionsGrid.RootElement.ForeColor = System.Drawing.Color.Black
        Me.EmissionsGrid.ShowGroupPanel = False
        Me.EmissionsGrid.Size = New System.Drawing.Size(788, 335)
        Me.EmissionsGrid.TabIndex = 25
        Me.EmissionsGrid.Text = "RadGridView1"
        Me.EmissionsGrid.ThemeName = "SELDENIX_FICAT"
        '
        'LUALabel
        '
        Me.LUALabel.AutoSize = True
        Me.LUALabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LUALabel.ForeColor = System.Drawing.Color.Black
        Me.LUALabel.Location = New System.Drawing.Point(4, 4)
        Me.LUALabel.Name = "LUALabel"
        Me.LUALabel.Size = New System.Drawing.Size(174, 13)
        Me.LUALabel.TabIndex = 24
        Me.LUALabel.Text = "Discarded Products Summary"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(186, 13)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Manufacturing Waste Summary"
        '
        'WasteGrid
        '
        Me.WasteGrid.AutoScroll = True
        Me.WasteGrid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WasteGrid.ForeColor = System.Drawing.Color.Black
        Me.WasteGrid.Location = New System.Drawing.Point(2, 20)
        '
        '
        '
        Me.WasteGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.WasteGrid.MasterGridViewTemplate.AllowColumnChooser = False
        Me.WasteGrid.MasterGridViewTemplate.AllowColumnHeaderContextMenu = False
        Me.WasteGrid.MasterGridViewTemplate.AllowColumnReorder = False
        Me.WasteGrid.MasterGridViewTemplate.AllowDeleteRow = False
        Me.WasteGrid.MasterGridViewTemplate.AllowDragToGroup = False
        Me.WasteGrid.MasterGridViewTemplate.AllowRowResize = False
        Me.WasteGrid.MasterGridViewTemplate.AutoExpandGroups = True
        Me.WasteGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn3.FieldName = "ProductDescription"
        GridViewTextBoxColumn3.HeaderText = "Product description"
        GridViewTextBoxColumn3.ReadOnly = True
        GridViewTextBoxColumn3.UniqueName = "ProductDescription"
        GridViewTextBoxColumn3.Width = 147
        GridViewTextBoxColumn3.WrapText = True
        GridViewDecimalColumn4.DataType = GetType(Decimal)
        GridViewDecimalColumn4.FieldName = "MfgWasteQuantity"
        GridViewDecimalColumn4.HeaderText = "Quantity of waste  (dry tonnes)"
        GridViewDecimalColumn4.ReadOnly = True
        GridViewDecimalColumn4.UniqueName = "MfgWasteQuantity"
        GridViewDecimalColumn4.Width = 157
        GridViewDecimalColumn4.WrapText = True
        GridViewDecimalColumn5.DataType = GetType(Decimal)
        GridViewDecimalColumn5.FieldName = "FractionWasteLandfilled"
        GridViewDecimalColumn5.HeaderText = "Fraction landfilled"
        GridViewDecimalColumn5.ReadOnly = True
        GridViewDecimalColumn5.UniqueName = "FractionWasteLandfilled"
        GridViewDecimalColumn5.Width = 162
        GridViewDecimalColumn5.WrapText = True
        GridViewDecimalColumn6.DataType = GetType(Decimal)
        GridViewDecimalColumn6.FieldName = "MfgWasteMethaneReleasedCO2Eq"
        GridViewDecimalColumn6.HeaderText = "CH4 emissions  (tonnes CO2 eq./yr)"
        GridViewDecimalColumn6.ReadOnly = True
        GridViewDecimalColumn6.UniqueName = "MfgWasteMethaneReleasedCO2Eq"
        GridViewDecimalColumn6.Width = 172
        GridViewDecimalColumn6.WrapText = True
        GridViewComboBoxColumn2.DisplayMember = Nothing
        GridViewComboBoxColumn2.FieldAlias = "ManufacturingEmissionType"
        GridViewComboBoxColumn2.FieldName = "ManufacturingEmissionType"
        GridViewComboBoxColumn2.HeaderText = "Emission type"
        GridViewComboBoxColumn2.UniqueName = "EmissionType"
        GridViewComboBoxColumn2.ValueMember = Nothing
        GridViewComboBoxColumn2.Width = 146
        GridViewTextBoxColumn4.FieldAlias = "ProductID"
        GridViewTextBoxColumn4.FieldName = "ProductID"
        GridViewTextBoxColumn4.HeaderText = "ProductID"
        GridViewTextBoxColumn4.IsVisible = False
        GridViewTextBoxColumn4.UniqueName = "ProductID"
        GridViewTextBoxColumn4.Width = 44
        Me.WasteGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn3)
        Me.WasteGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn4)
        Me.WasteGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn5)
        Me.WasteGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn6)
        Me.WasteGrid.MasterGridViewTemplate.Columns.Add(GridViewComboBoxColumn2)
        Me.WasteGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn4)
        Me.WasteGrid.MasterGridViewTemplate.ShowGroupedColumns = True
        Me.WasteGrid.MasterGridViewTemplate.ShowRowHeaderColumn = False
        Me.WasteGrid.Name = "WasteGrid"
        Me.WasteGrid.RootElement.ForeColor = System.Drawing.Color.Black
        Me.WasteGrid.ShowGroupPanel = False
        Me.WasteGrid.Size = New System.Drawing.Size(788, 335)
        Me.WasteGrid.TabIndex = 27
        Me.WasteGrid.Text = "RadGridView1"
        Me.WasteGrid.ThemeName = "SELDENIX_FICAT"
        '
        'TotalsGrid
        '
        Me.TotalsGrid.AutoScroll = True
        Me.TotalsGrid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalsGrid.ForeColor = System.Drawing.Color.Black
        Me.TotalsGrid.Location = New System.Drawing.Point(2, 16)
        '
        '
        '
        Me.TotalsGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.TotalsGrid.MasterGridViewTemplate.AllowColumnChooser = False
        Me.TotalsGrid.MasterGridViewTemplate.AllowColumnHeaderContextMenu = False
        Me.TotalsGrid.MasterGridViewTemplate.AllowColumnReorder = False
        Me.TotalsGrid.MasterGridViewTemplate.AllowDeleteRow = False
        Me.TotalsGrid.MasterGridViewTemplate.AllowDragToGroup = False
        Me.TotalsGrid.MasterGridViewTemplate.AllowEditRow = False
        Me.TotalsGrid.MasterGridViewTemplate.AllowNaturalSort = False
        Me.TotalsGrid.MasterGridViewTemplate.AllowRowResize = False
        Me.TotalsGrid.MasterGridViewTemplate.AutoExpandGroups = True
        Me.TotalsGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn5.DataType = GetType(String)
        GridViewTextBoxColumn5.FieldName = "Description"
        GridViewTextBoxColumn5.HeaderText = "Material"
        GridViewTextBoxColumn5.UniqueName = "Description"
        GridViewTextBoxColumn5.Width = 393
        GridViewTextBoxColumn5.WrapText = True
        GridViewDecimalColumn8.DataType = GetType(Decimal)
        GridViewDecimalColumn8.FieldName = "MethaneEmissions"
        GridViewDecimalColumn8.HeaderText = "CH4 emissions  (tonnes CO2 eq./yr)"
        GridViewDecimalColumn8.UniqueName = "MethaneEmissions"
        GridViewDecimalColumn8.Width = 393
        GridViewDecimalColumn8.WrapText = True
        Me.TotalsGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn5)
        Me.TotalsGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn8)
        Me.TotalsGrid.MasterGridViewTemplate.EnableGrouping = False
        Me.TotalsGrid.MasterGridViewTemplate.EnableSorting = False
        Me.TotalsGrid.MasterGridViewTemplate.ShowGroupedColumns = True
        Me.TotalsGrid.MasterGridViewTemplate.ShowRowHeaderColumn = False
        Me.TotalsGrid.Name = "TotalsGrid"
        Me.TotalsGrid.ReadOnly = True
        Me.TotalsGrid.RootElement.ForeColor = System.Drawing.Color.Black
        Me.TotalsGrid.ShowGroupPanel = False
        Me.TotalsGrid.Size = New System.Drawing.Size(791, 156)
        Me.TotalsGrid.TabIndex = 29
        Me.TotalsGrid.Text = "RadGridView1"
        Me.TotalsGrid.ThemeName = "SELDENIX_FICAT"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "Totals"
        '
        'RadThemeManager1
        '
        ThemeSource1.StorageType = Telerik.WinControls.ThemeStorageType.Resource
        ThemeSource1.ThemeLocation = "CarbonModeling.Narrow.xml"
        Me.RadThemeManager1.LoadedThemes.AddRange(New Telerik.WinControls.ThemeSource() {ThemeSource1})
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
        Me.IntroductionToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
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
        Me.RadTabStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.DiscardedTab, Me.ManufacturingTab})
        Me.RadTabStrip1.ItemsOffset = 0
        Me.RadTabStrip1.Location = New System.Drawing.Point(3, 3)
        Me.RadTabStrip1.Name = "RadTabStrip1"
        Me.RadTabStrip1.RootElement.ForeColor = System.Drawing.Color.Black
        Me.RadTabStrip1.ScrollOffsetStep = 5
        Me.RadTabStrip1.Size = New System.Drawing.Size(788, 375)
        Me.RadTabStrip1.TabIndex = 51
        Me.RadTabStrip1.TabScrollButtonsPosition = Telerik.WinControls.UI.TabScrollButtonsPosition.RightBottom
        Me.RadTabStrip1.Text = "RadTabStrip1"
        Me.RadTabStrip1.ThemeName = "SELDENIX_FICAT"
        '
        'DiscardedTab
        '
        Me.DiscardedTab.Alignment = System.Drawing.ContentAlignment.BottomLeft
        Me.DiscardedTab.CanFocus = True
        Me.DiscardedTab.Class = "TabItem"
        '
        'DiscardedTab.ContentPanel
        '
        Me.DiscardedTab.ContentPanel.BackColor = System.Drawing.Color.Transparent
        Me.DiscardedTab.ContentPanel.CausesValidation = True
        Me.DiscardedTab.ContentPanel.Controls.Add(Me.LUALabel)
        Me.DiscardedTab.ContentPanel.Controls.Add(Me.EmissionsGrid)
        Me.DiscardedTab.ContentPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiscardedTab.ContentPanel.ForeColor = System.Drawing.Color.Black
        Me.DiscardedTab.Name = "DiscardedTab"
        Me.DiscardedTab.StretchHorizontally = False
        Me.DiscardedTab.Text = "Discarded products summary"
        '
        'ManufacturingTab
        '
        Me.ManufacturingTab.Alignment = System.Drawing.ContentAlignment.BottomLeft
        Me.ManufacturingTab.CanFocus = True
        Me.ManufacturingTab.Class = "TabItem"
        '
        'ManufacturingTab.ContentPanel
        '
        Me.ManufacturingTab.ContentPanel.BackColor = System.Drawing.Color.Transparent
        Me.ManufacturingTab.ContentPanel.CausesValidation = True
        Me.ManufacturingTab.ContentPanel.Controls.Add(Me.Label1)
        Me.ManufacturingTab.ContentPanel.Controls.Add(Me.WasteGrid)
        Me.ManufacturingTab.ContentPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ManufacturingTab.ContentPanel.ForeColor = System.Drawing.Color.Black
        Me.ManufacturingTab.IsSelected = True
        Me.ManufacturingTab.Name = "ManufacturingTab"
        Me.ManufacturingTab.StretchHorizontally = False
        Me.ManufacturingTab.Text = "Manufacturing waste summary"
        '
        'MainMenu
        '
        Me.MainMenu.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.NotesMenuItem})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(800, 24)
        Me.MainMenu.TabIndex = 53
        Me.MainMenu.Text = "MenuStrip1"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IntroMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(40, 20)
        Me.ToolStripMenuItem2.Text = "Help"
        '
        'IntroMenuItem
        '
        Me.IntroMenuItem.Name = "IntroMenuItem"
        Me.IntroMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.IntroMenuItem.Text = "Introduction"
        '
        'NotesMenuItem
        '
        Me.NotesMenuItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.NotesMenuItem.Name = "NotesMenuItem"
        Me.NotesMenuItem.Size = New System.Drawing.Size(47, 20)
        Me.NotesMenuItem.Text = "Notes"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 27)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.RadTabStrip1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TotalsGrid)
        Me.SplitContainer1.Size = New System.Drawing.Size(794, 560)
        Me.SplitContainer1.SplitterDistance = 381
        Me.SplitContainer1.TabIndex = 54
        '
        'EndOfLife
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.MainMenu)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Name = "EndOfLife"
        Me.Size = New System.Drawing.Size(800, 590)
        CType(Me.EmissionsGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmissionsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WasteGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WasteGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotalsGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotalsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTabStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadTabStrip1.ResumeLayout(False)
        Me.DiscardedTab.ContentPanel.ResumeLayout(False)
        Me.DiscardedTab.ContentPanel.PerformLayout()
        Me.ManufacturingTab.ContentPanel.ResumeLayout(False)
        Me.ManufacturingTab.ContentPanel.PerformLayout()
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LUALabel As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents WasteGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents TotalsGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RadThemeManager1 As Telerik.WinControls.RadThemeManager
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IntroductionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmissionsGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents NotesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RadTabStrip1 As Telerik.WinControls.UI.RadTabStrip
    Friend WithEvents DiscardedTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents ManufacturingTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IntroMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer

End Class
