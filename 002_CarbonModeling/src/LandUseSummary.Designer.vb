<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LandUseSummary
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
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn10 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn11 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn12 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim ThemeSource1 As Telerik.WinControls.ThemeSource = New Telerik.WinControls.ThemeSource()
        Me.AreaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuNewArea = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDeleteSelectedArea = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalculationGrid = New Telerik.WinControls.UI.RadGridView()
        Me.FECSLabel = New Telerik.WinControls.UI.RadLabel()
        Me.ProjectsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.LUALabel = New System.Windows.Forms.Label()
        Me.AreaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteSelectedMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.IntroductionToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IntroductionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RadThemeManager1 = New Telerik.WinControls.RadThemeManager()
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.AreaToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteSelectedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        CType(Me.CalculationGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CalculationGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FECSLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProjectsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProjectsGridView.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.AreaToolStripMenuItem.Size = New System.Drawing.Size(42, 20)
        Me.AreaToolStripMenuItem.Text = "Area"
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
        Me.CalculationGrid.EnableHotTracking = False
        Me.CalculationGrid.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CalculationGrid.Location = New System.Drawing.Point(3, 24)
        '
        '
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
        GridViewTextBoxColumn8.FieldAlias = "AreaName"
        GridViewTextBoxColumn8.FieldName = "AreaName"
        GridViewTextBoxColumn8.HeaderText = "Area name"
        GridViewTextBoxColumn8.UniqueName = "AreaName"
        GridViewTextBoxColumn8.Width = 198
        GridViewTextBoxColumn8.WrapText = True
        GridViewTextBoxColumn9.FieldAlias = "DiffProjectCarbon"
        GridViewTextBoxColumn9.FieldName = "DiffProjectCarbon"
        GridViewTextBoxColumn9.HeaderText = "tonnes C net change in storage /ha/yr"
        GridViewTextBoxColumn9.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn9.UniqueName = "DiffProjectCarbon"
        GridViewTextBoxColumn9.Width = 198
        GridViewTextBoxColumn9.WrapText = True
        GridViewTextBoxColumn10.FieldAlias = "TonsProjectCarbon"
        GridViewTextBoxColumn10.FieldName = "TonsProjectCarbon"
        GridViewTextBoxColumn10.HeaderText = " tonnes CO2 net change in storage/ha/yr"
        GridViewTextBoxColumn10.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn10.UniqueName = "TonsProjectCarbon"
        GridViewTextBoxColumn10.Width = 198
        GridViewTextBoxColumn10.WrapText = True
        GridViewTextBoxColumn11.FieldAlias = "YearlyEmissions"
        GridViewTextBoxColumn11.FieldName = "YearlyEmissions"
        GridViewTextBoxColumn11.HeaderText = "tonnes CO2 net change in storage/yr"
        GridViewTextBoxColumn11.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn11.UniqueName = "YearlyEmissions"
        GridViewTextBoxColumn11.Width = 201
        GridViewTextBoxColumn11.WrapText = True
        Me.CalculationGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn8)
        Me.CalculationGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn9)
        Me.CalculationGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn10)
        Me.CalculationGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn11)
        Me.CalculationGrid.MasterGridViewTemplate.EnableGrouping = False
        Me.CalculationGrid.MasterGridViewTemplate.ShowGroupedColumns = True
        Me.CalculationGrid.MasterGridViewTemplate.ShowRowHeaderColumn = False
        Me.CalculationGrid.Name = "CalculationGrid"
        Me.CalculationGrid.ReadOnly = True
        Me.CalculationGrid.ShowGroupPanel = False
        Me.CalculationGrid.Size = New System.Drawing.Size(798, 159)
        Me.CalculationGrid.TabIndex = 25
        Me.CalculationGrid.Text = "Project Summary"
        Me.CalculationGrid.ThemeName = "SELDENIX_FICAT"
        '
        'FECSLabel
        '
        Me.FECSLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FECSLabel.ForeColor = System.Drawing.Color.Black
        Me.FECSLabel.Location = New System.Drawing.Point(6, 5)
        Me.FECSLabel.Name = "FECSLabel"
        Me.FECSLabel.RootElement.ForeColor = System.Drawing.Color.Black
        Me.FECSLabel.Size = New System.Drawing.Size(205, 15)
        Me.FECSLabel.TabIndex = 24
        Me.FECSLabel.Text = "Forest Ecosystem Carbon Summary"
        Me.FECSLabel.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ProjectsGridView
        '
        Me.ProjectsGridView.AutoScroll = True
        Me.ProjectsGridView.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProjectsGridView.Location = New System.Drawing.Point(2, 20)
        '
        '
        '
        Me.ProjectsGridView.MasterGridViewTemplate.AllowAddNewRow = False
        Me.ProjectsGridView.MasterGridViewTemplate.AllowColumnChooser = False
        Me.ProjectsGridView.MasterGridViewTemplate.AllowColumnHeaderContextMenu = False
        Me.ProjectsGridView.MasterGridViewTemplate.AllowColumnReorder = False
        Me.ProjectsGridView.MasterGridViewTemplate.AllowDeleteRow = False
        Me.ProjectsGridView.MasterGridViewTemplate.AllowDragToGroup = False
        Me.ProjectsGridView.MasterGridViewTemplate.AllowEditRow = False
        Me.ProjectsGridView.MasterGridViewTemplate.AllowRowResize = False
        Me.ProjectsGridView.MasterGridViewTemplate.AutoExpandGroups = True
        Me.ProjectsGridView.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.FieldAlias = "ProjectType"
        GridViewTextBoxColumn1.FieldName = "ProjectType"
        GridViewTextBoxColumn1.HeaderText = "Area type"
        GridViewTextBoxColumn1.UniqueName = "ProjectType"
        GridViewTextBoxColumn1.Width = 118
        GridViewTextBoxColumn1.WrapText = True
        GridViewTextBoxColumn2.FieldAlias = "ProjectName"
        GridViewTextBoxColumn2.FieldName = "ProjectName"
        GridViewTextBoxColumn2.HeaderText = "Area name"
        GridViewTextBoxColumn2.IsVisible = False
        GridViewTextBoxColumn2.UniqueName = "ProjectName"
        GridViewTextBoxColumn2.WrapText = True
        GridViewTextBoxColumn3.FieldAlias = "ProjectLife"
        GridViewTextBoxColumn3.FieldName = "ProjectLife"
        GridViewTextBoxColumn3.HeaderText = "Project life (years)"
        GridViewTextBoxColumn3.UniqueName = "ProjectLife"
        GridViewTextBoxColumn3.Width = 118
        GridViewTextBoxColumn3.WrapText = True
        GridViewTextBoxColumn4.FieldAlias = "Area"
        GridViewTextBoxColumn4.FieldName = "Area"
        GridViewTextBoxColumn4.HeaderText = "Area (ha)"
        GridViewTextBoxColumn4.UniqueName = "Area"
        GridViewTextBoxColumn4.Width = 118
        GridViewTextBoxColumn4.WrapText = True
        GridViewTextBoxColumn5.FieldAlias = "LandUseType"
        GridViewTextBoxColumn5.FieldName = "LandUseType"
        GridViewTextBoxColumn5.HeaderText = "Land use"
        GridViewTextBoxColumn5.UniqueName = "LandUseType"
        GridViewTextBoxColumn5.Width = 118
        GridViewTextBoxColumn5.WrapText = True
        GridViewTextBoxColumn6.FieldAlias = "Domain"
        GridViewTextBoxColumn6.FieldName = "Domain"
        GridViewTextBoxColumn6.HeaderText = "Domain"
        GridViewTextBoxColumn6.UniqueName = "Domain"
        GridViewTextBoxColumn6.Width = 118
        GridViewTextBoxColumn6.WrapText = True
        GridViewTextBoxColumn7.FieldAlias = "LandType"
        GridViewTextBoxColumn7.FieldName = "LandType"
        GridViewTextBoxColumn7.HeaderText = "Land type"
        GridViewTextBoxColumn7.UniqueName = "LandType"
        GridViewTextBoxColumn7.Width = 118
        GridViewTextBoxColumn7.WrapText = True
        GridViewTextBoxColumn12.FieldAlias = "LandUseProjectID"
        GridViewTextBoxColumn12.FieldName = "LandUseProjectID"
        GridViewTextBoxColumn12.HeaderText = "LandUseProjectID"
        GridViewTextBoxColumn12.IsVisible = False
        GridViewTextBoxColumn12.UniqueName = "LandUseProjectID"
        GridViewTextBoxColumn12.WrapText = True
        GridViewDecimalColumn1.DataType = GetType(Decimal)
        GridViewDecimalColumn1.FieldAlias = "NonSoilCarbon"
        GridViewDecimalColumn1.FieldName = "NonSoilCarbon"
        GridViewDecimalColumn1.HeaderText = "Non-Soil carbon (tonnes C/ha)"
        GridViewDecimalColumn1.MaxWidth = 100
        GridViewDecimalColumn1.MinWidth = 100
        GridViewDecimalColumn1.ReadOnly = True
        GridViewDecimalColumn1.UniqueName = "NonSoilCarbon"
        GridViewDecimalColumn1.Width = 100
        GridViewDecimalColumn1.WrapText = True
        Me.ProjectsGridView.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn1)
        Me.ProjectsGridView.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn2)
        Me.ProjectsGridView.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn3)
        Me.ProjectsGridView.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn4)
        Me.ProjectsGridView.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn5)
        Me.ProjectsGridView.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn6)
        Me.ProjectsGridView.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn7)
        Me.ProjectsGridView.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn12)
        Me.ProjectsGridView.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn1)
        Me.ProjectsGridView.MasterGridViewTemplate.ShowGroupedColumns = True
        Me.ProjectsGridView.MasterGridViewTemplate.ShowRowHeaderColumn = False
        Me.ProjectsGridView.Name = "ProjectsGridView"
        Me.ProjectsGridView.ReadOnly = True
        Me.ProjectsGridView.ShowGroupPanel = False
        Me.ProjectsGridView.Size = New System.Drawing.Size(800, 339)
        Me.ProjectsGridView.TabIndex = 23
        Me.ProjectsGridView.ThemeName = "SELDENIX_FICAT"
        CType(Me.ProjectsGridView.GetChildAt(0), Telerik.WinControls.UI.GridTableElement).CellSpacing = -1
        CType(Me.ProjectsGridView.GetChildAt(0), Telerik.WinControls.UI.GridTableElement).Font = New System.Drawing.Font("Arial Narrow", 8.0!)
        '
        'LUALabel
        '
        Me.LUALabel.AutoSize = True
        Me.LUALabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LUALabel.ForeColor = System.Drawing.Color.Black
        Me.LUALabel.Location = New System.Drawing.Point(3, 4)
        Me.LUALabel.Name = "LUALabel"
        Me.LUALabel.Size = New System.Drawing.Size(88, 13)
        Me.LUALabel.TabIndex = 21
        Me.LUALabel.Text = "Land Use Area"
        '
        'AreaToolStripMenuItem1
        '
        Me.AreaToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewMenu, Me.DeleteSelectedMenu})
        Me.AreaToolStripMenuItem1.Name = "AreaToolStripMenuItem1"
        Me.AreaToolStripMenuItem1.Size = New System.Drawing.Size(42, 20)
        Me.AreaToolStripMenuItem1.Text = "Area"
        '
        'NewMenu
        '
        Me.NewMenu.BackColor = System.Drawing.SystemColors.ControlText
        Me.NewMenu.Name = "NewMenu"
        Me.NewMenu.Size = New System.Drawing.Size(160, 22)
        Me.NewMenu.Text = "New"
        '
        'DeleteSelectedMenu
        '
        Me.DeleteSelectedMenu.Name = "DeleteSelectedMenu"
        Me.DeleteSelectedMenu.Size = New System.Drawing.Size(160, 22)
        Me.DeleteSelectedMenu.Text = "Delete Selected"
        '
        'IntroductionToolStripMenuItem1
        '
        Me.IntroductionToolStripMenuItem1.Name = "IntroductionToolStripMenuItem1"
        Me.IntroductionToolStripMenuItem1.Size = New System.Drawing.Size(78, 20)
        Me.IntroductionToolStripMenuItem1.Text = "Introduction"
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
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(424, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(342, 13)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "To edit any pre-project or post-project entry, double click on the row."
        '
        'RadThemeManager1
        '
        ThemeSource1.StorageType = Telerik.WinControls.ThemeStorageType.EmbeddedResource
        ThemeSource1.ThemeLocation = "CarbonModeling.Narrow.xml"
        Me.RadThemeManager1.LoadedThemes.AddRange(New Telerik.WinControls.ThemeSource() {ThemeSource1})
        '
        'MainMenu
        '
        Me.MainMenu.AutoSize = False
        Me.MainMenu.Dock = System.Windows.Forms.DockStyle.None
        Me.MainMenu.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AreaToolStripMenuItem2, Me.ToolStripMenuItem1, Me.NotesToolStripMenuItem1})
        Me.MainMenu.Location = New System.Drawing.Point(3, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(811, 21)
        Me.MainMenu.TabIndex = 52
        Me.MainMenu.Text = "MenuStrip1"
        '
        'AreaToolStripMenuItem2
        '
        Me.AreaToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.DeleteSelectedToolStripMenuItem})
        Me.AreaToolStripMenuItem2.Name = "AreaToolStripMenuItem2"
        Me.AreaToolStripMenuItem2.Size = New System.Drawing.Size(42, 17)
        Me.AreaToolStripMenuItem2.Text = "Area"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.NewToolStripMenuItem.Text = "New"
        '
        'DeleteSelectedToolStripMenuItem
        '
        Me.DeleteSelectedToolStripMenuItem.Name = "DeleteSelectedToolStripMenuItem"
        Me.DeleteSelectedToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.DeleteSelectedToolStripMenuItem.Text = "Delete Selected"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(40, 17)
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
        Me.NotesToolStripMenuItem1.Size = New System.Drawing.Size(47, 17)
        Me.NotesToolStripMenuItem1.Text = "Notes"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.White
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 24)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.White
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ProjectsGridView)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LUALabel)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.White
        Me.SplitContainer1.Panel2.Controls.Add(Me.FECSLabel)
        Me.SplitContainer1.Panel2.Controls.Add(Me.CalculationGrid)
        Me.SplitContainer1.Panel2.Margin = New System.Windows.Forms.Padding(0, 0, 0, 50)
        Me.SplitContainer1.Size = New System.Drawing.Size(808, 563)
        Me.SplitContainer1.SplitterDistance = 371
        Me.SplitContainer1.TabIndex = 53
        '
        'LandUseSummary
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.MainMenu)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "LandUseSummary"
        Me.Size = New System.Drawing.Size(814, 590)
        CType(Me.CalculationGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CalculationGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FECSLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProjectsGridView.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProjectsGridView, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents ProjectsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents LUALabel As System.Windows.Forms.Label
    Friend WithEvents MenuDeleteSelectedArea As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IntroductionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AreaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteSelectedMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IntroductionToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RadThemeManager1 As Telerik.WinControls.RadThemeManager
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents AreaToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteSelectedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer


End Class
