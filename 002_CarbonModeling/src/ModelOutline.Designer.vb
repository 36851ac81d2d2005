<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ModelOutline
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
        Me.components = New System.ComponentModel.Container()
        Me.RadMenu1 = New Telerik.WinControls.UI.RadMenu()
        Me.RadMenuItem1 = New Telerik.WinControls.UI.RadMenuItem()
        Me.MenuNew = New Telerik.WinControls.UI.RadMenuItem()
        Me.MenuOpen = New Telerik.WinControls.UI.RadMenuItem()
        Me.MenuSave = New Telerik.WinControls.UI.RadMenuItem()
        Me.MenuSaveAs = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItemExit = New Telerik.WinControls.UI.RadMenuItem()
        Me.MenuGWP = New Telerik.WinControls.UI.RadMenuItem()
        Me.UtilityItem = New Telerik.WinControls.UI.RadMenuItem()
        Me.UserItem = New Telerik.WinControls.UI.RadMenuItem()
        Me.DataLoaderItem = New Telerik.WinControls.UI.RadMenuItem()
        Me.HelpMenuItem = New Telerik.WinControls.UI.RadMenuItem()
        Me.AboutMenuItem = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItemAbout = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuSeparatorItem1 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.ModelTabStrip = New Telerik.WinControls.UI.RadTabStrip()
        Me.WelcomeTab = New Telerik.WinControls.UI.TabItem()
        Me.LandBasedCarbonTab = New Telerik.WinControls.UI.TabItem()
        Me.CarbonInProductsTab = New Telerik.WinControls.UI.TabItem()
        Me.EmissionsManufacturingTab = New Telerik.WinControls.UI.TabItem()
        Me.WoodTab = New Telerik.WinControls.UI.TabItem()
        Me.OtherTab = New Telerik.WinControls.UI.TabItem()
        Me.ElectricityTab = New Telerik.WinControls.UI.TabItem()
        Me.TransportationTab = New Telerik.WinControls.UI.TabItem()
        Me.ProductUseTab = New Telerik.WinControls.UI.TabItem()
        Me.EndOfLifeTab = New Telerik.WinControls.UI.TabItem()
        Me.AvoidedTab = New Telerik.WinControls.UI.TabItem()
        Me.SummaryTab = New Telerik.WinControls.UI.TabItem()
        Me.UncertaintyTab = New Telerik.WinControls.UI.TabItem()
        Me.BenchmarkingTab = New Telerik.WinControls.UI.TabItem()
        Me.TabItem1 = New Telerik.WinControls.UI.TabItem()
        Me.TabItem2 = New Telerik.WinControls.UI.TabItem()
        Me.FiberTab = New Telerik.WinControls.UI.TabItem()
        Me.TabItem5 = New Telerik.WinControls.UI.TabItem()
        Me.TabItem7 = New Telerik.WinControls.UI.TabItem()
        Me.TabItem8 = New Telerik.WinControls.UI.TabItem()
        Me.TabItem9 = New Telerik.WinControls.UI.TabItem()
        Me.TabItem10 = New Telerik.WinControls.UI.TabItem()
        Me.RadThemeManager1 = New Telerik.WinControls.RadThemeManager()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.object_eeb54604_7ffc_4223_bde3_e297092b3b79 = New Telerik.WinControls.RootRadElement()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ProjectIcon = New System.Windows.Forms.PictureBox()
        Me.ProjectLabel = New Telerik.WinControls.UI.RadLabel()
        Me.WoodProduction1 = New CarbonModeling.WoodProduction()
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ModelTabStrip, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ModelTabStrip.SuspendLayout()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProjectIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProjectLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadMenu1
        '
        Me.RadMenu1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadMenuItem1, Me.MenuGWP, Me.UtilityItem, Me.HelpMenuItem})
        Me.RadMenu1.Location = New System.Drawing.Point(0, 0)
        Me.RadMenu1.Name = "RadMenu1"
        Me.RadMenu1.Size = New System.Drawing.Size(1184, 24)
        Me.RadMenu1.TabIndex = 0
        Me.RadMenu1.Text = "RadMenu1"
        Me.RadMenu1.ThemeName = "SELDENIX_FICAT"
        '
        'RadMenuItem1
        '
        Me.RadMenuItem1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.MenuNew, Me.MenuOpen, Me.MenuSave, Me.MenuSaveAs, Me.RadMenuSeparatorItem1, Me.RadMenuItemExit})
        Me.RadMenuItem1.Name = "RadMenuItem1"
        Me.RadMenuItem1.Text = "File"
        '
        'MenuNew
        '
        Me.MenuNew.Name = "MenuNew"
        Me.MenuNew.Text = "New"
        '
        'MenuOpen
        '
        Me.MenuOpen.Name = "MenuOpen"
        Me.MenuOpen.Text = "Open"
        '
        'MenuSave
        '
        Me.MenuSave.Name = "MenuSave"
        Me.MenuSave.Text = "Save"
        '
        'MenuSaveAs
        '
        Me.MenuSaveAs.Name = "MenuSaveAs"
        Me.MenuSaveAs.Text = "Save As"
        '
        'RadMenuItemExit
        '
        Me.RadMenuItemExit.Name = "RadMenuItemExit"
        Me.RadMenuItemExit.Text = "Exit"
        '
        'MenuGWP
        '
        Me.MenuGWP.Name = "MenuGWP"
        Me.MenuGWP.Text = "Project Information"
        '
        'UtilityItem
        '
        Me.UtilityItem.Items.AddRange(New Telerik.WinControls.RadItem() {Me.UserItem, Me.DataLoaderItem})
        Me.UtilityItem.Name = "UtilityItem"
        Me.UtilityItem.Text = "Utility"
        '
        'UserItem
        '
        Me.UserItem.Name = "UserItem"
        Me.UserItem.Text = "User Instances"
        '
        'DataLoaderItem
        '
        Me.DataLoaderItem.Name = "DataLoaderItem"
        Me.DataLoaderItem.Text = "Data Loader"
        '
        'HelpMenuItem
        '
        Me.HelpMenuItem.Items.AddRange(New Telerik.WinControls.RadItem() {Me.AboutMenuItem})
        Me.HelpMenuItem.Name = "HelpMenuItem"
        Me.HelpMenuItem.Text = "Help"
        '
        'AboutMenuItem
        '
        Me.AboutMenuItem.Name = "AboutMenuItem"
        Me.AboutMenuItem.Text = "About"
        '
        'RadMenuItemAbout
        '
        Me.RadMenuItemAbout.Name = "RadMenuItemAbout"
        Me.RadMenuItemAbout.Text = "About"
        '
        'RadMenuSeparatorItem1
        '
        Me.RadMenuSeparatorItem1.Name = "RadMenuSeparatorItem1"
        '
        'ModelTabStrip
        '
        Me.ModelTabStrip.Items.AddRange(New Telerik.WinControls.RadItem() {Me.WelcomeTab, Me.LandBasedCarbonTab, Me.CarbonInProductsTab, Me.EmissionsManufacturingTab, Me.WoodTab, Me.OtherTab, Me.ElectricityTab, Me.TransportationTab, Me.ProductUseTab, Me.EndOfLifeTab, Me.AvoidedTab, Me.SummaryTab, Me.UncertaintyTab, Me.BenchmarkingTab})
        Me.ModelTabStrip.ItemsOffset = 0
        Me.ModelTabStrip.Location = New System.Drawing.Point(0, 24)
        Me.ModelTabStrip.Name = "ModelTabStrip"
        Me.ModelTabStrip.ScrollOffsetStep = 5
        Me.ModelTabStrip.Size = New System.Drawing.Size(1184, 776)
        Me.ModelTabStrip.TabIndex = 1
        Me.ModelTabStrip.TabScrollButtonsPosition = Telerik.WinControls.UI.TabScrollButtonsPosition.RightBottom
        Me.ModelTabStrip.ThemeName = "SELDENIX_FICAT"
        '
        'WelcomeTab
        '
        Me.WelcomeTab.ContentPanel.BackColor = System.Drawing.Color.White
        Me.WelcomeTab.Name = "WelcomeTab"
        Me.WelcomeTab.Text = "Welcome"
        '
        'LandBasedCarbonTab
        '
        Me.LandBasedCarbonTab.ContentPanel.BackColor = System.Drawing.Color.White
        Me.LandBasedCarbonTab.Name = "LandBasedCarbonTab"
        Me.LandBasedCarbonTab.Text = "Land Based Carbon"
        '
        'CarbonInProductsTab
        '
        Me.CarbonInProductsTab.ContentPanel.BackColor = System.Drawing.Color.White
        Me.CarbonInProductsTab.Name = "CarbonInProductsTab"
        Me.CarbonInProductsTab.Text = "Carbon In Products"
        '
        'EmissionsManufacturingTab
        '
        Me.EmissionsManufacturingTab.ContentPanel.BackColor = System.Drawing.Color.White
        Me.EmissionsManufacturingTab.Name = "EmissionsManufacturingTab"
        Me.EmissionsManufacturingTab.Text = "Manufacturing"
        '
        'WoodTab
        '
        Me.WoodTab.ContentPanel.BackColor = System.Drawing.Color.White
        Me.WoodTab.Name = "WoodTab"
        Me.WoodTab.Text = "Wood"
        '
        'OtherTab
        '
        Me.OtherTab.ContentPanel.BackColor = System.Drawing.Color.White
        Me.OtherTab.Name = "OtherTab"
        Me.OtherTab.Text = "Other"
        '
        'ElectricityTab
        '
        Me.ElectricityTab.ContentPanel.BackColor = System.Drawing.Color.White
        Me.ElectricityTab.Name = "ElectricityTab"
        Me.ElectricityTab.Text = "Electricity"
        '
        'TransportationTab
        '
        Me.TransportationTab.ContentPanel.BackColor = System.Drawing.Color.White
        Me.TransportationTab.Name = "TransportationTab"
        Me.TransportationTab.Text = "Transportation"
        '
        'ProductUseTab
        '
        Me.ProductUseTab.ContentPanel.BackColor = System.Drawing.Color.White
        Me.ProductUseTab.Name = "ProductUseTab"
        Me.ProductUseTab.Text = "Product Use"
        '
        'EndOfLifeTab
        '
        Me.EndOfLifeTab.ContentPanel.BackColor = System.Drawing.Color.White
        Me.EndOfLifeTab.Name = "EndOfLifeTab"
        Me.EndOfLifeTab.Text = "End Of Life"
        '
        'AvoidedTab
        '
        Me.AvoidedTab.ContentPanel.BackColor = System.Drawing.Color.White
        Me.AvoidedTab.Name = "AvoidedTab"
        Me.AvoidedTab.Text = "Avoided"
        '
        'SummaryTab
        '
        Me.SummaryTab.ContentPanel.BackColor = System.Drawing.Color.White
        Me.SummaryTab.Name = "SummaryTab"
        Me.SummaryTab.Text = "Summary"
        '
        'UncertaintyTab
        '
        Me.UncertaintyTab.ContentPanel.BackColor = System.Drawing.Color.White
        Me.UncertaintyTab.Name = "UncertaintyTab"
        Me.UncertaintyTab.Text = "Uncertainty"
        '
        'BenchmarkingTab
        '
        Me.BenchmarkingTab.ContentPanel.BackColor = System.Drawing.Color.White
        Me.BenchmarkingTab.Name = "BenchmarkingTab"
        Me.BenchmarkingTab.Text = "Benchmarking"
        '
        'TabItem1
        '
        Me.TabItem1.Name = "TabItem1"
        Me.TabItem1.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'TabItem2
        '
        Me.TabItem2.Name = "TabItem2"
        Me.TabItem2.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'FiberTab
        '
        Me.FiberTab.Name = "FiberTab"
        Me.FiberTab.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'TabItem5
        '
        Me.TabItem5.Name = "TabItem5"
        Me.TabItem5.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'TabItem7
        '
        Me.TabItem7.Name = "TabItem7"
        Me.TabItem7.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'TabItem8
        '
        Me.TabItem8.Name = "TabItem8"
        Me.TabItem8.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'TabItem9
        '
        Me.TabItem9.Name = "TabItem9"
        Me.TabItem9.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'TabItem10
        '
        Me.TabItem10.Name = "TabItem10"
        Me.TabItem10.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = Global.CarbonModeling.My.Resources.Resources.ui_header_tile
        Me.PictureBox1.Image = Global.CarbonModeling.My.Resources.Resources.ui_header
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1184, 24)
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'ProjectIcon
        '
        Me.ProjectIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProjectIcon.Image = Global.CarbonModeling.My.Resources.Resources.ui_header_folder
        Me.ProjectIcon.Location = New System.Drawing.Point(880, 4)
        Me.ProjectIcon.Name = "ProjectIcon"
        Me.ProjectIcon.Size = New System.Drawing.Size(16, 16)
        Me.ProjectIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ProjectIcon.TabIndex = 3
        Me.ProjectIcon.TabStop = False
        '
        'ProjectLabel
        '
        Me.ProjectLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProjectLabel.AutoSize = False
        Me.ProjectLabel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProjectLabel.Location = New System.Drawing.Point(900, 4)
        Me.ProjectLabel.Name = "ProjectLabel"
        Me.ProjectLabel.Size = New System.Drawing.Size(280, 16)
        Me.ProjectLabel.TabIndex = 4
        Me.ProjectLabel.Text = ""
        '
        'RadLabel2
        '
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Visible = False
        '
        'WoodProduction1
        '
        Me.WoodProduction1.Name = "WoodProduction1"
        '
        'ModelOutline
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1184, 800)
        Me.Controls.Add(Me.ProjectLabel)
        Me.Controls.Add(Me.ProjectIcon)
        Me.Controls.Add(Me.ModelTabStrip)
        Me.Controls.Add(Me.RadMenu1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = Global.CarbonModeling.My.Resources.Resources.Footprint
        Me.MainMenuStrip = Me.RadMenu1
        Me.Name = "ModelOutline"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FICAT"
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ModelTabStrip.ResumeLayout(False)
        CType(Me.ModelTabStrip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProjectIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProjectLabel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabItem1 As Telerik.WinControls.UI.TabItem
    Friend WithEvents TabItem2 As Telerik.WinControls.UI.TabItem
    Friend WithEvents RadMenuItem1 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents MenuNew As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents MenuOpen As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents MenuSave As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents ModelTabStrip As Telerik.WinControls.UI.RadTabStrip
    Friend WithEvents LandBasedCarbonTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents CarbonInProductsTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents EmissionsManufacturingTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents FiberTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents OtherTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents ElectricityTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents TransportationTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents ProductUseTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents EndOfLifeTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents TabItem7 As Telerik.WinControls.UI.TabItem
    Friend WithEvents TabItem8 As Telerik.WinControls.UI.TabItem
    Friend WithEvents TabItem9 As Telerik.WinControls.UI.TabItem
    Friend WithEvents TabItem10 As Telerik.WinControls.UI.TabItem
    Friend WithEvents TabItem5 As Telerik.WinControls.UI.TabItem
    Friend WithEvents AvoidedTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents SummaryTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents UncertaintyTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents RadThemeManager1 As Telerik.WinControls.RadThemeManager
    Friend WithEvents RadMenuItemExit As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents object_eeb54604_7ffc_4223_bde3_e297092b3b79 As Telerik.WinControls.RootRadElement
    Friend WithEvents RadMenuSeparatorItem1 As Telerik.WinControls.UI.RadMenuSeparatorItem
    Friend WithEvents MenuGWP As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents HelpMenuItem As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents AboutMenuItem As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ProjectIcon As System.Windows.Forms.PictureBox
    Friend WithEvents ProjectLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadMenu1 As Telerik.WinControls.UI.RadMenu
    Friend WithEvents RadMenuItemAbout As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents UtilityItem As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents UserItem As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents WelcomeTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents WoodTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents WoodProduction1 As CarbonModeling.WoodProduction
    Friend WithEvents MenuSaveAs As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents BenchmarkingTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents DataLoaderItem As Telerik.WinControls.UI.RadMenuItem

End Class
