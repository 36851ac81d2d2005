<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProductsDetailGate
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
        Me.ProductTabStrip = New Telerik.WinControls.UI.RadTabStrip()
        Me.GeneralTab = New Telerik.WinControls.UI.TabItem()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.GDescriptionTextBox = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.HelpTextbox = New Telerik.WinControls.UI.RadTextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SummaryGroupBox = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ManufacturingWasteTab = New Telerik.WinControls.UI.TabItem()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ManufacturingWasteTypeList = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.radButtonType = New Telerik.WinControls.UI.RadDropDownButton()
        Me.GBiomassDefaultLabel = New System.Windows.Forms.Label()
        Me.HalfLifeDefaultLabel = New System.Windows.Forms.Label()
        Me.MBiomassDefaultLabel = New System.Windows.Forms.Label()
        Me.MQuantityDefaultLabel = New System.Windows.Forms.Label()
        Me.GeneralNextButton = New Telerik.WinControls.UI.RadButton()
        Me.SaveButton = New Telerik.WinControls.UI.RadButton()
        Me.ManufacturePreviousButton = New Telerik.WinControls.UI.RadButton()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.GHalfLifeTextBox = New Telerik.WinControls.UI.RadSpinEditor()
        Me.GBiomassTextBox = New Telerik.WinControls.UI.RadSpinEditor()
        Me.MFractionTextBox = New Telerik.WinControls.UI.RadSpinEditor()
        Me.MBiomassTextBox = New Telerik.WinControls.UI.RadSpinEditor()
        Me.MQuantityTextBox = New Telerik.WinControls.UI.RadSpinEditor()
        Me.GQuantityTextBox = New Telerik.WinControls.UI.RadSpinEditor()
        Me.RadThemeManager1 = New Telerik.WinControls.RadThemeManager()
        Me.SummaryGrid = New Telerik.WinControls.UI.RadGridView()
        Me.SuspendLayout()
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(10, 22)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(300, 14)
        Me.Label20.Text = "Product description"
        '
        'GDescriptionTextBox
        '
        Me.GDescriptionTextBox.Location = New System.Drawing.Point(10, 40)
        Me.GDescriptionTextBox.Name = "GDescriptionTextBox"
        Me.GDescriptionTextBox.Size = New System.Drawing.Size(300, 22)
        Me.GDescriptionTextBox.TabIndex = 0
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(10, 72)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(300, 14)
        Me.Label22.Text = "Product type"
        '
        'radButtonType
        '
        Me.radButtonType.Location = New System.Drawing.Point(10, 90)
        Me.radButtonType.Name = "radButtonType"
        Me.radButtonType.Size = New System.Drawing.Size(300, 22)
        Me.radButtonType.TabIndex = 1
        Me.radButtonType.Text = "Select Type"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(10, 124)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(300, 14)
        Me.Label23.Text = "Quantity of product (dry tonnes/yr)"
        '
        'GQuantityTextBox
        '
        Me.GQuantityTextBox.DecimalPlaces = 2
        Me.GQuantityTextBox.Location = New System.Drawing.Point(10, 142)
        Me.GQuantityTextBox.Maximum = New Decimal(1000000000)
        Me.GQuantityTextBox.Name = "GQuantityTextBox"
        Me.GQuantityTextBox.Size = New System.Drawing.Size(120, 20)
        Me.GQuantityTextBox.TabIndex = 2
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(10, 174)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(300, 14)
        Me.Label24.Text = "Biomass carbon content of product (weight fraction)"
        '
        'GBiomassTextBox
        '
        Me.GBiomassTextBox.DecimalPlaces = 4
        Me.GBiomassTextBox.Location = New System.Drawing.Point(10, 192)
        Me.GBiomassTextBox.Maximum = New Decimal(1000)
        Me.GBiomassTextBox.Name = "GBiomassTextBox"
        Me.GBiomassTextBox.Size = New System.Drawing.Size(120, 20)
        Me.GBiomassTextBox.TabIndex = 3
        '
        'GBiomassDefaultLabel
        '
        Me.GBiomassDefaultLabel.AutoSize = True
        Me.GBiomassDefaultLabel.Location = New System.Drawing.Point(140, 195)
        Me.GBiomassDefaultLabel.Name = "GBiomassDefaultLabel"
        Me.GBiomassDefaultLabel.Size = New System.Drawing.Size(200, 14)
        Me.GBiomassDefaultLabel.Text = ""
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 224)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(300, 14)
        Me.Label10.Text = "Half life of product in use (years)"
        '
        'GHalfLifeTextBox
        '
        Me.GHalfLifeTextBox.DecimalPlaces = 2
        Me.GHalfLifeTextBox.Location = New System.Drawing.Point(10, 242)
        Me.GHalfLifeTextBox.Maximum = New Decimal(100000)
        Me.GHalfLifeTextBox.Name = "GHalfLifeTextBox"
        Me.GHalfLifeTextBox.Size = New System.Drawing.Size(120, 20)
        Me.GHalfLifeTextBox.TabIndex = 4
        '
        'HalfLifeDefaultLabel
        '
        Me.HalfLifeDefaultLabel.AutoSize = True
        Me.HalfLifeDefaultLabel.Location = New System.Drawing.Point(140, 245)
        Me.HalfLifeDefaultLabel.Name = "HalfLifeDefaultLabel"
        Me.HalfLifeDefaultLabel.Size = New System.Drawing.Size(200, 14)
        Me.HalfLifeDefaultLabel.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 280)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(300, 14)
        Me.Label2.Text = "Choose a product type to fill in the default values."
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.GDescriptionTextBox)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Controls.Add(Me.radButtonType)
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.GroupBox4.Controls.Add(Me.GQuantityTextBox)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.GBiomassTextBox)
        Me.GroupBox4.Controls.Add(Me.GBiomassDefaultLabel)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.GHalfLifeTextBox)
        Me.GroupBox4.Controls.Add(Me.HalfLifeDefaultLabel)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(478, 380)
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "General"
        '
        'GeneralNextButton
        '
        Me.GeneralNextButton.Location = New System.Drawing.Point(409, 392)
        Me.GeneralNextButton.Name = "GeneralNextButton"
        Me.GeneralNextButton.Size = New System.Drawing.Size(75, 23)
        Me.GeneralNextButton.TabIndex = 5
        Me.GeneralNextButton.Text = "Next"
        '
        'GeneralTab
        '
        Me.GeneralTab.ContentPanel.Controls.Add(Me.GroupBox4)
        Me.GeneralTab.ContentPanel.Controls.Add(Me.GeneralNextButton)
        Me.GeneralTab.Name = "GeneralTab"
        Me.GeneralTab.Text = "General"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(10, 22)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(300, 14)
        Me.Label21.Text = "Wastes from manufacturing this product:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(300, 14)
        Me.Label3.Text = "Quantity of manufacturing wastes per tonne of product (fraction)"
        '
        'MQuantityTextBox
        '
        Me.MQuantityTextBox.DecimalPlaces = 4
        Me.MQuantityTextBox.Location = New System.Drawing.Point(10, 66)
        Me.MQuantityTextBox.Maximum = New Decimal(1000)
        Me.MQuantityTextBox.Name = "MQuantityTextBox"
        Me.MQuantityTextBox.Size = New System.Drawing.Size(120, 20)
        Me.MQuantityTextBox.TabIndex = 0
        '
        'MQuantityDefaultLabel
        '
        Me.MQuantityDefaultLabel.AutoSize = True
        Me.MQuantityDefaultLabel.Location = New System.Drawing.Point(140, 69)
        Me.MQuantityDefaultLabel.Name = "MQuantityDefaultLabel"
        Me.MQuantityDefaultLabel.Size = New System.Drawing.Size(200, 14)
        Me.MQuantityDefaultLabel.Text = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 98)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(300, 14)
        Me.Label4.Text = "Biomass carbon content of treatment plant solids (fraction)"
        '
        'MBiomassTextBox
        '
        Me.MBiomassTextBox.DecimalPlaces = 4
        Me.MBiomassTextBox.Location = New System.Drawing.Point(10, 116)
        Me.MBiomassTextBox.Maximum = New Decimal(1000)
        Me.MBiomassTextBox.Name = "MBiomassTextBox"
        Me.MBiomassTextBox.Size = New System.Drawing.Size(120, 20)
        Me.MBiomassTextBox.TabIndex = 1
        '
        'MBiomassDefaultLabel
        '
        Me.MBiomassDefaultLabel.AutoSize = True
        Me.MBiomassDefaultLabel.Location = New System.Drawing.Point(140, 119)
        Me.MBiomassDefaultLabel.Name = "MBiomassDefaultLabel"
        Me.MBiomassDefaultLabel.Size = New System.Drawing.Size(200, 14)
        Me.MBiomassDefaultLabel.Text = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 148)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(300, 14)
        Me.Label5.Text = "Fraction of the wastes that is landfilled"
        '
        'MFractionTextBox
        '
        Me.MFractionTextBox.DecimalPlaces = 4
        Me.MFractionTextBox.Location = New System.Drawing.Point(10, 166)
        Me.MFractionTextBox.Maximum = New Decimal(1000)
        Me.MFractionTextBox.Name = "MFractionTextBox"
        Me.MFractionTextBox.Size = New System.Drawing.Size(120, 20)
        Me.MFractionTextBox.TabIndex = 2
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 198)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(300, 14)
        Me.Label9.Text = "Type of mill landfill"
        '
        'ManufacturingWasteTypeList
        '
        Me.ManufacturingWasteTypeList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ManufacturingWasteTypeList.Location = New System.Drawing.Point(10, 216)
        Me.ManufacturingWasteTypeList.Name = "ManufacturingWasteTypeList"
        Me.ManufacturingWasteTypeList.Size = New System.Drawing.Size(300, 22)
        Me.ManufacturingWasteTypeList.TabIndex = 3
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.MQuantityTextBox)
        Me.GroupBox1.Controls.Add(Me.MQuantityDefaultLabel)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.MBiomassTextBox)
        Me.GroupBox1.Controls.Add(Me.MBiomassDefaultLabel)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.MFractionTextBox)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.ManufacturingWasteTypeList)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(478, 380)
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Manufacturing Wastes"
        '
        'ManufacturePreviousButton
        '
        Me.ManufacturePreviousButton.Location = New System.Drawing.Point(328, 392)
        Me.ManufacturePreviousButton.Name = "ManufacturePreviousButton"
        Me.ManufacturePreviousButton.Size = New System.Drawing.Size(75, 23)
        Me.ManufacturePreviousButton.TabIndex = 4
        Me.ManufacturePreviousButton.Text = "Previous"
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(409, 392)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(75, 23)
        Me.SaveButton.TabIndex = 5
        Me.SaveButton.Text = "Save"
        '
        'ManufacturingWasteTab
        '
        Me.ManufacturingWasteTab.ContentPanel.Controls.Add(Me.GroupBox1)
        Me.ManufacturingWasteTab.ContentPanel.Controls.Add(Me.ManufacturePreviousButton)
        Me.ManufacturingWasteTab.ContentPanel.Controls.Add(Me.SaveButton)
        Me.ManufacturingWasteTab.Name = "ManufacturingWasteTab"
        Me.ManufacturingWasteTab.Text = "Manufacturing Wastes"
        '
        'ProductTabStrip
        '
        Me.ProductTabStrip.Items.AddRange(New Telerik.WinControls.RadItem() {Me.GeneralTab, Me.ManufacturingWasteTab})
        Me.ProductTabStrip.Location = New System.Drawing.Point(0, 0)
        Me.ProductTabStrip.Name = "ProductTabStrip"
        Me.ProductTabStrip.Size = New System.Drawing.Size(500, 460)
        Me.ProductTabStrip.TabIndex = 0
        '
        'HelpTextbox
        '
        Me.HelpTextbox.Location = New System.Drawing.Point(8, 18)
        Me.HelpTextbox.Multiline = True
        Me.HelpTextbox.Name = "HelpTextbox"
        Me.HelpTextbox.Size = New System.Drawing.Size(340, 120)
        Me.HelpTextbox.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.HelpTextbox)
        Me.GroupBox7.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(356, 146)
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Help"
        '
        'SummaryGrid
        '
        Me.SummaryGrid.Location = New System.Drawing.Point(8, 18)
        Me.SummaryGrid.Name = "SummaryGrid"
        Me.SummaryGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.SummaryGrid.MasterGridViewTemplate.AllowEditRow = False
        Me.SummaryGrid.Size = New System.Drawing.Size(340, 280)
        Me.SummaryGrid.TabStop = False
        '
        'SummaryGroupBox
        '
        Me.SummaryGroupBox.Controls.Add(Me.SummaryGrid)
        Me.SummaryGroupBox.Location = New System.Drawing.Point(0, 152)
        Me.SummaryGroupBox.Name = "SummaryGroupBox"
        Me.SummaryGroupBox.Size = New System.Drawing.Size(356, 306)
        Me.SummaryGroupBox.TabStop = False
        Me.SummaryGroupBox.Text = "Summary"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox7)
        Me.Panel1.Controls.Add(Me.SummaryGroupBox)
        Me.Panel1.Location = New System.Drawing.Point(506, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(360, 460)
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(0, 460)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(866, 4)
        '
        'ProductsDetailGate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(866, 466)
        Me.Controls.Add(Me.ProductTabStrip)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ProductsDetailGate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Product Detail"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ProductTabStrip As Telerik.WinControls.UI.RadTabStrip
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
    Friend WithEvents SaveButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents ManufacturePreviousButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents GHalfLifeTextBox As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents GBiomassTextBox As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents MFractionTextBox As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents MBiomassTextBox As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents MQuantityTextBox As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents GQuantityTextBox As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents CustomShape1 As Telerik.WinControls.CustomShape
    Friend WithEvents RadThemeManager1 As Telerik.WinControls.RadThemeManager
    Private WithEvents SummaryGrid As Telerik.WinControls.UI.RadGridView
End Class
