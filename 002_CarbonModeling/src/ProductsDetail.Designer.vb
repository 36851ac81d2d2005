<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProductsDetail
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

    Friend WithEvents ProductTabStrip As Telerik.WinControls.UI.RadTabStrip
    Friend WithEvents EndOfLifeTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents GeneralTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GDescriptionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents HelpTextbox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents SummaryGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ManufacturingWasteTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ManufacturingWasteTypeList As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents radButtonType As Telerik.WinControls.UI.RadDropDownButton
    Friend WithEvents GBiomassDefaultLabel As System.Windows.Forms.Label
    Friend WithEvents HalfLifeDefaultLabel As System.Windows.Forms.Label
    Friend WithEvents MBiomassDefaultLabel As System.Windows.Forms.Label
    Friend WithEvents MQuantityDefaultLabel As System.Windows.Forms.Label
    Friend WithEvents GeneralNextButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents EndOfLifeNextButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents SaveButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents EndOfLifePreviousButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents ManufacturePreviousButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents UncollectedDeafultLabel As System.Windows.Forms.Label
    Friend WithEvents CarbonDefaultLabel As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents EndOfLifeLandfillTypeList As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents GHalfLifeTextBox As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents GBiomassTextBox As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents CarbonTextBox As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents UncollectedTextBox As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents GeneratedTextBox As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents LandfilledTextBox As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents RecycledTextBox As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents BurnedTextBox As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents MFractionTextBox As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents MBiomassTextBox As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents MQuantityTextBox As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents GQuantityTextBox As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents CustomShape1 As Telerik.WinControls.CustomShape
    Friend WithEvents RadThemeManager1 As Telerik.WinControls.RadThemeManager
    Private WithEvents SummaryGrid As Telerik.WinControls.UI.RadGridView
End Class
