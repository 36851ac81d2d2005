<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataLoader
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DataLoader))
        Me.DomainList = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.LandTypeList = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ContinentList = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.PlantTypeList = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.MoistureTypeList = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.SoilTypeList = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.PlantAgeList = New System.Windows.Forms.ComboBox
        Me.AddButton = New System.Windows.Forms.Button
        Me.ForestGrid = New System.Windows.Forms.DataGridView
        Me.ValueTextBox = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.LandSubTypeList = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.LandUseTypeList = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.ValueTypeList = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.AGBMList = New System.Windows.Forms.ComboBox
        Me.RefreshButton = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.DegradationList = New System.Windows.Forms.ComboBox
        CType(Me.ForestGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DomainList
        '
        Me.DomainList.DisplayMember = "Description"
        Me.DomainList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DomainList.FormattingEnabled = True
        Me.DomainList.Location = New System.Drawing.Point(90, 61)
        Me.DomainList.Name = "DomainList"
        Me.DomainList.Size = New System.Drawing.Size(237, 21)
        Me.DomainList.TabIndex = 1
        Me.DomainList.ValueMember = "LookupID"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Domain"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Land Type"
        '
        'LandTypeList
        '
        Me.LandTypeList.DisplayMember = "Description"
        Me.LandTypeList.FormattingEnabled = True
        Me.LandTypeList.Location = New System.Drawing.Point(90, 88)
        Me.LandTypeList.Name = "LandTypeList"
        Me.LandTypeList.Size = New System.Drawing.Size(237, 21)
        Me.LandTypeList.TabIndex = 2
        Me.LandTypeList.ValueMember = "LookupID"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 123)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Continent"
        '
        'ContinentList
        '
        Me.ContinentList.DisplayMember = "Description"
        Me.ContinentList.FormattingEnabled = True
        Me.ContinentList.Location = New System.Drawing.Point(90, 115)
        Me.ContinentList.Name = "ContinentList"
        Me.ContinentList.Size = New System.Drawing.Size(237, 21)
        Me.ContinentList.TabIndex = 4
        Me.ContinentList.ValueMember = "LookupID"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 150)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Plant Type"
        '
        'PlantTypeList
        '
        Me.PlantTypeList.DisplayMember = "Description"
        Me.PlantTypeList.FormattingEnabled = True
        Me.PlantTypeList.Location = New System.Drawing.Point(90, 142)
        Me.PlantTypeList.Name = "PlantTypeList"
        Me.PlantTypeList.Size = New System.Drawing.Size(237, 21)
        Me.PlantTypeList.TabIndex = 5
        Me.PlantTypeList.ValueMember = "LookupID"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 177)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Moisture Type"
        '
        'MoistureTypeList
        '
        Me.MoistureTypeList.DisplayMember = "Description"
        Me.MoistureTypeList.FormattingEnabled = True
        Me.MoistureTypeList.Location = New System.Drawing.Point(90, 169)
        Me.MoistureTypeList.Name = "MoistureTypeList"
        Me.MoistureTypeList.Size = New System.Drawing.Size(237, 21)
        Me.MoistureTypeList.TabIndex = 6
        Me.MoistureTypeList.ValueMember = "LookupID"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 204)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Soil Type"
        '
        'SoilTypeList
        '
        Me.SoilTypeList.DisplayMember = "Description"
        Me.SoilTypeList.FormattingEnabled = True
        Me.SoilTypeList.Location = New System.Drawing.Point(90, 196)
        Me.SoilTypeList.Name = "SoilTypeList"
        Me.SoilTypeList.Size = New System.Drawing.Size(237, 21)
        Me.SoilTypeList.TabIndex = 7
        Me.SoilTypeList.ValueMember = "LookupID"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 231)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Plant Age"
        '
        'PlantAgeList
        '
        Me.PlantAgeList.DisplayMember = "Description"
        Me.PlantAgeList.FormattingEnabled = True
        Me.PlantAgeList.Location = New System.Drawing.Point(90, 223)
        Me.PlantAgeList.Name = "PlantAgeList"
        Me.PlantAgeList.Size = New System.Drawing.Size(237, 21)
        Me.PlantAgeList.TabIndex = 8
        Me.PlantAgeList.ValueMember = "LookupID"
        '
        'AddButton
        '
        Me.AddButton.Location = New System.Drawing.Point(511, 61)
        Me.AddButton.Name = "AddButton"
        Me.AddButton.Size = New System.Drawing.Size(41, 24)
        Me.AddButton.TabIndex = 10
        Me.AddButton.Text = "Add"
        Me.AddButton.UseVisualStyleBackColor = True
        '
        'ForestGrid
        '
        Me.ForestGrid.AllowUserToAddRows = False
        Me.ForestGrid.AllowUserToDeleteRows = False
        Me.ForestGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ForestGrid.Location = New System.Drawing.Point(15, 250)
        Me.ForestGrid.Name = "ForestGrid"
        Me.ForestGrid.ReadOnly = True
        Me.ForestGrid.RowTemplate.Height = 24
        Me.ForestGrid.Size = New System.Drawing.Size(986, 448)
        Me.ForestGrid.TabIndex = 11
        '
        'ValueTextBox
        '
        Me.ValueTextBox.Location = New System.Drawing.Point(423, 62)
        Me.ValueTextBox.Name = "ValueTextBox"
        Me.ValueTextBox.Size = New System.Drawing.Size(73, 20)
        Me.ValueTextBox.TabIndex = 9
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(383, 65)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 13)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Value"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(337, 96)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 13)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Land Sub Type"
        '
        'LandSubTypeList
        '
        Me.LandSubTypeList.DisplayMember = "Description"
        Me.LandSubTypeList.FormattingEnabled = True
        Me.LandSubTypeList.Location = New System.Drawing.Point(423, 88)
        Me.LandSubTypeList.Name = "LandSubTypeList"
        Me.LandSubTypeList.Size = New System.Drawing.Size(237, 21)
        Me.LandSubTypeList.TabIndex = 3
        Me.LandSubTypeList.ValueMember = "LookupID"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 42)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 13)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Land Use Type"
        '
        'LandUseTypeList
        '
        Me.LandUseTypeList.DisplayMember = "Description"
        Me.LandUseTypeList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LandUseTypeList.FormattingEnabled = True
        Me.LandUseTypeList.Location = New System.Drawing.Point(90, 34)
        Me.LandUseTypeList.Name = "LandUseTypeList"
        Me.LandUseTypeList.Size = New System.Drawing.Size(237, 21)
        Me.LandUseTypeList.TabIndex = 0
        Me.LandUseTypeList.ValueMember = "LookupID"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 15)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(61, 13)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "Value Type"
        '
        'ValueTypeList
        '
        Me.ValueTypeList.DisplayMember = "Description"
        Me.ValueTypeList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ValueTypeList.FormattingEnabled = True
        Me.ValueTypeList.Location = New System.Drawing.Point(90, 7)
        Me.ValueTypeList.Name = "ValueTypeList"
        Me.ValueTypeList.Size = New System.Drawing.Size(237, 21)
        Me.ValueTypeList.TabIndex = 22
        Me.ValueTypeList.ValueMember = "LookupID"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(345, 15)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(38, 13)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "AGBM"
        '
        'AGBMList
        '
        Me.AGBMList.DisplayMember = "Description"
        Me.AGBMList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AGBMList.FormattingEnabled = True
        Me.AGBMList.Location = New System.Drawing.Point(423, 7)
        Me.AGBMList.Name = "AGBMList"
        Me.AGBMList.Size = New System.Drawing.Size(237, 21)
        Me.AGBMList.TabIndex = 24
        Me.AGBMList.ValueMember = "LookupID"
        '
        'RefreshButton
        '
        Me.RefreshButton.Location = New System.Drawing.Point(912, 220)
        Me.RefreshButton.Name = "RefreshButton"
        Me.RefreshButton.Size = New System.Drawing.Size(89, 24)
        Me.RefreshButton.TabIndex = 26
        Me.RefreshButton.Text = "Refresh"
        Me.RefreshButton.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(345, 204)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 13)
        Me.Label13.TabIndex = 28
        Me.Label13.Text = "Degredation"
        '
        'DegradationList
        '
        Me.DegradationList.DisplayMember = "Description"
        Me.DegradationList.FormattingEnabled = True
        Me.DegradationList.Location = New System.Drawing.Point(423, 196)
        Me.DegradationList.Name = "DegradationList"
        Me.DegradationList.Size = New System.Drawing.Size(237, 21)
        Me.DegradationList.TabIndex = 27
        Me.DegradationList.ValueMember = "LookupID"
        '
        'DataLoader
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(963, 632)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.DegradationList)
        Me.Controls.Add(Me.RefreshButton)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.AGBMList)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.ValueTypeList)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.LandUseTypeList)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.LandSubTypeList)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.ValueTextBox)
        Me.Controls.Add(Me.ForestGrid)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.PlantAgeList)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.SoilTypeList)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.MoistureTypeList)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.PlantTypeList)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ContinentList)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LandTypeList)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DomainList)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "DataLoader"
        Me.Text = "Main"
        CType(Me.ForestGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DomainList As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LandTypeList As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ContinentList As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PlantTypeList As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents MoistureTypeList As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents SoilTypeList As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PlantAgeList As System.Windows.Forms.ComboBox
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend WithEvents ForestGrid As System.Windows.Forms.DataGridView
    Friend WithEvents ValueTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LandSubTypeList As System.Windows.Forms.ComboBox
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents LandUseTypeList As System.Windows.Forms.ComboBox
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents ValueTypeList As System.Windows.Forms.ComboBox
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents AGBMList As System.Windows.Forms.ComboBox
	Friend WithEvents RefreshButton As System.Windows.Forms.Button
	Friend WithEvents Label13 As System.Windows.Forms.Label
	Friend WithEvents DegradationList As System.Windows.Forms.ComboBox

End Class
