<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BiomassPopup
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
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim ThemeSource1 As Telerik.WinControls.ThemeSource = New Telerik.WinControls.ThemeSource()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BiomassPopup))
        Me.ProductsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.RadThemeManager1 = New Telerik.WinControls.RadThemeManager()
        CType(Me.ProductsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProductsGridView.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ProductsGridView
        '
        Me.ProductsGridView.AutoScroll = True
        Me.ProductsGridView.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProductsGridView.Location = New System.Drawing.Point(1, 2)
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
        Me.ProductsGridView.MasterGridViewTemplate.AllowRowResize = False
        Me.ProductsGridView.MasterGridViewTemplate.AutoExpandGroups = True
        Me.ProductsGridView.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.FieldName = "0"
        GridViewTextBoxColumn1.HeaderText = "Source description"
        GridViewTextBoxColumn1.UniqueName = "0"
        GridViewTextBoxColumn1.Width = 162
        GridViewTextBoxColumn1.WrapText = True
        GridViewTextBoxColumn2.FieldName = "1"
        GridViewTextBoxColumn2.HeaderText = "Source emission type"
        GridViewTextBoxColumn2.UniqueName = "1"
        GridViewTextBoxColumn2.Width = 162
        GridViewTextBoxColumn3.FieldName = "2"
        GridViewTextBoxColumn3.HeaderText = "Sum quantity of fuels burned (GJ LHV/yr)"
        GridViewTextBoxColumn3.UniqueName = "2"
        GridViewTextBoxColumn3.Width = 162
        GridViewTextBoxColumn4.FieldName = "3"
        GridViewTextBoxColumn4.HeaderText = "Sum CO2 (tonnes/yr)"
        GridViewTextBoxColumn4.UniqueName = "3"
        GridViewTextBoxColumn4.Width = 162
        Me.ProductsGridView.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn1)
        Me.ProductsGridView.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn2)
        Me.ProductsGridView.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn3)
        Me.ProductsGridView.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn4)
        Me.ProductsGridView.MasterGridViewTemplate.ShowGroupedColumns = True
        Me.ProductsGridView.MasterGridViewTemplate.ShowRowHeaderColumn = False
        Me.ProductsGridView.Name = "ProductsGridView"
        Me.ProductsGridView.ShowGroupPanel = False
        Me.ProductsGridView.Size = New System.Drawing.Size(651, 230)
        Me.ProductsGridView.TabIndex = 27
        Me.ProductsGridView.Text = "RadGridView1"
        Me.ProductsGridView.ThemeName = "Narrow"
        '
        'RadThemeManager1
        '
        ThemeSource1.StorageType = Telerik.WinControls.ThemeStorageType.EmbeddedFile
        ThemeSource1.ThemeLocation = "CarbonModeling.Narrow.xml"
        Me.RadThemeManager1.LoadedThemes.AddRange(New Telerik.WinControls.ThemeSource() {ThemeSource1})
        '
        'BiomassPopup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(664, 234)
        Me.Controls.Add(Me.ProductsGridView)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BiomassPopup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Biomass"
        CType(Me.ProductsGridView.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProductsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ProductsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadThemeManager1 As Telerik.WinControls.RadThemeManager
End Class
