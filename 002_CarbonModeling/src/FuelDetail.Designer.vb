<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FuelDetail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FuelDetail))
        Me.FuelList = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CancelButton = New Telerik.WinControls.UI.RadButton()
        Me.SaveButton = New Telerik.WinControls.UI.RadButton()
        Me.CO2DefaultLabel = New System.Windows.Forms.Label()
        Me.CH4DefaultLabel = New System.Windows.Forms.Label()
        Me.N2ODefaultLabel = New System.Windows.Forms.Label()
        Me.CO2EqDefaultLabel = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.QuantityTextBox = New Telerik.WinControls.UI.RadSpinEditor()
        Me.CO2TextBox = New Telerik.WinControls.UI.RadSpinEditor()
        Me.CH4TextBox = New Telerik.WinControls.UI.RadSpinEditor()
        Me.N2OTextBox = New Telerik.WinControls.UI.RadSpinEditor()
        Me.CO2EqTextBox = New System.Windows.Forms.TextBox()
        Me.BiomassCO2EqTextBox = New System.Windows.Forms.TextBox()
        CType(Me.CancelButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SaveButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QuantityTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CO2TextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CH4TextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.N2OTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FuelList
        '
        Me.FuelList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FuelList.FormattingEnabled = True
        Me.FuelList.Location = New System.Drawing.Point(12, 25)
        Me.FuelList.Name = "FuelList"
        Me.FuelList.Size = New System.Drawing.Size(243, 21)
        Me.FuelList.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Fuel Type"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Quantity"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "CO2 Emissions"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 129)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "CH4 Emissions"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 169)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "N2O Emissions"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 209)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "CO2 eq."
        '
        'CancelButton
        '
        Me.CancelButton.Location = New System.Drawing.Point(99, 297)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(75, 23)
        Me.CancelButton.TabIndex = 7
        Me.CancelButton.Text = "Cancel"
        Me.CancelButton.ThemeName = "SELDENIX_FICAT"
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(180, 297)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(75, 23)
        Me.SaveButton.TabIndex = 8
        Me.SaveButton.Text = "Save"
        Me.SaveButton.ThemeName = "SELDENIX_FICAT"
        '
        'CO2DefaultLabel
        '
        Me.CO2DefaultLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.CO2DefaultLabel.AutoSize = True
        Me.CO2DefaultLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CO2DefaultLabel.Location = New System.Drawing.Point(198, 108)
        Me.CO2DefaultLabel.Name = "CO2DefaultLabel"
        Me.CO2DefaultLabel.Size = New System.Drawing.Size(37, 13)
        Me.CO2DefaultLabel.TabIndex = 21
        Me.CO2DefaultLabel.Text = "*****"
        Me.CO2DefaultLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CH4DefaultLabel
        '
        Me.CH4DefaultLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.CH4DefaultLabel.AutoSize = True
        Me.CH4DefaultLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CH4DefaultLabel.Location = New System.Drawing.Point(198, 148)
        Me.CH4DefaultLabel.Name = "CH4DefaultLabel"
        Me.CH4DefaultLabel.Size = New System.Drawing.Size(37, 13)
        Me.CH4DefaultLabel.TabIndex = 22
        Me.CH4DefaultLabel.Text = "*****"
        Me.CH4DefaultLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'N2ODefaultLabel
        '
        Me.N2ODefaultLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.N2ODefaultLabel.AutoSize = True
        Me.N2ODefaultLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.N2ODefaultLabel.Location = New System.Drawing.Point(198, 188)
        Me.N2ODefaultLabel.Name = "N2ODefaultLabel"
        Me.N2ODefaultLabel.Size = New System.Drawing.Size(37, 13)
        Me.N2ODefaultLabel.TabIndex = 23
        Me.N2ODefaultLabel.Text = "*****"
        Me.N2ODefaultLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CO2EqDefaultLabel
        '
        Me.CO2EqDefaultLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.CO2EqDefaultLabel.AutoSize = True
        Me.CO2EqDefaultLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CO2EqDefaultLabel.Location = New System.Drawing.Point(198, 228)
        Me.CO2EqDefaultLabel.Name = "CO2EqDefaultLabel"
        Me.CO2EqDefaultLabel.Size = New System.Drawing.Size(37, 13)
        Me.CO2EqDefaultLabel.TabIndex = 24
        Me.CO2EqDefaultLabel.Text = "*****"
        Me.CO2EqDefaultLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(113, 108)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 13)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = "kg CO2/GJ LHV"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(113, 148)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 13)
        Me.Label9.TabIndex = 36
        Me.Label9.Text = "kg CH4/GJ LHV"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(113, 188)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(79, 13)
        Me.Label10.TabIndex = 37
        Me.Label10.Text = "kg N2O/GJ LHV"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(113, 68)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(51, 13)
        Me.Label11.TabIndex = 38
        Me.Label11.Text = "GJLHV/yr"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(113, 228)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(54, 13)
        Me.Label12.TabIndex = 39
        Me.Label12.Text = "tonnes/yr"
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(198, 89)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 13)
        Me.Label7.TabIndex = 40
        Me.Label7.Text = "Default"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(113, 268)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(54, 13)
        Me.Label13.TabIndex = 44
        Me.Label13.Text = "tonnes/yr"
        '
        'Label14
        '
        Me.Label14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(198, 268)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(0, 13)
        Me.Label14.TabIndex = 43
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(12, 249)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(88, 13)
        Me.Label15.TabIndex = 42
        Me.Label15.Text = "Biomass CO2 eq."
        '
        'QuantityTextBox
        '
        Me.QuantityTextBox.BackColor = System.Drawing.Color.White
        Me.QuantityTextBox.DecimalPlaces = 2
        Me.QuantityTextBox.Location = New System.Drawing.Point(12, 66)
        Me.QuantityTextBox.Maximum = New Decimal(New Integer() {1569325055, 23283064, 0, 0})
        Me.QuantityTextBox.Name = "QuantityTextBox"
        '
        '
        '
        Me.QuantityTextBox.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.QuantityTextBox.ShowBorder = True
        Me.QuantityTextBox.Size = New System.Drawing.Size(100, 20)
        Me.QuantityTextBox.TabIndex = 1
        Me.QuantityTextBox.Text = "RadSpinEditor1"
        '
        'CO2TextBox
        '
        Me.CO2TextBox.BackColor = System.Drawing.Color.White
        Me.CO2TextBox.DecimalPlaces = 5
        Me.CO2TextBox.Location = New System.Drawing.Point(12, 106)
        Me.CO2TextBox.Maximum = New Decimal(New Integer() {1569325055, 23283064, 0, 0})
        Me.CO2TextBox.Name = "CO2TextBox"
        '
        '
        '
        Me.CO2TextBox.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.CO2TextBox.ShowBorder = True
        Me.CO2TextBox.Size = New System.Drawing.Size(100, 20)
        Me.CO2TextBox.TabIndex = 2
        Me.CO2TextBox.Text = "RadSpinEditor2"
        '
        'CH4TextBox
        '
        Me.CH4TextBox.BackColor = System.Drawing.Color.White
        Me.CH4TextBox.DecimalPlaces = 5
        Me.CH4TextBox.Location = New System.Drawing.Point(12, 145)
        Me.CH4TextBox.Maximum = New Decimal(New Integer() {1569325055, 23283064, 0, 0})
        Me.CH4TextBox.Name = "CH4TextBox"
        '
        '
        '
        Me.CH4TextBox.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.CH4TextBox.ShowBorder = True
        Me.CH4TextBox.Size = New System.Drawing.Size(100, 20)
        Me.CH4TextBox.TabIndex = 3
        Me.CH4TextBox.Text = "RadSpinEditor3"
        '
        'N2OTextBox
        '
        Me.N2OTextBox.BackColor = System.Drawing.Color.White
        Me.N2OTextBox.DecimalPlaces = 5
        Me.N2OTextBox.Location = New System.Drawing.Point(12, 185)
        Me.N2OTextBox.Maximum = New Decimal(New Integer() {1569325055, 23283064, 0, 0})
        Me.N2OTextBox.Name = "N2OTextBox"
        '
        '
        '
        Me.N2OTextBox.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.N2OTextBox.ShowBorder = True
        Me.N2OTextBox.Size = New System.Drawing.Size(100, 20)
        Me.N2OTextBox.TabIndex = 4
        Me.N2OTextBox.Text = "RadSpinEditor4"
        '
        'CO2EqTextBox
        '
        Me.CO2EqTextBox.BackColor = System.Drawing.Color.White
        Me.CO2EqTextBox.Location = New System.Drawing.Point(12, 225)
        Me.CO2EqTextBox.Name = "CO2EqTextBox"
        Me.CO2EqTextBox.ReadOnly = True
        Me.CO2EqTextBox.Size = New System.Drawing.Size(100, 21)
        Me.CO2EqTextBox.TabIndex = 5
        '
        'BiomassCO2EqTextBox
        '
        Me.BiomassCO2EqTextBox.BackColor = System.Drawing.Color.White
        Me.BiomassCO2EqTextBox.Location = New System.Drawing.Point(12, 265)
        Me.BiomassCO2EqTextBox.Name = "BiomassCO2EqTextBox"
        Me.BiomassCO2EqTextBox.ReadOnly = True
        Me.BiomassCO2EqTextBox.Size = New System.Drawing.Size(100, 21)
        Me.BiomassCO2EqTextBox.TabIndex = 6
        '
        'FuelDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(266, 326)
        Me.Controls.Add(Me.BiomassCO2EqTextBox)
        Me.Controls.Add(Me.CO2EqTextBox)
        Me.Controls.Add(Me.N2OTextBox)
        Me.Controls.Add(Me.CH4TextBox)
        Me.Controls.Add(Me.CO2TextBox)
        Me.Controls.Add(Me.QuantityTextBox)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.CO2DefaultLabel)
        Me.Controls.Add(Me.CH4DefaultLabel)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.N2ODefaultLabel)
        Me.Controls.Add(Me.CO2EqDefaultLabel)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.FuelList)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FuelDetail"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "GHG Calculator"
        CType(Me.CancelButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SaveButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QuantityTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CO2TextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CH4TextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.N2OTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents FuelList As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CancelButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents SaveButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents CO2DefaultLabel As System.Windows.Forms.Label
    Friend WithEvents CH4DefaultLabel As System.Windows.Forms.Label
    Friend WithEvents N2ODefaultLabel As System.Windows.Forms.Label
    Friend WithEvents CO2EqDefaultLabel As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents QuantityTextBox As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents CO2TextBox As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents CH4TextBox As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents N2OTextBox As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents CO2EqTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BiomassCO2EqTextBox As System.Windows.Forms.TextBox
End Class
