<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProductUse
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
        Dim GridViewComboBoxColumn1 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewComboBoxColumn2 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim ThemeSource1 As Telerik.WinControls.ThemeSource = New Telerik.WinControls.ThemeSource()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn3 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn4 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Me.ProductUseGrid = New Telerik.WinControls.UI.RadGridView()
        Me.RadThemeManager1 = New Telerik.WinControls.RadThemeManager()
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IntroductionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProductSummaryGrid = New Telerik.WinControls.UI.RadGridView()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        CType(Me.ProductUseGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProductUseGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu.SuspendLayout()
        CType(Me.ProductSummaryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProductSummaryGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ProductUseGrid
        '
        Me.ProductUseGrid.AutoScroll = True
        Me.ProductUseGrid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProductUseGrid.ForeColor = System.Drawing.Color.Black
        Me.ProductUseGrid.Location = New System.Drawing.Point(3, 3)
        '
        '
        '
        Me.ProductUseGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.ProductUseGrid.MasterGridViewTemplate.AllowColumnChooser = False
        Me.ProductUseGrid.MasterGridViewTemplate.AllowColumnHeaderContextMenu = False
        Me.ProductUseGrid.MasterGridViewTemplate.AllowColumnReorder = False
        Me.ProductUseGrid.MasterGridViewTemplate.AllowDeleteRow = False
        Me.ProductUseGrid.MasterGridViewTemplate.AllowDragToGroup = False
        Me.ProductUseGrid.MasterGridViewTemplate.AllowRowResize = False
        Me.ProductUseGrid.MasterGridViewTemplate.AutoExpandGroups = True
        Me.ProductUseGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.FieldName = "Description"
        GridViewTextBoxColumn1.HeaderText = "Product"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.UniqueName = "Description"
        GridViewTextBoxColumn1.Width = 169
        GridViewTextBoxColumn1.WrapText = True
        GridViewDecimalColumn1.DataType = GetType(Decimal)
        GridViewDecimalColumn1.FieldName = "Total"
        GridViewDecimalColumn1.HeaderText = "Quantity (tonnes/yr)"
        GridViewDecimalColumn1.ReadOnly = True
        GridViewDecimalColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewDecimalColumn1.UniqueName = "Total"
        GridViewDecimalColumn1.Width = 178
        GridViewDecimalColumn2.DataType = GetType(Decimal)
        GridViewDecimalColumn2.FieldName = "Emissions"
        GridViewDecimalColumn2.HeaderText = "Emissions during use (tonnes CO2 eq/yr)"
        GridViewDecimalColumn2.ReadOnly = True
        GridViewDecimalColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewDecimalColumn2.UniqueName = "Emissions"
        GridViewDecimalColumn2.Width = 187
        GridViewComboBoxColumn1.DisplayMember = Nothing
        GridViewComboBoxColumn1.FieldAlias = "EmissionTypeID"
        GridViewComboBoxColumn1.FieldName = "EmissionTypeID"
        GridViewComboBoxColumn1.HeaderText = "Emission type"
        GridViewComboBoxColumn1.UniqueName = "EmissionTypeID"
        GridViewComboBoxColumn1.ValueMember = Nothing
        GridViewComboBoxColumn1.Width = 109
        GridViewTextBoxColumn2.FieldName = "CarbonInProductDetailID"
        GridViewTextBoxColumn2.IsVisible = False
        GridViewTextBoxColumn2.UniqueName = "CarbonInProductDetailID"
        GridViewTextBoxColumn2.Width = 47
        GridViewComboBoxColumn2.DisplayMember = Nothing
        GridViewComboBoxColumn2.FieldAlias = "AccountedId"
        GridViewComboBoxColumn2.FieldName = "AccountedId"
        GridViewComboBoxColumn2.HeaderText = "Have these emissions been accounted for elsewhere?"
        GridViewComboBoxColumn2.MaxWidth = 150
        GridViewComboBoxColumn2.MinWidth = 150
        GridViewComboBoxColumn2.UniqueName = "AccountedId"
        GridViewComboBoxColumn2.ValueMember = Nothing
        GridViewComboBoxColumn2.Width = 150
        GridViewComboBoxColumn2.WrapText = True
        Me.ProductUseGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn1)
        Me.ProductUseGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn1)
        Me.ProductUseGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn2)
        Me.ProductUseGrid.MasterGridViewTemplate.Columns.Add(GridViewComboBoxColumn1)
        Me.ProductUseGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn2)
        Me.ProductUseGrid.MasterGridViewTemplate.Columns.Add(GridViewComboBoxColumn2)
        Me.ProductUseGrid.MasterGridViewTemplate.ShowGroupedColumns = True
        Me.ProductUseGrid.MasterGridViewTemplate.ShowRowHeaderColumn = False
        Me.ProductUseGrid.Name = "ProductUseGrid"
        '
        '
        '
        Me.ProductUseGrid.RootElement.ForeColor = System.Drawing.Color.Black
        Me.ProductUseGrid.ShowGroupPanel = False
        Me.ProductUseGrid.Size = New System.Drawing.Size(794, 373)
        Me.ProductUseGrid.TabIndex = 26
        Me.ProductUseGrid.Text = "RadGridView1"
        Me.ProductUseGrid.ThemeName = "SELDENIX_FICAT"
        '
        'RadThemeManager1
        '
        ThemeSource1.StorageType = Telerik.WinControls.ThemeStorageType.Resource
        ThemeSource1.ThemeLocation = "CarbonModeling.Narrow.xml"
        Me.RadThemeManager1.LoadedThemes.AddRange(New Telerik.WinControls.ThemeSource() {ThemeSource1})
        '
        'MainMenu
        '
        Me.MainMenu.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem, Me.NotesToolStripMenuItem1})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(800, 24)
        Me.MainMenu.TabIndex = 51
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
        'ProductSummaryGrid
        '
        Me.ProductSummaryGrid.AutoScroll = True
        Me.ProductSummaryGrid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProductSummaryGrid.ForeColor = System.Drawing.Color.Black
        Me.ProductSummaryGrid.Location = New System.Drawing.Point(3, 3)
        '
        '
        '
        Me.ProductSummaryGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.ProductSummaryGrid.MasterGridViewTemplate.AllowColumnChooser = False
        Me.ProductSummaryGrid.MasterGridViewTemplate.AllowColumnHeaderContextMenu = False
        Me.ProductSummaryGrid.MasterGridViewTemplate.AllowColumnReorder = False
        Me.ProductSummaryGrid.MasterGridViewTemplate.AllowDeleteRow = False
        Me.ProductSummaryGrid.MasterGridViewTemplate.AllowDragToGroup = False
        Me.ProductSummaryGrid.MasterGridViewTemplate.AllowRowResize = False
        Me.ProductSummaryGrid.MasterGridViewTemplate.AutoExpandGroups = True
        Me.ProductSummaryGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn3.FieldName = "Description"
        GridViewTextBoxColumn3.HeaderText = "Product"
        GridViewTextBoxColumn3.ReadOnly = True
        GridViewTextBoxColumn3.UniqueName = "Description"
        GridViewTextBoxColumn3.Width = 263
        GridViewTextBoxColumn3.WrapText = True
        GridViewDecimalColumn3.DataType = GetType(Decimal)
        GridViewDecimalColumn3.FieldName = "Total"
        GridViewDecimalColumn3.HeaderText = "Quantity (tonnes/yr)"
        GridViewDecimalColumn3.ReadOnly = True
        GridViewDecimalColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewDecimalColumn3.UniqueName = "Total"
        GridViewDecimalColumn3.Width = 263
        GridViewDecimalColumn4.DataType = GetType(Decimal)
        GridViewDecimalColumn4.FieldName = "Emissions"
        GridViewDecimalColumn4.HeaderText = "Emissions during use (tonnes CO2 eq/yr)"
        GridViewDecimalColumn4.ReadOnly = True
        GridViewDecimalColumn4.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewDecimalColumn4.UniqueName = "Emissions"
        GridViewDecimalColumn4.Width = 263
        Me.ProductSummaryGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn3)
        Me.ProductSummaryGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn3)
        Me.ProductSummaryGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn4)
        Me.ProductSummaryGrid.MasterGridViewTemplate.ShowGroupedColumns = True
        Me.ProductSummaryGrid.MasterGridViewTemplate.ShowRowHeaderColumn = False
        Me.ProductSummaryGrid.Name = "ProductSummaryGrid"
        '
        '
        '
        Me.ProductSummaryGrid.RootElement.ForeColor = System.Drawing.Color.Black
        Me.ProductSummaryGrid.ShowGroupPanel = False
        Me.ProductSummaryGrid.Size = New System.Drawing.Size(794, 127)
        Me.ProductSummaryGrid.TabIndex = 52
        Me.ProductSummaryGrid.Text = "RadGridView1"
        Me.ProductSummaryGrid.ThemeName = "SELDENIX_FICAT"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 27)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.ProductUseGrid)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.ProductSummaryGrid)
        Me.SplitContainer1.Size = New System.Drawing.Size(800, 519)
        Me.SplitContainer1.SplitterDistance = 379
        Me.SplitContainer1.TabIndex = 53
        '
        'ProductUse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.MainMenu)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ProductUse"
        Me.Size = New System.Drawing.Size(800, 590)
        CType(Me.ProductUseGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProductUseGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        CType(Me.ProductSummaryGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProductSummaryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ProductUseGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadThemeManager1 As Telerik.WinControls.RadThemeManager
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IntroductionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProductSummaryGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer

End Class
