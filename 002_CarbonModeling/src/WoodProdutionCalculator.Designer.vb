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
