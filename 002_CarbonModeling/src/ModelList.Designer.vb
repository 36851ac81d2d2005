<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ModelList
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ModelList))
        Me.CancelButton = New Telerik.WinControls.UI.RadButton()
        Me.DeleteButton = New Telerik.WinControls.UI.RadButton()
        Me.OpenButton = New Telerik.WinControls.UI.RadButton()
        Me.ModelListBox = New System.Windows.Forms.ListBox()
        CType(Me.CancelButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DeleteButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OpenButton, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CancelButton
        '
        Me.CancelButton.Location = New System.Drawing.Point(188, 231)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(75, 23)
        Me.CancelButton.TabIndex = 1
        Me.CancelButton.Text = "Cancel"
        Me.CancelButton.ThemeName = "SELDENIX_FICAT"
        '
        'DeleteButton
        '
        Me.DeleteButton.Location = New System.Drawing.Point(188, 41)
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(75, 23)
        Me.DeleteButton.TabIndex = 2
        Me.DeleteButton.Text = "Delete"
        Me.DeleteButton.ThemeName = "SELDENIX_FICAT"
        '
        'OpenButton
        '
        Me.OpenButton.Location = New System.Drawing.Point(188, 12)
        Me.OpenButton.Name = "OpenButton"
        Me.OpenButton.Size = New System.Drawing.Size(75, 23)
        Me.OpenButton.TabIndex = 2
        Me.OpenButton.Text = "Open"
        Me.OpenButton.ThemeName = "SELDENIX_FICAT"
        '
        'ModelListBox
        '
        Me.ModelListBox.FormattingEnabled = True
        Me.ModelListBox.Location = New System.Drawing.Point(12, 12)
        Me.ModelListBox.Name = "ModelListBox"
        Me.ModelListBox.Size = New System.Drawing.Size(170, 225)
        Me.ModelListBox.TabIndex = 3
        '
        'ModelList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(274, 266)
        Me.Controls.Add(Me.ModelListBox)
        Me.Controls.Add(Me.OpenButton)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ModelList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ModelList"
        CType(Me.CancelButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DeleteButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OpenButton, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CancelButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents DeleteButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents OpenButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents ModelListBox As System.Windows.Forms.ListBox
End Class
