<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LandUseBasis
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LandUseBasis))
        Me.SaveButton = New Telerik.WinControls.UI.RadButton()
        Me.CancelButton = New Telerik.WinControls.UI.RadButton()
        Me.BasisTextBox = New Telerik.WinControls.UI.RadTextBox()
        CType(Me.SaveButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CancelButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BasisTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(205, 260)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(75, 23)
        Me.SaveButton.TabIndex = 43
        Me.SaveButton.Text = "Save"
        Me.SaveButton.ThemeName = "SELDENIX_FICAT"
        '
        'CancelButton
        '
        Me.CancelButton.Location = New System.Drawing.Point(124, 260)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(75, 23)
        Me.CancelButton.TabIndex = 44
        Me.CancelButton.Text = "Cancel"
        Me.CancelButton.ThemeName = "SELDENIX_FICAT"
        '
        'BasisTextBox
        '
        Me.BasisTextBox.Location = New System.Drawing.Point(12, 12)
        Me.BasisTextBox.Multiline = True
        Me.BasisTextBox.Name = "BasisTextBox"
        Me.BasisTextBox.RootElement.StretchVertically = True
        Me.BasisTextBox.Size = New System.Drawing.Size(268, 242)
        Me.BasisTextBox.TabIndex = 45
        '
        'LandUseBasis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(292, 294)
        Me.Controls.Add(Me.BasisTextBox)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LandUseBasis"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "LandUseBasis"
        CType(Me.SaveButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CancelButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BasisTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SaveButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents CancelButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents BasisTextBox As Telerik.WinControls.UI.RadTextBox
End Class
