<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Uncertainty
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
        Me.UncertaintyGrid = New Telerik.WinControls.UI.RadGridView
        Me.GridViewTemplate1 = New Telerik.WinControls.UI.GridViewTemplate
        Me.RadThemeManager1 = New Telerik.WinControls.RadThemeManager
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.MainMenu.SuspendLayout()
        CType(Me.UncertaintyGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UncertaintyGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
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
        'UncertaintyGrid
        '
        Me.UncertaintyGrid.AutoSize = False
        Me.UncertaintyGrid.BackColor = System.Drawing.Color.Beige
        Me.UncertaintyGrid.Location = New System.Drawing.Point(3, 40)
        '
        '
        '
        Me.UncertaintyGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.UncertaintyGrid.MasterGridViewTemplate.AllowColumnChooser = False
        Me.UncertaintyGrid.MasterGridViewTemplate.AllowColumnHeaderContextMenu = False
        Me.UncertaintyGrid.MasterGridViewTemplate.AllowColumnReorder = False
        Me.UncertaintyGrid.MasterGridViewTemplate.AllowDeleteRow = False
        Me.UncertaintyGrid.MasterGridViewTemplate.AllowDragToGroup = False
        Me.UncertaintyGrid.MasterGridViewTemplate.AllowNaturalSort = False
        Me.UncertaintyGrid.MasterGridViewTemplate.AllowRowResize = False
        Me.UncertaintyGrid.MasterGridViewTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        Me.UncertaintyGrid.MasterGridViewTemplate.ChildGridViewTemplates.AddRange(New Telerik.WinControls.UI.GridViewTemplate() {Me.GridViewTemplate1, Me.GridViewTemplate1})
        Me.UncertaintyGrid.MasterGridViewTemplate.EnableSorting = False
        Me.UncertaintyGrid.MasterGridViewTemplate.ShowFilteringRow = False
        Me.UncertaintyGrid.MasterGridViewTemplate.ShowRowHeaderColumn = False
        Me.UncertaintyGrid.Name = "UncertaintyGrid"
        Me.UncertaintyGrid.ShowGroupPanel = False
        Me.UncertaintyGrid.Size = New System.Drawing.Size(794, 360)
        Me.UncertaintyGrid.TabIndex = 52
        Me.UncertaintyGrid.ThemeName = "SELDENIX_FICAT"
        '
        'GridViewTemplate1
        '
        Me.GridViewTemplate1.ShowFilteringRow = False
        '
        'RadThemeManager1
        '
        ThemeSource1.StorageType = Telerik.WinControls.ThemeStorageType.Resource
        ThemeSource1.ThemeLocation = "CarbonModeling.Narrow.xml"
        Me.RadThemeManager1.LoadedThemes.AddRange(New Telerik.WinControls.ThemeSource() {ThemeSource1})
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(486, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(307, 27)
        Me.Label4.TabIndex = 54
        Me.Label4.Text = "To update the uncertainty data, use the 'Selected  Multipliers' columns and set t" & _
            "he minimum and maximum values."
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.UncertaintyGrid)
        Me.Panel1.Location = New System.Drawing.Point(0, 27)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(800, 504)
        Me.Panel1.TabIndex = 55
        '
        'Uncertainty
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.MainMenu)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "Uncertainty"
        Me.Size = New System.Drawing.Size(800, 630)
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        CType(Me.UncertaintyGrid.MasterGridViewTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UncertaintyGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IntroductionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UncertaintyGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadThemeManager1 As Telerik.WinControls.RadThemeManager
    Friend WithEvents GridViewTemplate1 As Telerik.WinControls.UI.GridViewTemplate
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents NotesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
