<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CarbonInProductsChemicals
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridViewComboBoxColumn19 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewTextBoxColumn23 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn24 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn25 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn26 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn27 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim ThemeSource4 As Telerik.WinControls.ThemeSource = New Telerik.WinControls.ThemeSource()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CarbonInProductsChemicals))
        Me.ChemicalGrid = New Telerik.WinControls.UI.RadGridView()
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.AddChemicalMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteChemicalMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RadThemeManager1 = New Telerik.WinControls.RadThemeManager()
        CType(Me.ChemicalGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChemicalGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'ChemicalGrid
        '
        Me.ChemicalGrid.AutoScroll = True
        Me.ChemicalGrid.BackColor = System.Drawing.Color.Beige
        Me.ChemicalGrid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChemicalGrid.ForeColor = System.Drawing.Color.White
        Me.ChemicalGrid.Location = New System.Drawing.Point(4, 28)
        '
        '
        '
        Me.ChemicalGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.ChemicalGrid.MasterGridViewTemplate.AllowColumnChooser = False
        Me.ChemicalGrid.MasterGridViewTemplate.AllowColumnHeaderContextMenu = False
        Me.ChemicalGrid.MasterGridViewTemplate.AllowColumnReorder = False
        Me.ChemicalGrid.MasterGridViewTemplate.AllowDeleteRow = False
        Me.ChemicalGrid.MasterGridViewTemplate.AllowDragToGroup = False
        Me.ChemicalGrid.MasterGridViewTemplate.AllowRowResize = False
        Me.ChemicalGrid.MasterGridViewTemplate.AutoExpandGroups = True
        Me.ChemicalGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewComboBoxColumn19.DisplayMember = Nothing
        GridViewComboBoxColumn19.FieldName = "ChemicalLookupID"
        GridViewComboBoxColumn19.HeaderText = "Chemical"
        GridViewComboBoxColumn19.MinWidth = 20
        GridViewComboBoxColumn19.UniqueName = "Chemical"
        GridViewComboBoxColumn19.ValueMember = Nothing
        GridViewComboBoxColumn19.Width = 167
        GridViewComboBoxColumn19.WrapText = True
        GridViewTextBoxColumn23.FieldName = "ChemicalName"
        GridViewTextBoxColumn23.HeaderText = "Chemical name"
        GridViewTextBoxColumn23.UniqueName = "ChemicalName"
        GridViewTextBoxColumn23.Width = 167
        GridViewTextBoxColumn23.WrapText = True
        GridViewTextBoxColumn24.FieldName = "DefaultFactor"
        GridViewTextBoxColumn24.HeaderText = "Default emission factor"
        GridViewTextBoxColumn24.MinWidth = 20
        GridViewTextBoxColumn24.ReadOnly = True
        GridViewTextBoxColumn24.UniqueName = "DefaultFactor"
        GridViewTextBoxColumn24.Width = 98
        GridViewTextBoxColumn24.WrapText = True
        GridViewTextBoxColumn25.FieldName = "DefaultUnits"
        GridViewTextBoxColumn25.HeaderText = "Default units"
        GridViewTextBoxColumn25.MinWidth = 20
        GridViewTextBoxColumn25.ReadOnly = True
        GridViewTextBoxColumn25.UniqueName = "DefaultUnits"
        GridViewTextBoxColumn25.Width = 98
        GridViewTextBoxColumn25.WrapText = True
        GridViewDecimalColumn1.DataType = GetType(Decimal)
        GridViewDecimalColumn1.DecimalPlaces = 3
        GridViewDecimalColumn1.FieldName = "EmissionFactor"
        GridViewDecimalColumn1.HeaderText = "Emission factor"
        GridViewDecimalColumn1.UniqueName = "EmissionFactor"
        GridViewDecimalColumn1.Width = 98
        GridViewTextBoxColumn26.FieldName = "Units"
        GridViewTextBoxColumn26.UniqueName = "Units"
        GridViewTextBoxColumn26.Width = 98
        GridViewTextBoxColumn26.WrapText = True
        GridViewDecimalColumn2.DataType = GetType(Decimal)
        GridViewDecimalColumn2.DecimalPlaces = 3
        GridViewDecimalColumn2.FieldName = "Quantity"
        GridViewDecimalColumn2.HeaderText = "Quantity (dry kg/year)"
        GridViewDecimalColumn2.UniqueName = "Quantity"
        GridViewDecimalColumn2.Width = 98
        GridViewTextBoxColumn27.FieldName = "CarbonInProductChemicalID"
        GridViewTextBoxColumn27.IsVisible = False
        GridViewTextBoxColumn27.MinWidth = 20
        GridViewTextBoxColumn27.UniqueName = "CarbonInProductChemicalID"
        GridViewTextBoxColumn27.Width = 150
        Me.ChemicalGrid.MasterGridViewTemplate.Columns.Add(GridViewComboBoxColumn19)
        Me.ChemicalGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn23)
        Me.ChemicalGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn24)
        Me.ChemicalGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn25)
        Me.ChemicalGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn1)
        Me.ChemicalGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn26)
        Me.ChemicalGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn2)
        Me.ChemicalGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn27)
        Me.ChemicalGrid.MasterGridViewTemplate.ShowGroupedColumns = True
        Me.ChemicalGrid.Name = "ChemicalGrid"
        Me.ChemicalGrid.RootElement.ForeColor = System.Drawing.Color.White
        Me.ChemicalGrid.ShowGroupPanel = False
        Me.ChemicalGrid.Size = New System.Drawing.Size(845, 351)
        Me.ChemicalGrid.TabIndex = 28
        Me.ChemicalGrid.Text = "RadGridView1"
        Me.ChemicalGrid.ThemeName = "SELDENIX_FICAT"
        '
        'MainMenu
        '
        Me.MainMenu.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddChemicalMenu, Me.DeleteChemicalMenu, Me.CloseToolStripMenuItem})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(853, 24)
        Me.MainMenu.TabIndex = 53
        Me.MainMenu.Text = "MenuStrip1"
        '
        'AddChemicalMenu
        '
        Me.AddChemicalMenu.Name = "AddChemicalMenu"
        Me.AddChemicalMenu.Size = New System.Drawing.Size(83, 20)
        Me.AddChemicalMenu.Text = "Add Chemical"
        '
        'DeleteChemicalMenu
        '
        Me.DeleteChemicalMenu.Name = "DeleteChemicalMenu"
        Me.DeleteChemicalMenu.Size = New System.Drawing.Size(95, 20)
        Me.DeleteChemicalMenu.Text = "Delete Chemical"
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(45, 20)
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'RadThemeManager1
        '
        ThemeSource4.StorageType = Telerik.WinControls.ThemeStorageType.Resource
        ThemeSource4.ThemeLocation = "CarbonModeling.Narrow.xml"
        Me.RadThemeManager1.LoadedThemes.AddRange(New Telerik.WinControls.ThemeSource() {ThemeSource4})
        '
        'CarbonInProductsChemicals
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(853, 382)
        Me.Controls.Add(Me.MainMenu)
        Me.Controls.Add(Me.ChemicalGrid)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CarbonInProductsChemicals"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Product Chemicals"
        CType(Me.ChemicalGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChemicalGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents AddChemicalMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteChemicalMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RadThemeManager1 As Telerik.WinControls.RadThemeManager
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ChemicalGrid As Telerik.WinControls.UI.RadGridView
End Class
