<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EmissionsManufacturingDetail
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim GridViewComboBoxColumn1 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn3 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn4 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim ThemeSource1 As Telerik.WinControls.ThemeSource = New Telerik.WinControls.ThemeSource()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EmissionsManufacturingDetail))
        Me.CalculationGrid = New Telerik.WinControls.UI.RadGridView()
        Me.AddFuelButton = New System.Windows.Forms.Button()
        Me.RadThemeManager1 = New Telerik.WinControls.RadThemeManager()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ChemicalMenu = New System.Windows.Forms.MenuStrip()
        Me.AddFuelMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteChemicalMenu = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.CalculationGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CalculationGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ChemicalMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'CalculationGrid
        '
        Me.CalculationGrid.EnableHotTracking = False
        Me.CalculationGrid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CalculationGrid.ForeColor = System.Drawing.Color.Black
        Me.CalculationGrid.Location = New System.Drawing.Point(1, 24)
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
        GridViewComboBoxColumn1.DisplayMember = "Fuel"
        GridViewComboBoxColumn1.FieldName = "FuelName"
        GridViewComboBoxColumn1.HeaderText = "Fuel type"
        GridViewComboBoxColumn1.MaxWidth = 165
        GridViewComboBoxColumn1.MinWidth = 165
        GridViewComboBoxColumn1.UniqueName = "FuelName"
        GridViewComboBoxColumn1.ValueMember = Nothing
        GridViewComboBoxColumn1.Width = 165
        GridViewComboBoxColumn1.WrapText = True
        GridViewTextBoxColumn1.FieldName = "Quantity"
        GridViewTextBoxColumn1.HeaderText = "Quantity (GJLHV/yr)"
        GridViewTextBoxColumn1.MaxWidth = 100
        GridViewTextBoxColumn1.MinWidth = 100
        GridViewTextBoxColumn1.UniqueName = "Quantity"
        GridViewTextBoxColumn1.Width = 100
        GridViewTextBoxColumn1.WrapText = True
        GridViewDecimalColumn1.DataType = GetType(Decimal)
        GridViewDecimalColumn1.FieldName = "CO2Emission"
        GridViewDecimalColumn1.HeaderText = "CO2 emissions (kg CO2/GJ LHV)"
        GridViewDecimalColumn1.MaxWidth = 100
        GridViewDecimalColumn1.MinWidth = 100
        GridViewDecimalColumn1.UniqueName = "CO2Emission"
        GridViewDecimalColumn1.Width = 100
        GridViewDecimalColumn1.WrapText = True
        GridViewDecimalColumn2.DataType = GetType(Decimal)
        GridViewDecimalColumn2.FieldName = "CH4Emission"
        GridViewDecimalColumn2.HeaderText = "CH4 emissions (kg CH4/GJ LHV)"
        GridViewDecimalColumn2.MaxWidth = 100
        GridViewDecimalColumn2.MinWidth = 100
        GridViewDecimalColumn2.UniqueName = "CH4Emission"
        GridViewDecimalColumn2.Width = 100
        GridViewDecimalColumn2.WrapText = True
        GridViewDecimalColumn3.DataType = GetType(Decimal)
        GridViewDecimalColumn3.FieldName = "N2OEmission"
        GridViewDecimalColumn3.HeaderText = "N2O emissions (kg N2O/GJ LHV)"
        GridViewDecimalColumn3.MaxWidth = 100
        GridViewDecimalColumn3.MinWidth = 100
        GridViewDecimalColumn3.UniqueName = "N2OEmission"
        GridViewDecimalColumn3.Width = 100
        GridViewDecimalColumn3.WrapText = True
        GridViewDecimalColumn4.DataType = GetType(Decimal)
        GridViewDecimalColumn4.FieldName = "CO2Eq"
        GridViewDecimalColumn4.HeaderText = "CO2 eq.  (tonnes/yr)"
        GridViewDecimalColumn4.MaxWidth = 100
        GridViewDecimalColumn4.MinWidth = 100
        GridViewDecimalColumn4.UniqueName = "CO2Eq"
        GridViewDecimalColumn4.Width = 100
        GridViewDecimalColumn4.WrapText = True
        GridViewTextBoxColumn2.FieldAlias = "BiomassCO2eq"
        GridViewTextBoxColumn2.FieldName = "BiomassCO2eq"
        GridViewTextBoxColumn2.HeaderText = "Biomass CO2 eq.  (tonnes/yr)"
        GridViewTextBoxColumn2.MaxWidth = 130
        GridViewTextBoxColumn2.MinWidth = 130
        GridViewTextBoxColumn2.UniqueName = "BiomassCO2eq"
        GridViewTextBoxColumn2.Width = 130
        GridViewTextBoxColumn3.FieldName = "EmissionFuelID"
        GridViewTextBoxColumn3.HeaderText = "EmissionFuelID"
        GridViewTextBoxColumn3.IsVisible = False
        GridViewTextBoxColumn3.MinWidth = 0
        GridViewTextBoxColumn3.UniqueName = "EmissionFuelID"
        GridViewTextBoxColumn3.Width = 0
        GridViewTextBoxColumn3.WrapText = True
        Me.CalculationGrid.MasterGridViewTemplate.Columns.Add(GridViewComboBoxColumn1)
        Me.CalculationGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn1)
        Me.CalculationGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn1)
        Me.CalculationGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn2)
        Me.CalculationGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn3)
        Me.CalculationGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn4)
        Me.CalculationGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn2)
        Me.CalculationGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn3)
        Me.CalculationGrid.MasterGridViewTemplate.EnableGrouping = False
        Me.CalculationGrid.MasterGridViewTemplate.ShowGroupedColumns = True
        Me.CalculationGrid.MasterGridViewTemplate.ShowRowHeaderColumn = False
        Me.CalculationGrid.Name = "CalculationGrid"
        Me.CalculationGrid.RootElement.ForeColor = System.Drawing.Color.Black
        Me.CalculationGrid.ShowGroupPanel = False
        Me.CalculationGrid.Size = New System.Drawing.Size(805, 202)
        Me.CalculationGrid.TabIndex = 30
        Me.CalculationGrid.ThemeName = "SELDENIX_FICAT"
        '
        'AddFuelButton
        '
        Me.AddFuelButton.Location = New System.Drawing.Point(0, 0)
        Me.AddFuelButton.Name = "AddFuelButton"
        Me.AddFuelButton.Size = New System.Drawing.Size(75, 23)
        Me.AddFuelButton.TabIndex = 0
        '
        'RadThemeManager1
        '
        ThemeSource1.StorageType = Telerik.WinControls.ThemeStorageType.Resources
        ThemeSource1.ThemeLocation = "CarbonModeling.Narrow.xml"
        Me.RadThemeManager1.LoadedThemes.AddRange(New Telerik.WinControls.ThemeSource() {ThemeSource1})
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(583, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(223, 16)
        Me.Label4.TabIndex = 34
        Me.Label4.Text = "Double-click on a row below to edit the data."
        '
        'ChemicalMenu
        '
        Me.ChemicalMenu.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChemicalMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddFuelMenu, Me.DeleteChemicalMenu})
        Me.ChemicalMenu.Location = New System.Drawing.Point(0, 0)
        Me.ChemicalMenu.Name = "ChemicalMenu"
        Me.ChemicalMenu.Size = New System.Drawing.Size(809, 24)
        Me.ChemicalMenu.TabIndex = 55
        Me.ChemicalMenu.Text = "MenuStrip1"
        '
        'AddFuelMenu
        '
        Me.AddFuelMenu.Name = "AddFuelMenu"
        Me.AddFuelMenu.Size = New System.Drawing.Size(61, 20)
        Me.AddFuelMenu.Text = "Add Fuel"
        '
        'DeleteChemicalMenu
        '
        Me.DeleteChemicalMenu.Name = "DeleteChemicalMenu"
        Me.DeleteChemicalMenu.Size = New System.Drawing.Size(73, 20)
        Me.DeleteChemicalMenu.Text = "Delete Fuel"
        '
        'EmissionsManufacturingDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(809, 227)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.CalculationGrid)
        Me.Controls.Add(Me.ChemicalMenu)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EmissionsManufacturingDetail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "GHG Calculator"
        CType(Me.CalculationGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CalculationGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ChemicalMenu.ResumeLayout(False)
        Me.ChemicalMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CalculationGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents AddFuelButton As System.Windows.Forms.Button
    Friend WithEvents RadThemeManager1 As Telerik.WinControls.RadThemeManager
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ChemicalMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents AddFuelMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteChemicalMenu As System.Windows.Forms.ToolStripMenuItem
End Class
