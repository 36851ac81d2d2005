<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ModelInformation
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ModelInformation))
        Me.SaveButton = New Telerik.WinControls.UI.RadButton()
        Me.CancelButton = New Telerik.WinControls.UI.RadButton()
        Me.GwpRichTextBox = New System.Windows.Forms.RichTextBox()
        Me.GwpComboBox = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.UserNameTextbox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RadTabStrip1 = New Telerik.WinControls.UI.RadTabStrip()
        Me.ModelTab = New Telerik.WinControls.UI.TabItem()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.BoundaryComboBox = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.CarbonComboBox = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.NextButton = New Telerik.WinControls.UI.RadButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.DescriptionTextBox = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ModelNameTextBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GWPTab = New Telerik.WinControls.UI.TabItem()
        Me.RadThemeManager1 = New Telerik.WinControls.RadThemeManager()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.object_79d1054d_8a19_44f2_abfa_1c7137d51421 = New Telerik.WinControls.RootRadElement()
        CType(Me.SaveButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CancelButton, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.RadTabStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadTabStrip1.SuspendLayout()
        Me.ModelTab.ContentPanel.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.NextButton, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GWPTab.ContentPanel.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SaveButton
        '
        Me.SaveButton.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SaveButton.ForeColor = System.Drawing.Color.Black
        Me.SaveButton.Location = New System.Drawing.Point(521, 506)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.RootElement.ForeColor = System.Drawing.Color.Black
        Me.SaveButton.Size = New System.Drawing.Size(75, 23)
        Me.SaveButton.TabIndex = 61
        Me.SaveButton.Text = "Save"
        Me.SaveButton.ThemeName = "SELDENIX_FICAT"
        '
        'CancelButton
        '
        Me.CancelButton.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CancelButton.ForeColor = System.Drawing.Color.Black
        Me.CancelButton.Location = New System.Drawing.Point(440, 506)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.RootElement.ForeColor = System.Drawing.Color.Black
        Me.CancelButton.Size = New System.Drawing.Size(75, 23)
        Me.CancelButton.TabIndex = 60
        Me.CancelButton.Text = "Cancel"
        Me.CancelButton.ThemeName = "SELDENIX_FICAT"
        '
        'GwpRichTextBox
        '
        Me.GwpRichTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.GwpRichTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GwpRichTextBox.BulletIndent = 1
        Me.GwpRichTextBox.Location = New System.Drawing.Point(5, 5)
        Me.GwpRichTextBox.Name = "GwpRichTextBox"
        Me.GwpRichTextBox.ReadOnly = True
        Me.GwpRichTextBox.Size = New System.Drawing.Size(588, 426)
        Me.GwpRichTextBox.TabIndex = 62
        Me.GwpRichTextBox.Text = ""
        '
        'GwpComboBox
        '
        Me.GwpComboBox.FormattingEnabled = True
        Me.GwpComboBox.Items.AddRange(New Object() {"1996 (AR2): CH4 (21),  N2O (310)", "2001 (AR3): CH4 (23),  N2O (296)", "2006 (AR4): CH4 (25),  N2O (298)", "2013 (AR5): CH4 (30),  N2O (265)", "2021 (AR6): CH4 (29.8), N2O (273)"})
        Me.GwpComboBox.Location = New System.Drawing.Point(6, 21)
        Me.GwpComboBox.Name = "GwpComboBox"
        Me.GwpComboBox.Size = New System.Drawing.Size(246, 22)
        Me.GwpComboBox.TabIndex = 64
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GwpComboBox)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(170, 437)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(259, 51)
        Me.GroupBox1.TabIndex = 63
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Values"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.UserNameTextbox)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(58, 73)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(448, 64)
        Me.GroupBox2.TabIndex = 64
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "User Name"
        '
        'UserNameTextbox
        '
        Me.UserNameTextbox.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UserNameTextbox.Location = New System.Drawing.Point(9, 36)
        Me.UserNameTextbox.Name = "UserNameTextbox"
        Me.UserNameTextbox.Size = New System.Drawing.Size(430, 22)
        Me.UserNameTextbox.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(433, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Enter the name of the person who will be shown as the author of the report"
        '
        'RadTabStrip1
        '
        Me.RadTabStrip1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.RadTabStrip1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.RadTabStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.RadTabStrip1.ForeColor = System.Drawing.Color.Black
        Me.RadTabStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.ModelTab, Me.GWPTab})
        Me.RadTabStrip1.ItemsOffset = 0
        Me.RadTabStrip1.Location = New System.Drawing.Point(-1, 0)
        Me.RadTabStrip1.Name = "RadTabStrip1"
        Me.RadTabStrip1.RootElement.ForeColor = System.Drawing.Color.Black
        Me.RadTabStrip1.ScrollOffsetStep = 5
        Me.RadTabStrip1.Size = New System.Drawing.Size(599, 559)
        Me.RadTabStrip1.TabIndex = 65
        Me.RadTabStrip1.TabScrollButtonsPosition = Telerik.WinControls.UI.TabScrollButtonsPosition.RightBottom
        Me.RadTabStrip1.Text = "RadTabStrip1"
        Me.RadTabStrip1.ThemeName = "SELDENIX_FICAT"
        CType(Me.RadTabStrip1.GetChildAt(0), Telerik.WinControls.UI.RadTabStripElement).TabScrollButtonsPosition = Telerik.WinControls.UI.TabScrollButtonsPosition.RightBottom
        CType(Me.RadTabStrip1.GetChildAt(0), Telerik.WinControls.UI.RadTabStripElement).ItemsOffset = 0
        CType(Me.RadTabStrip1.GetChildAt(0), Telerik.WinControls.UI.RadTabStripElement).StretchBaseMode = Telerik.WinControls.UI.TabBaseStretchMode.Item
        CType(Me.RadTabStrip1.GetChildAt(0).GetChildAt(0).GetChildAt(1), Telerik.WinControls.Primitives.FillPrimitive).BackColor = System.Drawing.Color.White
        CType(Me.RadTabStrip1.GetChildAt(0).GetChildAt(0).GetChildAt(1), Telerik.WinControls.Primitives.FillPrimitive).ZIndex = 8
        '
        'ModelTab
        '
        Me.ModelTab.Alignment = System.Drawing.ContentAlignment.BottomLeft
        Me.ModelTab.BackColor = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.ModelTab.CanFocus = True
        Me.ModelTab.Class = "TabItem"
        '
        'ModelTab.ContentPanel
        '
        Me.ModelTab.ContentPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.ModelTab.ContentPanel.CausesValidation = True
        Me.ModelTab.ContentPanel.Controls.Add(Me.GroupBox6)
        Me.ModelTab.ContentPanel.Controls.Add(Me.GroupBox5)
        Me.ModelTab.ContentPanel.Controls.Add(Me.NextButton)
        Me.ModelTab.ContentPanel.Controls.Add(Me.GroupBox4)
        Me.ModelTab.ContentPanel.Controls.Add(Me.GroupBox3)
        Me.ModelTab.ContentPanel.Controls.Add(Me.GroupBox2)
        Me.ModelTab.ContentPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModelTab.ContentPanel.ForeColor = System.Drawing.Color.Black
        Me.ModelTab.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModelTab.Margin = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.ModelTab.Name = "ModelTab"
        Me.ModelTab.StretchHorizontally = False
        Me.ModelTab.Text = "Project Information"
        CType(Me.ModelTab.GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).BackColor4 = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(153, Byte), Integer))
        CType(Me.ModelTab.GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).BackColor = System.Drawing.Color.White
        CType(Me.ModelTab.GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.ModelTab.GetChildAt(1), Telerik.WinControls.Primitives.BorderPrimitive).InnerColor = System.Drawing.Color.White
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.BoundaryComboBox)
        Me.GroupBox6.Controls.Add(Me.Label5)
        Me.GroupBox6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.Black
        Me.GroupBox6.Location = New System.Drawing.Point(58, 461)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(448, 64)
        Me.GroupBox6.TabIndex = 71
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Boundary Conditions"
        '
        'BoundaryComboBox
        '
        Me.BoundaryComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BoundaryComboBox.FormattingEnabled = True
        Me.BoundaryComboBox.Location = New System.Drawing.Point(9, 35)
        Me.BoundaryComboBox.Name = "BoundaryComboBox"
        Me.BoundaryComboBox.Size = New System.Drawing.Size(430, 22)
        Me.BoundaryComboBox.TabIndex = 71
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(313, 14)
        Me.Label5.TabIndex = 70
        Me.Label5.Text = "Select the boundary conditions that apply to this model"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.CarbonComboBox)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.Black
        Me.GroupBox5.Location = New System.Drawing.Point(58, 391)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(448, 64)
        Me.GroupBox5.TabIndex = 70
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Carbon in Products"
        '
        'CarbonComboBox
        '
        Me.CarbonComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CarbonComboBox.FormattingEnabled = True
        Me.CarbonComboBox.Location = New System.Drawing.Point(9, 35)
        Me.CarbonComboBox.Name = "CarbonComboBox"
        Me.CarbonComboBox.Size = New System.Drawing.Size(430, 22)
        Me.CarbonComboBox.TabIndex = 71
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(347, 14)
        Me.Label4.TabIndex = 70
        Me.Label4.Text = "Method to estimate amount of product in use after 100 years"
        '
        'NextButton
        '
        Me.NextButton.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NextButton.ForeColor = System.Drawing.Color.Black
        Me.NextButton.Location = New System.Drawing.Point(521, 506)
        Me.NextButton.Name = "NextButton"
        Me.NextButton.RootElement.ForeColor = System.Drawing.Color.Black
        Me.NextButton.Size = New System.Drawing.Size(75, 23)
        Me.NextButton.TabIndex = 67
        Me.NextButton.Text = "Next >>"
        Me.NextButton.ThemeName = "SELDENIX_FICAT"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.DescriptionTextBox)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Black
        Me.GroupBox4.Location = New System.Drawing.Point(58, 143)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(448, 242)
        Me.GroupBox4.TabIndex = 66
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Description"
        '
        'DescriptionTextBox
        '
        Me.DescriptionTextBox.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DescriptionTextBox.Location = New System.Drawing.Point(10, 35)
        Me.DescriptionTextBox.Multiline = True
        Me.DescriptionTextBox.Name = "DescriptionTextBox"
        Me.DescriptionTextBox.Size = New System.Drawing.Size(429, 201)
        Me.DescriptionTextBox.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(325, 14)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Enter a general description of the scenario being modeled"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ModelNameTextBox)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Black
        Me.GroupBox3.Location = New System.Drawing.Point(58, 7)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(448, 60)
        Me.GroupBox3.TabIndex = 65
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Project Name"
        '
        'ModelNameTextBox
        '
        Me.ModelNameTextBox.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ModelNameTextBox.Location = New System.Drawing.Point(9, 32)
        Me.ModelNameTextBox.Name = "ModelNameTextBox"
        Me.ModelNameTextBox.Size = New System.Drawing.Size(430, 22)
        Me.ModelNameTextBox.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(287, 14)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Enter the name you will use to identify this project"
        '
        'GWPTab
        '
        Me.GWPTab.Alignment = System.Drawing.ContentAlignment.BottomLeft
        Me.GWPTab.CanFocus = True
        Me.GWPTab.Class = "TabItem"
        '
        'GWPTab.ContentPanel
        '
        Me.GWPTab.ContentPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.GWPTab.ContentPanel.CausesValidation = True
        Me.GWPTab.ContentPanel.Controls.Add(Me.GroupBox1)
        Me.GWPTab.ContentPanel.Controls.Add(Me.SaveButton)
        Me.GWPTab.ContentPanel.Controls.Add(Me.CancelButton)
        Me.GWPTab.ContentPanel.Controls.Add(Me.GwpRichTextBox)
        Me.GWPTab.ContentPanel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GWPTab.ContentPanel.ForeColor = System.Drawing.Color.Black
        Me.GWPTab.IsSelected = True
        Me.GWPTab.Margin = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.GWPTab.Name = "GWPTab"
        Me.GWPTab.StretchHorizontally = False
        Me.GWPTab.Text = "GWP Information"
        CType(Me.GWPTab.GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).BackColor = System.Drawing.Color.White
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.ErrorProvider1.ContainerControl = Me
        Me.ErrorProvider1.RightToLeft = True
        '
        'object_79d1054d_8a19_44f2_abfa_1c7137d51421
        '
        Me.object_79d1054d_8a19_44f2_abfa_1c7137d51421.ForeColor = System.Drawing.Color.Black
        Me.object_79d1054d_8a19_44f2_abfa_1c7137d51421.Name = "object_79d1054d_8a19_44f2_abfa_1c7137d51421"
        Me.object_79d1054d_8a19_44f2_abfa_1c7137d51421.StretchHorizontally = True
        Me.object_79d1054d_8a19_44f2_abfa_1c7137d51421.StretchVertically = True
        '
        'ModelInformation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(598, 559)
        Me.Controls.Add(Me.RadTabStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ModelInformation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Project Information"
        CType(Me.SaveButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CancelButton, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.RadTabStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadTabStrip1.ResumeLayout(False)
        Me.ModelTab.ContentPanel.ResumeLayout(False)
        Me.ModelTab.ContentPanel.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.NextButton, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GWPTab.ContentPanel.ResumeLayout(False)
        Me.GWPTab.ContentPanel.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SaveButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents CancelButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents GwpRichTextBox As System.Windows.Forms.RichTextBox
    Friend WithEvents GwpComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents UserNameTextbox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RadTabStrip1 As Telerik.WinControls.UI.RadTabStrip
    Friend WithEvents ModelTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents GWPTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents RadThemeManager1 As Telerik.WinControls.RadThemeManager
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents DescriptionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ModelNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NextButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CarbonComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents object_79d1054d_8a19_44f2_abfa_1c7137d51421 As Telerik.WinControls.RootRadElement
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents BoundaryComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
