<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WoodProdutionCalculator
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
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn3 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn4 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn5 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewComboBoxColumn1 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn6 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn7 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn8 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn9 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Me.RadTabStrip1 = New Telerik.WinControls.UI.RadTabStrip()
        Me.Step1 = New Telerik.WinControls.UI.TabItem()
        Me.Step2 = New Telerik.WinControls.UI.TabItem()
        Me.Step3 = New Telerik.WinControls.UI.TabItem()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TotalEmissionsLabel = New System.Windows.Forms.Label()
        Me.EmissionLabel = New System.Windows.Forms.Label()
        Me.FuelEmissionsLabel = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.FireEmissionsLabel = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ChemicalEmissionsLabel = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.BurnTypeComboBox = New System.Windows.Forms.ComboBox()
        Me.ChemicalMenu = New System.Windows.Forms.MenuStrip()
        Me.AddChemicalMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteChemicalMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.FuelGrid = New Telerik.WinControls.UI.RadGridView()
        Me.FireGrid = New Telerik.WinControls.UI.RadGridView()
        Me.GHGGrid = New Telerik.WinControls.UI.RadGridView()
        Me.ChemicalGrid = New Telerik.WinControls.UI.RadGridView()
        CType(Me.RadTabStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadTabStrip1.SuspendLayout()
        Me.ChemicalMenu.SuspendLayout()
        CType(Me.FuelGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FuelGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FireGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FireGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GHGGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GHGGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChemicalGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChemicalGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadTabStrip1
        '
        Me.RadTabStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.Step1, Me.Step2, Me.Step3})
        Me.RadTabStrip1.Location = New System.Drawing.Point(0, 0)
        Me.RadTabStrip1.Name = "RadTabStrip1"
        Me.RadTabStrip1.Size = New System.Drawing.Size(784, 450)
        Me.RadTabStrip1.TabIndex = 0
        Me.RadTabStrip1.ThemeName = "SELDENIX_FICAT"
        '
        'Step1
        '
        Me.Step1.ContentPanel.Controls.Add(Me.Label28)
        Me.Step1.ContentPanel.Controls.Add(Me.FuelGrid)
        Me.Step1.Name = "Step1"
        Me.Step1.Text = "Step 1 - Fossil fuel"
        '
        'Step2
        '
        Me.Step2.ContentPanel.Controls.Add(Me.Label1)
        Me.Step2.ContentPanel.Controls.Add(Me.BurnTypeComboBox)
        Me.Step2.ContentPanel.Controls.Add(Me.FireGrid)
        Me.Step2.ContentPanel.Controls.Add(Me.GHGGrid)
        Me.Step2.Name = "Step2"
        Me.Step2.Text = "Step 2 - Fire"
        '
        'Step3
        '
        Me.Step3.ContentPanel.Controls.Add(Me.Label2)
        Me.Step3.ContentPanel.Controls.Add(Me.ChemicalMenu)
        Me.Step3.ContentPanel.Controls.Add(Me.ChemicalGrid)
        Me.Step3.Name = "Step3"
        Me.Step3.Text = "Step 3 - Chemicals"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(20, 10)
        Me.Label28.Name = "Label28"
        Me.Label28.Text = "Fuel used in forestry operations per cubic meter of wood, and its emission factors. Enter the values used in the right-hand column."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Burn type"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Chemicals (fertilizers, herbicides, pesticides) used in forestry operations, with their upstream emissions."
        '
        'TotalEmissionsLabel
        '
        Me.TotalEmissionsLabel.AutoSize = True
        Me.TotalEmissionsLabel.Location = New System.Drawing.Point(300, 520)
        Me.TotalEmissionsLabel.Name = "TotalEmissionsLabel"
        Me.TotalEmissionsLabel.Text = "0"
        '
        'EmissionLabel
        '
        Me.EmissionLabel.AutoSize = True
        Me.EmissionLabel.Location = New System.Drawing.Point(20, 520)
        Me.EmissionLabel.Name = "EmissionLabel"
        Me.EmissionLabel.Text = "Total emissions (tonnes CO2 eq./yr):"
        '
        'FuelEmissionsLabel
        '
        Me.FuelEmissionsLabel.AutoSize = True
        Me.FuelEmissionsLabel.Location = New System.Drawing.Point(300, 460)
        Me.FuelEmissionsLabel.Name = "FuelEmissionsLabel"
        Me.FuelEmissionsLabel.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 460)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Fossil fuel emissions (tonnes CO2 eq./yr):"
        '
        'FireEmissionsLabel
        '
        Me.FireEmissionsLabel.AutoSize = True
        Me.FireEmissionsLabel.Location = New System.Drawing.Point(300, 480)
        Me.FireEmissionsLabel.Name = "FireEmissionsLabel"
        Me.FireEmissionsLabel.Text = "0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 480)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Fire emissions (tonnes CO2 eq./yr):"
        '
        'ChemicalEmissionsLabel
        '
        Me.ChemicalEmissionsLabel.AutoSize = True
        Me.ChemicalEmissionsLabel.Location = New System.Drawing.Point(300, 500)
        Me.ChemicalEmissionsLabel.Name = "ChemicalEmissionsLabel"
        Me.ChemicalEmissionsLabel.Text = "0"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 500)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Chemical emissions (tonnes CO2 eq./yr):"
        '
        'BurnTypeComboBox
        '
        Me.BurnTypeComboBox.DisplayMember = "Description"
        Me.BurnTypeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BurnTypeComboBox.Location = New System.Drawing.Point(100, 9)
        Me.BurnTypeComboBox.Name = "BurnTypeComboBox"
        Me.BurnTypeComboBox.Size = New System.Drawing.Size(300, 21)
        Me.BurnTypeComboBox.ValueMember = "LookupID"
        '
        'ChemicalMenu
        '
        Me.ChemicalMenu.Dock = System.Windows.Forms.DockStyle.None
        Me.ChemicalMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddChemicalMenu, Me.DeleteChemicalMenu})
        Me.ChemicalMenu.Location = New System.Drawing.Point(20, 30)
        Me.ChemicalMenu.Name = "ChemicalMenu"
        Me.ChemicalMenu.Size = New System.Drawing.Size(740, 24)
        Me.ChemicalMenu.Text = "ChemicalMenu"
        '
        'AddChemicalMenu
        '
        Me.AddChemicalMenu.Name = "AddChemicalMenu"
        Me.AddChemicalMenu.Text = "Add Chemical"
        '
        'DeleteChemicalMenu
        '
        Me.DeleteChemicalMenu.Name = "DeleteChemicalMenu"
        Me.DeleteChemicalMenu.Text = "Delete Chemical"
        '
        'FuelGrid
        '
        Me.FuelGrid.Location = New System.Drawing.Point(20, 40)
        Me.FuelGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.FuelGrid.MasterGridViewTemplate.AllowDeleteRow = False
        Me.FuelGrid.MasterGridViewTemplate.AllowNaturalSort = False
        Me.FuelGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.HeaderText = "Fossil fuel used in forestry operations"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.UniqueName = "Description"
        GridViewTextBoxColumn1.Width = 360
        GridViewTextBoxColumn1.WrapText = True
        GridViewTextBoxColumn2.HeaderText = "Default value"
        GridViewTextBoxColumn2.ReadOnly = True
        GridViewTextBoxColumn2.UniqueName = "DefaultValue"
        GridViewTextBoxColumn2.Width = 90
        GridViewTextBoxColumn2.WrapText = True
        GridViewDecimalColumn1.DataType = GetType(Decimal)
        GridViewDecimalColumn1.HeaderText = "Value used"
        GridViewDecimalColumn1.UniqueName = "UserValue"
        GridViewDecimalColumn1.Width = 90
        GridViewDecimalColumn1.WrapText = True
        Me.FuelGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn1)
        Me.FuelGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn2)
        Me.FuelGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn1)
        Me.FuelGrid.MasterGridViewTemplate.EnableGrouping = False
        Me.FuelGrid.MasterGridViewTemplate.ShowRowHeaderColumn = False
        Me.FuelGrid.Name = "FuelGrid"
        Me.FuelGrid.ShowGroupPanel = False
        Me.FuelGrid.Size = New System.Drawing.Size(740, 250)
        Me.FuelGrid.ThemeName = "SELDENIX_FICAT"
        '
        'FireGrid
        '
        Me.FireGrid.Location = New System.Drawing.Point(20, 40)
        Me.FireGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.FireGrid.MasterGridViewTemplate.AllowDeleteRow = False
        Me.FireGrid.MasterGridViewTemplate.AllowNaturalSort = False
        Me.FireGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn3.HeaderText = "Fire: biomass burned on site"
        GridViewTextBoxColumn3.ReadOnly = True
        GridViewTextBoxColumn3.UniqueName = "Description"
        GridViewTextBoxColumn3.Width = 360
        GridViewTextBoxColumn3.WrapText = True
        GridViewTextBoxColumn4.HeaderText = "Default value"
        GridViewTextBoxColumn4.ReadOnly = True
        GridViewTextBoxColumn4.UniqueName = "DefaultValue"
        GridViewTextBoxColumn4.Width = 90
        GridViewTextBoxColumn4.WrapText = True
        GridViewDecimalColumn2.DataType = GetType(Decimal)
        GridViewDecimalColumn2.HeaderText = "Value used"
        GridViewDecimalColumn2.UniqueName = "UserValue"
        GridViewDecimalColumn2.Width = 90
        GridViewDecimalColumn2.WrapText = True
        Me.FireGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn3)
        Me.FireGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn4)
        Me.FireGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn2)
        Me.FireGrid.MasterGridViewTemplate.EnableGrouping = False
        Me.FireGrid.MasterGridViewTemplate.ShowRowHeaderColumn = False
        Me.FireGrid.Name = "FireGrid"
        Me.FireGrid.ShowGroupPanel = False
        Me.FireGrid.Size = New System.Drawing.Size(740, 230)
        Me.FireGrid.ThemeName = "SELDENIX_FICAT"
        '
        'GHGGrid
        '
        Me.GHGGrid.Location = New System.Drawing.Point(20, 280)
        Me.GHGGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.GHGGrid.MasterGridViewTemplate.AllowDeleteRow = False
        Me.GHGGrid.MasterGridViewTemplate.AllowNaturalSort = False
        Me.GHGGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn5.HeaderText = "Greenhouse gases from burning"
        GridViewTextBoxColumn5.ReadOnly = True
        GridViewTextBoxColumn5.UniqueName = "Description"
        GridViewTextBoxColumn5.Width = 250
        GridViewTextBoxColumn5.WrapText = True
        GridViewDecimalColumn3.DataType = GetType(Decimal)
        GridViewDecimalColumn3.HeaderText = "CH4"
        GridViewDecimalColumn3.UniqueName = "DefaultValue"
        GridViewDecimalColumn3.Width = 90
        GridViewDecimalColumn3.WrapText = True
        GridViewDecimalColumn4.DataType = GetType(Decimal)
        GridViewDecimalColumn4.HeaderText = "N2O"
        GridViewDecimalColumn4.UniqueName = "UserValue"
        GridViewDecimalColumn4.Width = 90
        GridViewDecimalColumn4.WrapText = True
        GridViewDecimalColumn5.DataType = GetType(Decimal)
        GridViewDecimalColumn5.HeaderText = "Total"
        GridViewDecimalColumn5.ReadOnly = True
        GridViewDecimalColumn5.UniqueName = "Total"
        GridViewDecimalColumn5.Width = 90
        GridViewDecimalColumn5.WrapText = True
        Me.GHGGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn5)
        Me.GHGGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn3)
        Me.GHGGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn4)
        Me.GHGGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn5)
        Me.GHGGrid.MasterGridViewTemplate.EnableGrouping = False
        Me.GHGGrid.MasterGridViewTemplate.ShowRowHeaderColumn = False
        Me.GHGGrid.Name = "GHGGrid"
        Me.GHGGrid.ShowGroupPanel = False
        Me.GHGGrid.Size = New System.Drawing.Size(740, 130)
        Me.GHGGrid.ThemeName = "SELDENIX_FICAT"
        '
        'ChemicalGrid
        '
        Me.ChemicalGrid.Location = New System.Drawing.Point(20, 60)
        Me.ChemicalGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.ChemicalGrid.MasterGridViewTemplate.AllowDeleteRow = False
        Me.ChemicalGrid.MasterGridViewTemplate.AllowNaturalSort = False
        Me.ChemicalGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewComboBoxColumn1.DisplayMember = Nothing
        GridViewComboBoxColumn1.FieldName = "Chemical"
        GridViewComboBoxColumn1.HeaderText = "Chemical"
        GridViewComboBoxColumn1.UniqueName = "Chemical"
        GridViewComboBoxColumn1.ValueMember = Nothing
        GridViewComboBoxColumn1.Width = 160
        GridViewComboBoxColumn1.WrapText = True
        GridViewTextBoxColumn6.FieldName = "Units"
        GridViewTextBoxColumn6.HeaderText = "Units"
        GridViewTextBoxColumn6.ReadOnly = True
        GridViewTextBoxColumn6.UniqueName = "Units"
        GridViewTextBoxColumn6.Width = 90
        GridViewTextBoxColumn6.WrapText = True
        GridViewDecimalColumn6.DataType = GetType(Decimal)
        GridViewDecimalColumn6.FieldName = "Quantity"
        GridViewDecimalColumn6.HeaderText = "Quantity applied per year"
        GridViewDecimalColumn6.UniqueName = "Quantity"
        GridViewDecimalColumn6.Width = 90
        GridViewDecimalColumn6.WrapText = True
        GridViewDecimalColumn7.DataType = GetType(Decimal)
        GridViewDecimalColumn7.FieldName = "DefaultEmissionFactor"
        GridViewDecimalColumn7.HeaderText = "Default upstream emission factor"
        GridViewDecimalColumn7.ReadOnly = True
        GridViewDecimalColumn7.UniqueName = "DefaultEmissionFactor"
        GridViewDecimalColumn7.Width = 90
        GridViewDecimalColumn7.WrapText = True
        GridViewDecimalColumn8.DataType = GetType(Decimal)
        GridViewDecimalColumn8.FieldName = "UpstreamEmissions"
        GridViewDecimalColumn8.HeaderText = "Upstream emission factor used"
        GridViewDecimalColumn8.UniqueName = "UpstreamEmissions"
        GridViewDecimalColumn8.Width = 90
        GridViewDecimalColumn8.WrapText = True
        GridViewDecimalColumn9.DataType = GetType(Decimal)
        GridViewDecimalColumn9.FieldName = "EmissionsCO2Eq"
        GridViewDecimalColumn9.HeaderText = "Emissions (tonnes CO2 eq./yr)"
        GridViewDecimalColumn9.ReadOnly = True
        GridViewDecimalColumn9.UniqueName = "EmissionsCO2Eq"
        GridViewDecimalColumn9.Width = 90
        GridViewDecimalColumn9.WrapText = True
        GridViewTextBoxColumn7.FieldName = "FiberProductionChemicalID"
        GridViewTextBoxColumn7.HeaderText = "FiberProductionChemicalID"
        GridViewTextBoxColumn7.IsVisible = False
        GridViewTextBoxColumn7.UniqueName = "FiberProductionChemicalID"
        GridViewTextBoxColumn7.Width = 100
        GridViewTextBoxColumn7.WrapText = True
        Me.ChemicalGrid.MasterGridViewTemplate.Columns.Add(GridViewComboBoxColumn1)
        Me.ChemicalGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn6)
        Me.ChemicalGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn6)
        Me.ChemicalGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn7)
        Me.ChemicalGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn8)
        Me.ChemicalGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn9)
        Me.ChemicalGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn7)
        Me.ChemicalGrid.MasterGridViewTemplate.EnableGrouping = False
        Me.ChemicalGrid.MasterGridViewTemplate.ShowRowHeaderColumn = False
        Me.ChemicalGrid.Name = "ChemicalGrid"
        Me.ChemicalGrid.ShowGroupPanel = False
        Me.ChemicalGrid.Size = New System.Drawing.Size(740, 340)
        Me.ChemicalGrid.ThemeName = "SELDENIX_FICAT"
        '
        'WoodProdutionCalculator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(784, 550)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.FuelEmissionsLabel)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.FireEmissionsLabel)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ChemicalEmissionsLabel)
        Me.Controls.Add(Me.EmissionLabel)
        Me.Controls.Add(Me.TotalEmissionsLabel)
        Me.Controls.Add(Me.RadTabStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "WoodProdutionCalculator"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Wood production calculator"
        CType(Me.FuelGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FuelGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FireGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FireGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GHGGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GHGGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChemicalGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChemicalGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ChemicalMenu.ResumeLayout(False)
        Me.ChemicalMenu.PerformLayout()
        CType(Me.RadTabStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadTabStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RadTabStrip1 As Telerik.WinControls.UI.RadTabStrip
    Friend WithEvents Step1 As Telerik.WinControls.UI.TabItem
    Friend WithEvents Step2 As Telerik.WinControls.UI.TabItem
    Friend WithEvents Step3 As Telerik.WinControls.UI.TabItem
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BurnTypeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ChemicalMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents AddChemicalMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteChemicalMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TotalEmissionsLabel As System.Windows.Forms.Label
    Friend WithEvents EmissionLabel As System.Windows.Forms.Label
    Friend WithEvents FuelEmissionsLabel As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents FireEmissionsLabel As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ChemicalEmissionsLabel As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents FuelGrid As Telerik.WinControls.UI.RadGridView
    Private WithEvents FireGrid As Telerik.WinControls.UI.RadGridView
    Private WithEvents GHGGrid As Telerik.WinControls.UI.RadGridView
    Private WithEvents ChemicalGrid As Telerik.WinControls.UI.RadGridView
End Class
