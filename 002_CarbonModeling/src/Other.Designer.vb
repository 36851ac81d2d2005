<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Other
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
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn4 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn5 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn6 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewComboBoxColumn1 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn7 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim ThemeSource1 As Telerik.WinControls.ThemeSource = New Telerik.WinControls.ThemeSource()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn8 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Me.FuelsGrid = New Telerik.WinControls.UI.RadGridView()
        Me.LUALabel = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ProductsGrid = New Telerik.WinControls.UI.RadGridView()
        Me.InfoLabel = New System.Windows.Forms.Label()
        Me.TotalsGrid = New Telerik.WinControls.UI.RadGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.RadThemeManager1 = New Telerik.WinControls.RadThemeManager()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IntroductionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RadTabStrip1 = New Telerik.WinControls.UI.RadTabStrip()
        Me.UpstreamTab = New Telerik.WinControls.UI.TabItem()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.UserEnteredGrid = New Telerik.WinControls.UI.RadGridView()
        Me.TabItem2 = New Telerik.WinControls.UI.TabItem()
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.lblDefaultValueMissing = New System.Windows.Forms.Label()
        CType(Me.FuelsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FuelsGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProductsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProductsGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ProductsGrid.SuspendLayout()
        CType(Me.TotalsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotalsGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTabStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadTabStrip1.SuspendLayout()
        Me.UpstreamTab.ContentPanel.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.UserEnteredGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UserEnteredGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabItem2.ContentPanel.SuspendLayout()
        Me.MainMenu.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.SuspendLayout()
        '
        'FuelsGrid
        '
        Me.FuelsGrid.AutoScroll = True
        Me.FuelsGrid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FuelsGrid.ForeColor = System.Drawing.Color.White
        Me.FuelsGrid.Location = New System.Drawing.Point(3, 16)
        '
        '
        '
        Me.FuelsGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.FuelsGrid.MasterGridViewTemplate.AllowColumnChooser = False
        Me.FuelsGrid.MasterGridViewTemplate.AllowColumnHeaderContextMenu = False
        Me.FuelsGrid.MasterGridViewTemplate.AllowColumnReorder = False
        Me.FuelsGrid.MasterGridViewTemplate.AllowDeleteRow = False
        Me.FuelsGrid.MasterGridViewTemplate.AllowDragToGroup = False
        Me.FuelsGrid.MasterGridViewTemplate.AllowRowResize = False
        Me.FuelsGrid.MasterGridViewTemplate.AutoExpandGroups = True
        Me.FuelsGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.FieldName = "FuelName"
        GridViewTextBoxColumn1.HeaderText = "Fuels"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.UniqueName = "FuelName"
        GridViewTextBoxColumn1.Width = 220
        GridViewTextBoxColumn1.WrapText = True
        GridViewDecimalColumn1.DataType = GetType(Decimal)
        GridViewDecimalColumn1.FieldName = "Quantity"
        GridViewDecimalColumn1.HeaderText = "Quantity burned  (GJ LHV/yr)"
        GridViewDecimalColumn1.ReadOnly = True
        GridViewDecimalColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewDecimalColumn1.UniqueName = "Quantity"
        GridViewDecimalColumn1.Width = 130
        GridViewDecimalColumn1.WrapText = True
        GridViewDecimalColumn2.DataType = GetType(Decimal)
        GridViewDecimalColumn2.FieldName = "PrecombustionEmissionFactors"
        GridViewDecimalColumn2.HeaderText = "Precombustion fuel factor (kg CO2 eq./GJ LHV)"
        GridViewDecimalColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewDecimalColumn2.UniqueName = "PrecombustionEmissionFactors"
        GridViewDecimalColumn2.Width = 203
        GridViewDecimalColumn2.WrapText = True
        GridViewDecimalColumn3.DataType = GetType(Decimal)
        GridViewDecimalColumn3.FieldName = "Total"
        GridViewDecimalColumn3.HeaderText = "Estimated upstream emissions CO2 eq. (tonnes/yr.)"
        GridViewDecimalColumn3.ReadOnly = True
        GridViewDecimalColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewDecimalColumn3.UniqueName = "Total"
        GridViewDecimalColumn3.Width = 223
        GridViewDecimalColumn3.WrapText = True
        GridViewTextBoxColumn2.FieldName = "FuelLookupID"
        GridViewTextBoxColumn2.IsVisible = False
        GridViewTextBoxColumn2.UniqueName = "FuelLookupID"
        Me.FuelsGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn1)
        Me.FuelsGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn1)
        Me.FuelsGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn2)
        Me.FuelsGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn3)
        Me.FuelsGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn2)
        Me.FuelsGrid.MasterGridViewTemplate.ShowGroupedColumns = True
        Me.FuelsGrid.MasterGridViewTemplate.ShowRowHeaderColumn = False
        Me.FuelsGrid.Name = "FuelsGrid"
        Me.FuelsGrid.RootElement.ForeColor = System.Drawing.Color.White
        Me.FuelsGrid.ShowGroupPanel = False
        Me.FuelsGrid.Size = New System.Drawing.Size(779, 163)
        Me.FuelsGrid.TabIndex = 25
        Me.FuelsGrid.Text = "RadGridView1"
        Me.FuelsGrid.ThemeName = "SELDENIX_FICAT"
        '
        'LUALabel
        '
        Me.LUALabel.AutoSize = True
        Me.LUALabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LUALabel.ForeColor = System.Drawing.Color.Black
        Me.LUALabel.Location = New System.Drawing.Point(6, 1)
        Me.LUALabel.Name = "LUALabel"
        Me.LUALabel.Size = New System.Drawing.Size(442, 13)
        Me.LUALabel.TabIndex = 24
        Me.LUALabel.Text = "Upstream emissions for fossil fuels selected by the user in the GHG calculator"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(3, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(201, 13)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Non-Fiber Inputs to Manufacturing"
        '
        'ProductsGrid
        '
        Me.ProductsGrid.AutoScroll = True
        Me.ProductsGrid.BackColor = System.Drawing.Color.Beige
        Me.ProductsGrid.Controls.Add(Me.InfoLabel)
        Me.ProductsGrid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProductsGrid.ForeColor = System.Drawing.Color.White
        Me.ProductsGrid.Location = New System.Drawing.Point(3, 20)
        '
        '
        '
        Me.ProductsGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.ProductsGrid.MasterGridViewTemplate.AllowColumnChooser = False
        Me.ProductsGrid.MasterGridViewTemplate.AllowColumnHeaderContextMenu = False
        Me.ProductsGrid.MasterGridViewTemplate.AllowColumnReorder = False
        Me.ProductsGrid.MasterGridViewTemplate.AllowDeleteRow = False
        Me.ProductsGrid.MasterGridViewTemplate.AllowDragToGroup = False
        Me.ProductsGrid.MasterGridViewTemplate.AllowRowResize = False
        Me.ProductsGrid.MasterGridViewTemplate.AutoExpandGroups = True
        Me.ProductsGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn3.FieldName = "Description"
        GridViewTextBoxColumn3.HeaderText = "Products"
        GridViewTextBoxColumn3.ReadOnly = True
        GridViewTextBoxColumn3.UniqueName = "Description"
        GridViewTextBoxColumn3.Width = 111
        GridViewTextBoxColumn3.WrapText = True
        GridViewDecimalColumn4.DataType = GetType(Decimal)
        GridViewDecimalColumn4.FieldName = "Quantity"
        GridViewDecimalColumn4.HeaderText = "Quantity (tonnes/yr)"
        GridViewDecimalColumn4.ReadOnly = True
        GridViewDecimalColumn4.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewDecimalColumn4.UniqueName = "Quantity"
        GridViewDecimalColumn4.Width = 111
        GridViewDecimalColumn4.WrapText = True
        GridViewTextBoxColumn4.FieldAlias = "DefaultFactor"
        GridViewTextBoxColumn4.FieldName = "DefaultFactor"
        GridViewTextBoxColumn4.HeaderText = "Default upstream emissions factor (kg CO2 eq/tonnes)"
        GridViewTextBoxColumn4.UniqueName = "DefaultFactor"
        GridViewTextBoxColumn4.Width = 129
        GridViewTextBoxColumn4.WrapText = True
        GridViewDecimalColumn5.DataType = GetType(Decimal)
        GridViewDecimalColumn5.FieldName = "RoundedResults"
        GridViewDecimalColumn5.HeaderText = "Upstream emissions factor (kg CO2 eq/tonnes)"
        GridViewDecimalColumn5.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewDecimalColumn5.UniqueName = "RoundedResults"
        GridViewDecimalColumn5.Width = 134
        GridViewDecimalColumn5.WrapText = True
        GridViewDecimalColumn6.DataType = GetType(Decimal)
        GridViewDecimalColumn6.FieldName = "Total"
        GridViewDecimalColumn6.HeaderText = "Upstream totals (tonnes CO2 eq./yr)"
        GridViewDecimalColumn6.ReadOnly = True
        GridViewDecimalColumn6.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewDecimalColumn6.UniqueName = "Total"
        GridViewDecimalColumn6.Width = 114
        GridViewDecimalColumn6.WrapText = True
        GridViewCommandColumn1.FieldAlias = "ChemicalsButton"
        GridViewCommandColumn1.HeaderText = "Chemical list"
        GridViewCommandColumn1.IsVisible = False
        GridViewCommandColumn1.MinWidth = 25
        GridViewCommandColumn1.UniqueName = "ChemicalsButton"
        GridViewCommandColumn1.Width = 100
        GridViewComboBoxColumn1.DisplayMember = Nothing
        GridViewComboBoxColumn1.HeaderText = "Select emission factor"
        GridViewComboBoxColumn1.UniqueName = "UseCalculator"
        GridViewComboBoxColumn1.ValueMember = Nothing
        GridViewComboBoxColumn1.Width = 112
        GridViewComboBoxColumn1.WrapText = True
        GridViewCommandColumn2.HeaderText = "Click to use calculator"
        GridViewCommandColumn2.UniqueName = "CalculatorColumn"
        GridViewCommandColumn2.Width = 65
        GridViewCommandColumn2.WrapText = True
        GridViewTextBoxColumn5.FieldName = "CarbonInProductDetailID"
        GridViewTextBoxColumn5.IsVisible = False
        GridViewTextBoxColumn5.UniqueName = "CarbonInProductDetailID"
        GridViewTextBoxColumn5.Width = 5
        GridViewTextBoxColumn6.FieldName = "FuelCount"
        GridViewTextBoxColumn6.IsVisible = False
        GridViewTextBoxColumn6.UniqueName = "FuelCount"
        GridViewTextBoxColumn6.Width = 5
        Me.ProductsGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn3)
        Me.ProductsGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn4)
        Me.ProductsGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn4)
        Me.ProductsGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn5)
        Me.ProductsGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn6)
        Me.ProductsGrid.MasterGridViewTemplate.Columns.Add(GridViewCommandColumn1)
        Me.ProductsGrid.MasterGridViewTemplate.Columns.Add(GridViewComboBoxColumn1)
        Me.ProductsGrid.MasterGridViewTemplate.Columns.Add(GridViewCommandColumn2)
        Me.ProductsGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn5)
        Me.ProductsGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn6)
        Me.ProductsGrid.MasterGridViewTemplate.ShowGroupedColumns = True
        Me.ProductsGrid.MasterGridViewTemplate.ShowRowHeaderColumn = False
        Me.ProductsGrid.Name = "ProductsGrid"
        Me.ProductsGrid.RootElement.ForeColor = System.Drawing.Color.White
        Me.ProductsGrid.ShowGroupPanel = False
        Me.ProductsGrid.Size = New System.Drawing.Size(775, 320)
        Me.ProductsGrid.TabIndex = 27
        Me.ProductsGrid.Text = "RadGridView1"
        Me.ProductsGrid.ThemeName = "SELDENIX_FICAT"
        '
        'InfoLabel
        '
        Me.InfoLabel.AutoSize = True
        Me.InfoLabel.BackColor = System.Drawing.Color.White
        Me.InfoLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoLabel.ForeColor = System.Drawing.Color.Green
        Me.InfoLabel.Location = New System.Drawing.Point(204, 68)
        Me.InfoLabel.Name = "InfoLabel"
        Me.InfoLabel.Size = New System.Drawing.Size(302, 13)
        Me.InfoLabel.TabIndex = 28
        Me.InfoLabel.Text = "Enter a product in tab #2 to include non-fiber inputs."
        '
        'TotalsGrid
        '
        Me.TotalsGrid.AutoScroll = True
        Me.TotalsGrid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalsGrid.Location = New System.Drawing.Point(6, 20)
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
        Me.TotalsGrid.MasterGridViewTemplate.AllowRowResize = False
        Me.TotalsGrid.MasterGridViewTemplate.AutoExpandGroups = True
        Me.TotalsGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn7.FieldName = "Description"
        GridViewTextBoxColumn7.HeaderText = "Products"
        GridViewTextBoxColumn7.UniqueName = "Description"
        GridViewTextBoxColumn7.Width = 555
        GridViewTextBoxColumn7.WrapText = True
        GridViewDecimalColumn7.DataType = GetType(Decimal)
        GridViewDecimalColumn7.FieldName = "UpTotal"
        GridViewDecimalColumn7.HeaderText = "Upstream totals (tonnes CO2 eq./yr)"
        GridViewDecimalColumn7.UniqueName = "Total"
        GridViewDecimalColumn7.Width = 224
        GridViewDecimalColumn7.WrapText = True
        Me.TotalsGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn7)
        Me.TotalsGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn7)
        Me.TotalsGrid.MasterGridViewTemplate.ShowGroupedColumns = True
        Me.TotalsGrid.MasterGridViewTemplate.ShowRowHeaderColumn = False
        Me.TotalsGrid.Name = "TotalsGrid"
        Me.TotalsGrid.ShowGroupPanel = False
        Me.TotalsGrid.Size = New System.Drawing.Size(784, 156)
        Me.TotalsGrid.TabIndex = 29
        Me.TotalsGrid.Text = "RadGridView2"
        Me.TotalsGrid.ThemeName = "SELDENIX_FICAT"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(6, 4)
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
        Me.IntroductionToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.IntroductionToolStripMenuItem.Text = "Introduction"
        '
        'NotesToolStripMenuItem
        '
        Me.NotesToolStripMenuItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.NotesToolStripMenuItem.Name = "NotesToolStripMenuItem"
        Me.NotesToolStripMenuItem.Size = New System.Drawing.Size(47, 20)
        Me.NotesToolStripMenuItem.Text = "Notes"
        '
        'RadTabStrip1
        '
        Me.RadTabStrip1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.RadTabStrip1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.RadTabStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.RadTabStrip1.ForeColor = System.Drawing.Color.Black
        Me.RadTabStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.UpstreamTab, Me.TabItem2})
        Me.RadTabStrip1.ItemsOffset = 0
        Me.RadTabStrip1.Location = New System.Drawing.Point(3, 3)
        Me.RadTabStrip1.Name = "RadTabStrip1"
        Me.RadTabStrip1.RootElement.ForeColor = System.Drawing.Color.Black
        Me.RadTabStrip1.ScrollOffsetStep = 5
        Me.RadTabStrip1.Size = New System.Drawing.Size(791, 392)
        Me.RadTabStrip1.TabIndex = 51
        Me.RadTabStrip1.TabScrollButtonsPosition = Telerik.WinControls.UI.TabScrollButtonsPosition.RightBottom
        Me.RadTabStrip1.Text = "RadTabStrip1"
        Me.RadTabStrip1.ThemeName = "SELDENIX_FICAT"
        '
        'UpstreamTab
        '
        Me.UpstreamTab.Alignment = System.Drawing.ContentAlignment.BottomLeft
        Me.UpstreamTab.CanFocus = True
        Me.UpstreamTab.Class = "TabItem"
        '
        '
        '
        Me.UpstreamTab.ContentPanel.BackColor = System.Drawing.Color.White
        Me.UpstreamTab.ContentPanel.CausesValidation = True
        Me.UpstreamTab.ContentPanel.Controls.Add(Me.SplitContainer1)
        Me.UpstreamTab.ContentPanel.ForeColor = System.Drawing.Color.Black
        Me.UpstreamTab.Name = "UpstreamTab"
        Me.UpstreamTab.StretchHorizontally = False
        Me.UpstreamTab.Text = "Upstream emissions for fuels"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.White
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 4)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.LUALabel)
        Me.SplitContainer1.Panel1.Controls.Add(Me.FuelsGrid)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.UserEnteredGrid)
        Me.SplitContainer1.Size = New System.Drawing.Size(785, 358)
        Me.SplitContainer1.SplitterDistance = 179
        Me.SplitContainer1.TabIndex = 53
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(5, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(485, 13)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Upstream emissions for fossil fuels for which the user directly entered CO2 emiss" & _
            "ions"
        '
        'UserEnteredGrid
        '
        Me.UserEnteredGrid.AutoScroll = True
        Me.UserEnteredGrid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UserEnteredGrid.ForeColor = System.Drawing.Color.White
        Me.UserEnteredGrid.Location = New System.Drawing.Point(3, 24)
        '
        '
        '
        Me.UserEnteredGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.UserEnteredGrid.MasterGridViewTemplate.AllowColumnChooser = False
        Me.UserEnteredGrid.MasterGridViewTemplate.AllowColumnHeaderContextMenu = False
        Me.UserEnteredGrid.MasterGridViewTemplate.AllowColumnReorder = False
        Me.UserEnteredGrid.MasterGridViewTemplate.AllowDeleteRow = False
        Me.UserEnteredGrid.MasterGridViewTemplate.AllowDragToGroup = False
        Me.UserEnteredGrid.MasterGridViewTemplate.AllowRowResize = False
        Me.UserEnteredGrid.MasterGridViewTemplate.AutoExpandGroups = True
        Me.UserEnteredGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn8.FieldName = "SourceName"
        GridViewTextBoxColumn8.ReadOnly = True
        GridViewTextBoxColumn8.UniqueName = "Source"
        GridViewTextBoxColumn8.Width = 551
        GridViewDecimalColumn8.DataType = GetType(Decimal)
        GridViewDecimalColumn8.FieldName = "UpstreamEmissions"
        GridViewDecimalColumn8.HeaderText = "Estimated upstream emissions CO2 eq. (tonnes/yr.)"
        GridViewDecimalColumn8.ReadOnly = True
        GridViewDecimalColumn8.UniqueName = "Emissions"
        GridViewDecimalColumn8.Width = 223
        Me.UserEnteredGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn8)
        Me.UserEnteredGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn8)
        Me.UserEnteredGrid.MasterGridViewTemplate.ShowGroupedColumns = True
        Me.UserEnteredGrid.MasterGridViewTemplate.ShowRowHeaderColumn = False
        Me.UserEnteredGrid.Name = "UserEnteredGrid"
        Me.UserEnteredGrid.RootElement.ForeColor = System.Drawing.Color.White
        Me.UserEnteredGrid.ShowGroupPanel = False
        Me.UserEnteredGrid.Size = New System.Drawing.Size(779, 148)
        Me.UserEnteredGrid.TabIndex = 26
        Me.UserEnteredGrid.Text = "RadGridView1"
        Me.UserEnteredGrid.ThemeName = "SELDENIX_FICAT"
        '
        'TabItem2
        '
        Me.TabItem2.Alignment = System.Drawing.ContentAlignment.BottomLeft
        Me.TabItem2.CanFocus = True
        Me.TabItem2.Class = "TabItem"
        '
        '
        '
        Me.TabItem2.ContentPanel.BackColor = System.Drawing.Color.Transparent
        Me.TabItem2.ContentPanel.CausesValidation = True
        Me.TabItem2.ContentPanel.Controls.Add(Me.lblDefaultValueMissing)
        Me.TabItem2.ContentPanel.Controls.Add(Me.ProductsGrid)
        Me.TabItem2.ContentPanel.Controls.Add(Me.Label1)
        Me.TabItem2.ContentPanel.ForeColor = System.Drawing.Color.Black
        Me.TabItem2.IsSelected = True
        Me.TabItem2.Name = "TabItem2"
        Me.TabItem2.StretchHorizontally = False
        Me.TabItem2.Text = "Upstream emissions for non-fiber inputs"
        '
        'MainMenu
        '
        Me.MainMenu.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.NotesToolStripMenuItem1})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(800, 24)
        Me.MainMenu.TabIndex = 52
        Me.MainMenu.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(40, 20)
        Me.ToolStripMenuItem1.Text = "Help"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(133, 22)
        Me.ToolStripMenuItem2.Text = "Introduction"
        '
        'NotesToolStripMenuItem1
        '
        Me.NotesToolStripMenuItem1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.NotesToolStripMenuItem1.Name = "NotesToolStripMenuItem1"
        Me.NotesToolStripMenuItem1.Size = New System.Drawing.Size(47, 20)
        Me.NotesToolStripMenuItem1.Text = "Notes"
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BackColor = System.Drawing.Color.White
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 27)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.BackColor = System.Drawing.Color.White
        Me.SplitContainer2.Panel1.Controls.Add(Me.RadTabStrip1)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.TotalsGrid)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label2)
        Me.SplitContainer2.Size = New System.Drawing.Size(797, 582)
        Me.SplitContainer2.SplitterDistance = 399
        Me.SplitContainer2.TabIndex = 53
        '
        'lblDefaultValueMissing
        '
        Me.lblDefaultValueMissing.AutoSize = True
        Me.lblDefaultValueMissing.BackColor = System.Drawing.Color.White
        Me.lblDefaultValueMissing.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefaultValueMissing.ForeColor = System.Drawing.Color.Maroon
        Me.lblDefaultValueMissing.Location = New System.Drawing.Point(25, 345)
        Me.lblDefaultValueMissing.Name = "lblDefaultValueMissing"
        Me.lblDefaultValueMissing.Size = New System.Drawing.Size(718, 13)
        Me.lblDefaultValueMissing.TabIndex = 29
        Me.lblDefaultValueMissing.Text = "You must use the calculator for those products where there is no default Upstream" & _
            " Emissions Factor shown in the table above."
        Me.lblDefaultValueMissing.Visible = False
        '
        'Other
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.SplitContainer2)
        Me.Controls.Add(Me.MainMenu)
        Me.Name = "Other"
        Me.Size = New System.Drawing.Size(800, 615)
        CType(Me.FuelsGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FuelsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProductsGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProductsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ProductsGrid.ResumeLayout(False)
        Me.ProductsGrid.PerformLayout()
        CType(Me.TotalsGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotalsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTabStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadTabStrip1.ResumeLayout(False)
        Me.UpstreamTab.ContentPanel.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.UserEnteredGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UserEnteredGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabItem2.ContentPanel.ResumeLayout(False)
        Me.TabItem2.ContentPanel.PerformLayout()
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        Me.SplitContainer2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LUALabel As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents RadThemeManager1 As Telerik.WinControls.RadThemeManager
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IntroductionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RadTabStrip1 As Telerik.WinControls.UI.RadTabStrip
    Friend WithEvents UpstreamTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TabItem2 As Telerik.WinControls.UI.TabItem
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents InfoLabel As System.Windows.Forms.Label
    Friend WithEvents lblDefaultValueMissing As System.Windows.Forms.Label
    Private WithEvents FuelsGrid As Telerik.WinControls.UI.RadGridView
    Private WithEvents ProductsGrid As Telerik.WinControls.UI.RadGridView
    Private WithEvents TotalsGrid As Telerik.WinControls.UI.RadGridView
    Private WithEvents UserEnteredGrid As Telerik.WinControls.UI.RadGridView
End Class
