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

End Class
