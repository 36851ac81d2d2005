Partial Class SummaryGrave
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.WoodMissingLabel = New System.Windows.Forms.Label()
        Me.NotesLabel2 = New System.Windows.Forms.Label()
        Me.NotesLabel1 = New System.Windows.Forms.Label()
        Me.WoodEditLabel = New System.Windows.Forms.Label()
        Me.WoodPercentLabel = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ForestCarbonFluxLabel = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.CarbonInProductLabel = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.LandBasedCarbonLabel = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.WaitPanel = New Telerik.WinControls.UI.RadPanel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.PictureBox17 = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.NotesLabel11 = New System.Windows.Forms.Label()
        Me.NotesLabel8 = New System.Windows.Forms.Label()
        Me.NotesLabel6 = New System.Windows.Forms.Label()
        Me.NotesLabel4 = New System.Windows.Forms.Label()
        Me.NotesLabel9 = New System.Windows.Forms.Label()
        Me.NotesLabel7 = New System.Windows.Forms.Label()
        Me.NotesLabel5 = New System.Windows.Forms.Label()
        Me.NotesLabel3 = New System.Windows.Forms.Label()
        Me.ScopeTwoLabel = New System.Windows.Forms.Label()
        Me.ScopeThreeLabel = New System.Windows.Forms.Label()
        Me.ScopeOneLabel = New System.Windows.Forms.Label()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TransDirectLabel = New System.Windows.Forms.Label()
        Me.ElectricityIndirectLabel = New System.Windows.Forms.Label()
        Me.EmissionDirectLabel = New System.Windows.Forms.Label()
        Me.EndOfLifeLabel = New System.Windows.Forms.Label()
        Me.EOLDirectLabel = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ManIndirectLabel = New System.Windows.Forms.Label()
        Me.ProductLabel = New System.Windows.Forms.Label()
        Me.FiberIndirectLabel = New System.Windows.Forms.Label()
        Me.ProdUseDirectLabel = New System.Windows.Forms.Label()
        Me.OtherIndirectLabel = New System.Windows.Forms.Label()
        Me.TransportationLabel = New System.Windows.Forms.Label()
        Me.TransIndirectLabel = New System.Windows.Forms.Label()
        Me.ProdUseIndirectLabel = New System.Windows.Forms.Label()
        Me.OtherLabel = New System.Windows.Forms.Label()
        Me.EOLIndirectLabel = New System.Windows.Forms.Label()
        Me.OtherDirectLabel = New System.Windows.Forms.Label()
        Me.EmissionIndirectLabel = New System.Windows.Forms.Label()
        Me.WoodLabel = New System.Windows.Forms.Label()
        Me.FiberDirectLabel = New System.Windows.Forms.Label()
        Me.EmissionTotalLabel = New System.Windows.Forms.Label()
        Me.ManDirectLabel = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.EOLTotalLabel = New System.Windows.Forms.Label()
        Me.ProdUseTotalLabel = New System.Windows.Forms.Label()
        Me.TransTotalLabel = New System.Windows.Forms.Label()
        Me.ElectricityTotalLabel = New System.Windows.Forms.Label()
        Me.OtherTotalLabel = New System.Windows.Forms.Label()
        Me.FiberTotalLabel = New System.Windows.Forms.Label()
        Me.ManTotalLabel = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.EmissionLabel = New System.Windows.Forms.Label()
        Me.ManufacturingLabel = New System.Windows.Forms.Label()
        Me.ElectricityLabel = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.NotesLabel10 = New System.Windows.Forms.Label()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.AvoidedTotalLabel = New System.Windows.Forms.Label()
        Me.AvoidedIndirectLabel = New System.Windows.Forms.Label()
        Me.AvoidedDirectLabel = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.BiomassTotalLabel = New System.Windows.Forms.Label()
        Me.BiomassIndirectLabel = New System.Windows.Forms.Label()
        Me.BiomassDirectLabel = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.PictureBox15 = New System.Windows.Forms.PictureBox()
        Me.PictureBox16 = New System.Windows.Forms.PictureBox()
        Me.RadThemeManager1 = New Telerik.WinControls.RadThemeManager()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.ModelDescriptionLabel = New System.Windows.Forms.Label()
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GenerateReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AcrobatFormatpdfToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExcelFormatxlsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UploadDataToFICATWebsiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IntroductionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.WaitPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.WaitPanel.SuspendLayout()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(14, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(479, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "1. Land Based Carbon"
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(14, 94)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(479, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "2. Carbon in Products"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(14, 160)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(472, 23)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Forest Carbon Flux Totals"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.WoodMissingLabel)
        Me.Panel1.Controls.Add(Me.NotesLabel2)
        Me.Panel1.Controls.Add(Me.NotesLabel1)
        Me.Panel1.Controls.Add(Me.WoodEditLabel)
        Me.Panel1.Controls.Add(Me.WoodPercentLabel)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.PictureBox5)
        Me.Panel1.Controls.Add(Me.PictureBox2)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.ForestCarbonFluxLabel)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.CarbonInProductLabel)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.LandBasedCarbonLabel)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(22, 38)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(718, 184)
        Me.Panel1.TabIndex = 9
        '
        'WoodMissingLabel
        '
        Me.WoodMissingLabel.AutoSize = True
        Me.WoodMissingLabel.BackColor = System.Drawing.Color.White
        Me.WoodMissingLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.WoodMissingLabel.ForeColor = System.Drawing.Color.Red
        Me.WoodMissingLabel.Location = New System.Drawing.Point(381, 124)
        Me.WoodMissingLabel.Name = "WoodMissingLabel"
        Me.WoodMissingLabel.Size = New System.Drawing.Size(70, 13)
        Me.WoodMissingLabel.TabIndex = 80
        Me.WoodMissingLabel.Text = "Value Missing"
        '
        'NotesLabel2
        '
        Me.NotesLabel2.AutoSize = True
        Me.NotesLabel2.BackColor = System.Drawing.Color.White
        Me.NotesLabel2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NotesLabel2.ForeColor = System.Drawing.Color.Red
        Me.NotesLabel2.Location = New System.Drawing.Point(379, 94)
        Me.NotesLabel2.Name = "NotesLabel2"
        Me.NotesLabel2.Size = New System.Drawing.Size(72, 13)
        Me.NotesLabel2.TabIndex = 79
        Me.NotesLabel2.Text = "Notes Missing"
        '
        'NotesLabel1
        '
        Me.NotesLabel1.AutoSize = True
        Me.NotesLabel1.BackColor = System.Drawing.Color.White
        Me.NotesLabel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NotesLabel1.ForeColor = System.Drawing.Color.Red
        Me.NotesLabel1.Location = New System.Drawing.Point(379, 36)
        Me.NotesLabel1.Name = "NotesLabel1"
        Me.NotesLabel1.Size = New System.Drawing.Size(72, 13)
        Me.NotesLabel1.TabIndex = 78
        Me.NotesLabel1.Text = "Notes Missing"
        '
        'WoodEditLabel
        '
        Me.WoodEditLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.WoodEditLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WoodEditLabel.ForeColor = System.Drawing.Color.Black
        Me.WoodEditLabel.Location = New System.Drawing.Point(379, 137)
        Me.WoodEditLabel.Name = "WoodEditLabel"
        Me.WoodEditLabel.Size = New System.Drawing.Size(94, 17)
        Me.WoodEditLabel.TabIndex = 61
        Me.WoodEditLabel.Text = "Click here to edit"
        '
        'WoodPercentLabel
        '
        Me.WoodPercentLabel.BackColor = System.Drawing.Color.Gainsboro
        Me.WoodPercentLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WoodPercentLabel.ForeColor = System.Drawing.Color.Black
        Me.WoodPercentLabel.Location = New System.Drawing.Point(338, 137)
        Me.WoodPercentLabel.Name = "WoodPercentLabel"
        Me.WoodPercentLabel.Size = New System.Drawing.Size(35, 17)
        Me.WoodPercentLabel.TabIndex = 60
        Me.WoodPercentLabel.Text = " "
        Me.WoodPercentLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(116, 114)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(258, 43)
        Me.Label9.TabIndex = 59
        Me.Label9.Text = "Percentage of the wood used to manufacture the products entered that came from th" & _
    "e areas identified in Element #1, Land Based Carbon:"
        '
        'PictureBox5
        '
        Me.PictureBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox5.Location = New System.Drawing.Point(485, 0)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(1, 182)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 58
        Me.PictureBox5.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(13, 113)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(700, 1)
        Me.PictureBox2.TabIndex = 57
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(18, 55)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(700, 1)
        Me.PictureBox1.TabIndex = 56
        Me.PictureBox1.TabStop = False
        '
        'ForestCarbonFluxLabel
        '
        Me.ForestCarbonFluxLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.ForestCarbonFluxLabel.Font = New System.Drawing.Font("Tahoma", 9.25!, System.Drawing.FontStyle.Bold)
        Me.ForestCarbonFluxLabel.ForeColor = System.Drawing.Color.Black
        Me.ForestCarbonFluxLabel.Location = New System.Drawing.Point(485, 160)
        Me.ForestCarbonFluxLabel.Name = "ForestCarbonFluxLabel"
        Me.ForestCarbonFluxLabel.Size = New System.Drawing.Size(228, 23)
        Me.ForestCarbonFluxLabel.TabIndex = 10
        Me.ForestCarbonFluxLabel.Text = " "
        Me.ForestCarbonFluxLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label16.Location = New System.Drawing.Point(490, 117)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(221, 41)
        Me.Label16.TabIndex = 9
        Me.Label16.Text = "Net overall transfers of forest carbon to the atmosphere:" & Global.Microsoft.VisualBasic.ChrW(10) & "tonnes CO2 eq./yr"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CarbonInProductLabel
        '
        Me.CarbonInProductLabel.BackColor = System.Drawing.Color.White
        Me.CarbonInProductLabel.Font = New System.Drawing.Font("Tahoma", 9.25!, System.Drawing.FontStyle.Bold)
        Me.CarbonInProductLabel.ForeColor = System.Drawing.Color.Black
        Me.CarbonInProductLabel.Location = New System.Drawing.Point(492, 93)
        Me.CarbonInProductLabel.Name = "CarbonInProductLabel"
        Me.CarbonInProductLabel.Size = New System.Drawing.Size(221, 16)
        Me.CarbonInProductLabel.TabIndex = 8
        Me.CarbonInProductLabel.Text = " "
        Me.CarbonInProductLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label14.Location = New System.Drawing.Point(491, 53)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(221, 42)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "Net transfers of CO2 to the atmosphere from carbon stored in products: " & Global.Microsoft.VisualBasic.ChrW(10) & "tonnes CO2 eq./yr"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LandBasedCarbonLabel
        '
        Me.LandBasedCarbonLabel.BackColor = System.Drawing.Color.White
        Me.LandBasedCarbonLabel.Font = New System.Drawing.Font("Tahoma", 9.25!, System.Drawing.FontStyle.Bold)
        Me.LandBasedCarbonLabel.ForeColor = System.Drawing.Color.Black
        Me.LandBasedCarbonLabel.Location = New System.Drawing.Point(492, 35)
        Me.LandBasedCarbonLabel.Name = "LandBasedCarbonLabel"
        Me.LandBasedCarbonLabel.Size = New System.Drawing.Size(221, 16)
        Me.LandBasedCarbonLabel.TabIndex = 6
        Me.LandBasedCarbonLabel.Text = " "
        Me.LandBasedCarbonLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label11.Location = New System.Drawing.Point(491, 2)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(221, 30)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Net transfers of CO2 to the atmosphere: " & Global.Microsoft.VisualBasic.ChrW(10) & "tonnes CO2 eq./yr"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(3, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(161, 17)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Forest Carbon Results"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.WaitPanel)
        Me.Panel2.Controls.Add(Me.NotesLabel11)
        Me.Panel2.Controls.Add(Me.NotesLabel8)
        Me.Panel2.Controls.Add(Me.NotesLabel6)
        Me.Panel2.Controls.Add(Me.NotesLabel4)
        Me.Panel2.Controls.Add(Me.NotesLabel9)
        Me.Panel2.Controls.Add(Me.NotesLabel7)
        Me.Panel2.Controls.Add(Me.NotesLabel5)
        Me.Panel2.Controls.Add(Me.NotesLabel3)
        Me.Panel2.Controls.Add(Me.ScopeTwoLabel)
        Me.Panel2.Controls.Add(Me.ScopeThreeLabel)
        Me.Panel2.Controls.Add(Me.ScopeOneLabel)
        Me.Panel2.Controls.Add(Me.PictureBox7)
        Me.Panel2.Controls.Add(Me.PictureBox8)
        Me.Panel2.Controls.Add(Me.PictureBox6)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.TransDirectLabel)
        Me.Panel2.Controls.Add(Me.ElectricityIndirectLabel)
        Me.Panel2.Controls.Add(Me.EmissionDirectLabel)
        Me.Panel2.Controls.Add(Me.EndOfLifeLabel)
        Me.Panel2.Controls.Add(Me.EOLDirectLabel)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.ManIndirectLabel)
        Me.Panel2.Controls.Add(Me.ProductLabel)
        Me.Panel2.Controls.Add(Me.FiberIndirectLabel)
        Me.Panel2.Controls.Add(Me.ProdUseDirectLabel)
        Me.Panel2.Controls.Add(Me.OtherIndirectLabel)
        Me.Panel2.Controls.Add(Me.TransportationLabel)
        Me.Panel2.Controls.Add(Me.TransIndirectLabel)
        Me.Panel2.Controls.Add(Me.ProdUseIndirectLabel)
        Me.Panel2.Controls.Add(Me.OtherLabel)
        Me.Panel2.Controls.Add(Me.EOLIndirectLabel)
        Me.Panel2.Controls.Add(Me.OtherDirectLabel)
        Me.Panel2.Controls.Add(Me.EmissionIndirectLabel)
        Me.Panel2.Controls.Add(Me.WoodLabel)
        Me.Panel2.Controls.Add(Me.FiberDirectLabel)
        Me.Panel2.Controls.Add(Me.EmissionTotalLabel)
        Me.Panel2.Controls.Add(Me.ManDirectLabel)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.EOLTotalLabel)
        Me.Panel2.Controls.Add(Me.ProdUseTotalLabel)
        Me.Panel2.Controls.Add(Me.TransTotalLabel)
        Me.Panel2.Controls.Add(Me.ElectricityTotalLabel)
        Me.Panel2.Controls.Add(Me.OtherTotalLabel)
        Me.Panel2.Controls.Add(Me.FiberTotalLabel)
        Me.Panel2.Controls.Add(Me.ManTotalLabel)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.EmissionLabel)
        Me.Panel2.Controls.Add(Me.ManufacturingLabel)
        Me.Panel2.Controls.Add(Me.ElectricityLabel)
        Me.Panel2.Location = New System.Drawing.Point(22, 236)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(718, 196)
        Me.Panel2.TabIndex = 10
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.White
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(460, 72)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(80, 16)
        Me.Label20.TabIndex = 81
        Me.Label20.Text = "0"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'WaitPanel
        '
        Me.WaitPanel.Controls.Add(Me.Label19)
        Me.WaitPanel.Controls.Add(Me.PictureBox17)
        Me.WaitPanel.Controls.Add(Me.Label13)
        Me.WaitPanel.Location = New System.Drawing.Point(265, 54)
        Me.WaitPanel.Name = "WaitPanel"
        Me.WaitPanel.Size = New System.Drawing.Size(193, 60)
        Me.WaitPanel.TabIndex = 59
        Me.WaitPanel.Visible = False
        CType(Me.WaitPanel.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        CType(Me.WaitPanel.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).BackColor3 = System.Drawing.Color.Transparent
        CType(Me.WaitPanel.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).BackColor4 = System.Drawing.Color.Transparent
        CType(Me.WaitPanel.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).GradientAngle = 0.0!
        CType(Me.WaitPanel.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).GradientPercentage = 0.1!
        CType(Me.WaitPanel.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).GradientPercentage2 = 0.1!
        CType(Me.WaitPanel.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).BackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(35, Byte), Integer))
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(35, 33)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(88, 14)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "please wait..."
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox17
        '
        Me.PictureBox17.BackColor = System.Drawing.Color.White
        Me.PictureBox17.Image = My.Resources.Resources.wait
        Me.PictureBox17.Location = New System.Drawing.Point(158, 16)
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox17.TabIndex = 0
        Me.PictureBox17.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(20, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(117, 14)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Generating report"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'NotesLabel11
        '
        Me.NotesLabel11.AutoSize = True
        Me.NotesLabel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.NotesLabel11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NotesLabel11.ForeColor = System.Drawing.Color.Red
        Me.NotesLabel11.Location = New System.Drawing.Point(15, 152)
        Me.NotesLabel11.Name = "NotesLabel11"
        Me.NotesLabel11.Size = New System.Drawing.Size(131, 13)
        Me.NotesLabel11.TabIndex = 79
        Me.NotesLabel11.Text = "Uncertainty Notes Missing"
        '
        'NotesLabel8
        '
        Me.NotesLabel8.AutoSize = True
        Me.NotesLabel8.BackColor = System.Drawing.Color.White
        Me.NotesLabel8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NotesLabel8.ForeColor = System.Drawing.Color.Red
        Me.NotesLabel8.Location = New System.Drawing.Point(379, 106)
        Me.NotesLabel8.Name = "NotesLabel8"
        Me.NotesLabel8.Size = New System.Drawing.Size(72, 13)
        Me.NotesLabel8.TabIndex = 77
        Me.NotesLabel8.Text = "Notes Missing"
        '
        'NotesLabel6
        '
        Me.NotesLabel6.AutoSize = True
        Me.NotesLabel6.BackColor = System.Drawing.Color.White
        Me.NotesLabel6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NotesLabel6.ForeColor = System.Drawing.Color.Red
        Me.NotesLabel6.Location = New System.Drawing.Point(379, 72)
        Me.NotesLabel6.Name = "NotesLabel6"
        Me.NotesLabel6.Size = New System.Drawing.Size(72, 13)
        Me.NotesLabel6.TabIndex = 76
        Me.NotesLabel6.Text = "Notes Missing"
        '
        'NotesLabel4
        '
        Me.NotesLabel4.AutoSize = True
        Me.NotesLabel4.BackColor = System.Drawing.Color.White
        Me.NotesLabel4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NotesLabel4.ForeColor = System.Drawing.Color.Red
        Me.NotesLabel4.Location = New System.Drawing.Point(379, 38)
        Me.NotesLabel4.Name = "NotesLabel4"
        Me.NotesLabel4.Size = New System.Drawing.Size(72, 13)
        Me.NotesLabel4.TabIndex = 75
        Me.NotesLabel4.Text = "Notes Missing"
        '
        'NotesLabel9
        '
        Me.NotesLabel9.AutoSize = True
        Me.NotesLabel9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.NotesLabel9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NotesLabel9.ForeColor = System.Drawing.Color.Red
        Me.NotesLabel9.Location = New System.Drawing.Point(379, 123)
        Me.NotesLabel9.Name = "NotesLabel9"
        Me.NotesLabel9.Size = New System.Drawing.Size(72, 13)
        Me.NotesLabel9.TabIndex = 74
        Me.NotesLabel9.Text = "Notes Missing"
        '
        'NotesLabel7
        '
        Me.NotesLabel7.AutoSize = True
        Me.NotesLabel7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.NotesLabel7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NotesLabel7.ForeColor = System.Drawing.Color.Red
        Me.NotesLabel7.Location = New System.Drawing.Point(379, 89)
        Me.NotesLabel7.Name = "NotesLabel7"
        Me.NotesLabel7.Size = New System.Drawing.Size(72, 13)
        Me.NotesLabel7.TabIndex = 73
        Me.NotesLabel7.Text = "Notes Missing"
        '
        'NotesLabel5
        '
        Me.NotesLabel5.AutoSize = True
        Me.NotesLabel5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.NotesLabel5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NotesLabel5.ForeColor = System.Drawing.Color.Red
        Me.NotesLabel5.Location = New System.Drawing.Point(379, 55)
        Me.NotesLabel5.Name = "NotesLabel5"
        Me.NotesLabel5.Size = New System.Drawing.Size(72, 13)
        Me.NotesLabel5.TabIndex = 72
        Me.NotesLabel5.Text = "Notes Missing"
        '
        'NotesLabel3
        '
        Me.NotesLabel3.AutoSize = True
        Me.NotesLabel3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.NotesLabel3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NotesLabel3.ForeColor = System.Drawing.Color.Red
        Me.NotesLabel3.Location = New System.Drawing.Point(379, 21)
        Me.NotesLabel3.Name = "NotesLabel3"
        Me.NotesLabel3.Size = New System.Drawing.Size(72, 13)
        Me.NotesLabel3.TabIndex = 62
        Me.NotesLabel3.Text = "Notes Missing"
        '
        'ScopeTwoLabel
        '
        Me.ScopeTwoLabel.BackColor = System.Drawing.Color.Gainsboro
        Me.ScopeTwoLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScopeTwoLabel.ForeColor = System.Drawing.Color.Black
        Me.ScopeTwoLabel.Location = New System.Drawing.Point(255, 176)
        Me.ScopeTwoLabel.Name = "ScopeTwoLabel"
        Me.ScopeTwoLabel.Size = New System.Drawing.Size(101, 16)
        Me.ScopeTwoLabel.TabIndex = 68
        Me.ScopeTwoLabel.Text = " "
        Me.ScopeTwoLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ScopeThreeLabel
        '
        Me.ScopeThreeLabel.BackColor = System.Drawing.Color.Gainsboro
        Me.ScopeThreeLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScopeThreeLabel.ForeColor = System.Drawing.Color.Black
        Me.ScopeThreeLabel.Location = New System.Drawing.Point(448, 176)
        Me.ScopeThreeLabel.Name = "ScopeThreeLabel"
        Me.ScopeThreeLabel.Size = New System.Drawing.Size(87, 16)
        Me.ScopeThreeLabel.TabIndex = 67
        Me.ScopeThreeLabel.Text = " "
        Me.ScopeThreeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ScopeOneLabel
        '
        Me.ScopeOneLabel.BackColor = System.Drawing.Color.Gainsboro
        Me.ScopeOneLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ScopeOneLabel.ForeColor = System.Drawing.Color.Black
        Me.ScopeOneLabel.Location = New System.Drawing.Point(71, 176)
        Me.ScopeOneLabel.Name = "ScopeOneLabel"
        Me.ScopeOneLabel.Size = New System.Drawing.Size(91, 16)
        Me.ScopeOneLabel.TabIndex = 63
        Me.ScopeOneLabel.Text = " "
        Me.ScopeOneLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox7
        '
        Me.PictureBox7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox7.Location = New System.Drawing.Point(542, 4)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(1, 140)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox7.TabIndex = 60
        Me.PictureBox7.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox8.Location = New System.Drawing.Point(634, 6)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(1, 140)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox8.TabIndex = 61
        Me.PictureBox8.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox6.Location = New System.Drawing.Point(457, 5)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(1, 140)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabIndex = 59
        Me.PictureBox6.TabStop = False
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Gainsboro
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(198, 176)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(86, 16)
        Me.Label12.TabIndex = 69
        Me.Label12.Text = "Scope 2 ="
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Gainsboro
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(14, 176)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(86, 16)
        Me.Label23.TabIndex = 71
        Me.Label23.Text = "Scope 1 ="
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Gainsboro
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(389, 176)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(86, 16)
        Me.Label26.TabIndex = 70
        Me.Label26.Text = "Scope 3 ="
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TransDirectLabel
        '
        Me.TransDirectLabel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TransDirectLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TransDirectLabel.Location = New System.Drawing.Point(457, 89)
        Me.TransDirectLabel.Name = "TransDirectLabel"
        Me.TransDirectLabel.Size = New System.Drawing.Size(86, 16)
        Me.TransDirectLabel.TabIndex = 35
        Me.TransDirectLabel.Text = " "
        Me.TransDirectLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ElectricityIndirectLabel
        '
        Me.ElectricityIndirectLabel.BackColor = System.Drawing.Color.White
        Me.ElectricityIndirectLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ElectricityIndirectLabel.Location = New System.Drawing.Point(542, 72)
        Me.ElectricityIndirectLabel.Name = "ElectricityIndirectLabel"
        Me.ElectricityIndirectLabel.Size = New System.Drawing.Size(86, 16)
        Me.ElectricityIndirectLabel.TabIndex = 39
        Me.ElectricityIndirectLabel.Text = " "
        Me.ElectricityIndirectLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'EmissionDirectLabel
        '
        Me.EmissionDirectLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.EmissionDirectLabel.Font = New System.Drawing.Font("Tahoma", 9.25!, System.Drawing.FontStyle.Bold)
        Me.EmissionDirectLabel.ForeColor = System.Drawing.Color.Black
        Me.EmissionDirectLabel.Location = New System.Drawing.Point(457, 147)
        Me.EmissionDirectLabel.Name = "EmissionDirectLabel"
        Me.EmissionDirectLabel.Size = New System.Drawing.Size(86, 23)
        Me.EmissionDirectLabel.TabIndex = 38
        Me.EmissionDirectLabel.Text = " "
        Me.EmissionDirectLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'EndOfLifeLabel
        '
        Me.EndOfLifeLabel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.EndOfLifeLabel.ForeColor = System.Drawing.Color.Black
        Me.EndOfLifeLabel.Location = New System.Drawing.Point(14, 123)
        Me.EndOfLifeLabel.Name = "EndOfLifeLabel"
        Me.EndOfLifeLabel.Size = New System.Drawing.Size(444, 16)
        Me.EndOfLifeLabel.TabIndex = 37
        Me.EndOfLifeLabel.Text = "9. Emissions - End-of-Life"
        '
        'EOLDirectLabel
        '
        Me.EOLDirectLabel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.EOLDirectLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.EOLDirectLabel.Location = New System.Drawing.Point(457, 123)
        Me.EOLDirectLabel.Name = "EOLDirectLabel"
        Me.EOLDirectLabel.Size = New System.Drawing.Size(86, 16)
        Me.EOLDirectLabel.TabIndex = 37
        Me.EOLDirectLabel.Text = " "
        Me.EOLDirectLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Gainsboro
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label5.Location = New System.Drawing.Point(542, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 16)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Indirect"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ManIndirectLabel
        '
        Me.ManIndirectLabel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ManIndirectLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ManIndirectLabel.Location = New System.Drawing.Point(542, 21)
        Me.ManIndirectLabel.Name = "ManIndirectLabel"
        Me.ManIndirectLabel.Size = New System.Drawing.Size(86, 16)
        Me.ManIndirectLabel.TabIndex = 10
        Me.ManIndirectLabel.Text = " "
        Me.ManIndirectLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ProductLabel
        '
        Me.ProductLabel.BackColor = System.Drawing.Color.White
        Me.ProductLabel.ForeColor = System.Drawing.Color.Black
        Me.ProductLabel.Location = New System.Drawing.Point(14, 106)
        Me.ProductLabel.Name = "ProductLabel"
        Me.ProductLabel.Size = New System.Drawing.Size(444, 16)
        Me.ProductLabel.TabIndex = 36
        Me.ProductLabel.Text = "8. Emissions - Product Use"
        '
        'FiberIndirectLabel
        '
        Me.FiberIndirectLabel.BackColor = System.Drawing.Color.White
        Me.FiberIndirectLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FiberIndirectLabel.Location = New System.Drawing.Point(542, 38)
        Me.FiberIndirectLabel.Name = "FiberIndirectLabel"
        Me.FiberIndirectLabel.Size = New System.Drawing.Size(86, 16)
        Me.FiberIndirectLabel.TabIndex = 13
        Me.FiberIndirectLabel.Text = " "
        Me.FiberIndirectLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ProdUseDirectLabel
        '
        Me.ProdUseDirectLabel.BackColor = System.Drawing.Color.White
        Me.ProdUseDirectLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ProdUseDirectLabel.Location = New System.Drawing.Point(457, 105)
        Me.ProdUseDirectLabel.Name = "ProdUseDirectLabel"
        Me.ProdUseDirectLabel.Size = New System.Drawing.Size(86, 16)
        Me.ProdUseDirectLabel.TabIndex = 36
        Me.ProdUseDirectLabel.Text = " "
        Me.ProdUseDirectLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'OtherIndirectLabel
        '
        Me.OtherIndirectLabel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.OtherIndirectLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OtherIndirectLabel.Location = New System.Drawing.Point(542, 55)
        Me.OtherIndirectLabel.Name = "OtherIndirectLabel"
        Me.OtherIndirectLabel.Size = New System.Drawing.Size(86, 16)
        Me.OtherIndirectLabel.TabIndex = 16
        Me.OtherIndirectLabel.Text = " "
        Me.OtherIndirectLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TransportationLabel
        '
        Me.TransportationLabel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TransportationLabel.ForeColor = System.Drawing.Color.Black
        Me.TransportationLabel.Location = New System.Drawing.Point(14, 90)
        Me.TransportationLabel.Name = "TransportationLabel"
        Me.TransportationLabel.Size = New System.Drawing.Size(444, 16)
        Me.TransportationLabel.TabIndex = 35
        Me.TransportationLabel.Text = "7. Emissions - Transportation"
        '
        'TransIndirectLabel
        '
        Me.TransIndirectLabel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TransIndirectLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TransIndirectLabel.Location = New System.Drawing.Point(542, 89)
        Me.TransIndirectLabel.Name = "TransIndirectLabel"
        Me.TransIndirectLabel.Size = New System.Drawing.Size(86, 16)
        Me.TransIndirectLabel.TabIndex = 22
        Me.TransIndirectLabel.Text = " "
        Me.TransIndirectLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ProdUseIndirectLabel
        '
        Me.ProdUseIndirectLabel.BackColor = System.Drawing.Color.White
        Me.ProdUseIndirectLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ProdUseIndirectLabel.Location = New System.Drawing.Point(542, 106)
        Me.ProdUseIndirectLabel.Name = "ProdUseIndirectLabel"
        Me.ProdUseIndirectLabel.Size = New System.Drawing.Size(86, 16)
        Me.ProdUseIndirectLabel.TabIndex = 25
        Me.ProdUseIndirectLabel.Text = " "
        Me.ProdUseIndirectLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'OtherLabel
        '
        Me.OtherLabel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.OtherLabel.ForeColor = System.Drawing.Color.Black
        Me.OtherLabel.Location = New System.Drawing.Point(14, 55)
        Me.OtherLabel.Name = "OtherLabel"
        Me.OtherLabel.Size = New System.Drawing.Size(444, 16)
        Me.OtherLabel.TabIndex = 34
        Me.OtherLabel.Text = "5. Emissions - Other Raw Materials/Fuels (only indirect)"
        '
        'EOLIndirectLabel
        '
        Me.EOLIndirectLabel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.EOLIndirectLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.EOLIndirectLabel.Location = New System.Drawing.Point(542, 123)
        Me.EOLIndirectLabel.Name = "EOLIndirectLabel"
        Me.EOLIndirectLabel.Size = New System.Drawing.Size(86, 16)
        Me.EOLIndirectLabel.TabIndex = 28
        Me.EOLIndirectLabel.Text = " "
        Me.EOLIndirectLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'OtherDirectLabel
        '
        Me.OtherDirectLabel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.OtherDirectLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OtherDirectLabel.Location = New System.Drawing.Point(457, 55)
        Me.OtherDirectLabel.Name = "OtherDirectLabel"
        Me.OtherDirectLabel.Size = New System.Drawing.Size(86, 16)
        Me.OtherDirectLabel.TabIndex = 34
        Me.OtherDirectLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'EmissionIndirectLabel
        '
        Me.EmissionIndirectLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.EmissionIndirectLabel.Font = New System.Drawing.Font("Tahoma", 9.25!, System.Drawing.FontStyle.Bold)
        Me.EmissionIndirectLabel.ForeColor = System.Drawing.Color.Black
        Me.EmissionIndirectLabel.Location = New System.Drawing.Point(542, 147)
        Me.EmissionIndirectLabel.Name = "EmissionIndirectLabel"
        Me.EmissionIndirectLabel.Size = New System.Drawing.Size(86, 23)
        Me.EmissionIndirectLabel.TabIndex = 31
        Me.EmissionIndirectLabel.Text = " "
        Me.EmissionIndirectLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'WoodLabel
        '
        Me.WoodLabel.BackColor = System.Drawing.Color.White
        Me.WoodLabel.ForeColor = System.Drawing.Color.Black
        Me.WoodLabel.Location = New System.Drawing.Point(14, 38)
        Me.WoodLabel.Name = "WoodLabel"
        Me.WoodLabel.Size = New System.Drawing.Size(444, 16)
        Me.WoodLabel.TabIndex = 33
        Me.WoodLabel.Text = "4. Emissions - Wood Production"
        '
        'FiberDirectLabel
        '
        Me.FiberDirectLabel.BackColor = System.Drawing.Color.White
        Me.FiberDirectLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FiberDirectLabel.Location = New System.Drawing.Point(457, 38)
        Me.FiberDirectLabel.Name = "FiberDirectLabel"
        Me.FiberDirectLabel.Size = New System.Drawing.Size(86, 16)
        Me.FiberDirectLabel.TabIndex = 33
        Me.FiberDirectLabel.Text = " "
        Me.FiberDirectLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'EmissionTotalLabel
        '
        Me.EmissionTotalLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.EmissionTotalLabel.Font = New System.Drawing.Font("Tahoma", 9.25!, System.Drawing.FontStyle.Bold)
        Me.EmissionTotalLabel.ForeColor = System.Drawing.Color.Black
        Me.EmissionTotalLabel.Location = New System.Drawing.Point(627, 147)
        Me.EmissionTotalLabel.Name = "EmissionTotalLabel"
        Me.EmissionTotalLabel.Size = New System.Drawing.Size(86, 23)
        Me.EmissionTotalLabel.TabIndex = 32
        Me.EmissionTotalLabel.Text = " "
        Me.EmissionTotalLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ManDirectLabel
        '
        Me.ManDirectLabel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ManDirectLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ManDirectLabel.Location = New System.Drawing.Point(457, 21)
        Me.ManDirectLabel.Name = "ManDirectLabel"
        Me.ManDirectLabel.Size = New System.Drawing.Size(86, 16)
        Me.ManDirectLabel.TabIndex = 32
        Me.ManDirectLabel.Text = " "
        Me.ManDirectLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Gainsboro
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label4.Location = New System.Drawing.Point(457, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 16)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "Direct"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'EOLTotalLabel
        '
        Me.EOLTotalLabel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.EOLTotalLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.EOLTotalLabel.Location = New System.Drawing.Point(627, 123)
        Me.EOLTotalLabel.Name = "EOLTotalLabel"
        Me.EOLTotalLabel.Size = New System.Drawing.Size(86, 16)
        Me.EOLTotalLabel.TabIndex = 29
        Me.EOLTotalLabel.Text = " "
        Me.EOLTotalLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ProdUseTotalLabel
        '
        Me.ProdUseTotalLabel.BackColor = System.Drawing.Color.White
        Me.ProdUseTotalLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ProdUseTotalLabel.Location = New System.Drawing.Point(627, 106)
        Me.ProdUseTotalLabel.Name = "ProdUseTotalLabel"
        Me.ProdUseTotalLabel.Size = New System.Drawing.Size(86, 16)
        Me.ProdUseTotalLabel.TabIndex = 26
        Me.ProdUseTotalLabel.Text = " "
        Me.ProdUseTotalLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TransTotalLabel
        '
        Me.TransTotalLabel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TransTotalLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TransTotalLabel.Location = New System.Drawing.Point(627, 89)
        Me.TransTotalLabel.Name = "TransTotalLabel"
        Me.TransTotalLabel.Size = New System.Drawing.Size(86, 16)
        Me.TransTotalLabel.TabIndex = 23
        Me.TransTotalLabel.Text = " "
        Me.TransTotalLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ElectricityTotalLabel
        '
        Me.ElectricityTotalLabel.BackColor = System.Drawing.Color.White
        Me.ElectricityTotalLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ElectricityTotalLabel.Location = New System.Drawing.Point(627, 72)
        Me.ElectricityTotalLabel.Name = "ElectricityTotalLabel"
        Me.ElectricityTotalLabel.Size = New System.Drawing.Size(86, 16)
        Me.ElectricityTotalLabel.TabIndex = 20
        Me.ElectricityTotalLabel.Text = " "
        Me.ElectricityTotalLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'OtherTotalLabel
        '
        Me.OtherTotalLabel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.OtherTotalLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.OtherTotalLabel.Location = New System.Drawing.Point(627, 55)
        Me.OtherTotalLabel.Name = "OtherTotalLabel"
        Me.OtherTotalLabel.Size = New System.Drawing.Size(86, 16)
        Me.OtherTotalLabel.TabIndex = 17
        Me.OtherTotalLabel.Text = " "
        Me.OtherTotalLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FiberTotalLabel
        '
        Me.FiberTotalLabel.BackColor = System.Drawing.Color.White
        Me.FiberTotalLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.FiberTotalLabel.Location = New System.Drawing.Point(627, 38)
        Me.FiberTotalLabel.Name = "FiberTotalLabel"
        Me.FiberTotalLabel.Size = New System.Drawing.Size(86, 16)
        Me.FiberTotalLabel.TabIndex = 14
        Me.FiberTotalLabel.Text = " "
        Me.FiberTotalLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ManTotalLabel
        '
        Me.ManTotalLabel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ManTotalLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ManTotalLabel.Location = New System.Drawing.Point(627, 21)
        Me.ManTotalLabel.Name = "ManTotalLabel"
        Me.ManTotalLabel.Size = New System.Drawing.Size(86, 16)
        Me.ManTotalLabel.TabIndex = 11
        Me.ManTotalLabel.Text = " "
        Me.ManTotalLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Gainsboro
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label6.Location = New System.Drawing.Point(627, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 16)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Total"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(3, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(129, 17)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "Emissions Results"
        '
        'EmissionLabel
        '
        Me.EmissionLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.EmissionLabel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EmissionLabel.ForeColor = System.Drawing.Color.Black
        Me.EmissionLabel.Location = New System.Drawing.Point(14, 147)
        Me.EmissionLabel.Name = "EmissionLabel"
        Me.EmissionLabel.Size = New System.Drawing.Size(444, 23)
        Me.EmissionLabel.TabIndex = 2
        Me.EmissionLabel.Text = "Total Emissions"
        Me.EmissionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ManufacturingLabel
        '
        Me.ManufacturingLabel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ManufacturingLabel.ForeColor = System.Drawing.Color.Black
        Me.ManufacturingLabel.Location = New System.Drawing.Point(14, 21)
        Me.ManufacturingLabel.Name = "ManufacturingLabel"
        Me.ManufacturingLabel.Size = New System.Drawing.Size(444, 16)
        Me.ManufacturingLabel.TabIndex = 0
        Me.ManufacturingLabel.Text = "3. Emissions - Manufacturing"
        '
        'ElectricityLabel
        '
        Me.ElectricityLabel.BackColor = System.Drawing.Color.White
        Me.ElectricityLabel.ForeColor = System.Drawing.Color.Black
        Me.ElectricityLabel.Location = New System.Drawing.Point(14, 72)
        Me.ElectricityLabel.Name = "ElectricityLabel"
        Me.ElectricityLabel.Size = New System.Drawing.Size(444, 16)
        Me.ElectricityLabel.TabIndex = 1
        Me.ElectricityLabel.Text = "6. Emissions - Purchased Electricity, Steam and Heat (only indirect)"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel3.Controls.Add(Me.NotesLabel10)
        Me.Panel3.Controls.Add(Me.PictureBox11)
        Me.Panel3.Controls.Add(Me.PictureBox10)
        Me.Panel3.Controls.Add(Me.PictureBox9)
        Me.Panel3.Controls.Add(Me.PictureBox3)
        Me.Panel3.Controls.Add(Me.Label51)
        Me.Panel3.Controls.Add(Me.AvoidedTotalLabel)
        Me.Panel3.Controls.Add(Me.AvoidedIndirectLabel)
        Me.Panel3.Controls.Add(Me.AvoidedDirectLabel)
        Me.Panel3.Controls.Add(Me.Label73)
        Me.Panel3.Controls.Add(Me.Label74)
        Me.Panel3.Controls.Add(Me.Label75)
        Me.Panel3.Controls.Add(Me.Label79)
        Me.Panel3.Location = New System.Drawing.Point(7, 438)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(746, 50)
        Me.Panel3.TabIndex = 11
        '
        'NotesLabel10
        '
        Me.NotesLabel10.AutoSize = True
        Me.NotesLabel10.BackColor = System.Drawing.Color.White
        Me.NotesLabel10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NotesLabel10.ForeColor = System.Drawing.Color.Red
        Me.NotesLabel10.Location = New System.Drawing.Point(394, 23)
        Me.NotesLabel10.Name = "NotesLabel10"
        Me.NotesLabel10.Size = New System.Drawing.Size(72, 13)
        Me.NotesLabel10.TabIndex = 78
        Me.NotesLabel10.Text = "Notes Missing"
        '
        'PictureBox11
        '
        Me.PictureBox11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox11.Location = New System.Drawing.Point(649, 7)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(1, 34)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox11.TabIndex = 64
        Me.PictureBox11.TabStop = False
        '
        'PictureBox10
        '
        Me.PictureBox10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox10.Location = New System.Drawing.Point(557, 5)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(1, 34)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox10.TabIndex = 63
        Me.PictureBox10.TabStop = False
        '
        'PictureBox9
        '
        Me.PictureBox9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox9.Location = New System.Drawing.Point(472, 7)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(1, 34)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox9.TabIndex = 62
        Me.PictureBox9.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(32, 41)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(700, 1)
        Me.PictureBox3.TabIndex = 58
        Me.PictureBox3.TabStop = False
        '
        'Label51
        '
        Me.Label51.ForeColor = System.Drawing.Color.Black
        Me.Label51.Location = New System.Drawing.Point(29, 23)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(444, 16)
        Me.Label51.TabIndex = 33
        Me.Label51.Text = "10. Avoided Emissions (Tonnes CO2 eq.)"
        '
        'AvoidedTotalLabel
        '
        Me.AvoidedTotalLabel.BackColor = System.Drawing.Color.White
        Me.AvoidedTotalLabel.ForeColor = System.Drawing.Color.Black
        Me.AvoidedTotalLabel.Location = New System.Drawing.Point(649, 19)
        Me.AvoidedTotalLabel.Name = "AvoidedTotalLabel"
        Me.AvoidedTotalLabel.Size = New System.Drawing.Size(79, 16)
        Me.AvoidedTotalLabel.TabIndex = 14
        Me.AvoidedTotalLabel.Text = "  "
        Me.AvoidedTotalLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'AvoidedIndirectLabel
        '
        Me.AvoidedIndirectLabel.BackColor = System.Drawing.Color.White
        Me.AvoidedIndirectLabel.ForeColor = System.Drawing.Color.Black
        Me.AvoidedIndirectLabel.Location = New System.Drawing.Point(556, 19)
        Me.AvoidedIndirectLabel.Name = "AvoidedIndirectLabel"
        Me.AvoidedIndirectLabel.Size = New System.Drawing.Size(93, 16)
        Me.AvoidedIndirectLabel.TabIndex = 13
        Me.AvoidedIndirectLabel.Text = "  "
        Me.AvoidedIndirectLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'AvoidedDirectLabel
        '
        Me.AvoidedDirectLabel.BackColor = System.Drawing.Color.White
        Me.AvoidedDirectLabel.ForeColor = System.Drawing.Color.Black
        Me.AvoidedDirectLabel.Location = New System.Drawing.Point(472, 19)
        Me.AvoidedDirectLabel.Name = "AvoidedDirectLabel"
        Me.AvoidedDirectLabel.Size = New System.Drawing.Size(85, 16)
        Me.AvoidedDirectLabel.TabIndex = 12
        Me.AvoidedDirectLabel.Text = "  "
        Me.AvoidedDirectLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label73
        '
        Me.Label73.BackColor = System.Drawing.Color.Gainsboro
        Me.Label73.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label73.Location = New System.Drawing.Point(642, 4)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(86, 16)
        Me.Label73.TabIndex = 11
        Me.Label73.Text = "Total"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label74
        '
        Me.Label74.BackColor = System.Drawing.Color.Gainsboro
        Me.Label74.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label74.Location = New System.Drawing.Point(557, 4)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(86, 16)
        Me.Label74.TabIndex = 10
        Me.Label74.Text = "Indirect"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.Color.Gainsboro
        Me.Label75.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label75.Location = New System.Drawing.Point(472, 4)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(86, 16)
        Me.Label75.TabIndex = 9
        Me.Label75.Text = "Direct"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.BackColor = System.Drawing.Color.Transparent
        Me.Label79.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label79.ForeColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.Label79.Location = New System.Drawing.Point(18, 2)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(189, 17)
        Me.Label79.TabIndex = 4
        Me.Label79.Text = "Avoided Emissions Results"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(3, 2)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 23)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Summary"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.Controls.Add(Me.PictureBox14)
        Me.Panel4.Controls.Add(Me.PictureBox13)
        Me.Panel4.Controls.Add(Me.PictureBox12)
        Me.Panel4.Controls.Add(Me.PictureBox4)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.BiomassTotalLabel)
        Me.Panel4.Controls.Add(Me.BiomassIndirectLabel)
        Me.Panel4.Controls.Add(Me.BiomassDirectLabel)
        Me.Panel4.Controls.Add(Me.Label15)
        Me.Panel4.Controls.Add(Me.Label21)
        Me.Panel4.Controls.Add(Me.Label22)
        Me.Panel4.Controls.Add(Me.Label24)
        Me.Panel4.Location = New System.Drawing.Point(7, 491)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(746, 68)
        Me.Panel4.TabIndex = 55
        '
        'PictureBox14
        '
        Me.PictureBox14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox14.Location = New System.Drawing.Point(650, 28)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(1, 34)
        Me.PictureBox14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox14.TabIndex = 67
        Me.PictureBox14.TabStop = False
        '
        'PictureBox13
        '
        Me.PictureBox13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox13.Location = New System.Drawing.Point(558, 29)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(1, 34)
        Me.PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox13.TabIndex = 66
        Me.PictureBox13.TabStop = False
        '
        'PictureBox12
        '
        Me.PictureBox12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox12.Location = New System.Drawing.Point(473, 28)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(1, 34)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox12.TabIndex = 65
        Me.PictureBox12.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Location = New System.Drawing.Point(33, 62)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(700, 1)
        Me.PictureBox4.TabIndex = 59
        Me.PictureBox4.TabStop = False
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(30, 43)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(444, 16)
        Me.Label8.TabIndex = 33
        Me.Label8.Text = "Biomass Derived CO2 (Tonnes CO2 eq.)"
        '
        'BiomassTotalLabel
        '
        Me.BiomassTotalLabel.BackColor = System.Drawing.Color.White
        Me.BiomassTotalLabel.ForeColor = System.Drawing.Color.Black
        Me.BiomassTotalLabel.Location = New System.Drawing.Point(654, 43)
        Me.BiomassTotalLabel.Name = "BiomassTotalLabel"
        Me.BiomassTotalLabel.Size = New System.Drawing.Size(75, 16)
        Me.BiomassTotalLabel.TabIndex = 14
        Me.BiomassTotalLabel.Text = "  "
        Me.BiomassTotalLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'BiomassIndirectLabel
        '
        Me.BiomassIndirectLabel.BackColor = System.Drawing.Color.White
        Me.BiomassIndirectLabel.ForeColor = System.Drawing.Color.Black
        Me.BiomassIndirectLabel.Location = New System.Drawing.Point(558, 43)
        Me.BiomassIndirectLabel.Name = "BiomassIndirectLabel"
        Me.BiomassIndirectLabel.Size = New System.Drawing.Size(86, 16)
        Me.BiomassIndirectLabel.TabIndex = 13
        Me.BiomassIndirectLabel.Text = "  "
        Me.BiomassIndirectLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'BiomassDirectLabel
        '
        Me.BiomassDirectLabel.BackColor = System.Drawing.Color.White
        Me.BiomassDirectLabel.ForeColor = System.Drawing.Color.Black
        Me.BiomassDirectLabel.Location = New System.Drawing.Point(473, 43)
        Me.BiomassDirectLabel.Name = "BiomassDirectLabel"
        Me.BiomassDirectLabel.Size = New System.Drawing.Size(86, 16)
        Me.BiomassDirectLabel.TabIndex = 12
        Me.BiomassDirectLabel.Text = "  "
        Me.BiomassDirectLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Gainsboro
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label15.Location = New System.Drawing.Point(643, 28)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(86, 16)
        Me.Label15.TabIndex = 11
        Me.Label15.Text = "Total"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Gainsboro
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label21.Location = New System.Drawing.Point(558, 28)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(86, 16)
        Me.Label21.TabIndex = 10
        Me.Label21.Text = "Indirect"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Gainsboro
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label22.Location = New System.Drawing.Point(473, 28)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(86, 16)
        Me.Label22.TabIndex = 9
        Me.Label22.Text = "Direct"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(18, 3)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(411, 17)
        Me.Label24.TabIndex = 4
        Me.Label24.Text = "CO2 From Biomass Combustion At Manufacturing Facilities"
        '
        'PictureBox15
        '
        Me.PictureBox15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox15.Location = New System.Drawing.Point(9, 31)
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New System.Drawing.Size(744, 199)
        Me.PictureBox15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox15.TabIndex = 56
        Me.PictureBox15.TabStop = False
        '
        'PictureBox16
        '
        Me.PictureBox16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox16.Location = New System.Drawing.Point(7, 231)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(746, 206)
        Me.PictureBox16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox16.TabIndex = 57
        Me.PictureBox16.TabStop = False
        '
        'ModelDescriptionLabel
        '
        Me.ModelDescriptionLabel.AutoSize = True
        Me.ModelDescriptionLabel.BackColor = System.Drawing.Color.White
        Me.ModelDescriptionLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ModelDescriptionLabel.ForeColor = System.Drawing.Color.Red
        Me.ModelDescriptionLabel.Location = New System.Drawing.Point(109, 10)
        Me.ModelDescriptionLabel.Name = "ModelDescriptionLabel"
        Me.ModelDescriptionLabel.Size = New System.Drawing.Size(147, 13)
        Me.ModelDescriptionLabel.TabIndex = 79
        Me.ModelDescriptionLabel.Text = "Project description is missing."
        '
        'MainMenu
        '
        Me.MainMenu.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsToolStripMenuItem})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(760, 24)
        Me.MainMenu.TabIndex = 59
        Me.MainMenu.Text = "Options"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GenerateReportToolStripMenuItem, Me.ToolStripSeparator1, Me.ExportToolStripMenuItem, Me.UploadDataToFICATWebsiteToolStripMenuItem})
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(95, 20)
        Me.OptionsToolStripMenuItem.Text = "Produce Output"
        '
        'GenerateReportToolStripMenuItem
        '
        Me.GenerateReportToolStripMenuItem.Name = "GenerateReportToolStripMenuItem"
        Me.GenerateReportToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.GenerateReportToolStripMenuItem.Text = "Generate Report"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(215, 6)
        '
        'ExportToolStripMenuItem
        '
        Me.ExportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AcrobatFormatpdfToolStripMenuItem, Me.ExcelFormatxlsToolStripMenuItem})
        Me.ExportToolStripMenuItem.Name = "ExportToolStripMenuItem"
        Me.ExportToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.ExportToolStripMenuItem.Text = "Export Summary"
        '
        'AcrobatFormatpdfToolStripMenuItem
        '
        Me.AcrobatFormatpdfToolStripMenuItem.Name = "AcrobatFormatpdfToolStripMenuItem"
        Me.AcrobatFormatpdfToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.AcrobatFormatpdfToolStripMenuItem.Text = "Acrobat Format (*.pdf)"
        '
        'ExcelFormatxlsToolStripMenuItem
        '
        Me.ExcelFormatxlsToolStripMenuItem.Name = "ExcelFormatxlsToolStripMenuItem"
        Me.ExcelFormatxlsToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.ExcelFormatxlsToolStripMenuItem.Text = "Excel Format (*.xls)"
        Me.ExcelFormatxlsToolStripMenuItem.Visible = False
        '
        'UploadDataToFICATWebsiteToolStripMenuItem
        '
        Me.UploadDataToFICATWebsiteToolStripMenuItem.Name = "UploadDataToFICATWebsiteToolStripMenuItem"
        Me.UploadDataToFICATWebsiteToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.UploadDataToFICATWebsiteToolStripMenuItem.Text = "Upload data to FICAT website"
        Me.UploadDataToFICATWebsiteToolStripMenuItem.Visible = False
        '
        'IntroductionToolStripMenuItem
        '
        Me.IntroductionToolStripMenuItem.Name = "IntroductionToolStripMenuItem"
        Me.IntroductionToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.IntroductionToolStripMenuItem.Text = "Introduction"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.ModelDescriptionLabel)
        Me.Panel5.Controls.Add(Me.Label7)
        Me.Panel5.Controls.Add(Me.Panel4)
        Me.Panel5.Controls.Add(Me.Panel3)
        Me.Panel5.Controls.Add(Me.Panel2)
        Me.Panel5.Controls.Add(Me.Panel1)
        Me.Panel5.Controls.Add(Me.PictureBox16)
        Me.Panel5.Controls.Add(Me.PictureBox15)
        Me.Panel5.Location = New System.Drawing.Point(0, 25)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(760, 566)
        Me.Panel5.TabIndex = 60
        '
        'SummaryGrave
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoScrollMargin = New System.Drawing.Size(0, 50)
        Me.AutoScrollMinSize = New System.Drawing.Size(0, 50)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.MainMenu)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "SummaryGrave"
        Me.Size = New System.Drawing.Size(696, 539)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.WaitPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.WaitPanel.ResumeLayout(False)
        Me.WaitPanel.PerformLayout()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
