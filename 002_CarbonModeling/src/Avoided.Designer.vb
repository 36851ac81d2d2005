<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Avoided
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

    Friend WithEvents RadTabStrip1 As Telerik.WinControls.UI.RadTabStrip
    Friend WithEvents CombustionTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ExportsTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents CombustionGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents ExportsGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadThemeManager1 As Telerik.WinControls.RadThemeManager
    Friend WithEvents TotalLabel As System.Windows.Forms.Label
    Friend WithEvents TotalLabel1 As System.Windows.Forms.Label
    Friend WithEvents AdditionalTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents AdditionalGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadMenuItem2 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem3 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IntroductionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNewAdditional As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDeleteAvoided As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNewExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents NotesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecycleNew As Telerik.WinControls.UI.TabItem
    Friend WithEvents RecycledGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents mnuAdd As Telerik.WinControls.UI.RadMenu
    Friend WithEvents mnuAdditional As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IntroMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuExport As Telerik.WinControls.UI.RadMenu
    Friend WithEvents RadMenuItem1 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuAddExport As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuDeleteExport As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuAddAdditional As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuDeleteAdditional As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents RecyclingSummaryGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents CombustionSummaryGrid As Telerik.WinControls.UI.RadGridView
End Class
