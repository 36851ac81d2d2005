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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ProductTabStrip = New Telerik.WinControls.UI.RadTabStrip()
        Me.EndOfLifeTab = New Telerik.WinControls.UI.TabItem()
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
        Me.EndOfLifeNextButton = New Telerik.WinControls.UI.RadButton()
        Me.SaveButton = New Telerik.WinControls.UI.RadButton()
        Me.EndOfLifePreviousButton = New Telerik.WinControls.UI.RadButton()
        Me.ManufacturePreviousButton = New Telerik.WinControls.UI.RadButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.UncollectedDeafultLabel = New System.Windows.Forms.Label()
        Me.CarbonDefaultLabel = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.EndOfLifeLandfillTypeList = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.GHalfLifeTextBox = New Telerik.WinControls.UI.RadSpinEditor()
        Me.GBiomassTextBox = New Telerik.WinControls.UI.RadSpinEditor()
        Me.CarbonTextBox = New Telerik.WinControls.UI.RadSpinEditor()
        Me.UncollectedTextBox = New Telerik.WinControls.UI.RadSpinEditor()
        Me.GeneratedTextBox = New Telerik.WinControls.UI.RadSpinEditor()
        Me.LandfilledTextBox = New Telerik.WinControls.UI.RadSpinEditor()
        Me.RecycledTextBox = New Telerik.WinControls.UI.RadSpinEditor()
        Me.BurnedTextBox = New Telerik.WinControls.UI.RadSpinEditor()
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
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(10, 18)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(300, 14)
        Me.Label25.Text = "Fate of the product at the end of its use (fractions):"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 40)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(300, 14)
        Me.Label12.Text = "Fraction burned"
        '
        'BurnedTextBox
        '
        Me.BurnedTextBox.DecimalPlaces = 4
        Me.BurnedTextBox.Location = New System.Drawing.Point(10, 58)
        Me.BurnedTextBox.Maximum = New Decimal(1000)
        Me.BurnedTextBox.Name = "BurnedTextBox"
        Me.BurnedTextBox.Size = New System.Drawing.Size(120, 20)
        Me.BurnedTextBox.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(160, 40)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(300, 14)
        Me.Label13.Text = "Fraction recycled"
        '
        'RecycledTextBox
        '
        Me.RecycledTextBox.DecimalPlaces = 4
        Me.RecycledTextBox.Location = New System.Drawing.Point(160, 58)
        Me.RecycledTextBox.Maximum = New Decimal(1000)
        Me.RecycledTextBox.Name = "RecycledTextBox"
        Me.RecycledTextBox.Size = New System.Drawing.Size(120, 20)
        Me.RecycledTextBox.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(310, 40)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(300, 14)
        Me.Label11.Text = "Fraction landfilled"
        '
        'LandfilledTextBox
        '
        Me.LandfilledTextBox.DecimalPlaces = 4
        Me.LandfilledTextBox.Location = New System.Drawing.Point(310, 58)
        Me.LandfilledTextBox.Maximum = New Decimal(1000)
        Me.LandfilledTextBox.Name = "LandfilledTextBox"
        Me.LandfilledTextBox.Size = New System.Drawing.Size(120, 20)
        Me.LandfilledTextBox.TabIndex = 2
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(10, 92)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(300, 14)
        Me.Label33.Text = "Burned + recycled + landfilled may not exceed 1."
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(10, 118)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(300, 14)
        Me.Label26.Text = "Type of landfill"
        '
        'EndOfLifeLandfillTypeList
        '
        Me.EndOfLifeLandfillTypeList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EndOfLifeLandfillTypeList.Location = New System.Drawing.Point(10, 136)
        Me.EndOfLifeLandfillTypeList.Name = "EndOfLifeLandfillTypeList"
        Me.EndOfLifeLandfillTypeList.Size = New System.Drawing.Size(300, 22)
        Me.EndOfLifeLandfillTypeList.TabIndex = 3
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(10, 170)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(300, 14)
        Me.Label30.Text = "Landfill carbon and methane (fractions):"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(10, 192)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(300, 14)
        Me.Label28.Text = "Carbon permanently sequestered"
        '
        'CarbonTextBox
        '
        Me.CarbonTextBox.DecimalPlaces = 4
        Me.CarbonTextBox.Location = New System.Drawing.Point(10, 210)
        Me.CarbonTextBox.Maximum = New Decimal(1000)
        Me.CarbonTextBox.Name = "CarbonTextBox"
        Me.CarbonTextBox.Size = New System.Drawing.Size(120, 20)
        Me.CarbonTextBox.TabIndex = 4
        '
        'CarbonDefaultLabel
        '
        Me.CarbonDefaultLabel.AutoSize = True
        Me.CarbonDefaultLabel.Location = New System.Drawing.Point(140, 213)
        Me.CarbonDefaultLabel.Name = "CarbonDefaultLabel"
        Me.CarbonDefaultLabel.Size = New System.Drawing.Size(200, 14)
        Me.CarbonDefaultLabel.Text = ""
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(10, 242)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(300, 14)
        Me.Label27.Text = "Uncollected methane that is oxidized"
        '
        'UncollectedTextBox
        '
        Me.UncollectedTextBox.DecimalPlaces = 4
        Me.UncollectedTextBox.Location = New System.Drawing.Point(10, 260)
        Me.UncollectedTextBox.Maximum = New Decimal(1000)
        Me.UncollectedTextBox.Name = "UncollectedTextBox"
        Me.UncollectedTextBox.Size = New System.Drawing.Size(120, 20)
        Me.UncollectedTextBox.TabIndex = 5
        '
        'UncollectedDeafultLabel
        '
        Me.UncollectedDeafultLabel.AutoSize = True
        Me.UncollectedDeafultLabel.Location = New System.Drawing.Point(140, 263)
        Me.UncollectedDeafultLabel.Name = "UncollectedDeafultLabel"
        Me.UncollectedDeafultLabel.Size = New System.Drawing.Size(200, 14)
        Me.UncollectedDeafultLabel.Text = ""
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(10, 292)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(300, 14)
        Me.Label32.Text = "Generated methane that is collected"
        '
        'GeneratedTextBox
        '
        Me.GeneratedTextBox.DecimalPlaces = 4
        Me.GeneratedTextBox.Location = New System.Drawing.Point(10, 310)
        Me.GeneratedTextBox.Maximum = New Decimal(1000)
        Me.GeneratedTextBox.Name = "GeneratedTextBox"
        Me.GeneratedTextBox.Size = New System.Drawing.Size(120, 20)
        Me.GeneratedTextBox.TabIndex = 6
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(10, 342)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(300, 14)
        Me.Label31.Text = "Landfill types and values are explained in the help box."
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.BurnedTextBox)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.RecycledTextBox)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.LandfilledTextBox)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.EndOfLifeLandfillTypeList)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.CarbonTextBox)
        Me.GroupBox3.Controls.Add(Me.CarbonDefaultLabel)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.UncollectedTextBox)
        Me.GroupBox3.Controls.Add(Me.UncollectedDeafultLabel)
        Me.GroupBox3.Controls.Add(Me.Label32)
        Me.GroupBox3.Controls.Add(Me.GeneratedTextBox)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.Label33)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.Label31)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(478, 380)
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "End of Life"
        '
        'EndOfLifePreviousButton
        '
        Me.EndOfLifePreviousButton.Location = New System.Drawing.Point(328, 392)
        Me.EndOfLifePreviousButton.Name = "EndOfLifePreviousButton"
        Me.EndOfLifePreviousButton.Size = New System.Drawing.Size(75, 23)
        Me.EndOfLifePreviousButton.TabIndex = 7
        Me.EndOfLifePreviousButton.Text = "Previous"
        '
        'EndOfLifeNextButton
        '
        Me.EndOfLifeNextButton.Location = New System.Drawing.Point(409, 392)
        Me.EndOfLifeNextButton.Name = "EndOfLifeNextButton"
        Me.EndOfLifeNextButton.Size = New System.Drawing.Size(75, 23)
        Me.EndOfLifeNextButton.TabIndex = 8
        Me.EndOfLifeNextButton.Text = "Next"
        '
        'EndOfLifeTab
        '
        Me.EndOfLifeTab.ContentPanel.Controls.Add(Me.GroupBox3)
        Me.EndOfLifeTab.ContentPanel.Controls.Add(Me.EndOfLifePreviousButton)
        Me.EndOfLifeTab.ContentPanel.Controls.Add(Me.EndOfLifeNextButton)
        Me.EndOfLifeTab.Name = "EndOfLifeTab"
        Me.EndOfLifeTab.Text = "End of Life"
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
        Me.ProductTabStrip.Items.AddRange(New Telerik.WinControls.RadItem() {Me.GeneralTab, Me.EndOfLifeTab, Me.ManufacturingWasteTab})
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
        'ProductsDetail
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
        Me.Name = "ProductsDetail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Product Detail"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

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
