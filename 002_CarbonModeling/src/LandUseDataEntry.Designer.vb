<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LandUseDataEntry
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
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Me.RadThemeManager1 = New Telerik.WinControls.RadThemeManager()
        Me.DataEntryTabs = New Telerik.WinControls.UI.RadTabStrip()
        Me.GeneralTab = New Telerik.WinControls.UI.TabItem()
        Me.LanduseTab = New Telerik.WinControls.UI.TabItem()
        Me.PoolsTab = New Telerik.WinControls.UI.TabItem()
        Me.GeneralGroup = New System.Windows.Forms.GroupBox()
        Me.ForestGroup = New System.Windows.Forms.GroupBox()
        Me.GrasslandGroup = New System.Windows.Forms.GroupBox()
        Me.CroplandGroup = New System.Windows.Forms.GroupBox()
        Me.SummaryGroupBox = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.RadPanel1 = New Telerik.WinControls.UI.RadPanel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ProjectNameTextbox = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.AreaTextBox = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ProjectLifeTextBox = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LandUseTypeList = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DomainList = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LandTypeList = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ContinentList = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PlantTypeList = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PlantAgeList = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.BiomassList = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.LitterTreeTypeList = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.LitterMoistureList = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SoilTypeList = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SoilMoistureTypeList = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.GrasslandLandTypeList = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GrasslandMoistureTypeList = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GrasslandSoilTypeList = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.GrasslandDegradationList = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.CroplandLandTypeList = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.CroplandLandSubTypeList = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.CroplandContinentList = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.CroplandPlantTypeList = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.CroplandPlantAgeList = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.CroplandMoistureTypeList = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.CroplandSoilTypeList = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.CroplandSoilMoistureList = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.AGBMLabel = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.GeneralNextButton = New Telerik.WinControls.UI.RadButton()
        Me.LandUsePreviousButton = New Telerik.WinControls.UI.RadButton()
        Me.LandUseNextButton = New Telerik.WinControls.UI.RadButton()
        Me.PoolsPreviousButton = New Telerik.WinControls.UI.RadButton()
        Me.SaveButton = New Telerik.WinControls.UI.RadButton()
        Me.PoolsGrid = New Telerik.WinControls.UI.RadGridView()
        Me.SummaryGrid = New Telerik.WinControls.UI.RadGridView()
        Me.HelpTextbox = New Telerik.WinControls.UI.RadTextBox()
        CType(Me.DataEntryTabs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DataEntryTabs.SuspendLayout()
        Me.GeneralTab.ContentPanel.SuspendLayout()
        Me.LanduseTab.ContentPanel.SuspendLayout()
        Me.PoolsTab.ContentPanel.SuspendLayout()
        CType(Me.PoolsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SummaryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataEntryTabs
        '
        Me.DataEntryTabs.Items.AddRange(New Telerik.WinControls.RadItem() {Me.GeneralTab, Me.LanduseTab, Me.PoolsTab})
        Me.DataEntryTabs.Location = New System.Drawing.Point(0, 0)
        Me.DataEntryTabs.Name = "DataEntryTabs"
        Me.DataEntryTabs.Size = New System.Drawing.Size(530, 470)
        Me.DataEntryTabs.TabIndex = 0
        Me.DataEntryTabs.ThemeName = "SELDENIX_FICAT"
        '
        'GeneralTab
        '
        Me.GeneralTab.ContentPanel.Controls.Add(Me.GeneralGroup)
        Me.GeneralTab.ContentPanel.Controls.Add(Me.GeneralNextButton)
        Me.GeneralTab.IsSelected = True
        Me.GeneralTab.Name = "GeneralTab"
        Me.GeneralTab.Text = "General"
        '
        'LanduseTab
        '
        Me.LanduseTab.ContentPanel.Controls.Add(Me.Panel1)
        Me.LanduseTab.ContentPanel.Controls.Add(Me.LandUsePreviousButton)
        Me.LanduseTab.ContentPanel.Controls.Add(Me.LandUseNextButton)
        Me.LanduseTab.Name = "LanduseTab"
        Me.LanduseTab.Text = "Land use"
        '
        'PoolsTab
        '
        Me.PoolsTab.ContentPanel.Controls.Add(Me.Panel2)
        Me.PoolsTab.ContentPanel.Controls.Add(Me.PoolsPreviousButton)
        Me.PoolsTab.ContentPanel.Controls.Add(Me.SaveButton)
        Me.PoolsTab.Name = "PoolsTab"
        Me.PoolsTab.Text = "Pools"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ForestGroup)
        Me.Panel1.Controls.Add(Me.GrasslandGroup)
        Me.Panel1.Controls.Add(Me.CroplandGroup)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(525, 395)
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.PoolsGrid)
        Me.Panel2.Controls.Add(Me.Label28)
        Me.Panel2.Controls.Add(Me.AGBMLabel)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(525, 395)
        '
        'GeneralGroup
        '
        Me.GeneralGroup.Controls.Add(Me.Label8)
        Me.GeneralGroup.Controls.Add(Me.ProjectNameTextbox)
        Me.GeneralGroup.Controls.Add(Me.Label14)
        Me.GeneralGroup.Controls.Add(Me.AreaTextBox)
        Me.GeneralGroup.Controls.Add(Me.Label11)
        Me.GeneralGroup.Controls.Add(Me.ProjectLifeTextBox)
        Me.GeneralGroup.Controls.Add(Me.Label10)
        Me.GeneralGroup.Controls.Add(Me.LandUseTypeList)
        Me.GeneralGroup.Controls.Add(Me.Label1)
        Me.GeneralGroup.Controls.Add(Me.DomainList)
        Me.GeneralGroup.Location = New System.Drawing.Point(10, 10)
        Me.GeneralGroup.Name = "GeneralGroup"
        Me.GeneralGroup.Size = New System.Drawing.Size(500, 200)
        Me.GeneralGroup.TabStop = False
        Me.GeneralGroup.Text = "General"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 25)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Area name"
        '
        'ProjectNameTextbox
        '
        Me.ProjectNameTextbox.Location = New System.Drawing.Point(150, 22)
        Me.ProjectNameTextbox.Name = "ProjectNameTextbox"
        Me.ProjectNameTextbox.Size = New System.Drawing.Size(330, 21)
        Me.ProjectNameTextbox.TabIndex = 0
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(10, 55)
        Me.Label14.Name = "Label14"
        Me.Label14.Text = "Area (ha)"
        '
        'AreaTextBox
        '
        Me.AreaTextBox.Location = New System.Drawing.Point(150, 52)
        Me.AreaTextBox.Name = "AreaTextBox"
        Me.AreaTextBox.Size = New System.Drawing.Size(330, 21)
        Me.AreaTextBox.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(10, 85)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Project life (years)"
        '
        'ProjectLifeTextBox
        '
        Me.ProjectLifeTextBox.Location = New System.Drawing.Point(150, 82)
        Me.ProjectLifeTextBox.Name = "ProjectLifeTextBox"
        Me.ProjectLifeTextBox.Size = New System.Drawing.Size(330, 21)
        Me.ProjectLifeTextBox.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 115)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Land use type"
        '
        'LandUseTypeList
        '
        Me.LandUseTypeList.DisplayMember = "Description"
        Me.LandUseTypeList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LandUseTypeList.ValueMember = "LookupID"
        Me.LandUseTypeList.Location = New System.Drawing.Point(150, 112)
        Me.LandUseTypeList.Name = "LandUseTypeList"
        Me.LandUseTypeList.Size = New System.Drawing.Size(330, 21)
        Me.LandUseTypeList.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 145)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Domain"
        '
        'DomainList
        '
        Me.DomainList.DisplayMember = "Description"
        Me.DomainList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DomainList.ValueMember = "LookupID"
        Me.DomainList.Location = New System.Drawing.Point(150, 142)
        Me.DomainList.Name = "DomainList"
        Me.DomainList.Size = New System.Drawing.Size(330, 21)
        Me.DomainList.TabIndex = 4
        '
        'ForestGroup
        '
        Me.ForestGroup.Controls.Add(Me.Label2)
        Me.ForestGroup.Controls.Add(Me.LandTypeList)
        Me.ForestGroup.Controls.Add(Me.Label3)
        Me.ForestGroup.Controls.Add(Me.ContinentList)
        Me.ForestGroup.Controls.Add(Me.Label4)
        Me.ForestGroup.Controls.Add(Me.PlantTypeList)
        Me.ForestGroup.Controls.Add(Me.Label7)
        Me.ForestGroup.Controls.Add(Me.PlantAgeList)
        Me.ForestGroup.Controls.Add(Me.Label12)
        Me.ForestGroup.Controls.Add(Me.BiomassList)
        Me.ForestGroup.Controls.Add(Me.Label9)
        Me.ForestGroup.Controls.Add(Me.Label25)
        Me.ForestGroup.Controls.Add(Me.LitterTreeTypeList)
        Me.ForestGroup.Controls.Add(Me.Label26)
        Me.ForestGroup.Controls.Add(Me.LitterMoistureList)
        Me.ForestGroup.Controls.Add(Me.Label27)
        Me.ForestGroup.Controls.Add(Me.Label6)
        Me.ForestGroup.Controls.Add(Me.SoilTypeList)
        Me.ForestGroup.Controls.Add(Me.Label5)
        Me.ForestGroup.Controls.Add(Me.SoilMoistureTypeList)
        Me.ForestGroup.Location = New System.Drawing.Point(5, 5)
        Me.ForestGroup.Name = "ForestGroup"
        Me.ForestGroup.Size = New System.Drawing.Size(505, 370)
        Me.ForestGroup.TabStop = False
        Me.ForestGroup.Text = "Forest"
        Me.ForestGroup.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Land type"
        '
        'LandTypeList
        '
        Me.LandTypeList.DisplayMember = "Description"
        Me.LandTypeList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LandTypeList.ValueMember = "LookupID"
        Me.LandTypeList.Location = New System.Drawing.Point(150, 22)
        Me.LandTypeList.Name = "LandTypeList"
        Me.LandTypeList.Size = New System.Drawing.Size(330, 21)
        Me.LandTypeList.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Continent"
        '
        'ContinentList
        '
        Me.ContinentList.DisplayMember = "Description"
        Me.ContinentList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ContinentList.ValueMember = "LookupID"
        Me.ContinentList.Location = New System.Drawing.Point(150, 52)
        Me.ContinentList.Name = "ContinentList"
        Me.ContinentList.Size = New System.Drawing.Size(330, 21)
        Me.ContinentList.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 85)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Plant type"
        '
        'PlantTypeList
        '
        Me.PlantTypeList.DisplayMember = "Description"
        Me.PlantTypeList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PlantTypeList.ValueMember = "LookupID"
        Me.PlantTypeList.Location = New System.Drawing.Point(150, 82)
        Me.PlantTypeList.Name = "PlantTypeList"
        Me.PlantTypeList.Size = New System.Drawing.Size(330, 21)
        Me.PlantTypeList.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 115)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Plant age"
        '
        'PlantAgeList
        '
        Me.PlantAgeList.DisplayMember = "Description"
        Me.PlantAgeList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PlantAgeList.ValueMember = "LookupID"
        Me.PlantAgeList.Location = New System.Drawing.Point(150, 112)
        Me.PlantAgeList.Name = "PlantAgeList"
        Me.PlantAgeList.Size = New System.Drawing.Size(330, 21)
        Me.PlantAgeList.TabIndex = 3
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 145)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Above-ground biomass"
        '
        'BiomassList
        '
        Me.BiomassList.DisplayMember = "Description"
        Me.BiomassList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BiomassList.ValueMember = "LookupID"
        Me.BiomassList.Location = New System.Drawing.Point(150, 142)
        Me.BiomassList.Name = "BiomassList"
        Me.BiomassList.Size = New System.Drawing.Size(330, 21)
        Me.BiomassList.TabIndex = 4
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(10, 181)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Litter carbon stocks"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(10, 203)
        Me.Label25.Name = "Label25"
        Me.Label25.Text = "Tree type"
        '
        'LitterTreeTypeList
        '
        Me.LitterTreeTypeList.DisplayMember = "Description"
        Me.LitterTreeTypeList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LitterTreeTypeList.ValueMember = "LookupID"
        Me.LitterTreeTypeList.Location = New System.Drawing.Point(150, 200)
        Me.LitterTreeTypeList.Name = "LitterTreeTypeList"
        Me.LitterTreeTypeList.Size = New System.Drawing.Size(330, 21)
        Me.LitterTreeTypeList.TabIndex = 5
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(10, 233)
        Me.Label26.Name = "Label26"
        Me.Label26.Text = "Moisture"
        '
        'LitterMoistureList
        '
        Me.LitterMoistureList.DisplayMember = "Description"
        Me.LitterMoistureList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LitterMoistureList.ValueMember = "LookupID"
        Me.LitterMoistureList.Location = New System.Drawing.Point(150, 230)
        Me.LitterMoistureList.Name = "LitterMoistureList"
        Me.LitterMoistureList.Size = New System.Drawing.Size(330, 21)
        Me.LitterMoistureList.TabIndex = 6
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label27.Location = New System.Drawing.Point(10, 269)
        Me.Label27.Name = "Label27"
        Me.Label27.Text = "Soil carbon stocks"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 291)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Soil type"
        '
        'SoilTypeList
        '
        Me.SoilTypeList.DisplayMember = "Description"
        Me.SoilTypeList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SoilTypeList.ValueMember = "LookupID"
        Me.SoilTypeList.Location = New System.Drawing.Point(150, 288)
        Me.SoilTypeList.Name = "SoilTypeList"
        Me.SoilTypeList.Size = New System.Drawing.Size(330, 21)
        Me.SoilTypeList.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 321)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Moisture type"
        '
        'SoilMoistureTypeList
        '
        Me.SoilMoistureTypeList.DisplayMember = "Description"
        Me.SoilMoistureTypeList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SoilMoistureTypeList.ValueMember = "LookupID"
        Me.SoilMoistureTypeList.Location = New System.Drawing.Point(150, 318)
        Me.SoilMoistureTypeList.Name = "SoilMoistureTypeList"
        Me.SoilMoistureTypeList.Size = New System.Drawing.Size(330, 21)
        Me.SoilMoistureTypeList.TabIndex = 8
        '
        'GrasslandGroup
        '
        Me.GrasslandGroup.Controls.Add(Me.Label16)
        Me.GrasslandGroup.Controls.Add(Me.GrasslandLandTypeList)
        Me.GrasslandGroup.Controls.Add(Me.Label15)
        Me.GrasslandGroup.Controls.Add(Me.GrasslandMoistureTypeList)
        Me.GrasslandGroup.Controls.Add(Me.Label13)
        Me.GrasslandGroup.Controls.Add(Me.GrasslandSoilTypeList)
        Me.GrasslandGroup.Controls.Add(Me.Label19)
        Me.GrasslandGroup.Controls.Add(Me.GrasslandDegradationList)
        Me.GrasslandGroup.Location = New System.Drawing.Point(5, 5)
        Me.GrasslandGroup.Name = "GrasslandGroup"
        Me.GrasslandGroup.Size = New System.Drawing.Size(505, 370)
        Me.GrasslandGroup.TabStop = False
        Me.GrasslandGroup.Text = "Grassland"
        Me.GrasslandGroup.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(10, 25)
        Me.Label16.Name = "Label16"
        Me.Label16.Text = "Land type"
        '
        'GrasslandLandTypeList
        '
        Me.GrasslandLandTypeList.DisplayMember = "Description"
        Me.GrasslandLandTypeList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GrasslandLandTypeList.ValueMember = "LookupID"
        Me.GrasslandLandTypeList.Location = New System.Drawing.Point(150, 22)
        Me.GrasslandLandTypeList.Name = "GrasslandLandTypeList"
        Me.GrasslandLandTypeList.Size = New System.Drawing.Size(330, 21)
        Me.GrasslandLandTypeList.TabIndex = 0
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(10, 55)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "Moisture type"
        '
        'GrasslandMoistureTypeList
        '
        Me.GrasslandMoistureTypeList.DisplayMember = "Description"
        Me.GrasslandMoistureTypeList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GrasslandMoistureTypeList.ValueMember = "LookupID"
        Me.GrasslandMoistureTypeList.Location = New System.Drawing.Point(150, 52)
        Me.GrasslandMoistureTypeList.Name = "GrasslandMoistureTypeList"
        Me.GrasslandMoistureTypeList.Size = New System.Drawing.Size(330, 21)
        Me.GrasslandMoistureTypeList.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(10, 85)
        Me.Label13.Name = "Label13"
        Me.Label13.Text = "Soil type"
        '
        'GrasslandSoilTypeList
        '
        Me.GrasslandSoilTypeList.DisplayMember = "Description"
        Me.GrasslandSoilTypeList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GrasslandSoilTypeList.ValueMember = "LookupID"
        Me.GrasslandSoilTypeList.Location = New System.Drawing.Point(150, 82)
        Me.GrasslandSoilTypeList.Name = "GrasslandSoilTypeList"
        Me.GrasslandSoilTypeList.Size = New System.Drawing.Size(330, 21)
        Me.GrasslandSoilTypeList.TabIndex = 2
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(10, 115)
        Me.Label19.Name = "Label19"
        Me.Label19.Text = "Degradation"
        '
        'GrasslandDegradationList
        '
        Me.GrasslandDegradationList.DisplayMember = "Description"
        Me.GrasslandDegradationList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GrasslandDegradationList.ValueMember = "LookupID"
        Me.GrasslandDegradationList.Location = New System.Drawing.Point(150, 112)
        Me.GrasslandDegradationList.Name = "GrasslandDegradationList"
        Me.GrasslandDegradationList.Size = New System.Drawing.Size(330, 21)
        Me.GrasslandDegradationList.TabIndex = 3
        '
        'CroplandGroup
        '
        Me.CroplandGroup.Controls.Add(Me.Label24)
        Me.CroplandGroup.Controls.Add(Me.CroplandLandTypeList)
        Me.CroplandGroup.Controls.Add(Me.Label20)
        Me.CroplandGroup.Controls.Add(Me.CroplandLandSubTypeList)
        Me.CroplandGroup.Controls.Add(Me.Label23)
        Me.CroplandGroup.Controls.Add(Me.CroplandContinentList)
        Me.CroplandGroup.Controls.Add(Me.Label22)
        Me.CroplandGroup.Controls.Add(Me.CroplandPlantTypeList)
        Me.CroplandGroup.Controls.Add(Me.Label21)
        Me.CroplandGroup.Controls.Add(Me.CroplandPlantAgeList)
        Me.CroplandGroup.Controls.Add(Me.Label18)
        Me.CroplandGroup.Controls.Add(Me.CroplandMoistureTypeList)
        Me.CroplandGroup.Controls.Add(Me.Label17)
        Me.CroplandGroup.Controls.Add(Me.CroplandSoilTypeList)
        Me.CroplandGroup.Controls.Add(Me.Label31)
        Me.CroplandGroup.Controls.Add(Me.CroplandSoilMoistureList)
        Me.CroplandGroup.Location = New System.Drawing.Point(5, 5)
        Me.CroplandGroup.Name = "CroplandGroup"
        Me.CroplandGroup.Size = New System.Drawing.Size(505, 370)
        Me.CroplandGroup.TabStop = False
        Me.CroplandGroup.Text = "Cropland"
        Me.CroplandGroup.Visible = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(10, 25)
        Me.Label24.Name = "Label24"
        Me.Label24.Text = "Land type"
        '
        'CroplandLandTypeList
        '
        Me.CroplandLandTypeList.DisplayMember = "Description"
        Me.CroplandLandTypeList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CroplandLandTypeList.ValueMember = "LookupID"
        Me.CroplandLandTypeList.Location = New System.Drawing.Point(150, 22)
        Me.CroplandLandTypeList.Name = "CroplandLandTypeList"
        Me.CroplandLandTypeList.Size = New System.Drawing.Size(330, 21)
        Me.CroplandLandTypeList.TabIndex = 0
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(10, 55)
        Me.Label20.Name = "Label20"
        Me.Label20.Text = "Land sub type"
        '
        'CroplandLandSubTypeList
        '
        Me.CroplandLandSubTypeList.DisplayMember = "Description"
        Me.CroplandLandSubTypeList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CroplandLandSubTypeList.ValueMember = "LookupID"
        Me.CroplandLandSubTypeList.Location = New System.Drawing.Point(150, 52)
        Me.CroplandLandSubTypeList.Name = "CroplandLandSubTypeList"
        Me.CroplandLandSubTypeList.Size = New System.Drawing.Size(330, 21)
        Me.CroplandLandSubTypeList.TabIndex = 1
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(10, 85)
        Me.Label23.Name = "Label23"
        Me.Label23.Text = "Continent"
        '
        'CroplandContinentList
        '
        Me.CroplandContinentList.DisplayMember = "Description"
        Me.CroplandContinentList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CroplandContinentList.ValueMember = "LookupID"
        Me.CroplandContinentList.Location = New System.Drawing.Point(150, 82)
        Me.CroplandContinentList.Name = "CroplandContinentList"
        Me.CroplandContinentList.Size = New System.Drawing.Size(330, 21)
        Me.CroplandContinentList.TabIndex = 2
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(10, 115)
        Me.Label22.Name = "Label22"
        Me.Label22.Text = "Plant type"
        '
        'CroplandPlantTypeList
        '
        Me.CroplandPlantTypeList.DisplayMember = "Description"
        Me.CroplandPlantTypeList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CroplandPlantTypeList.ValueMember = "LookupID"
        Me.CroplandPlantTypeList.Location = New System.Drawing.Point(150, 112)
        Me.CroplandPlantTypeList.Name = "CroplandPlantTypeList"
        Me.CroplandPlantTypeList.Size = New System.Drawing.Size(330, 21)
        Me.CroplandPlantTypeList.TabIndex = 3
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(10, 145)
        Me.Label21.Name = "Label21"
        Me.Label21.Text = "Plant age"
        '
        'CroplandPlantAgeList
        '
        Me.CroplandPlantAgeList.DisplayMember = "Description"
        Me.CroplandPlantAgeList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CroplandPlantAgeList.ValueMember = "LookupID"
        Me.CroplandPlantAgeList.Location = New System.Drawing.Point(150, 142)
        Me.CroplandPlantAgeList.Name = "CroplandPlantAgeList"
        Me.CroplandPlantAgeList.Size = New System.Drawing.Size(330, 21)
        Me.CroplandPlantAgeList.TabIndex = 4
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(10, 175)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "Biomass moisture"
        '
        'CroplandMoistureTypeList
        '
        Me.CroplandMoistureTypeList.DisplayMember = "Description"
        Me.CroplandMoistureTypeList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CroplandMoistureTypeList.ValueMember = "LookupID"
        Me.CroplandMoistureTypeList.Location = New System.Drawing.Point(150, 172)
        Me.CroplandMoistureTypeList.Name = "CroplandMoistureTypeList"
        Me.CroplandMoistureTypeList.Size = New System.Drawing.Size(330, 21)
        Me.CroplandMoistureTypeList.TabIndex = 5
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(10, 205)
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "Soil type"
        '
        'CroplandSoilTypeList
        '
        Me.CroplandSoilTypeList.DisplayMember = "Description"
        Me.CroplandSoilTypeList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CroplandSoilTypeList.ValueMember = "LookupID"
        Me.CroplandSoilTypeList.Location = New System.Drawing.Point(150, 202)
        Me.CroplandSoilTypeList.Name = "CroplandSoilTypeList"
        Me.CroplandSoilTypeList.Size = New System.Drawing.Size(330, 21)
        Me.CroplandSoilTypeList.TabIndex = 6
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(10, 235)
        Me.Label31.Name = "Label31"
        Me.Label31.Text = "Soil moisture type"
        '
        'CroplandSoilMoistureList
        '
        Me.CroplandSoilMoistureList.DisplayMember = "Description"
        Me.CroplandSoilMoistureList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CroplandSoilMoistureList.ValueMember = "LookupID"
        Me.CroplandSoilMoistureList.Location = New System.Drawing.Point(150, 232)
        Me.CroplandSoilMoistureList.Name = "CroplandSoilMoistureList"
        Me.CroplandSoilMoistureList.Size = New System.Drawing.Size(330, 21)
        Me.CroplandSoilMoistureList.TabIndex = 7
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(5, 325)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(160, 15)
        Me.Label28.Text = "Above-ground biomass used:"
        '
        'AGBMLabel
        '
        Me.AGBMLabel.Location = New System.Drawing.Point(170, 325)
        Me.AGBMLabel.Name = "AGBMLabel"
        Me.AGBMLabel.Size = New System.Drawing.Size(120, 15)
        Me.AGBMLabel.Text = ""
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(5, 342)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(400, 15)
        Me.Label29.Text = "Values in brackets: default value (range)."
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(5, 359)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(400, 15)
        Me.Label30.Text = "Edit a value in the User data column to override it."
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(5, 376)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(400, 15)
        Me.Label32.Text = "Edit in the Basis column records the basis for a value."
        '
        'GeneralNextButton
        '
        Me.GeneralNextButton.Location = New System.Drawing.Point(420, 400)
        Me.GeneralNextButton.Name = "GeneralNextButton"
        Me.GeneralNextButton.Size = New System.Drawing.Size(90, 27)
        Me.GeneralNextButton.Text = "Next >"
        Me.GeneralNextButton.ThemeName = "SELDENIX_FICAT"
        '
        'LandUsePreviousButton
        '
        Me.LandUsePreviousButton.Location = New System.Drawing.Point(320, 400)
        Me.LandUsePreviousButton.Name = "LandUsePreviousButton"
        Me.LandUsePreviousButton.Size = New System.Drawing.Size(90, 27)
        Me.LandUsePreviousButton.Text = "< Previous"
        Me.LandUsePreviousButton.ThemeName = "SELDENIX_FICAT"
        '
        'LandUseNextButton
        '
        Me.LandUseNextButton.Location = New System.Drawing.Point(420, 400)
        Me.LandUseNextButton.Name = "LandUseNextButton"
        Me.LandUseNextButton.Size = New System.Drawing.Size(90, 27)
        Me.LandUseNextButton.Text = "Next >"
        Me.LandUseNextButton.ThemeName = "SELDENIX_FICAT"
        '
        'PoolsPreviousButton
        '
        Me.PoolsPreviousButton.Location = New System.Drawing.Point(320, 400)
        Me.PoolsPreviousButton.Name = "PoolsPreviousButton"
        Me.PoolsPreviousButton.Size = New System.Drawing.Size(90, 27)
        Me.PoolsPreviousButton.Text = "< Previous"
        Me.PoolsPreviousButton.ThemeName = "SELDENIX_FICAT"
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(420, 400)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(90, 27)
        Me.SaveButton.Text = "Save"
        Me.SaveButton.ThemeName = "SELDENIX_FICAT"
        '
        'PoolsGrid
        '
        GridViewTextBoxColumn1.FieldAlias = "PoolsParameters"
        GridViewTextBoxColumn1.FieldName = "PoolsParameters"
        GridViewTextBoxColumn1.HeaderText = "Pools / parameters [default (range)]"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.UniqueName = "PoolsParameters"
        GridViewTextBoxColumn1.Width = 250
        GridViewTextBoxColumn1.WrapText = True
        GridViewTextBoxColumn2.FieldAlias = "CurrentValue"
        GridViewTextBoxColumn2.FieldName = "CurrentValue"
        GridViewTextBoxColumn2.HeaderText = "Default value"
        GridViewTextBoxColumn2.IsVisible = False
        GridViewTextBoxColumn2.ReadOnly = True
        GridViewTextBoxColumn2.UniqueName = "CurrentValue"
        GridViewTextBoxColumn2.WrapText = True
        GridViewDecimalColumn1.FieldAlias = "UserData"
        GridViewDecimalColumn1.FieldName = "UserData"
        GridViewDecimalColumn1.DataType = GetType(Decimal)
        GridViewDecimalColumn1.DecimalPlaces = 4
        GridViewDecimalColumn1.HeaderText = "User data"
        GridViewDecimalColumn1.UniqueName = "UserData"
        GridViewDecimalColumn1.Width = 90
        GridViewDecimalColumn1.WrapText = True
        GridViewTextBoxColumn3.FieldAlias = "Editable"
        GridViewTextBoxColumn3.FieldName = "Editable"
        GridViewTextBoxColumn3.HeaderText = "Editable"
        GridViewTextBoxColumn3.IsVisible = False
        GridViewTextBoxColumn3.ReadOnly = True
        GridViewTextBoxColumn3.UniqueName = "Editable"
        GridViewTextBoxColumn3.WrapText = True
        GridViewCommandColumn1.HeaderText = "Basis"
        GridViewCommandColumn1.UniqueName = "Basis"
        GridViewCommandColumn1.Width = 60
        GridViewCommandColumn1.WrapText = True
        GridViewTextBoxColumn4.FieldAlias = "ParamType"
        GridViewTextBoxColumn4.FieldName = "ParamType"
        GridViewTextBoxColumn4.HeaderText = "ParamType"
        GridViewTextBoxColumn4.IsVisible = False
        GridViewTextBoxColumn4.ReadOnly = True
        GridViewTextBoxColumn4.UniqueName = "ParamType"
        GridViewTextBoxColumn4.WrapText = True
        Me.PoolsGrid.Location = New System.Drawing.Point(5, 5)
        Me.PoolsGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.PoolsGrid.MasterGridViewTemplate.AllowColumnReorder = False
        Me.PoolsGrid.MasterGridViewTemplate.AllowDeleteRow = False
        Me.PoolsGrid.MasterGridViewTemplate.AllowDragToGroup = False
        Me.PoolsGrid.MasterGridViewTemplate.AutoGenerateColumns = False
        Me.PoolsGrid.MasterGridViewTemplate.EnableGrouping = False
        Me.PoolsGrid.MasterGridViewTemplate.ShowRowHeaderColumn = False
        Me.PoolsGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn1)
        Me.PoolsGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn2)
        Me.PoolsGrid.MasterGridViewTemplate.Columns.Add(GridViewDecimalColumn1)
        Me.PoolsGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn3)
        Me.PoolsGrid.MasterGridViewTemplate.Columns.Add(GridViewCommandColumn1)
        Me.PoolsGrid.MasterGridViewTemplate.Columns.Add(GridViewTextBoxColumn4)
        Me.PoolsGrid.Name = "PoolsGrid"
        Me.PoolsGrid.ShowGroupPanel = False
        Me.PoolsGrid.Size = New System.Drawing.Size(515, 315)
        Me.PoolsGrid.TabIndex = 0
        Me.PoolsGrid.ThemeName = "SELDENIX_FICAT"
        '
        'RadPanel1
        '
        Me.RadPanel1.Controls.Add(Me.SummaryGroupBox)
        Me.RadPanel1.Controls.Add(Me.GroupBox7)
        Me.RadPanel1.Location = New System.Drawing.Point(535, 0)
        Me.RadPanel1.Name = "RadPanel1"
        Me.RadPanel1.Size = New System.Drawing.Size(290, 470)
        Me.RadPanel1.TabIndex = 1
        '
        'SummaryGroupBox
        '
        Me.SummaryGroupBox.Controls.Add(Me.SummaryGrid)
        Me.SummaryGroupBox.Location = New System.Drawing.Point(3, 3)
        Me.SummaryGroupBox.Name = "SummaryGroupBox"
        Me.SummaryGroupBox.Size = New System.Drawing.Size(284, 300)
        Me.SummaryGroupBox.TabStop = False
        Me.SummaryGroupBox.Text = "Summary"
        '
        'SummaryGrid
        '
        Me.SummaryGrid.Location = New System.Drawing.Point(6, 18)
        Me.SummaryGrid.MasterGridViewTemplate.AllowAddNewRow = False
        Me.SummaryGrid.MasterGridViewTemplate.AllowDeleteRow = False
        Me.SummaryGrid.MasterGridViewTemplate.AllowEditRow = False
        Me.SummaryGrid.MasterGridViewTemplate.EnableGrouping = False
        Me.SummaryGrid.MasterGridViewTemplate.ShowRowHeaderColumn = False
        Me.SummaryGrid.Name = "SummaryGrid"
        Me.SummaryGrid.ReadOnly = True
        Me.SummaryGrid.ShowGroupPanel = False
        Me.SummaryGrid.Size = New System.Drawing.Size(272, 274)
        Me.SummaryGrid.TabStop = False
        Me.SummaryGrid.ThemeName = "SELDENIX_FICAT"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.HelpTextbox)
        Me.GroupBox7.Location = New System.Drawing.Point(3, 306)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(284, 160)
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Help"
        '
        'HelpTextbox
        '
        Me.HelpTextbox.Location = New System.Drawing.Point(6, 18)
        Me.HelpTextbox.Multiline = True
        Me.HelpTextbox.Name = "HelpTextbox"
        Me.HelpTextbox.Size = New System.Drawing.Size(272, 136)
        Me.HelpTextbox.TabStop = False
        '
        'LandUseDataEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(828, 474)
        Me.Controls.Add(Me.RadPanel1)
        Me.Controls.Add(Me.DataEntryTabs)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LandUseDataEntry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Land Use Area"
        CType(Me.PoolsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SummaryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GeneralTab.ContentPanel.ResumeLayout(False)
        Me.LanduseTab.ContentPanel.ResumeLayout(False)
        Me.PoolsTab.ContentPanel.ResumeLayout(False)
        CType(Me.DataEntryTabs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DataEntryTabs.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents SummaryGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents RadPanel1 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents ForestGroup As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents SoilTypeList As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents SoilMoistureTypeList As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents BiomassList As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PlantAgeList As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PlantTypeList As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ContinentList As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LandTypeList As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents LitterTreeTypeList As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents LitterMoistureList As System.Windows.Forms.ComboBox
    Friend WithEvents DataEntryTabs As Telerik.WinControls.UI.RadTabStrip
    Friend WithEvents GeneralTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents LanduseTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents GeneralNextButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents LandUsePreviousButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents LandUseNextButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents PoolsTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents PoolsPreviousButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents CroplandGroup As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents CroplandSoilTypeList As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents CroplandMoistureTypeList As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents CroplandLandSubTypeList As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents CroplandPlantTypeList As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents CroplandContinentList As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents CroplandLandTypeList As System.Windows.Forms.ComboBox
    Friend WithEvents GeneralGroup As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DomainList As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LandUseTypeList As System.Windows.Forms.ComboBox
    Friend WithEvents ProjectLifeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents AreaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ProjectNameTextbox As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PoolsGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents GrasslandGroup As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents GrasslandDegradationList As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GrasslandSoilTypeList As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents GrasslandMoistureTypeList As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GrasslandLandTypeList As System.Windows.Forms.ComboBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents HelpTextbox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents AGBMLabel As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents CroplandSoilMoistureList As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents CroplandPlantAgeList As System.Windows.Forms.ComboBox
    Friend WithEvents RadThemeManager1 As Telerik.WinControls.RadThemeManager
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents SaveButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents SummaryGrid As Telerik.WinControls.UI.RadGridView
End Class
