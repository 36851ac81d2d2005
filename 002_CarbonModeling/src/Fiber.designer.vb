<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Fiber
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
    Dim ThemeSource1 As Telerik.WinControls.ThemeSource = New Telerik.WinControls.ThemeSource
    Me.Label1 = New System.Windows.Forms.Label
    Me.MainMenu = New System.Windows.Forms.MenuStrip
    Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
    Me.IntroductionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
    Me.NotesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
    Me.FiberGrid = New Telerik.WinControls.UI.RadGridView
    Me.DirectTotalLabel = New System.Windows.Forms.Label
    Me.Label11 = New System.Windows.Forms.Label
    Me.IndirectTotalLabel = New System.Windows.Forms.Label
    Me.GrandTotalLabel = New System.Windows.Forms.Label
    Me.Label9 = New System.Windows.Forms.Label
    Me.Label2 = New System.Windows.Forms.Label
    Me.RadThemeManager1 = New Telerik.WinControls.RadThemeManager
    Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
    Me.MainMenu.SuspendLayout()
    CType(Me.FiberGrid, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.FiberGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SplitContainer1.Panel1.SuspendLayout()
    Me.SplitContainer1.Panel2.SuspendLayout()
    Me.SplitContainer1.SuspendLayout()
    Me.SuspendLayout()
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(3, 0)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(85, 13)
    Me.Label1.TabIndex = 31
    Me.Label1.Text = "Fiber Production"
    '
    'MainMenu
    '
    Me.MainMenu.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem, Me.NotesToolStripMenuItem1})
    Me.MainMenu.Location = New System.Drawing.Point(0, 0)
    Me.MainMenu.Name = "MainMenu"
    Me.MainMenu.Size = New System.Drawing.Size(800, 24)
    Me.MainMenu.TabIndex = 50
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
    'FiberGrid
    '
    Me.FiberGrid.AutoSize = False
    Me.FiberGrid.Location = New System.Drawing.Point(3, 3)
    '
    '
    '
    Me.FiberGrid.MasterGridViewTemplate.AllowAddNewRow = False
    Me.FiberGrid.MasterGridViewTemplate.AllowCellContextMenu = False
    Me.FiberGrid.MasterGridViewTemplate.AllowColumnChooser = False
    Me.FiberGrid.MasterGridViewTemplate.AllowColumnHeaderContextMenu = False
    Me.FiberGrid.MasterGridViewTemplate.AllowColumnReorder = False
    Me.FiberGrid.MasterGridViewTemplate.AllowDeleteRow = False
    Me.FiberGrid.MasterGridViewTemplate.AllowDragToGroup = False
    Me.FiberGrid.MasterGridViewTemplate.AllowNaturalSort = False
    Me.FiberGrid.MasterGridViewTemplate.AllowRowResize = False
    Me.FiberGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
    Me.FiberGrid.MasterGridViewTemplate.EnableGrouping = False
    Me.FiberGrid.MasterGridViewTemplate.ShowGroupedColumns = True
    Me.FiberGrid.MasterGridViewTemplate.ShowRowHeaderColumn = False
    Me.FiberGrid.Name = "FiberGrid"
    Me.FiberGrid.ShowGroupPanel = False
    Me.FiberGrid.ShowItemToolTips = False
    Me.FiberGrid.Size = New System.Drawing.Size(791, 333)
    Me.FiberGrid.TabIndex = 51
    Me.FiberGrid.ThemeName = "SELDENIX_FICAT"
    '
    'DirectTotalLabel
    '
    Me.DirectTotalLabel.AutoSize = True
    Me.DirectTotalLabel.BackColor = System.Drawing.Color.Transparent
    Me.DirectTotalLabel.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.DirectTotalLabel.ForeColor = System.Drawing.Color.Black
    Me.DirectTotalLabel.Location = New System.Drawing.Point(151, 0)
    Me.DirectTotalLabel.Name = "DirectTotalLabel"
    Me.DirectTotalLabel.Size = New System.Drawing.Size(30, 15)
    Me.DirectTotalLabel.TabIndex = 59
    Me.DirectTotalLabel.Text = "0.000"
    '
    'Label11
    '
    Me.Label11.AutoSize = True
    Me.Label11.BackColor = System.Drawing.Color.Transparent
    Me.Label11.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label11.ForeColor = System.Drawing.Color.Black
    Me.Label11.Location = New System.Drawing.Point(3, 0)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(142, 15)
    Me.Label11.TabIndex = 58
    Me.Label11.Text = "Direct Total  (tonnes CO2 eq./yr)"
    '
    'IndirectTotalLabel
    '
    Me.IndirectTotalLabel.AutoSize = True
    Me.IndirectTotalLabel.BackColor = System.Drawing.Color.Transparent
    Me.IndirectTotalLabel.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.IndirectTotalLabel.ForeColor = System.Drawing.Color.Black
    Me.IndirectTotalLabel.Location = New System.Drawing.Point(438, 0)
    Me.IndirectTotalLabel.Name = "IndirectTotalLabel"
    Me.IndirectTotalLabel.Size = New System.Drawing.Size(30, 15)
    Me.IndirectTotalLabel.TabIndex = 57
    Me.IndirectTotalLabel.Text = "0.000"
    '
    'GrandTotalLabel
    '
    Me.GrandTotalLabel.AutoSize = True
    Me.GrandTotalLabel.BackColor = System.Drawing.Color.Transparent
    Me.GrandTotalLabel.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.GrandTotalLabel.ForeColor = System.Drawing.Color.Black
    Me.GrandTotalLabel.Location = New System.Drawing.Point(676, 0)
    Me.GrandTotalLabel.Name = "GrandTotalLabel"
    Me.GrandTotalLabel.Size = New System.Drawing.Size(30, 15)
    Me.GrandTotalLabel.TabIndex = 55
    Me.GrandTotalLabel.Text = "0.000"
    '
    'Label9
    '
    Me.Label9.AutoSize = True
    Me.Label9.BackColor = System.Drawing.Color.Transparent
    Me.Label9.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label9.ForeColor = System.Drawing.Color.Black
    Me.Label9.Location = New System.Drawing.Point(284, 0)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(148, 15)
    Me.Label9.TabIndex = 56
    Me.Label9.Text = "Indirect Total  (tonnes CO2 eq./yr)"
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.BackColor = System.Drawing.Color.Transparent
    Me.Label2.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.ForeColor = System.Drawing.Color.Black
    Me.Label2.Location = New System.Drawing.Point(526, 0)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(144, 15)
    Me.Label2.TabIndex = 54
    Me.Label2.Text = "Grand Total  (tonnes CO2 eq./yr)"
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
    Me.SplitContainer1.Panel1.AutoScroll = True
    Me.SplitContainer1.Panel1.Controls.Add(Me.FiberGrid)
    '
    'SplitContainer1.Panel2
    '
    Me.SplitContainer1.Panel2.Controls.Add(Me.Label11)
    Me.SplitContainer1.Panel2.Controls.Add(Me.DirectTotalLabel)
    Me.SplitContainer1.Panel2.Controls.Add(Me.Label2)
    Me.SplitContainer1.Panel2.Controls.Add(Me.Label9)
    Me.SplitContainer1.Panel2.Controls.Add(Me.GrandTotalLabel)
    Me.SplitContainer1.Panel2.Controls.Add(Me.IndirectTotalLabel)
    Me.SplitContainer1.Size = New System.Drawing.Size(800, 457)
    Me.SplitContainer1.SplitterDistance = 364
    Me.SplitContainer1.TabIndex = 60
    '
    'Fiber
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.Color.White
    Me.Controls.Add(Me.SplitContainer1)
    Me.Controls.Add(Me.MainMenu)
    Me.Controls.Add(Me.Label1)
    Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Name = "Fiber"
    Me.Size = New System.Drawing.Size(800, 590)
    Me.MainMenu.ResumeLayout(False)
    Me.MainMenu.PerformLayout()
    CType(Me.FiberGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.FiberGrid, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SplitContainer1.Panel1.ResumeLayout(False)
    Me.SplitContainer1.Panel2.ResumeLayout(False)
    Me.SplitContainer1.Panel2.PerformLayout()
    Me.SplitContainer1.ResumeLayout(False)
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
  Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents IntroductionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents FiberGrid As Telerik.WinControls.UI.RadGridView
  Friend WithEvents RadThemeManager1 As Telerik.WinControls.RadThemeManager
  Friend WithEvents GrandTotalLabel As System.Windows.Forms.Label
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents DirectTotalLabel As System.Windows.Forms.Label
  Friend WithEvents Label11 As System.Windows.Forms.Label
  Friend WithEvents IndirectTotalLabel As System.Windows.Forms.Label
  Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents NotesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
End Class
