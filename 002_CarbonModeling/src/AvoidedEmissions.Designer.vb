<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AvoidedEmissions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AvoidedEmissions))
        Me.UncollectedTextBox = New System.Windows.Forms.TextBox()
        Me.CarbonTextBox = New System.Windows.Forms.TextBox()
        Me.GeneratedTextBox = New System.Windows.Forms.TextBox()
        Me.tLabel = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.LandfillTypeList = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.CarbonDefaultLabel = New System.Windows.Forms.Label()
        Me.MethDefLabel = New System.Windows.Forms.Label()
        Me.CancelButton = New Telerik.WinControls.UI.RadButton()
        Me.SaveButton = New Telerik.WinControls.UI.RadButton()
        Me.BiomassDefaultLabel = New System.Windows.Forms.Label()
        Me.BiomassCarbonTextBox = New System.Windows.Forms.TextBox()
        Me.BiomassCarbonLabel = New System.Windows.Forms.Label()
        Me.BiomassFractionLabel = New System.Windows.Forms.Label()
        CType(Me.CancelButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SaveButton, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UncollectedTextBox
        '
        Me.UncollectedTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.UncollectedTextBox.Location = New System.Drawing.Point(250, 70)
        Me.UncollectedTextBox.Name = "UncollectedTextBox"
        Me.UncollectedTextBox.Size = New System.Drawing.Size(48, 21)
        Me.UncollectedTextBox.TabIndex = 45
        '
        'CarbonTextBox
        '
        Me.CarbonTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.CarbonTextBox.Location = New System.Drawing.Point(250, 43)
        Me.CarbonTextBox.Name = "CarbonTextBox"
        Me.CarbonTextBox.Size = New System.Drawing.Size(48, 21)
        Me.CarbonTextBox.TabIndex = 44
        '
        'GeneratedTextBox
        '
        Me.GeneratedTextBox.Location = New System.Drawing.Point(250, 97)
        Me.GeneratedTextBox.Name = "GeneratedTextBox"
        Me.GeneratedTextBox.Size = New System.Drawing.Size(48, 21)
        Me.GeneratedTextBox.TabIndex = 46
        '
        'tLabel
        '
        Me.tLabel.AutoSize = True
        Me.tLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tLabel.Location = New System.Drawing.Point(398, 20)
        Me.tLabel.Name = "tLabel"
        Me.tLabel.Size = New System.Drawing.Size(42, 13)
        Me.tLabel.TabIndex = 54
        Me.tLabel.Text = "Default"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(304, 100)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(79, 13)
        Me.Label11.TabIndex = 53
        Me.Label11.Text = "weight fraction"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(34, 46)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(210, 13)
        Me.Label28.TabIndex = 51
        Me.Label28.Text = "Carbon that is ""Permanently Sequestered"""
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(304, 46)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(79, 13)
        Me.Label29.TabIndex = 52
        Me.Label29.Text = "weight fraction"
        '
        'LandfillTypeList
        '
        Me.LandfillTypeList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LandfillTypeList.FormattingEnabled = True
        Me.LandfillTypeList.Location = New System.Drawing.Point(109, 12)
        Me.LandfillTypeList.Name = "LandfillTypeList"
        Me.LandfillTypeList.Size = New System.Drawing.Size(189, 21)
        Me.LandfillTypeList.TabIndex = 43
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(3, 100)
        Me.Label32.Margin = New System.Windows.Forms.Padding(0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(239, 13)
        Me.Label32.TabIndex = 50
        Me.Label32.Text = "Generated methane that is collected and burned"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(93, 73)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(149, 13)
        Me.Label33.TabIndex = 48
        Me.Label33.Text = "Uncollected methane oxidized"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(23, 15)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(80, 13)
        Me.Label30.TabIndex = 47
        Me.Label30.Text = "Type of landfill "
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(304, 73)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(44, 13)
        Me.Label34.TabIndex = 49
        Me.Label34.Text = "fraction"
        '
        'CarbonDefaultLabel
        '
        Me.CarbonDefaultLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CarbonDefaultLabel.Location = New System.Drawing.Point(389, 46)
        Me.CarbonDefaultLabel.Name = "CarbonDefaultLabel"
        Me.CarbonDefaultLabel.Size = New System.Drawing.Size(51, 17)
        Me.CarbonDefaultLabel.TabIndex = 55
        Me.CarbonDefaultLabel.Text = "Default"
        Me.CarbonDefaultLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MethDefLabel
        '
        Me.MethDefLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MethDefLabel.Location = New System.Drawing.Point(389, 69)
        Me.MethDefLabel.Name = "MethDefLabel"
        Me.MethDefLabel.Size = New System.Drawing.Size(51, 21)
        Me.MethDefLabel.TabIndex = 56
        Me.MethDefLabel.Text = "Default"
        Me.MethDefLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CancelButton
        '
        Me.CancelButton.Location = New System.Drawing.Point(284, 147)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(75, 23)
        Me.CancelButton.TabIndex = 57
        Me.CancelButton.Text = "Cancel"
        Me.CancelButton.ThemeName = "SELDENIX_FICAT"
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(365, 147)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(75, 23)
        Me.SaveButton.TabIndex = 58
        Me.SaveButton.Text = "Save"
        Me.SaveButton.ThemeName = "SELDENIX_FICAT"
        '
        'BiomassDefaultLabel
        '
        Me.BiomassDefaultLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BiomassDefaultLabel.Location = New System.Drawing.Point(389, 123)
        Me.BiomassDefaultLabel.Name = "BiomassDefaultLabel"
        Me.BiomassDefaultLabel.Size = New System.Drawing.Size(51, 21)
        Me.BiomassDefaultLabel.TabIndex = 62
        Me.BiomassDefaultLabel.Text = "Default"
        Me.BiomassDefaultLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BiomassCarbonTextBox
        '
        Me.BiomassCarbonTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.BiomassCarbonTextBox.Location = New System.Drawing.Point(250, 124)
        Me.BiomassCarbonTextBox.Name = "BiomassCarbonTextBox"
        Me.BiomassCarbonTextBox.Size = New System.Drawing.Size(48, 21)
        Me.BiomassCarbonTextBox.TabIndex = 59
        '
        'BiomassCarbonLabel
        '
        Me.BiomassCarbonLabel.AutoSize = True
        Me.BiomassCarbonLabel.Location = New System.Drawing.Point(116, 127)
        Me.BiomassCarbonLabel.Name = "BiomassCarbonLabel"
        Me.BiomassCarbonLabel.Size = New System.Drawing.Size(126, 13)
        Me.BiomassCarbonLabel.TabIndex = 60
        Me.BiomassCarbonLabel.Text = "Fraction biomass carbon "
        Me.BiomassCarbonLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BiomassFractionLabel
        '
        Me.BiomassFractionLabel.AutoSize = True
        Me.BiomassFractionLabel.Location = New System.Drawing.Point(304, 127)
        Me.BiomassFractionLabel.Name = "BiomassFractionLabel"
        Me.BiomassFractionLabel.Size = New System.Drawing.Size(44, 13)
        Me.BiomassFractionLabel.TabIndex = 61
        Me.BiomassFractionLabel.Text = "fraction"
        '
        'AvoidedEmissions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(445, 175)
        Me.Controls.Add(Me.BiomassDefaultLabel)
        Me.Controls.Add(Me.BiomassCarbonTextBox)
        Me.Controls.Add(Me.BiomassCarbonLabel)
        Me.Controls.Add(Me.BiomassFractionLabel)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.MethDefLabel)
        Me.Controls.Add(Me.CarbonDefaultLabel)
        Me.Controls.Add(Me.UncollectedTextBox)
        Me.Controls.Add(Me.CarbonTextBox)
        Me.Controls.Add(Me.GeneratedTextBox)
        Me.Controls.Add(Me.tLabel)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.LandfillTypeList)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label34)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AvoidedEmissions"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Emissions Due to Avoided Recycling"
        CType(Me.CancelButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SaveButton, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UncollectedTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CarbonTextBox As System.Windows.Forms.TextBox
    Friend WithEvents GeneratedTextBox As System.Windows.Forms.TextBox
    Friend WithEvents tLabel As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents LandfillTypeList As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents CarbonDefaultLabel As System.Windows.Forms.Label
    Friend WithEvents MethDefLabel As System.Windows.Forms.Label
    Friend WithEvents CancelButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents SaveButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents BiomassDefaultLabel As System.Windows.Forms.Label
    Friend WithEvents BiomassCarbonTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BiomassCarbonLabel As System.Windows.Forms.Label
    Friend WithEvents BiomassFractionLabel As System.Windows.Forms.Label
End Class
