<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CarbonInProducts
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
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn
        Dim GridViewTextBoxColumn10 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn
        Dim ThemeSource1 As Telerik.WinControls.ThemeSource = New Telerik.WinControls.ThemeSource
        Me.AreaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuNewArea = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuDeleteSelectedArea = New System.Windows.Forms.ToolStripMenuItem
        Me.CalculationGrid = New Telerik.WinControls.UI.RadGridView
        Me.FECSLabel = New Telerik.WinControls.UI.RadLabel
        Me.LUALabel = New System.Windows.Forms.Label
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IntroductionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProductsGridView = New Telerik.WinControls.UI.RadGridView
        Me.RadThemeManager1 = New Telerik.WinControls.RadThemeManager
        Me.MainMenu = New System.Windows.Forms.MenuStrip
        Me.AreaToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteSelectedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WoodPercentageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.NotesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        CType(Me.CalculationGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CalculationGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FECSLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProductsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProductsGridView.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'AreaToolStripMenuItem
        '
        Me.AreaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuNewArea, Me.MenuDeleteSelectedArea})
        Me.AreaToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AreaToolStripMenuItem.Name = "AreaToolStripMenuItem"
        Me.AreaToolStripMenuItem.Size = New System.Drawing.Size(56, 20)
        Me.AreaToolStripMenuItem.Text = "Product"
        '
        'MenuNewArea
        '
        Me.MenuNewArea.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuNewArea.Name = "MenuNewArea"
        Me.MenuNewArea.Size = New System.Drawing.Size(160, 22)
        Me.MenuNewArea.Text = "New"
        '
        'MenuDeleteSelectedArea
        '
        Me.MenuDeleteSelectedArea.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuDeleteSelectedArea.Name = "MenuDeleteSelectedArea"
        Me.MenuDeleteSelectedArea.Size = New System.Drawing.Size(160, 22)
        Me.MenuDeleteSelectedArea.Text = "Delete Selected"
        '
        'CalculationGrid
        '
        Me.CalculationGrid.AutoScroll = True
        Me.CalculationGrid.EnableHotTracking = False
        Me.CalculationGrid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        Me.CalculationGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.DisplayedCells
        GridViewTextBoxColumn1.FieldAlias = "Description"
        GridViewTextBoxColumn1.FieldName = "Description"
        GridViewTextBoxColumn1.HeaderText = "Product description"
        GridViewTextBoxColumn1.UniqueName = "Description"
        GridViewTextBoxColumn1.Width = 157
        GridViewTextBoxColumn1.WrapText = True
        GridViewTextBoxColumn2.FieldAlias = "BiomassCoEq"
        GridViewTextBoxColumn2.FieldName = "BiomassCoEq"
        GridViewTextBoxColumn2.HeaderText = "Tonnes CO2 eq./yr stored in products in use"
        GridViewTextBoxColumn2.UniqueName = "BiomassCoEq"
        GridViewTextBoxColumn2.Width = 157
        GridViewTextBoxColumn3.FieldAlias = "LandfilledCarbon"
        GridViewTextBoxColumn3.FieldName = "LandfilledCarbonCO2eq"
        GridViewTextBoxColumn3.HeaderText = "Tonnes CO2 eq./yr stored in products in landfills"
        GridViewTextBoxColumn3.UniqueName = "LandfilledCarbon"
        GridViewTextBoxColumn3.Width = 157
        GridViewTextBoxColumn4.FieldAlias = "MfgWaste"
        GridViewTextBoxColumn4.FieldName = "MfgWasteCO2eq"
        GridViewTextBoxColumn4.HeaderText = "Tonnes CO2 eq./yr stored in mfg. waste"
        GridViewTextBoxColumn4.UniqueName = "MfgWaste"
        GridViewTextBoxColumn4.Width = 157
        GridViewTextBoxColumn5.FieldAlias = "TotalCO2Eq"
        GridViewTextBoxColumn5.FieldName = "TotalCO2Eq"
        GridViewTextBoxColumn5.HeaderText = "Total stored tonnes(CO2 eq./yr)"
        GridViewTextBoxColumn5.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn5.UniqueName = "TotalCO2Eq"
        GridViewTextBoxColumn5.Width = 158
        GridViewTextBoxColumn5.WrapText = True
        Me.CalculationGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn1)
        Me.CalculationGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn2)
        Me.CalculationGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn3)
        Me.CalculationGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn4)
        Me.CalculationGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn5)
        Me.CalculationGrid.MasterGridViewTemplate.EnableGrouping = False
        Me.CalculationGrid.MasterGridViewTemplate.ShowGroupedColumns = True
        Me.CalculationGrid.MasterGridViewTemplate.ShowRowHeaderColumn = False
        Me.CalculationGrid.Name = "CalculationGrid"
        Me.CalculationGrid.ShowGroupPanel = False
        Me.CalculationGrid.Size = New System.Drawing.Size(789, 158)
        Me.CalculationGrid.TabIndex = 25
        Me.CalculationGrid.Text = "Project Summary"
        Me.CalculationGrid.ThemeName = "SELDENIX_FICAT"
        '
        'FECSLabel
        '
        Me.FECSLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FECSLabel.ForeColor = System.Drawing.Color.Black
        Me.FECSLabel.Location = New System.Drawing.Point(3, 3)
        Me.FECSLabel.Name = "FECSLabel"
        Me.FECSLabel.RootElement.ForeColor = System.Drawing.Color.Black
        Me.FECSLabel.Size = New System.Drawing.Size(156, 15)
        Me.FECSLabel.TabIndex = 24
        Me.FECSLabel.Text = "Carbon Products Summary"
        Me.FECSLabel.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LUALabel
        '
        Me.LUALabel.AutoSize = True
        Me.LUALabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LUALabel.ForeColor = System.Drawing.Color.Black
        Me.LUALabel.Location = New System.Drawing.Point(3, 8)
        Me.LUALabel.Name = "LUALabel"
        Me.LUALabel.Size = New System.Drawing.Size(113, 13)
        Me.LUALabel.TabIndex = 21
        Me.LUALabel.Text = "Carbon in Products"
        '
        'HelpToolStripMenuItem
        '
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
        'ProductsGridView
        '
        Me.ProductsGridView.AutoScroll = True
        Me.ProductsGridView.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProductsGridView.Location = New System.Drawing.Point(3, 24)
        '
        'ProductsGridView.MasterGridViewTemplate
        '
        Me.ProductsGridView.MasterGridViewTemplate.AllowAddNewRow = False
        Me.ProductsGridView.MasterGridViewTemplate.AllowColumnChooser = False
        Me.ProductsGridView.MasterGridViewTemplate.AllowColumnHeaderContextMenu = False
        Me.ProductsGridView.MasterGridViewTemplate.AllowColumnReorder = False
        Me.ProductsGridView.MasterGridViewTemplate.AllowDeleteRow = False
        Me.ProductsGridView.MasterGridViewTemplate.AllowDragToGroup = False
        Me.ProductsGridView.MasterGridViewTemplate.AllowEditRow = False
        Me.ProductsGridView.MasterGridViewTemplate.AllowNaturalSort = False
        Me.ProductsGridView.MasterGridViewTemplate.AllowRowResize = False
        Me.ProductsGridView.MasterGridViewTemplate.AutoExpandGroups = True
        Me.ProductsGridView.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.DisplayedCells
        GridViewTextBoxColumn6.FieldAlias = "Description"
        GridViewTextBoxColumn6.FieldName = "Description"
        GridViewTextBoxColumn6.HeaderText = "Product description"
        GridViewTextBoxColumn6.UniqueName = "Description"
        GridViewTextBoxColumn6.Width = 192
        GridViewTextBoxColumn6.WrapText = True
        GridViewTextBoxColumn7.FieldAlias = "GeneralQuantity"
        GridViewTextBoxColumn7.FieldName = "GeneralQuantity"
        GridViewTextBoxColumn7.HeaderText = "Quantity of each product (dry tonnes)"
        GridViewTextBoxColumn7.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn7.UniqueName = "GeneralQuantity"
        GridViewTextBoxColumn7.Width = 192
        GridViewTextBoxColumn7.WrapText = True
        GridViewTextBoxColumn8.FieldAlias = "HalfLifeInUse"
        GridViewTextBoxColumn8.FieldName = "HalfLifeInUse"
        GridViewTextBoxColumn8.HeaderText = "Half life in use"
        GridViewTextBoxColumn8.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn8.UniqueName = "HalfLifeInUse"
        GridViewTextBoxColumn8.Width = 192
        GridViewTextBoxColumn8.WrapText = True
        GridViewTextBoxColumn9.FieldAlias = "FractionLandfilled"
        GridViewTextBoxColumn9.FieldName = "FractionLandfilled"
        GridViewTextBoxColumn9.HeaderText = "Fraction of product that is landfilled"
        GridViewTextBoxColumn9.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn9.UniqueName = "FractionLandfilled"
        GridViewTextBoxColumn9.Width = 192
        GridViewTextBoxColumn9.WrapText = True
        GridViewTextBoxColumn10.FieldAlias = "CarbonInProductDetailID"
        GridViewTextBoxColumn10.FieldName = "CarbonInProductDetailID"
        GridViewTextBoxColumn10.HeaderText = "CarbonInProductDetailID"
        GridViewTextBoxColumn10.IsVisible = False
        GridViewTextBoxColumn10.UniqueName = "CarbonInProductDetailID"
        GridViewTextBoxColumn10.WrapText = True
        Me.ProductsGridView.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn6)
        Me.ProductsGridView.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn7)
        Me.ProductsGridView.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn8)
        Me.ProductsGridView.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn9)
        Me.ProductsGridView.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn10)
        Me.ProductsGridView.MasterGridViewTemplate.ShowGroupedColumns = True
        Me.ProductsGridView.Name = "ProductsGridView"
        Me.ProductsGridView.ShowGroupPanel = False
        Me.ProductsGridView.Size = New System.Drawing.Size(789, 360)
        Me.ProductsGridView.TabIndex = 26
        Me.ProductsGridView.Text = "RadGridView1"
        Me.ProductsGridView.ThemeName = "SELDENIX_FICAT"
        '
        'RadThemeManager1
        '
        ThemeSource1.StorageType = Telerik.WinControls.ThemeStorageType.Resource
        ThemeSource1.ThemeLocation = "CarbonModeling.Narrow.xml"
        Me.RadThemeManager1.LoadedThemes.AddRange(New Telerik.WinControls.ThemeSource() {ThemeSource1})
        '
        'MainMenu
        '
        Me.MainMenu.AutoSize = False
        Me.MainMenu.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AreaToolStripMenuItem2, Me.ToolStripMenuItem1, Me.NotesToolStripMenuItem1})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(803, 24)
        Me.MainMenu.TabIndex = 53
        Me.MainMenu.Text = "MenuStrip1"
        '
        'AreaToolStripMenuItem2
        '
        Me.AreaToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.DeleteSelectedToolStripMenuItem, Me.WoodPercentageToolStripMenuItem})
        Me.AreaToolStripMenuItem2.Name = "AreaToolStripMenuItem2"
        Me.AreaToolStripMenuItem2.Size = New System.Drawing.Size(56, 20)
        Me.AreaToolStripMenuItem2.Text = "Product"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.NewToolStripMenuItem.Text = "New"
        '
        'DeleteSelectedToolStripMenuItem
        '
        Me.DeleteSelectedToolStripMenuItem.Name = "DeleteSelectedToolStripMenuItem"
        Me.DeleteSelectedToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.DeleteSelectedToolStripMenuItem.Text = "Delete Selected"
        '
        'WoodPercentageToolStripMenuItem
        '
        Me.WoodPercentageToolStripMenuItem.Name = "WoodPercentageToolStripMenuItem"
        Me.WoodPercentageToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.WoodPercentageToolStripMenuItem.Text = "Wood Percentage"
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
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(144, 22)
        Me.ToolStripMenuItem2.Text = "Introduction"
        '
        'NotesToolStripMenuItem1
        '
        Me.NotesToolStripMenuItem1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.NotesToolStripMenuItem1.Name = "NotesToolStripMenuItem1"
        Me.NotesToolStripMenuItem1.Size = New System.Drawing.Size(47, 20)
        Me.NotesToolStripMenuItem1.Text = "Notes"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.White
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 27)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.ProductsGridView)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LUALabel)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.FECSLabel)
        Me.SplitContainer1.Panel2.Controls.Add(Me.CalculationGrid)
        Me.SplitContainer1.Size = New System.Drawing.Size(794, 563)
        Me.SplitContainer1.SplitterDistance = 371
        Me.SplitContainer1.TabIndex = 54
        '
        'CarbonInProducts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.MainMenu)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "CarbonInProducts"
        Me.Size = New System.Drawing.Size(803, 590)
        CType(Me.CalculationGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CalculationGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FECSLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProductsGridView.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProductsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AreaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuNewArea As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalculationGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents FECSLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents LUALabel As System.Windows.Forms.Label
    Friend WithEvents MenuDeleteSelectedArea As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProductsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IntroductionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RadThemeManager1 As Telerik.WinControls.RadThemeManager
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents AreaToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteSelectedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WoodPercentageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer

End Class
