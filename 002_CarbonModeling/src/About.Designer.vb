<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class About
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(About))
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim ThemeSource1 As Telerik.WinControls.ThemeSource = New Telerik.WinControls.ThemeSource()
        Me.RadTabStrip1 = New Telerik.WinControls.UI.RadTabStrip()
        Me.FicatTabItem = New Telerik.WinControls.UI.TabItem()
        Me.LabelCopyright = New System.Windows.Forms.Label()
        Me.LabelVersion = New System.Windows.Forms.Label()
        Me.HistoryTabItem = New Telerik.WinControls.UI.TabItem()
        Me.HistoryGrid = New Telerik.WinControls.UI.RadGridView()
        Me.RadThemeManager1 = New Telerik.WinControls.RadThemeManager()
        Me.OKButton = New Telerik.WinControls.UI.RadButton()
        CType(Me.RadTabStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadTabStrip1.SuspendLayout()
        Me.FicatTabItem.ContentPanel.SuspendLayout()
        Me.HistoryTabItem.ContentPanel.SuspendLayout()
        CType(Me.HistoryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HistoryGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OKButton, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadTabStrip1
        '
        Me.RadTabStrip1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.RadTabStrip1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.RadTabStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.RadTabStrip1.ForeColor = System.Drawing.Color.Black
        Me.RadTabStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.FicatTabItem, Me.HistoryTabItem})
        Me.RadTabStrip1.ItemsOffset = 0
        Me.RadTabStrip1.Location = New System.Drawing.Point(0, 0)
        Me.RadTabStrip1.Name = "RadTabStrip1"
        Me.RadTabStrip1.RootElement.ForeColor = System.Drawing.Color.Black
        Me.RadTabStrip1.ScrollOffsetStep = 5
        Me.RadTabStrip1.Size = New System.Drawing.Size(692, 455)
        Me.RadTabStrip1.TabIndex = 0
        Me.RadTabStrip1.TabScrollButtonsPosition = Telerik.WinControls.UI.TabScrollButtonsPosition.RightBottom
        Me.RadTabStrip1.Text = "RadTabStrip1"
        Me.RadTabStrip1.ThemeName = "SELDENIX_FICAT"
        '
        'FicatTabItem
        '
        Me.FicatTabItem.Alignment = System.Drawing.ContentAlignment.BottomLeft
        Me.FicatTabItem.CanFocus = True
        Me.FicatTabItem.Class = "TabItem"
        Me.FicatTabItem.ContentPanel.BackColor = System.Drawing.Color.Transparent
        Me.FicatTabItem.ContentPanel.BackgroundImage = CType(resources.GetObject("FicatTabItem.ContentPanel.BackgroundImage"), System.Drawing.Image)
        Me.FicatTabItem.ContentPanel.CausesValidation = True
        Me.FicatTabItem.ContentPanel.Controls.Add(Me.LabelCopyright)
        Me.FicatTabItem.ContentPanel.Controls.Add(Me.LabelVersion)
        Me.FicatTabItem.ContentPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FicatTabItem.ContentPanel.ForeColor = System.Drawing.Color.Black
        Me.FicatTabItem.IsSelected = True
        Me.FicatTabItem.Name = "FicatTabItem"
        Me.FicatTabItem.StretchHorizontally = False
        Me.FicatTabItem.Text = "About FICAT"
        '
        'LabelCopyright
        '
        Me.LabelCopyright.AutoSize = True
        Me.LabelCopyright.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyright.ForeColor = System.Drawing.Color.White
        Me.LabelCopyright.Location = New System.Drawing.Point(482, 411)
        Me.LabelCopyright.Name = "LabelCopyright"
        Me.LabelCopyright.Size = New System.Drawing.Size(62, 13)
        Me.LabelCopyright.TabIndex = 2
        Me.LabelCopyright.Text = "Copyright"
        '
        'LabelVersion
        '
        Me.LabelVersion.AutoSize = True
        Me.LabelVersion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVersion.ForeColor = System.Drawing.Color.White
        Me.LabelVersion.Location = New System.Drawing.Point(4, 411)
        Me.LabelVersion.Name = "LabelVersion"
        Me.LabelVersion.Size = New System.Drawing.Size(145, 13)
        Me.LabelVersion.TabIndex = 1
        Me.LabelVersion.Text = "Version {0}.{1}.{2}.{3}"
        '
        'HistoryTabItem
        '
        Me.HistoryTabItem.Alignment = System.Drawing.ContentAlignment.BottomLeft
        Me.HistoryTabItem.CanFocus = True
        Me.HistoryTabItem.Class = "TabItem"
        Me.HistoryTabItem.ContentPanel.BackColor = System.Drawing.Color.Transparent
        Me.HistoryTabItem.ContentPanel.CausesValidation = True
        Me.HistoryTabItem.ContentPanel.Controls.Add(Me.HistoryGrid)
        Me.HistoryTabItem.ContentPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HistoryTabItem.ContentPanel.ForeColor = System.Drawing.Color.Black
        Me.HistoryTabItem.Name = "HistoryTabItem"
        Me.HistoryTabItem.StretchHorizontally = False
        Me.HistoryTabItem.Text = "Version History"
        '
        'HistoryGrid
        '
        Me.HistoryGrid.AutoScroll = True
        Me.HistoryGrid.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HistoryGrid.ForeColor = System.Drawing.Color.Black
        Me.HistoryGrid.Location = New System.Drawing.Point(4, 4)
        '
        'HistoryGrid.MasterGridViewTemplate
        '
        Me.HistoryGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.HistoryGrid.MasterGridViewTemplate.AllowColumnChooser = False
        Me.HistoryGrid.MasterGridViewTemplate.AllowColumnHeaderContextMenu = False
        Me.HistoryGrid.MasterGridViewTemplate.AllowColumnReorder = False
        Me.HistoryGrid.MasterGridViewTemplate.AllowDeleteRow = False
        Me.HistoryGrid.MasterGridViewTemplate.AllowDragToGroup = False
        Me.HistoryGrid.MasterGridViewTemplate.AllowRowResize = False
        Me.HistoryGrid.MasterGridViewTemplate.AutoExpandGroups = True
        Me.HistoryGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.FieldAlias = "Version"
        GridViewTextBoxColumn1.FieldName = "Version"
        GridViewTextBoxColumn1.HeaderText = "Version"
        GridViewTextBoxColumn1.MaxWidth = 100
        GridViewTextBoxColumn1.MinWidth = 100
        GridViewTextBoxColumn1.UniqueName = "Version"
        GridViewTextBoxColumn1.Width = 100
        GridViewTextBoxColumn2.FieldAlias = "Description"
        GridViewTextBoxColumn2.FieldName = "Description"
        GridViewTextBoxColumn2.HeaderText = "Description"
        GridViewTextBoxColumn2.UniqueName = "Description"
        GridViewTextBoxColumn2.Width = 580
        Me.HistoryGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn1)
        Me.HistoryGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn2)
        Me.HistoryGrid.MasterGridViewTemplate.ShowGroupedColumns = True
        Me.HistoryGrid.MasterGridViewTemplate.ShowRowHeaderColumn = False
        Me.HistoryGrid.Name = "HistoryGrid"
        Me.HistoryGrid.RootElement.ForeColor = System.Drawing.Color.Black
        Me.HistoryGrid.ShowGroupPanel = False
        Me.HistoryGrid.Size = New System.Drawing.Size(685, 419)
        Me.HistoryGrid.TabIndex = 26
        Me.HistoryGrid.Text = "RadGridView1"
        Me.HistoryGrid.ThemeName = "SELDENIX_FICAT"
        '
        'RadThemeManager1
        '
        ThemeSource1.StorageType = Telerik.WinControls.ThemeStorageType.EmbeddedFile
        ThemeSource1.ThemeLocation = "CarbonModeling.Narrow.xml"
        Me.RadThemeManager1.LoadedThemes.AddRange(New Telerik.WinControls.ThemeSource() {ThemeSource1})
        '
        'OKButton
        '
        Me.OKButton.Location = New System.Drawing.Point(631, 456)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(60, 27)
        Me.OKButton.TabIndex = 55
        Me.OKButton.Text = "OK"
        Me.OKButton.ThemeName = "SELDENIX_FICAT"
        '
        'About
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(692, 485)
        Me.Controls.Add(Me.OKButton)
        Me.Controls.Add(Me.RadTabStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "About"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About"
        CType(Me.RadTabStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadTabStrip1.ResumeLayout(False)
        Me.FicatTabItem.ContentPanel.ResumeLayout(False)
        Me.FicatTabItem.ContentPanel.PerformLayout()
        Me.HistoryTabItem.ContentPanel.ResumeLayout(False)
        Me.HistoryTabItem.ContentPanel.PerformLayout()
        CType(Me.HistoryGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HistoryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OKButton, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadTabStrip1 As Telerik.WinControls.UI.RadTabStrip
    Friend WithEvents FicatTabItem As Telerik.WinControls.UI.TabItem
    Friend WithEvents HistoryTabItem As Telerik.WinControls.UI.TabItem
    Friend WithEvents RadThemeManager1 As Telerik.WinControls.RadThemeManager
    Friend WithEvents LabelCopyright As System.Windows.Forms.Label
    Friend WithEvents LabelVersion As System.Windows.Forms.Label
    Friend WithEvents OKButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents HistoryGrid As Telerik.WinControls.UI.RadGridView

End Class
