<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Transportation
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
        Dim GridViewComboBoxColumn2 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewComboBoxColumn3 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn3 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn4 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewComboBoxColumn4 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewDataColumn1 As Telerik.WinControls.UI.GridViewDataColumn = New Telerik.WinControls.UI.GridViewDataColumn()
        Dim GridViewDecimalColumn5 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn6 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDataColumn2 As Telerik.WinControls.UI.GridViewDataColumn = New Telerik.WinControls.UI.GridViewDataColumn()
        Dim ThemeSource1 As Telerik.WinControls.ThemeSource = New Telerik.WinControls.ThemeSource()
        Me.TransportationGrid = New Telerik.WinControls.UI.RadGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TotalsGrid = New Telerik.WinControls.UI.RadGridView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.AreaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDeleteSelectedArea = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IntroductionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RadThemeManager1 = New Telerik.WinControls.RadThemeManager()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        CType(Me.TransportationGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TransportationGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotalsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotalsGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TransportationGrid
        '
        Me.TransportationGrid.AutoScroll = True
        Me.TransportationGrid.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(246, Byte), Integer))
        Me.TransportationGrid.Cursor = System.Windows.Forms.Cursors.Default
        Me.TransportationGrid.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.TransportationGrid.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TransportationGrid.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TransportationGrid.Location = New System.Drawing.Point(3, 16)
        '
        'TransportationGrid
        '
        Me.TransportationGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.TransportationGrid.MasterGridViewTemplate.AllowColumnChooser = False
        Me.TransportationGrid.MasterGridViewTemplate.AllowColumnHeaderContextMenu = False
        Me.TransportationGrid.MasterGridViewTemplate.AllowColumnReorder = False
        Me.TransportationGrid.MasterGridViewTemplate.AllowDeleteRow = False
        Me.TransportationGrid.MasterGridViewTemplate.AllowDragToGroup = False
        Me.TransportationGrid.MasterGridViewTemplate.AllowNaturalSort = False
        Me.TransportationGrid.MasterGridViewTemplate.AllowRowResize = False
        Me.TransportationGrid.MasterGridViewTemplate.AutoExpandGroups = True
        Me.TransportationGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.FieldAlias = "Description"
        GridViewTextBoxColumn1.FieldName = "Description"
        GridViewTextBoxColumn1.HeaderText = "Freight description"
        GridViewTextBoxColumn1.UniqueName = "Description"
        GridViewTextBoxColumn1.Width = 110
        GridViewTextBoxColumn1.WrapText = True
        GridViewComboBoxColumn1.DisplayMember = Nothing
        GridViewComboBoxColumn1.FieldAlias = "FreightType"
        GridViewComboBoxColumn1.FieldName = "FreightType"
        GridViewComboBoxColumn1.HeaderText = "Freight type"
        GridViewComboBoxColumn1.UniqueName = "FreightType"
        GridViewComboBoxColumn1.ValueMember = Nothing
        GridViewComboBoxColumn1.Width = 176
        GridViewComboBoxColumn1.WrapText = True
        GridViewComboBoxColumn2.DisplayMember = Nothing
        GridViewComboBoxColumn2.FieldAlias = "EmissionType"
        GridViewComboBoxColumn2.FieldName = "EmissionType"
        GridViewComboBoxColumn2.HeaderText = "EmissionType"
        GridViewComboBoxColumn2.UniqueName = "EmissionType"
        GridViewComboBoxColumn2.ValueMember = Nothing
        GridViewComboBoxColumn2.Width = 65
        GridViewComboBoxColumn2.WrapText = True
        GridViewDecimalColumn1.DataType = GetType(Decimal)
        GridViewDecimalColumn1.FieldAlias = "Amount"
        GridViewDecimalColumn1.FieldName = "Amount"
        GridViewDecimalColumn1.HeaderText = "Shipment amount (tonnes/yr) or (passengers/yr)"
        GridViewDecimalColumn1.UniqueName = "Amount"
        GridViewDecimalColumn1.Width = 77
        GridViewDecimalColumn1.WrapText = True
        GridViewComboBoxColumn3.DisplayMember = Nothing
        GridViewComboBoxColumn3.FieldAlias = "TransportationType"
        GridViewComboBoxColumn3.FieldName = "TransportationType"
        GridViewComboBoxColumn3.HeaderText = "Transportation mode"
        GridViewComboBoxColumn3.UniqueName = "TransportationType"
        GridViewComboBoxColumn3.ValueMember = Nothing
        GridViewComboBoxColumn3.Width = 149
        GridViewComboBoxColumn3.WrapText = True
        GridViewDecimalColumn2.DataType = GetType(Decimal)
        GridViewDecimalColumn2.FieldAlias = "OneWayDistance"
        GridViewDecimalColumn2.FieldName = "OneWayDistance"
        GridViewDecimalColumn2.HeaderText = "Avg. haul distance (km)"
        GridViewDecimalColumn2.UniqueName = "OneWayDistance"
        GridViewDecimalColumn2.Width = 66
        GridViewDecimalColumn2.WrapText = True
        GridViewDecimalColumn3.DataType = GetType(Decimal)
        GridViewDecimalColumn3.FieldAlias = "EmissionFactor"
        GridViewDecimalColumn3.FieldName = "EmissionFactor"
        GridViewDecimalColumn3.HeaderText = "Transport emission factor (Kg CO2)/(km*tonnes) or (KgCO2)/(km*passengers)"
        GridViewDecimalColumn3.Step = New Decimal(New Integer() {1, 0, 0, 65536})
        GridViewDecimalColumn3.UniqueName = "EmissionFactor"
        GridViewDecimalColumn3.Width = 66
        GridViewDecimalColumn3.WrapText = True
        GridViewDecimalColumn4.DataType = GetType(Decimal)
        GridViewDecimalColumn4.FieldAlias = "Total"
        GridViewDecimalColumn4.FieldName = "Total"
        GridViewDecimalColumn4.HeaderText = "Emissions (tonnes CO2 eq./yr)"
        GridViewDecimalColumn4.ReadOnly = True
        GridViewDecimalColumn4.UniqueName = "Total"
        GridViewDecimalColumn4.Width = 66
        GridViewDecimalColumn4.WrapText = True
        GridViewTextBoxColumn2.FieldAlias = "TransportationID"
        GridViewTextBoxColumn2.FieldName = "TransportationID"
        GridViewTextBoxColumn2.HeaderText = "TransportationID"
        GridViewTextBoxColumn2.IsVisible = False
        GridViewTextBoxColumn2.UniqueName = "TransportationID"
        GridViewTextBoxColumn2.Width = 100
        GridViewTextBoxColumn2.WrapText = True
        Me.TransportationGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn1)
        Me.TransportationGrid.MasterGridViewTemplate.Columns.Add(GridViewComboBoxColumn1)
        Me.TransportationGrid.MasterGridViewTemplate.Columns.Add(GridViewComboBoxColumn2)
        Me.TransportationGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn1)
        Me.TransportationGrid.MasterGridViewTemplate.Columns.Add(GridViewComboBoxColumn3)
        Me.TransportationGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn2)
        Me.TransportationGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn3)
        Me.TransportationGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn4)
        Me.TransportationGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn2)
        Me.TransportationGrid.MasterGridViewTemplate.EnableGrouping = False
        Me.TransportationGrid.Name = "TransportationGrid"
        Me.TransportationGrid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TransportationGrid.ShowGroupPanel = False
        Me.TransportationGrid.Size = New System.Drawing.Size(791, 337)
        Me.TransportationGrid.TabIndex = 6
        Me.TransportationGrid.Text = "RadGridView2"
        Me.TransportationGrid.ThemeName = "SELDENIX_FICAT"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 13)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "Transportation"
        '
        'TotalsGrid
        '
        Me.TotalsGrid.AutoScroll = True
        Me.TotalsGrid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TotalsGrid.Location = New System.Drawing.Point(3, 16)
        '
        'TotalsGrid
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
        GridViewComboBoxColumn4.DisplayMember = Nothing
        GridViewComboBoxColumn4.FieldName = "FreightType"
        GridViewComboBoxColumn4.HeaderText = "Freight type"
        GridViewComboBoxColumn4.UniqueName = "FreightType"
        GridViewComboBoxColumn4.ValueMember = Nothing
        GridViewComboBoxColumn4.Width = 253
        GridViewComboBoxColumn4.WrapText = True
        GridViewDataColumn1.FieldAlias = "EmissionType"
        GridViewDataColumn1.FieldName = "EmissionType"
        GridViewDataColumn1.HeaderText = "Direct or Indirect"
        GridViewDataColumn1.UniqueName = "EmissionType"
        GridViewDataColumn1.Width = 86
        GridViewDecimalColumn5.DataType = GetType(Decimal)
        GridViewDecimalColumn5.FieldName = "TotalAmount"
        GridViewDecimalColumn5.HeaderText = "Shipped qty. (tonnes)"
        GridViewDecimalColumn5.UniqueName = "TotalAmount"
        GridViewDecimalColumn5.Width = 224
        GridViewDecimalColumn5.WrapText = True
        GridViewDecimalColumn6.DataType = GetType(Decimal)
        GridViewDecimalColumn6.FieldName = "Total"
        GridViewDecimalColumn6.HeaderText = "Emissions (tonnes CO2 eq./yr)"
        GridViewDecimalColumn6.IsVisible = False
        GridViewDecimalColumn6.MinWidth = 0
        GridViewDecimalColumn6.UniqueName = "Total"
        GridViewDecimalColumn6.Width = 0
        GridViewDecimalColumn6.WrapText = True
        GridViewDataColumn2.FieldAlias = "TotalText"
        GridViewDataColumn2.FieldName = "TotalText"
        GridViewDataColumn2.HeaderText = "Emissions (tonnes CO2 eq./yr)"
        GridViewDataColumn2.UniqueName = "TotalText"
        GridViewDataColumn2.Width = 242
        Me.TotalsGrid.MasterGridViewTemplate.Columns.Add(GridViewComboBoxColumn4)
        Me.TotalsGrid.MasterGridViewTemplate.Columns.Add(GridViewDataColumn1)
        Me.TotalsGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn5)
        Me.TotalsGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn6)
        Me.TotalsGrid.MasterGridViewTemplate.Columns.Add(GridViewDataColumn2)
        Me.TotalsGrid.MasterGridViewTemplate.ShowGroupedColumns = True
        Me.TotalsGrid.MasterGridViewTemplate.ShowRowHeaderColumn = False
        Me.TotalsGrid.Name = "TotalsGrid"
        Me.TotalsGrid.ShowGroupPanel = False
        Me.TotalsGrid.Size = New System.Drawing.Size(791, 168)
        Me.TotalsGrid.TabIndex = 7
        Me.TotalsGrid.Text = "RadGridView1"
        Me.TotalsGrid.ThemeName = "SELDENIX_FICAT"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 13)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "Totals"
        '
        'MainMenu
        '
        Me.MainMenu.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AreaToolStripMenuItem, Me.HelpToolStripMenuItem, Me.NotesToolStripMenuItem1})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(800, 24)
        Me.MainMenu.TabIndex = 48
        Me.MainMenu.Text = "MenuStrip1"
        '
        'AreaToolStripMenuItem
        '
        Me.AreaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.MenuDeleteSelectedArea})
        Me.AreaToolStripMenuItem.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AreaToolStripMenuItem.Name = "AreaToolStripMenuItem"
        Me.AreaToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.AreaToolStripMenuItem.Text = "Source"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.NewToolStripMenuItem.Text = "New"
        '
        'MenuDeleteSelectedArea
        '
        Me.MenuDeleteSelectedArea.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuDeleteSelectedArea.Name = "MenuDeleteSelectedArea"
        Me.MenuDeleteSelectedArea.Size = New System.Drawing.Size(149, 22)
        Me.MenuDeleteSelectedArea.Text = "Delete Selected"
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
        'SplitContainer1
        '
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 27)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TransportationGrid)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TotalsGrid)
        Me.SplitContainer1.Size = New System.Drawing.Size(797, 547)
        Me.SplitContainer1.SplitterDistance = 356
        Me.SplitContainer1.TabIndex = 49
        '
        'Transportation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.MainMenu)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "Transportation"
        Me.Size = New System.Drawing.Size(800, 581)
        CType(Me.TransportationGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TransportationGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotalsGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotalsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Private WithEvents TotalsGrid As Telerik.WinControls.UI.RadGridView
    Private WithEvents TransportationGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents AreaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuDeleteSelectedArea As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RadThemeManager1 As Telerik.WinControls.RadThemeManager
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IntroductionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
End Class
