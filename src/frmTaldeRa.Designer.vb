Partial Class frmTaldeRa
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTaldeRa))
        Me.pnlLove = New System.Windows.Forms.Panel()
        Me.pnlInterests = New System.Windows.Forms.Panel()
        Me.pnlSpirituality = New System.Windows.Forms.Panel()
        Me.pnlExcitement = New System.Windows.Forms.Panel()
        Me.pnlLeft = New System.Windows.Forms.Panel()
        Me.pnlCareer = New System.Windows.Forms.Panel()
        Me.pnlSex = New System.Windows.Forms.Panel()
        Me.pnlAesthetics = New System.Windows.Forms.Panel()
        Me.pnlFinances = New System.Windows.Forms.Panel()
        Me.pnlIntellectual = New System.Windows.Forms.Panel()
        Me.pnlSports = New System.Windows.Forms.Panel()
        Me.pnlLove2 = New System.Windows.Forms.Panel()
        Me.pnlInterests2 = New System.Windows.Forms.Panel()
        Me.pnlSports2 = New System.Windows.Forms.Panel()
        Me.pnlSpirituality2 = New System.Windows.Forms.Panel()
        Me.pnlIntellectual2 = New System.Windows.Forms.Panel()
        Me.pnlExcitement2 = New System.Windows.Forms.Panel()
        Me.pnlFinances2 = New System.Windows.Forms.Panel()
        Me.pnlCareer2 = New System.Windows.Forms.Panel()
        Me.pnlSex2 = New System.Windows.Forms.Panel()
        Me.pnlAesthetics2 = New System.Windows.Forms.Panel()
        Me.lblNatalToNatal = New System.Windows.Forms.Label()
        Me.lblComment1 = New System.Windows.Forms.Label()
        Me.pnlResults = New System.Windows.Forms.Panel()
        Me.lblIntellectual1 = New System.Windows.Forms.Label()
        Me.lblPhysical1 = New System.Windows.Forms.Label()
        Me.lblSports1 = New System.Windows.Forms.Label()
        Me.lblFinancial1 = New System.Windows.Forms.Label()
        Me.lblExcitement1 = New System.Windows.Forms.Label()
        Me.lblArtistic1 = New System.Windows.Forms.Label()
        Me.lblCommon1 = New System.Windows.Forms.Label()
        Me.lblCareer1 = New System.Windows.Forms.Label()
        Me.lblSpirituality1 = New System.Windows.Forms.Label()
        Me.lblLove1 = New System.Windows.Forms.Label()
        Me.lblGood1 = New System.Windows.Forms.Label()
        Me.lblCompatibility3 = New System.Windows.Forms.Label()
        Me.lblHeading1 = New System.Windows.Forms.Label()
        Me.imgEllipsesCL2 = New System.Windows.Forms.PictureBox()
        Me.pnlRight = New System.Windows.Forms.Panel()
        Me.imgWarningSmall = New System.Windows.Forms.PictureBox()
        Me.pnlLove3 = New System.Windows.Forms.Panel()
        Me.pnlInterests3 = New System.Windows.Forms.Panel()
        Me.pnlSpirituality3 = New System.Windows.Forms.Panel()
        Me.pnlExcitement3 = New System.Windows.Forms.Panel()
        Me.pnlCareer3 = New System.Windows.Forms.Panel()
        Me.pnlSex3 = New System.Windows.Forms.Panel()
        Me.pnlAesthetics3 = New System.Windows.Forms.Panel()
        Me.pnlFinances3 = New System.Windows.Forms.Panel()
        Me.pnlIntellectual3 = New System.Windows.Forms.Panel()
        Me.pnlSports3 = New System.Windows.Forms.Panel()
        Me.pnlLove4 = New System.Windows.Forms.Panel()
        Me.pnlInterests4 = New System.Windows.Forms.Panel()
        Me.pnlSports4 = New System.Windows.Forms.Panel()
        Me.pnlSpirituality4 = New System.Windows.Forms.Panel()
        Me.pnlIntellectual4 = New System.Windows.Forms.Panel()
        Me.pnlExcitement4 = New System.Windows.Forms.Panel()
        Me.pnlFinances4 = New System.Windows.Forms.Panel()
        Me.pnlCareer4 = New System.Windows.Forms.Panel()
        Me.pnlAesthetics4 = New System.Windows.Forms.Panel()
        Me.pnlSex4 = New System.Windows.Forms.Panel()
        Me.imgEllipsesDS2 = New System.Windows.Forms.PictureBox()
        Me.cboBirthMonth2 = New System.Windows.Forms.ComboBox()
        Me.lblCLongitude2 = New System.Windows.Forms.Label()
        Me.lblBLongitude2 = New System.Windows.Forms.Label()
        Me.lblBirthDate2 = New System.Windows.Forms.Label()
        Me.lblAccuracy2 = New System.Windows.Forms.Label()
        Me.lblDaylight2 = New System.Windows.Forms.Label()
        Me.lblBirthTime2 = New System.Windows.Forms.Label()
        Me.imgEllipsesBL2 = New System.Windows.Forms.PictureBox()
        Me.cboDaylightSavings2 = New System.Windows.Forms.ComboBox()
        Me.cboAccuracy2 = New System.Windows.Forms.ComboBox()
        Me.cboBirthAMPM2 = New System.Windows.Forms.ComboBox()
        Me.cboBirthMinutes2 = New System.Windows.Forms.ComboBox()
        Me.cboBirthHours2 = New System.Windows.Forms.ComboBox()
        Me.cboBirthYear2 = New System.Windows.Forms.ComboBox()
        Me.cboBirthDay2 = New System.Windows.Forms.ComboBox()
        Me.cboBirthLongitudeDegrees2 = New System.Windows.Forms.ComboBox()
        Me.cboBirthLongitudeMinutes2 = New System.Windows.Forms.ComboBox()
        Me.cboBirthEastWest2 = New System.Windows.Forms.ComboBox()
        Me.cboCurrentLongitudeDegrees2 = New System.Windows.Forms.ComboBox()
        Me.cboCurrentLongitudeMinutes2 = New System.Windows.Forms.ComboBox()
        Me.cboCurrentEastWest2 = New System.Windows.Forms.ComboBox()
        Me.lblNatalToProgressed = New System.Windows.Forms.Label()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.lblProgressedMonth = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.cboProgressedYear = New System.Windows.Forms.ComboBox()
        Me.btnCopy2 = New System.Windows.Forms.Button()
        Me.btnCopy = New System.Windows.Forms.Button()
        Me.lblName1Simple = New System.Windows.Forms.Label()
        Me.lblName2Simple = New System.Windows.Forms.Label()
        Me.lblMain = New System.Windows.Forms.Label()
        Me.lblUrl = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblChallenge2 = New System.Windows.Forms.Label()
        Me.lblEase2 = New System.Windows.Forms.Label()
        Me.lblAverage = New System.Windows.Forms.Label()
        Me.lblChallenge1 = New System.Windows.Forms.Label()
        Me.lblEase1 = New System.Windows.Forms.Label()
        Me.btnSettings = New System.Windows.Forms.Button()
        Me.btnLoveDays = New System.Windows.Forms.Button()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.btnAspects = New System.Windows.Forms.Button()
        Me.btnDelete2 = New System.Windows.Forms.Button()
        Me.btnNew2 = New System.Windows.Forms.Button()
        Me.btnSave2 = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.cboName = New System.Windows.Forms.ComboBox()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgressionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MideVoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cboName2 = New System.Windows.Forms.ComboBox()
        Me.lblIntellectual2 = New System.Windows.Forms.Label()
        Me.lblPhysical2 = New System.Windows.Forms.Label()
        Me.lblSports2 = New System.Windows.Forms.Label()
        Me.lblCurrent = New System.Windows.Forms.Label()
        Me.pnl2ProgTo1Natal = New System.Windows.Forms.Panel()
        Me.lblFinancial2 = New System.Windows.Forms.Label()
        Me.lblExcitement2 = New System.Windows.Forms.Label()
        Me.lblArtistic2 = New System.Windows.Forms.Label()
        Me.lblCommon2 = New System.Windows.Forms.Label()
        Me.lblCareer2 = New System.Windows.Forms.Label()
        Me.lblSpirituality2 = New System.Windows.Forms.Label()
        Me.lblLove2 = New System.Windows.Forms.Label()
        Me.lblComment2 = New System.Windows.Forms.Label()
        Me.lblGood2 = New System.Windows.Forms.Label()
        Me.lblHeading2 = New System.Windows.Forms.Label()
        Me.lblCommentSimple = New System.Windows.Forms.Label()
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.SunMatch2 = New System.Windows.Forms.Label()
        Me.SunMatch1 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.lblBirth2 = New System.Windows.Forms.Label()
        Me.lblBirth1 = New System.Windows.Forms.Label()
        Me.lblBad2 = New System.Windows.Forms.Label()
        Me.lblBad1 = New System.Windows.Forms.Label()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnEdit2 = New System.Windows.Forms.Button()
        Me.pnlPerson2 = New System.Windows.Forms.Panel()
        Me.pnlSimple22 = New System.Windows.Forms.Panel()
        Me.lblLongitude2 = New System.Windows.Forms.Label()
        Me.btnLongitude2 = New System.Windows.Forms.PictureBox()
        Me.lblCloseEdit2 = New System.Windows.Forms.Label()
        Me.pnlSimple2 = New System.Windows.Forms.Panel()
        Me.chkAdvanced2 = New System.Windows.Forms.CheckBox()
        Me.btnCancel2 = New System.Windows.Forms.Button()
        Me.lblAdvanced2 = New System.Windows.Forms.Label()
        Me.lblName2 = New System.Windows.Forms.Label()
        Me.txtName2 = New System.Windows.Forms.TextBox()
        Me.pnlEdit = New System.Windows.Forms.Panel()
        Me.pnlPerson1 = New System.Windows.Forms.Panel()
        Me.pnlSimple11 = New System.Windows.Forms.Panel()
        Me.lblLongitude1 = New System.Windows.Forms.Label()
        Me.btnLongitude1 = New System.Windows.Forms.PictureBox()
        Me.lblCloseEdit1 = New System.Windows.Forms.Label()
        Me.pnlSimple1 = New System.Windows.Forms.Panel()
        Me.btnCancel1 = New System.Windows.Forms.Button()
        Me.chkAdvanced = New System.Windows.Forms.CheckBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lblAdvanced = New System.Windows.Forms.Label()
        Me.txtName1 = New System.Windows.Forms.TextBox()
        Me.lblName1 = New System.Windows.Forms.Label()
        Me.imgEllipsesDS = New System.Windows.Forms.PictureBox()
        Me.lblCLongitude1 = New System.Windows.Forms.Label()
        Me.lblBLongitude1 = New System.Windows.Forms.Label()
        Me.lblBirthDate1 = New System.Windows.Forms.Label()
        Me.imgEllipsesBL = New System.Windows.Forms.PictureBox()
        Me.imgEllipsesCL = New System.Windows.Forms.PictureBox()
        Me.lblAccuracy1 = New System.Windows.Forms.Label()
        Me.cboCurrentEastWest = New System.Windows.Forms.ComboBox()
        Me.lblDaylight1 = New System.Windows.Forms.Label()
        Me.lblBirthTime1 = New System.Windows.Forms.Label()
        Me.cboCurrentLongitudeMinutes = New System.Windows.Forms.ComboBox()
        Me.cboBirthYear = New System.Windows.Forms.ComboBox()
        Me.cboAccuracy = New System.Windows.Forms.ComboBox()
        Me.cboBirthAMPM = New System.Windows.Forms.ComboBox()
        Me.cboCurrentLongitudeDegrees = New System.Windows.Forms.ComboBox()
        Me.cboDaylightSavings = New System.Windows.Forms.ComboBox()
        Me.cboBirthMinutes = New System.Windows.Forms.ComboBox()
        Me.cboBirthEastWest = New System.Windows.Forms.ComboBox()
        Me.cboBirthHours = New System.Windows.Forms.ComboBox()
        Me.cboBirthLongitudeMinutes = New System.Windows.Forms.ComboBox()
        Me.cboBirthLongitudeDegrees = New System.Windows.Forms.ComboBox()
        Me.cboBirthDay = New System.Windows.Forms.ComboBox()
        Me.cboBirthMonth = New System.Windows.Forms.ComboBox()
        Me.pnlDetails = New System.Windows.Forms.Panel()
        Me.lblDetailsHelp = New System.Windows.Forms.Label()
        Me.lblAge1 = New System.Windows.Forms.Label()
        Me.lblDetailsClose = New System.Windows.Forms.Label()
        Me.txtChart2 = New System.Windows.Forms.TextBox()
        Me.lblAge2 = New System.Windows.Forms.Label()
        Me.optProgressedToNatal = New System.Windows.Forms.RadioButton()
        Me.txtChart1 = New System.Windows.Forms.TextBox()
        Me.txtAspects = New System.Windows.Forms.TextBox()
        Me.optNatalToProgressed = New System.Windows.Forms.RadioButton()
        Me.optNatalToNatal = New System.Windows.Forms.RadioButton()
        Me.lblPerson2Age = New System.Windows.Forms.Label()
        Me.lblPerson1Age = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblCurrentSmall = New System.Windows.Forms.Label()
        Me.lblBasic = New System.Windows.Forms.Label()
        Me.btnReportNatal = New System.Windows.Forms.Button()
        Me.btnReportProgressed = New System.Windows.Forms.Button()
        Me.pnlEdit2 = New System.Windows.Forms.Panel()
        Me.btnReportProgressed2 = New System.Windows.Forms.Button()
        Me.imgAngel = New System.Windows.Forms.PictureBox()
        Me.imgWarning = New System.Windows.Forms.PictureBox()
        Me.imgAngel2 = New System.Windows.Forms.PictureBox()
        Me.imgWarning2 = New System.Windows.Forms.PictureBox()
        Me.imgBurst = New System.Windows.Forms.PictureBox()
        Me.imgCross = New System.Windows.Forms.PictureBox()
        Me.imgJackpot = New System.Windows.Forms.PictureBox()
        Me.pnlLeft.SuspendLayout()
        Me.pnlResults.SuspendLayout()
        CType(Me.imgEllipsesCL2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRight.SuspendLayout()
        CType(Me.imgWarningSmall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEllipsesDS2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEllipsesBL2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnl2ProgTo1Natal.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPerson2.SuspendLayout()
        Me.pnlSimple22.SuspendLayout()
        CType(Me.btnLongitude2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSimple2.SuspendLayout()
        Me.pnlEdit.SuspendLayout()
        Me.pnlPerson1.SuspendLayout()
        Me.pnlSimple11.SuspendLayout()
        CType(Me.btnLongitude1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSimple1.SuspendLayout()
        CType(Me.imgEllipsesDS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEllipsesBL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEllipsesCL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDetails.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlEdit2.SuspendLayout()
        CType(Me.imgAngel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAngel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgWarning2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBurst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCross, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgJackpot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlLove
        '
        Me.pnlLove.BackColor = System.Drawing.Color.Transparent
        Me.pnlLove.BackgroundImage = CType(resources.GetObject("pnlLove.BackgroundImage"), System.Drawing.Image)
        Me.pnlLove.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlLove.Location = New System.Drawing.Point(4, 4)
        Me.pnlLove.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlLove.Name = "pnlLove"
        Me.pnlLove.Size = New System.Drawing.Size(5, 12)
        Me.pnlLove.TabIndex = 322
        '
        'pnlInterests
        '
        Me.pnlInterests.BackColor = System.Drawing.Color.Transparent
        Me.pnlInterests.BackgroundImage = CType(resources.GetObject("pnlInterests.BackgroundImage"), System.Drawing.Image)
        Me.pnlInterests.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlInterests.Location = New System.Drawing.Point(4, 81)
        Me.pnlInterests.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlInterests.Name = "pnlInterests"
        Me.pnlInterests.Size = New System.Drawing.Size(5, 12)
        Me.pnlInterests.TabIndex = 17
        '
        'pnlSpirituality
        '
        Me.pnlSpirituality.BackColor = System.Drawing.Color.Transparent
        Me.pnlSpirituality.BackgroundImage = CType(resources.GetObject("pnlSpirituality.BackgroundImage"), System.Drawing.Image)
        Me.pnlSpirituality.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlSpirituality.Location = New System.Drawing.Point(4, 137)
        Me.pnlSpirituality.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlSpirituality.Name = "pnlSpirituality"
        Me.pnlSpirituality.Size = New System.Drawing.Size(5, 12)
        Me.pnlSpirituality.TabIndex = 21
        '
        'pnlExcitement
        '
        Me.pnlExcitement.BackColor = System.Drawing.Color.Transparent
        Me.pnlExcitement.BackgroundImage = CType(resources.GetObject("pnlExcitement.BackgroundImage"), System.Drawing.Image)
        Me.pnlExcitement.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlExcitement.Location = New System.Drawing.Point(4, 62)
        Me.pnlExcitement.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlExcitement.Name = "pnlExcitement"
        Me.pnlExcitement.Size = New System.Drawing.Size(5, 12)
        Me.pnlExcitement.TabIndex = 13
        '
        'pnlLeft
        '
        Me.pnlLeft.BackColor = System.Drawing.Color.DarkBlue
        Me.pnlLeft.BackgroundImage = My.Resources.Resources.slbgsmall
        Me.pnlLeft.Controls.Add(Me.pnlLove)
        Me.pnlLeft.Controls.Add(Me.pnlInterests)
        Me.pnlLeft.Controls.Add(Me.pnlSpirituality)
        Me.pnlLeft.Controls.Add(Me.pnlExcitement)
        Me.pnlLeft.Controls.Add(Me.pnlCareer)
        Me.pnlLeft.Controls.Add(Me.pnlSex)
        Me.pnlLeft.Controls.Add(Me.pnlAesthetics)
        Me.pnlLeft.Controls.Add(Me.pnlFinances)
        Me.pnlLeft.Controls.Add(Me.pnlIntellectual)
        Me.pnlLeft.Controls.Add(Me.pnlSports)
        Me.pnlLeft.Controls.Add(Me.pnlLove2)
        Me.pnlLeft.Controls.Add(Me.pnlInterests2)
        Me.pnlLeft.Controls.Add(Me.pnlSports2)
        Me.pnlLeft.Controls.Add(Me.pnlSpirituality2)
        Me.pnlLeft.Controls.Add(Me.pnlIntellectual2)
        Me.pnlLeft.Controls.Add(Me.pnlExcitement2)
        Me.pnlLeft.Controls.Add(Me.pnlFinances2)
        Me.pnlLeft.Controls.Add(Me.pnlCareer2)
        Me.pnlLeft.Controls.Add(Me.pnlSex2)
        Me.pnlLeft.Controls.Add(Me.pnlAesthetics2)
        Me.pnlLeft.Location = New System.Drawing.Point(149, -1)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.Size = New System.Drawing.Size(226, 187)
        Me.pnlLeft.TabIndex = 312
        '
        'pnlCareer
        '
        Me.pnlCareer.BackColor = System.Drawing.Color.Transparent
        Me.pnlCareer.BackgroundImage = CType(resources.GetObject("pnlCareer.BackgroundImage"), System.Drawing.Image)
        Me.pnlCareer.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlCareer.Location = New System.Drawing.Point(4, 175)
        Me.pnlCareer.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlCareer.Name = "pnlCareer"
        Me.pnlCareer.Size = New System.Drawing.Size(5, 12)
        Me.pnlCareer.TabIndex = 25
        '
        'pnlSex
        '
        Me.pnlSex.BackColor = System.Drawing.Color.Transparent
        Me.pnlSex.BackgroundImage = CType(resources.GetObject("pnlSex.BackgroundImage"), System.Drawing.Image)
        Me.pnlSex.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlSex.Location = New System.Drawing.Point(4, 24)
        Me.pnlSex.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlSex.Name = "pnlSex"
        Me.pnlSex.Size = New System.Drawing.Size(5, 12)
        Me.pnlSex.TabIndex = 11
        '
        'pnlAesthetics
        '
        Me.pnlAesthetics.BackColor = System.Drawing.Color.Transparent
        Me.pnlAesthetics.BackgroundImage = CType(resources.GetObject("pnlAesthetics.BackgroundImage"), System.Drawing.Image)
        Me.pnlAesthetics.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlAesthetics.Location = New System.Drawing.Point(4, 118)
        Me.pnlAesthetics.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlAesthetics.Name = "pnlAesthetics"
        Me.pnlAesthetics.Size = New System.Drawing.Size(5, 12)
        Me.pnlAesthetics.TabIndex = 26
        '
        'pnlFinances
        '
        Me.pnlFinances.BackColor = System.Drawing.Color.Transparent
        Me.pnlFinances.BackgroundImage = CType(resources.GetObject("pnlFinances.BackgroundImage"), System.Drawing.Image)
        Me.pnlFinances.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlFinances.Location = New System.Drawing.Point(4, 156)
        Me.pnlFinances.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlFinances.Name = "pnlFinances"
        Me.pnlFinances.Size = New System.Drawing.Size(5, 12)
        Me.pnlFinances.TabIndex = 29
        '
        'pnlIntellectual
        '
        Me.pnlIntellectual.BackColor = System.Drawing.Color.Transparent
        Me.pnlIntellectual.BackgroundImage = CType(resources.GetObject("pnlIntellectual.BackgroundImage"), System.Drawing.Image)
        Me.pnlIntellectual.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIntellectual.Location = New System.Drawing.Point(4, 43)
        Me.pnlIntellectual.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlIntellectual.Name = "pnlIntellectual"
        Me.pnlIntellectual.Size = New System.Drawing.Size(5, 12)
        Me.pnlIntellectual.TabIndex = 9
        '
        'pnlSports
        '
        Me.pnlSports.BackColor = System.Drawing.Color.Transparent
        Me.pnlSports.BackgroundImage = CType(resources.GetObject("pnlSports.BackgroundImage"), System.Drawing.Image)
        Me.pnlSports.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlSports.Location = New System.Drawing.Point(4, 100)
        Me.pnlSports.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlSports.Name = "pnlSports"
        Me.pnlSports.Size = New System.Drawing.Size(5, 12)
        Me.pnlSports.TabIndex = 31
        '
        'pnlLove2
        '
        Me.pnlLove2.BackColor = System.Drawing.Color.Transparent
        Me.pnlLove2.BackgroundImage = CType(resources.GetObject("pnlLove2.BackgroundImage"), System.Drawing.Image)
        Me.pnlLove2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlLove2.Location = New System.Drawing.Point(118, 4)
        Me.pnlLove2.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlLove2.Name = "pnlLove2"
        Me.pnlLove2.Size = New System.Drawing.Size(5, 12)
        Me.pnlLove2.TabIndex = 248
        '
        'pnlInterests2
        '
        Me.pnlInterests2.BackColor = System.Drawing.Color.Transparent
        Me.pnlInterests2.BackgroundImage = CType(resources.GetObject("pnlInterests2.BackgroundImage"), System.Drawing.Image)
        Me.pnlInterests2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlInterests2.Location = New System.Drawing.Point(118, 81)
        Me.pnlInterests2.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlInterests2.Name = "pnlInterests2"
        Me.pnlInterests2.Size = New System.Drawing.Size(5, 12)
        Me.pnlInterests2.TabIndex = 246
        '
        'pnlSports2
        '
        Me.pnlSports2.BackColor = System.Drawing.Color.Transparent
        Me.pnlSports2.BackgroundImage = CType(resources.GetObject("pnlSports2.BackgroundImage"), System.Drawing.Image)
        Me.pnlSports2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlSports2.Location = New System.Drawing.Point(118, 100)
        Me.pnlSports2.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlSports2.Name = "pnlSports2"
        Me.pnlSports2.Size = New System.Drawing.Size(5, 12)
        Me.pnlSports2.TabIndex = 252
        '
        'pnlSpirituality2
        '
        Me.pnlSpirituality2.BackColor = System.Drawing.Color.Transparent
        Me.pnlSpirituality2.BackgroundImage = CType(resources.GetObject("pnlSpirituality2.BackgroundImage"), System.Drawing.Image)
        Me.pnlSpirituality2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlSpirituality2.Location = New System.Drawing.Point(118, 137)
        Me.pnlSpirituality2.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlSpirituality2.Name = "pnlSpirituality2"
        Me.pnlSpirituality2.Size = New System.Drawing.Size(5, 12)
        Me.pnlSpirituality2.TabIndex = 247
        '
        'pnlIntellectual2
        '
        Me.pnlIntellectual2.BackColor = System.Drawing.Color.Transparent
        Me.pnlIntellectual2.BackgroundImage = CType(resources.GetObject("pnlIntellectual2.BackgroundImage"), System.Drawing.Image)
        Me.pnlIntellectual2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIntellectual2.Location = New System.Drawing.Point(118, 43)
        Me.pnlIntellectual2.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlIntellectual2.Name = "pnlIntellectual2"
        Me.pnlIntellectual2.Size = New System.Drawing.Size(5, 12)
        Me.pnlIntellectual2.TabIndex = 241
        '
        'pnlExcitement2
        '
        Me.pnlExcitement2.BackColor = System.Drawing.Color.Transparent
        Me.pnlExcitement2.BackgroundImage = CType(resources.GetObject("pnlExcitement2.BackgroundImage"), System.Drawing.Image)
        Me.pnlExcitement2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlExcitement2.Location = New System.Drawing.Point(118, 62)
        Me.pnlExcitement2.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlExcitement2.Name = "pnlExcitement2"
        Me.pnlExcitement2.Size = New System.Drawing.Size(5, 12)
        Me.pnlExcitement2.TabIndex = 245
        '
        'pnlFinances2
        '
        Me.pnlFinances2.BackColor = System.Drawing.Color.Transparent
        Me.pnlFinances2.BackgroundImage = CType(resources.GetObject("pnlFinances2.BackgroundImage"), System.Drawing.Image)
        Me.pnlFinances2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlFinances2.Location = New System.Drawing.Point(118, 156)
        Me.pnlFinances2.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlFinances2.Name = "pnlFinances2"
        Me.pnlFinances2.Size = New System.Drawing.Size(5, 12)
        Me.pnlFinances2.TabIndex = 251
        '
        'pnlCareer2
        '
        Me.pnlCareer2.BackColor = System.Drawing.Color.Transparent
        Me.pnlCareer2.BackgroundImage = CType(resources.GetObject("pnlCareer2.BackgroundImage"), System.Drawing.Image)
        Me.pnlCareer2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlCareer2.Location = New System.Drawing.Point(118, 175)
        Me.pnlCareer2.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlCareer2.Name = "pnlCareer2"
        Me.pnlCareer2.Size = New System.Drawing.Size(5, 12)
        Me.pnlCareer2.TabIndex = 249
        '
        'pnlSex2
        '
        Me.pnlSex2.BackColor = System.Drawing.Color.Transparent
        Me.pnlSex2.BackgroundImage = CType(resources.GetObject("pnlSex2.BackgroundImage"), System.Drawing.Image)
        Me.pnlSex2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlSex2.Location = New System.Drawing.Point(118, 24)
        Me.pnlSex2.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlSex2.Name = "pnlSex2"
        Me.pnlSex2.Size = New System.Drawing.Size(5, 12)
        Me.pnlSex2.TabIndex = 243
        '
        'pnlAesthetics2
        '
        Me.pnlAesthetics2.BackColor = System.Drawing.Color.Transparent
        Me.pnlAesthetics2.BackgroundImage = CType(resources.GetObject("pnlAesthetics2.BackgroundImage"), System.Drawing.Image)
        Me.pnlAesthetics2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlAesthetics2.Location = New System.Drawing.Point(118, 118)
        Me.pnlAesthetics2.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlAesthetics2.Name = "pnlAesthetics2"
        Me.pnlAesthetics2.Size = New System.Drawing.Size(5, 12)
        Me.pnlAesthetics2.TabIndex = 250
        '
        'lblNatalToNatal
        '
        Me.lblNatalToNatal.AutoSize = True
        Me.lblNatalToNatal.BackColor = System.Drawing.Color.Transparent
        Me.lblNatalToNatal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblNatalToNatal.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNatalToNatal.ForeColor = System.Drawing.Color.Cyan
        Me.lblNatalToNatal.Location = New System.Drawing.Point(202, 122)
        Me.lblNatalToNatal.Name = "lblNatalToNatal"
        Me.lblNatalToNatal.Size = New System.Drawing.Size(32, 22)
        Me.lblNatalToNatal.TabIndex = 319
        Me.lblNatalToNatal.Text = "10"
        Me.lblNatalToNatal.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblComment1
        '
        Me.lblComment1.BackColor = System.Drawing.Color.Transparent
        Me.lblComment1.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComment1.ForeColor = System.Drawing.Color.PowderBlue
        Me.lblComment1.Location = New System.Drawing.Point(124, 144)
        Me.lblComment1.Name = "lblComment1"
        Me.lblComment1.Size = New System.Drawing.Size(200, 15)
        Me.lblComment1.TabIndex = 257
        Me.lblComment1.Text = "Compatible"
        Me.lblComment1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlResults
        '
        Me.pnlResults.BackColor = System.Drawing.Color.Transparent
        Me.pnlResults.Controls.Add(Me.pnlLeft)
        Me.pnlResults.Controls.Add(Me.lblIntellectual1)
        Me.pnlResults.Controls.Add(Me.lblPhysical1)
        Me.pnlResults.Controls.Add(Me.lblSports1)
        Me.pnlResults.Controls.Add(Me.lblFinancial1)
        Me.pnlResults.Controls.Add(Me.lblExcitement1)
        Me.pnlResults.Controls.Add(Me.lblArtistic1)
        Me.pnlResults.Controls.Add(Me.lblCommon1)
        Me.pnlResults.Controls.Add(Me.lblCareer1)
        Me.pnlResults.Controls.Add(Me.lblSpirituality1)
        Me.pnlResults.Controls.Add(Me.lblLove1)
        Me.pnlResults.ForeColor = System.Drawing.Color.Purple
        Me.pnlResults.Location = New System.Drawing.Point(140, 192)
        Me.pnlResults.Name = "pnlResults"
        Me.pnlResults.Size = New System.Drawing.Size(370, 210)
        Me.pnlResults.TabIndex = 350
        '
        'lblIntellectual1
        '
        Me.lblIntellectual1.AutoSize = True
        Me.lblIntellectual1.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntellectual1.ForeColor = System.Drawing.Color.Lavender
        Me.lblIntellectual1.Location = New System.Drawing.Point(20, 43)
        Me.lblIntellectual1.Name = "lblIntellectual1"
        Me.lblIntellectual1.Size = New System.Drawing.Size(130, 15)
        Me.lblIntellectual1.TabIndex = 229
        Me.lblIntellectual1.Text = "Intellectual........................"
        '
        'lblPhysical1
        '
        Me.lblPhysical1.AutoSize = True
        Me.lblPhysical1.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhysical1.ForeColor = System.Drawing.Color.Lavender
        Me.lblPhysical1.Location = New System.Drawing.Point(20, 23)
        Me.lblPhysical1.Name = "lblPhysical1"
        Me.lblPhysical1.Size = New System.Drawing.Size(130, 15)
        Me.lblPhysical1.TabIndex = 230
        Me.lblPhysical1.Text = "Physical Attraction .........."
        '
        'lblSports1
        '
        Me.lblSports1.AutoSize = True
        Me.lblSports1.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSports1.ForeColor = System.Drawing.Color.Lavender
        Me.lblSports1.Location = New System.Drawing.Point(20, 98)
        Me.lblSports1.Name = "lblSports1"
        Me.lblSports1.Size = New System.Drawing.Size(130, 15)
        Me.lblSports1.TabIndex = 239
        Me.lblSports1.Text = "Sports Interests .............."
        '
        'lblFinancial1
        '
        Me.lblFinancial1.AutoSize = True
        Me.lblFinancial1.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFinancial1.ForeColor = System.Drawing.Color.Lavender
        Me.lblFinancial1.Location = New System.Drawing.Point(20, 155)
        Me.lblFinancial1.Name = "lblFinancial1"
        Me.lblFinancial1.Size = New System.Drawing.Size(131, 15)
        Me.lblFinancial1.TabIndex = 238
        Me.lblFinancial1.Text = "Financial Assistance ......."
        '
        'lblExcitement1
        '
        Me.lblExcitement1.AutoSize = True
        Me.lblExcitement1.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExcitement1.ForeColor = System.Drawing.Color.Lavender
        Me.lblExcitement1.Location = New System.Drawing.Point(20, 61)
        Me.lblExcitement1.Name = "lblExcitement1"
        Me.lblExcitement1.Size = New System.Drawing.Size(129, 15)
        Me.lblExcitement1.TabIndex = 232
        Me.lblExcitement1.Text = "Excitement ......................"
        '
        'lblArtistic1
        '
        Me.lblArtistic1.AutoSize = True
        Me.lblArtistic1.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArtistic1.ForeColor = System.Drawing.Color.Lavender
        Me.lblArtistic1.Location = New System.Drawing.Point(20, 117)
        Me.lblArtistic1.Name = "lblArtistic1"
        Me.lblArtistic1.Size = New System.Drawing.Size(130, 15)
        Me.lblArtistic1.TabIndex = 237
        Me.lblArtistic1.Text = "Artistic Appreciation ........"
        '
        'lblCommon1
        '
        Me.lblCommon1.AutoSize = True
        Me.lblCommon1.BackColor = System.Drawing.Color.Transparent
        Me.lblCommon1.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommon1.ForeColor = System.Drawing.Color.Lavender
        Me.lblCommon1.Location = New System.Drawing.Point(20, 80)
        Me.lblCommon1.Name = "lblCommon1"
        Me.lblCommon1.Size = New System.Drawing.Size(125, 15)
        Me.lblCommon1.TabIndex = 233
        Me.lblCommon1.Text = "Common Interests ........."
        '
        'lblCareer1
        '
        Me.lblCareer1.AutoSize = True
        Me.lblCareer1.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCareer1.ForeColor = System.Drawing.Color.Lavender
        Me.lblCareer1.Location = New System.Drawing.Point(20, 174)
        Me.lblCareer1.Name = "lblCareer1"
        Me.lblCareer1.Size = New System.Drawing.Size(131, 15)
        Me.lblCareer1.TabIndex = 236
        Me.lblCareer1.Text = "Career Assistance .........."
        '
        'lblSpirituality1
        '
        Me.lblSpirituality1.AutoSize = True
        Me.lblSpirituality1.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpirituality1.ForeColor = System.Drawing.Color.Lavender
        Me.lblSpirituality1.Location = New System.Drawing.Point(20, 136)
        Me.lblSpirituality1.Name = "lblSpirituality1"
        Me.lblSpirituality1.Size = New System.Drawing.Size(131, 15)
        Me.lblSpirituality1.TabIndex = 234
        Me.lblSpirituality1.Text = "Spirituality ........................"
        '
        'lblLove1
        '
        Me.lblLove1.AutoSize = True
        Me.lblLove1.BackColor = System.Drawing.Color.Transparent
        Me.lblLove1.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLove1.ForeColor = System.Drawing.Color.Lavender
        Me.lblLove1.Location = New System.Drawing.Point(20, 3)
        Me.lblLove1.Name = "lblLove1"
        Me.lblLove1.Size = New System.Drawing.Size(131, 15)
        Me.lblLove1.TabIndex = 235
        Me.lblLove1.Text = "Love Attraction ................"
        '
        'lblGood1
        '
        Me.lblGood1.AutoSize = True
        Me.lblGood1.BackColor = System.Drawing.Color.Transparent
        Me.lblGood1.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGood1.ForeColor = System.Drawing.Color.SlateBlue
        Me.lblGood1.Location = New System.Drawing.Point(163, -2)
        Me.lblGood1.Name = "lblGood1"
        Me.lblGood1.Size = New System.Drawing.Size(34, 15)
        Me.lblGood1.TabIndex = 255
        Me.lblGood1.Text = "Good"
        '
        'lblCompatibility3
        '
        Me.lblCompatibility3.BackColor = System.Drawing.Color.Transparent
        Me.lblCompatibility3.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompatibility3.ForeColor = System.Drawing.Color.Cyan
        Me.lblCompatibility3.Location = New System.Drawing.Point(128, 90)
        Me.lblCompatibility3.Name = "lblCompatibility3"
        Me.lblCompatibility3.Size = New System.Drawing.Size(200, 16)
        Me.lblCompatibility3.TabIndex = 309
        Me.lblCompatibility3.Text = "Basic Compatibility"
        Me.lblCompatibility3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHeading1
        '
        Me.lblHeading1.AutoSize = True
        Me.lblHeading1.BackColor = System.Drawing.Color.Transparent
        Me.lblHeading1.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading1.ForeColor = System.Drawing.Color.SlateBlue
        Me.lblHeading1.Location = New System.Drawing.Point(33, -2)
        Me.lblHeading1.Name = "lblHeading1"
        Me.lblHeading1.Size = New System.Drawing.Size(32, 15)
        Me.lblHeading1.TabIndex = 254
        Me.lblHeading1.Text = "Natal"
        '
        'imgEllipsesCL2
        '
        Me.imgEllipsesCL2.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEllipsesCL2.Image = CType(resources.GetObject("imgEllipsesCL2.Image"), System.Drawing.Image)
        Me.imgEllipsesCL2.Location = New System.Drawing.Point(170, 239)
        Me.imgEllipsesCL2.Name = "imgEllipsesCL2"
        Me.imgEllipsesCL2.Size = New System.Drawing.Size(20, 15)
        Me.imgEllipsesCL2.TabIndex = 281
        Me.imgEllipsesCL2.TabStop = False
        '
        'pnlRight
        '
        Me.pnlRight.BackColor = System.Drawing.Color.Navy
        Me.pnlRight.BackgroundImage = My.Resources.Resources.slbgsmall
        Me.pnlRight.Controls.Add(Me.imgWarningSmall)
        Me.pnlRight.Controls.Add(Me.pnlLove3)
        Me.pnlRight.Controls.Add(Me.pnlInterests3)
        Me.pnlRight.Controls.Add(Me.pnlSpirituality3)
        Me.pnlRight.Controls.Add(Me.pnlExcitement3)
        Me.pnlRight.Controls.Add(Me.pnlCareer3)
        Me.pnlRight.Controls.Add(Me.pnlSex3)
        Me.pnlRight.Controls.Add(Me.pnlAesthetics3)
        Me.pnlRight.Controls.Add(Me.pnlFinances3)
        Me.pnlRight.Controls.Add(Me.pnlIntellectual3)
        Me.pnlRight.Controls.Add(Me.pnlSports3)
        Me.pnlRight.Controls.Add(Me.pnlLove4)
        Me.pnlRight.Controls.Add(Me.pnlInterests4)
        Me.pnlRight.Controls.Add(Me.pnlSports4)
        Me.pnlRight.Controls.Add(Me.pnlSpirituality4)
        Me.pnlRight.Controls.Add(Me.pnlIntellectual4)
        Me.pnlRight.Controls.Add(Me.pnlExcitement4)
        Me.pnlRight.Controls.Add(Me.pnlFinances4)
        Me.pnlRight.Controls.Add(Me.pnlCareer4)
        Me.pnlRight.Controls.Add(Me.pnlAesthetics4)
        Me.pnlRight.Controls.Add(Me.pnlSex4)
        Me.pnlRight.Location = New System.Drawing.Point(144, 0)
        Me.pnlRight.Name = "pnlRight"
        Me.pnlRight.Size = New System.Drawing.Size(232, 187)
        Me.pnlRight.TabIndex = 323
        '
        'imgWarningSmall
        '
        Me.imgWarningSmall.BackgroundImage = My.Resources.Resources.warning
        Me.imgWarningSmall.Location = New System.Drawing.Point(205, 1)
        Me.imgWarningSmall.Name = "imgWarningSmall"
        Me.imgWarningSmall.Size = New System.Drawing.Size(16, 16)
        Me.imgWarningSmall.TabIndex = 412
        Me.imgWarningSmall.TabStop = False
        Me.imgWarningSmall.Visible = False
        '
        'pnlLove3
        '
        Me.pnlLove3.BackColor = System.Drawing.Color.Transparent
        Me.pnlLove3.BackgroundImage = CType(resources.GetObject("pnlLove3.BackgroundImage"), System.Drawing.Image)
        Me.pnlLove3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlLove3.ForeColor = System.Drawing.Color.Transparent
        Me.pnlLove3.Location = New System.Drawing.Point(4, 4)
        Me.pnlLove3.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlLove3.Name = "pnlLove3"
        Me.pnlLove3.Size = New System.Drawing.Size(5, 12)
        Me.pnlLove3.TabIndex = 23
        '
        'pnlInterests3
        '
        Me.pnlInterests3.BackColor = System.Drawing.Color.Transparent
        Me.pnlInterests3.BackgroundImage = CType(resources.GetObject("pnlInterests3.BackgroundImage"), System.Drawing.Image)
        Me.pnlInterests3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlInterests3.ForeColor = System.Drawing.Color.Transparent
        Me.pnlInterests3.Location = New System.Drawing.Point(4, 81)
        Me.pnlInterests3.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlInterests3.Name = "pnlInterests3"
        Me.pnlInterests3.Size = New System.Drawing.Size(5, 12)
        Me.pnlInterests3.TabIndex = 17
        '
        'pnlSpirituality3
        '
        Me.pnlSpirituality3.BackColor = System.Drawing.Color.Transparent
        Me.pnlSpirituality3.BackgroundImage = CType(resources.GetObject("pnlSpirituality3.BackgroundImage"), System.Drawing.Image)
        Me.pnlSpirituality3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlSpirituality3.ForeColor = System.Drawing.Color.Transparent
        Me.pnlSpirituality3.Location = New System.Drawing.Point(4, 137)
        Me.pnlSpirituality3.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlSpirituality3.Name = "pnlSpirituality3"
        Me.pnlSpirituality3.Size = New System.Drawing.Size(5, 12)
        Me.pnlSpirituality3.TabIndex = 21
        '
        'pnlExcitement3
        '
        Me.pnlExcitement3.BackColor = System.Drawing.Color.Transparent
        Me.pnlExcitement3.BackgroundImage = CType(resources.GetObject("pnlExcitement3.BackgroundImage"), System.Drawing.Image)
        Me.pnlExcitement3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlExcitement3.ForeColor = System.Drawing.Color.Transparent
        Me.pnlExcitement3.Location = New System.Drawing.Point(4, 62)
        Me.pnlExcitement3.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlExcitement3.Name = "pnlExcitement3"
        Me.pnlExcitement3.Size = New System.Drawing.Size(5, 12)
        Me.pnlExcitement3.TabIndex = 13
        '
        'pnlCareer3
        '
        Me.pnlCareer3.BackColor = System.Drawing.Color.Transparent
        Me.pnlCareer3.BackgroundImage = CType(resources.GetObject("pnlCareer3.BackgroundImage"), System.Drawing.Image)
        Me.pnlCareer3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlCareer3.ForeColor = System.Drawing.Color.Transparent
        Me.pnlCareer3.Location = New System.Drawing.Point(4, 175)
        Me.pnlCareer3.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlCareer3.Name = "pnlCareer3"
        Me.pnlCareer3.Size = New System.Drawing.Size(5, 12)
        Me.pnlCareer3.TabIndex = 25
        '
        'pnlSex3
        '
        Me.pnlSex3.BackColor = System.Drawing.Color.Transparent
        Me.pnlSex3.BackgroundImage = CType(resources.GetObject("pnlSex3.BackgroundImage"), System.Drawing.Image)
        Me.pnlSex3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlSex3.ForeColor = System.Drawing.Color.Transparent
        Me.pnlSex3.Location = New System.Drawing.Point(4, 24)
        Me.pnlSex3.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlSex3.Name = "pnlSex3"
        Me.pnlSex3.Size = New System.Drawing.Size(5, 12)
        Me.pnlSex3.TabIndex = 11
        '
        'pnlAesthetics3
        '
        Me.pnlAesthetics3.BackColor = System.Drawing.Color.Transparent
        Me.pnlAesthetics3.BackgroundImage = CType(resources.GetObject("pnlAesthetics3.BackgroundImage"), System.Drawing.Image)
        Me.pnlAesthetics3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlAesthetics3.ForeColor = System.Drawing.Color.Transparent
        Me.pnlAesthetics3.Location = New System.Drawing.Point(4, 118)
        Me.pnlAesthetics3.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlAesthetics3.Name = "pnlAesthetics3"
        Me.pnlAesthetics3.Size = New System.Drawing.Size(5, 12)
        Me.pnlAesthetics3.TabIndex = 26
        '
        'pnlFinances3
        '
        Me.pnlFinances3.BackColor = System.Drawing.Color.Transparent
        Me.pnlFinances3.BackgroundImage = CType(resources.GetObject("pnlFinances3.BackgroundImage"), System.Drawing.Image)
        Me.pnlFinances3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlFinances3.ForeColor = System.Drawing.Color.Transparent
        Me.pnlFinances3.Location = New System.Drawing.Point(4, 156)
        Me.pnlFinances3.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlFinances3.Name = "pnlFinances3"
        Me.pnlFinances3.Size = New System.Drawing.Size(5, 12)
        Me.pnlFinances3.TabIndex = 29
        '
        'pnlIntellectual3
        '
        Me.pnlIntellectual3.BackColor = System.Drawing.Color.Transparent
        Me.pnlIntellectual3.BackgroundImage = CType(resources.GetObject("pnlIntellectual3.BackgroundImage"), System.Drawing.Image)
        Me.pnlIntellectual3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIntellectual3.ForeColor = System.Drawing.Color.Transparent
        Me.pnlIntellectual3.Location = New System.Drawing.Point(4, 43)
        Me.pnlIntellectual3.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlIntellectual3.Name = "pnlIntellectual3"
        Me.pnlIntellectual3.Size = New System.Drawing.Size(5, 12)
        Me.pnlIntellectual3.TabIndex = 9
        '
        'pnlSports3
        '
        Me.pnlSports3.BackColor = System.Drawing.Color.Transparent
        Me.pnlSports3.BackgroundImage = CType(resources.GetObject("pnlSports3.BackgroundImage"), System.Drawing.Image)
        Me.pnlSports3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlSports3.ForeColor = System.Drawing.Color.Transparent
        Me.pnlSports3.Location = New System.Drawing.Point(4, 100)
        Me.pnlSports3.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlSports3.Name = "pnlSports3"
        Me.pnlSports3.Size = New System.Drawing.Size(5, 12)
        Me.pnlSports3.TabIndex = 31
        '
        'pnlLove4
        '
        Me.pnlLove4.BackColor = System.Drawing.Color.Transparent
        Me.pnlLove4.BackgroundImage = CType(resources.GetObject("pnlLove4.BackgroundImage"), System.Drawing.Image)
        Me.pnlLove4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlLove4.Location = New System.Drawing.Point(118, 4)
        Me.pnlLove4.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlLove4.Name = "pnlLove4"
        Me.pnlLove4.Size = New System.Drawing.Size(5, 12)
        Me.pnlLove4.TabIndex = 248
        '
        'pnlInterests4
        '
        Me.pnlInterests4.BackColor = System.Drawing.Color.Transparent
        Me.pnlInterests4.BackgroundImage = CType(resources.GetObject("pnlInterests4.BackgroundImage"), System.Drawing.Image)
        Me.pnlInterests4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlInterests4.Location = New System.Drawing.Point(118, 81)
        Me.pnlInterests4.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlInterests4.Name = "pnlInterests4"
        Me.pnlInterests4.Size = New System.Drawing.Size(5, 12)
        Me.pnlInterests4.TabIndex = 246
        '
        'pnlSports4
        '
        Me.pnlSports4.BackColor = System.Drawing.Color.Transparent
        Me.pnlSports4.BackgroundImage = CType(resources.GetObject("pnlSports4.BackgroundImage"), System.Drawing.Image)
        Me.pnlSports4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlSports4.Location = New System.Drawing.Point(118, 100)
        Me.pnlSports4.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlSports4.Name = "pnlSports4"
        Me.pnlSports4.Size = New System.Drawing.Size(5, 12)
        Me.pnlSports4.TabIndex = 252
        '
        'pnlSpirituality4
        '
        Me.pnlSpirituality4.BackColor = System.Drawing.Color.Transparent
        Me.pnlSpirituality4.BackgroundImage = CType(resources.GetObject("pnlSpirituality4.BackgroundImage"), System.Drawing.Image)
        Me.pnlSpirituality4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlSpirituality4.Location = New System.Drawing.Point(118, 137)
        Me.pnlSpirituality4.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlSpirituality4.Name = "pnlSpirituality4"
        Me.pnlSpirituality4.Size = New System.Drawing.Size(5, 12)
        Me.pnlSpirituality4.TabIndex = 247
        '
        'pnlIntellectual4
        '
        Me.pnlIntellectual4.BackColor = System.Drawing.Color.Transparent
        Me.pnlIntellectual4.BackgroundImage = CType(resources.GetObject("pnlIntellectual4.BackgroundImage"), System.Drawing.Image)
        Me.pnlIntellectual4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlIntellectual4.Location = New System.Drawing.Point(118, 43)
        Me.pnlIntellectual4.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlIntellectual4.Name = "pnlIntellectual4"
        Me.pnlIntellectual4.Size = New System.Drawing.Size(5, 12)
        Me.pnlIntellectual4.TabIndex = 241
        '
        'pnlExcitement4
        '
        Me.pnlExcitement4.BackColor = System.Drawing.Color.Transparent
        Me.pnlExcitement4.BackgroundImage = CType(resources.GetObject("pnlExcitement4.BackgroundImage"), System.Drawing.Image)
        Me.pnlExcitement4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlExcitement4.Location = New System.Drawing.Point(118, 62)
        Me.pnlExcitement4.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlExcitement4.Name = "pnlExcitement4"
        Me.pnlExcitement4.Size = New System.Drawing.Size(5, 12)
        Me.pnlExcitement4.TabIndex = 245
        '
        'pnlFinances4
        '
        Me.pnlFinances4.BackColor = System.Drawing.Color.Transparent
        Me.pnlFinances4.BackgroundImage = CType(resources.GetObject("pnlFinances4.BackgroundImage"), System.Drawing.Image)
        Me.pnlFinances4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlFinances4.Location = New System.Drawing.Point(118, 156)
        Me.pnlFinances4.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlFinances4.Name = "pnlFinances4"
        Me.pnlFinances4.Size = New System.Drawing.Size(5, 12)
        Me.pnlFinances4.TabIndex = 251
        '
        'pnlCareer4
        '
        Me.pnlCareer4.BackColor = System.Drawing.Color.Transparent
        Me.pnlCareer4.BackgroundImage = CType(resources.GetObject("pnlCareer4.BackgroundImage"), System.Drawing.Image)
        Me.pnlCareer4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlCareer4.Location = New System.Drawing.Point(118, 175)
        Me.pnlCareer4.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlCareer4.Name = "pnlCareer4"
        Me.pnlCareer4.Size = New System.Drawing.Size(5, 12)
        Me.pnlCareer4.TabIndex = 249
        '
        'pnlAesthetics4
        '
        Me.pnlAesthetics4.BackColor = System.Drawing.Color.Transparent
        Me.pnlAesthetics4.BackgroundImage = CType(resources.GetObject("pnlAesthetics4.BackgroundImage"), System.Drawing.Image)
        Me.pnlAesthetics4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlAesthetics4.Location = New System.Drawing.Point(118, 118)
        Me.pnlAesthetics4.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlAesthetics4.Name = "pnlAesthetics4"
        Me.pnlAesthetics4.Size = New System.Drawing.Size(5, 12)
        Me.pnlAesthetics4.TabIndex = 250
        '
        'pnlSex4
        '
        Me.pnlSex4.BackColor = System.Drawing.Color.Transparent
        Me.pnlSex4.BackgroundImage = CType(resources.GetObject("pnlSex4.BackgroundImage"), System.Drawing.Image)
        Me.pnlSex4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlSex4.Location = New System.Drawing.Point(118, 24)
        Me.pnlSex4.Margin = New System.Windows.Forms.Padding(1)
        Me.pnlSex4.Name = "pnlSex4"
        Me.pnlSex4.Size = New System.Drawing.Size(5, 12)
        Me.pnlSex4.TabIndex = 243
        '
        'imgEllipsesDS2
        '
        Me.imgEllipsesDS2.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEllipsesDS2.Image = CType(resources.GetObject("imgEllipsesDS2.Image"), System.Drawing.Image)
        Me.imgEllipsesDS2.Location = New System.Drawing.Point(170, 163)
        Me.imgEllipsesDS2.Name = "imgEllipsesDS2"
        Me.imgEllipsesDS2.Size = New System.Drawing.Size(20, 15)
        Me.imgEllipsesDS2.TabIndex = 287
        Me.imgEllipsesDS2.TabStop = False
        '
        'cboBirthMonth2
        '
        Me.cboBirthMonth2.BackColor = System.Drawing.SystemColors.Control
        Me.cboBirthMonth2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboBirthMonth2.DropDownHeight = 220
        Me.cboBirthMonth2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBirthMonth2.DropDownWidth = 57
        Me.cboBirthMonth2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboBirthMonth2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBirthMonth2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cboBirthMonth2.IntegralHeight = False
        Me.cboBirthMonth2.Location = New System.Drawing.Point(64, 73)
        Me.cboBirthMonth2.Name = "cboBirthMonth2"
        Me.cboBirthMonth2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboBirthMonth2.Size = New System.Drawing.Size(50, 23)
        Me.cboBirthMonth2.TabIndex = 18
        '
        'lblCLongitude2
        '
        Me.lblCLongitude2.BackColor = System.Drawing.Color.Transparent
        Me.lblCLongitude2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCLongitude2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCLongitude2.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblCLongitude2.Location = New System.Drawing.Point(10, 217)
        Me.lblCLongitude2.Name = "lblCLongitude2"
        Me.lblCLongitude2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCLongitude2.Size = New System.Drawing.Size(150, 16)
        Me.lblCLongitude2.TabIndex = 205
        Me.lblCLongitude2.Text = "Current Longitude"
        '
        'lblBLongitude2
        '
        Me.lblBLongitude2.BackColor = System.Drawing.Color.Transparent
        Me.lblBLongitude2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBLongitude2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBLongitude2.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblBLongitude2.Location = New System.Drawing.Point(10, 180)
        Me.lblBLongitude2.Name = "lblBLongitude2"
        Me.lblBLongitude2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBLongitude2.Size = New System.Drawing.Size(130, 16)
        Me.lblBLongitude2.TabIndex = 206
        Me.lblBLongitude2.Text = "Birth Longitude"
        '
        'lblBirthDate2
        '
        Me.lblBirthDate2.BackColor = System.Drawing.Color.Transparent
        Me.lblBirthDate2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBirthDate2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBirthDate2.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblBirthDate2.Location = New System.Drawing.Point(11, 59)
        Me.lblBirthDate2.Name = "lblBirthDate2"
        Me.lblBirthDate2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBirthDate2.Size = New System.Drawing.Size(120, 16)
        Me.lblBirthDate2.TabIndex = 207
        Me.lblBirthDate2.Text = "Birthdate"
        '
        'lblAccuracy2
        '
        Me.lblAccuracy2.BackColor = System.Drawing.Color.Transparent
        Me.lblAccuracy2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAccuracy2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAccuracy2.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblAccuracy2.Location = New System.Drawing.Point(11, 140)
        Me.lblAccuracy2.Name = "lblAccuracy2"
        Me.lblAccuracy2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAccuracy2.Size = New System.Drawing.Size(100, 16)
        Me.lblAccuracy2.TabIndex = 225
        Me.lblAccuracy2.Text = "Birthtime Accuracy"
        '
        'lblDaylight2
        '
        Me.lblDaylight2.BackColor = System.Drawing.Color.Transparent
        Me.lblDaylight2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDaylight2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDaylight2.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblDaylight2.Location = New System.Drawing.Point(109, 141)
        Me.lblDaylight2.Name = "lblDaylight2"
        Me.lblDaylight2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDaylight2.Size = New System.Drawing.Size(92, 16)
        Me.lblDaylight2.TabIndex = 226
        Me.lblDaylight2.Text = "Daylight Saving"
        '
        'lblBirthTime2
        '
        Me.lblBirthTime2.BackColor = System.Drawing.Color.Transparent
        Me.lblBirthTime2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBirthTime2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBirthTime2.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblBirthTime2.Location = New System.Drawing.Point(11, 98)
        Me.lblBirthTime2.Name = "lblBirthTime2"
        Me.lblBirthTime2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBirthTime2.Size = New System.Drawing.Size(120, 16)
        Me.lblBirthTime2.TabIndex = 227
        Me.lblBirthTime2.Text = "Birthtime"
        '
        'imgEllipsesBL2
        '
        Me.imgEllipsesBL2.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEllipsesBL2.Image = CType(resources.GetObject("imgEllipsesBL2.Image"), System.Drawing.Image)
        Me.imgEllipsesBL2.Location = New System.Drawing.Point(170, 201)
        Me.imgEllipsesBL2.Name = "imgEllipsesBL2"
        Me.imgEllipsesBL2.Size = New System.Drawing.Size(20, 15)
        Me.imgEllipsesBL2.TabIndex = 280
        Me.imgEllipsesBL2.TabStop = False
        '
        'cboDaylightSavings2
        '
        Me.cboDaylightSavings2.BackColor = System.Drawing.SystemColors.Control
        Me.cboDaylightSavings2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboDaylightSavings2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDaylightSavings2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboDaylightSavings2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDaylightSavings2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cboDaylightSavings2.Location = New System.Drawing.Point(115, 155)
        Me.cboDaylightSavings2.Name = "cboDaylightSavings2"
        Me.cboDaylightSavings2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboDaylightSavings2.Size = New System.Drawing.Size(53, 23)
        Me.cboDaylightSavings2.TabIndex = 24
        '
        'cboAccuracy2
        '
        Me.cboAccuracy2.BackColor = System.Drawing.SystemColors.Control
        Me.cboAccuracy2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAccuracy2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAccuracy2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboAccuracy2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAccuracy2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cboAccuracy2.Location = New System.Drawing.Point(13, 155)
        Me.cboAccuracy2.Name = "cboAccuracy2"
        Me.cboAccuracy2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAccuracy2.Size = New System.Drawing.Size(101, 23)
        Me.cboAccuracy2.TabIndex = 23
        '
        'cboBirthAMPM2
        '
        Me.cboBirthAMPM2.BackColor = System.Drawing.SystemColors.Control
        Me.cboBirthAMPM2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboBirthAMPM2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBirthAMPM2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboBirthAMPM2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBirthAMPM2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cboBirthAMPM2.Location = New System.Drawing.Point(115, 112)
        Me.cboBirthAMPM2.Name = "cboBirthAMPM2"
        Me.cboBirthAMPM2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboBirthAMPM2.Size = New System.Drawing.Size(53, 23)
        Me.cboBirthAMPM2.TabIndex = 22
        '
        'cboBirthMinutes2
        '
        Me.cboBirthMinutes2.BackColor = System.Drawing.SystemColors.Control
        Me.cboBirthMinutes2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboBirthMinutes2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBirthMinutes2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboBirthMinutes2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBirthMinutes2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cboBirthMinutes2.Location = New System.Drawing.Point(64, 112)
        Me.cboBirthMinutes2.Name = "cboBirthMinutes2"
        Me.cboBirthMinutes2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboBirthMinutes2.Size = New System.Drawing.Size(50, 23)
        Me.cboBirthMinutes2.TabIndex = 21
        '
        'cboBirthHours2
        '
        Me.cboBirthHours2.BackColor = System.Drawing.SystemColors.Control
        Me.cboBirthHours2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboBirthHours2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBirthHours2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboBirthHours2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBirthHours2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cboBirthHours2.Location = New System.Drawing.Point(13, 112)
        Me.cboBirthHours2.Name = "cboBirthHours2"
        Me.cboBirthHours2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboBirthHours2.Size = New System.Drawing.Size(50, 23)
        Me.cboBirthHours2.TabIndex = 20
        '
        'cboBirthYear2
        '
        Me.cboBirthYear2.BackColor = System.Drawing.SystemColors.Control
        Me.cboBirthYear2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboBirthYear2.DropDownHeight = 200
        Me.cboBirthYear2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBirthYear2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboBirthYear2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBirthYear2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cboBirthYear2.IntegralHeight = False
        Me.cboBirthYear2.Location = New System.Drawing.Point(115, 73)
        Me.cboBirthYear2.Name = "cboBirthYear2"
        Me.cboBirthYear2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboBirthYear2.Size = New System.Drawing.Size(53, 23)
        Me.cboBirthYear2.TabIndex = 19
        '
        'cboBirthDay2
        '
        Me.cboBirthDay2.BackColor = System.Drawing.SystemColors.Control
        Me.cboBirthDay2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboBirthDay2.DropDownHeight = 200
        Me.cboBirthDay2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBirthDay2.DropDownWidth = 57
        Me.cboBirthDay2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboBirthDay2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBirthDay2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cboBirthDay2.IntegralHeight = False
        Me.cboBirthDay2.Location = New System.Drawing.Point(13, 73)
        Me.cboBirthDay2.Name = "cboBirthDay2"
        Me.cboBirthDay2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboBirthDay2.Size = New System.Drawing.Size(50, 23)
        Me.cboBirthDay2.TabIndex = 17
        '
        'cboBirthLongitudeDegrees2
        '
        Me.cboBirthLongitudeDegrees2.BackColor = System.Drawing.SystemColors.Control
        Me.cboBirthLongitudeDegrees2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboBirthLongitudeDegrees2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBirthLongitudeDegrees2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboBirthLongitudeDegrees2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBirthLongitudeDegrees2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cboBirthLongitudeDegrees2.ItemHeight = 15
        Me.cboBirthLongitudeDegrees2.Location = New System.Drawing.Point(13, 194)
        Me.cboBirthLongitudeDegrees2.Name = "cboBirthLongitudeDegrees2"
        Me.cboBirthLongitudeDegrees2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboBirthLongitudeDegrees2.Size = New System.Drawing.Size(50, 23)
        Me.cboBirthLongitudeDegrees2.TabIndex = 25
        '
        'cboBirthLongitudeMinutes2
        '
        Me.cboBirthLongitudeMinutes2.BackColor = System.Drawing.SystemColors.Control
        Me.cboBirthLongitudeMinutes2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboBirthLongitudeMinutes2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBirthLongitudeMinutes2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboBirthLongitudeMinutes2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBirthLongitudeMinutes2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cboBirthLongitudeMinutes2.Location = New System.Drawing.Point(64, 194)
        Me.cboBirthLongitudeMinutes2.Name = "cboBirthLongitudeMinutes2"
        Me.cboBirthLongitudeMinutes2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboBirthLongitudeMinutes2.Size = New System.Drawing.Size(50, 23)
        Me.cboBirthLongitudeMinutes2.TabIndex = 26
        '
        'cboBirthEastWest2
        '
        Me.cboBirthEastWest2.BackColor = System.Drawing.SystemColors.Control
        Me.cboBirthEastWest2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboBirthEastWest2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBirthEastWest2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboBirthEastWest2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBirthEastWest2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cboBirthEastWest2.Location = New System.Drawing.Point(115, 194)
        Me.cboBirthEastWest2.Name = "cboBirthEastWest2"
        Me.cboBirthEastWest2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboBirthEastWest2.Size = New System.Drawing.Size(53, 23)
        Me.cboBirthEastWest2.TabIndex = 27
        '
        'cboCurrentLongitudeDegrees2
        '
        Me.cboCurrentLongitudeDegrees2.BackColor = System.Drawing.SystemColors.Control
        Me.cboCurrentLongitudeDegrees2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboCurrentLongitudeDegrees2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCurrentLongitudeDegrees2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboCurrentLongitudeDegrees2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCurrentLongitudeDegrees2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cboCurrentLongitudeDegrees2.Location = New System.Drawing.Point(13, 231)
        Me.cboCurrentLongitudeDegrees2.Name = "cboCurrentLongitudeDegrees2"
        Me.cboCurrentLongitudeDegrees2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboCurrentLongitudeDegrees2.Size = New System.Drawing.Size(50, 23)
        Me.cboCurrentLongitudeDegrees2.TabIndex = 28
        '
        'cboCurrentLongitudeMinutes2
        '
        Me.cboCurrentLongitudeMinutes2.BackColor = System.Drawing.SystemColors.Control
        Me.cboCurrentLongitudeMinutes2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboCurrentLongitudeMinutes2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCurrentLongitudeMinutes2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboCurrentLongitudeMinutes2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCurrentLongitudeMinutes2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cboCurrentLongitudeMinutes2.Location = New System.Drawing.Point(64, 231)
        Me.cboCurrentLongitudeMinutes2.Name = "cboCurrentLongitudeMinutes2"
        Me.cboCurrentLongitudeMinutes2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboCurrentLongitudeMinutes2.Size = New System.Drawing.Size(50, 23)
        Me.cboCurrentLongitudeMinutes2.TabIndex = 29
        '
        'cboCurrentEastWest2
        '
        Me.cboCurrentEastWest2.BackColor = System.Drawing.SystemColors.Control
        Me.cboCurrentEastWest2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboCurrentEastWest2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCurrentEastWest2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboCurrentEastWest2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCurrentEastWest2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cboCurrentEastWest2.Location = New System.Drawing.Point(115, 231)
        Me.cboCurrentEastWest2.Name = "cboCurrentEastWest2"
        Me.cboCurrentEastWest2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboCurrentEastWest2.Size = New System.Drawing.Size(53, 23)
        Me.cboCurrentEastWest2.TabIndex = 30
        '
        'lblNatalToProgressed
        '
        Me.lblNatalToProgressed.AutoSize = True
        Me.lblNatalToProgressed.BackColor = System.Drawing.Color.Transparent
        Me.lblNatalToProgressed.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNatalToProgressed.ForeColor = System.Drawing.Color.Cyan
        Me.lblNatalToProgressed.Location = New System.Drawing.Point(754, 122)
        Me.lblNatalToProgressed.Name = "lblNatalToProgressed"
        Me.lblNatalToProgressed.Size = New System.Drawing.Size(32, 22)
        Me.lblNatalToProgressed.TabIndex = 320
        Me.lblNatalToProgressed.Text = "10"
        Me.lblNatalToProgressed.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox6.BackgroundImage = My.Resources.Resources.downarrow
        Me.PictureBox6.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(90, 13)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(13, 11)
        Me.PictureBox6.TabIndex = 344
        Me.PictureBox6.TabStop = False
        '
        'lblProgressedMonth
        '
        Me.lblProgressedMonth.AutoSize = True
        Me.lblProgressedMonth.BackColor = System.Drawing.Color.Transparent
        Me.lblProgressedMonth.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgressedMonth.ForeColor = System.Drawing.Color.PowderBlue
        Me.lblProgressedMonth.Location = New System.Drawing.Point(3, 5)
        Me.lblProgressedMonth.Name = "lblProgressedMonth"
        Me.lblProgressedMonth.Size = New System.Drawing.Size(30, 15)
        Me.lblProgressedMonth.TabIndex = 342
        Me.lblProgressedMonth.Text = "Prog"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.BackgroundImage = My.Resources.Resources.uparrow
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(90, 3)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(13, 11)
        Me.PictureBox4.TabIndex = 343
        Me.PictureBox4.TabStop = False
        '
        'cboProgressedYear
        '
        Me.cboProgressedYear.BackColor = System.Drawing.Color.White
        Me.cboProgressedYear.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboProgressedYear.DropDownHeight = 200
        Me.cboProgressedYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProgressedYear.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboProgressedYear.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cboProgressedYear.IntegralHeight = False
        Me.cboProgressedYear.Location = New System.Drawing.Point(33, 2)
        Me.cboProgressedYear.Name = "cboProgressedYear"
        Me.cboProgressedYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboProgressedYear.Size = New System.Drawing.Size(55, 23)
        Me.cboProgressedYear.TabIndex = 335
        '
        'btnCopy2
        '
        Me.btnCopy2.BackColor = System.Drawing.SystemColors.Control
        Me.btnCopy2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopy2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnCopy2.Location = New System.Drawing.Point(470, 1)
        Me.btnCopy2.Margin = New System.Windows.Forms.Padding(1)
        Me.btnCopy2.Name = "btnCopy2"
        Me.btnCopy2.Size = New System.Drawing.Size(56, 24)
        Me.btnCopy2.TabIndex = 334
        Me.btnCopy2.Text = "&Copy <"
        Me.btnCopy2.UseVisualStyleBackColor = True
        '
        'btnCopy
        '
        Me.btnCopy.BackColor = System.Drawing.SystemColors.Control
        Me.btnCopy.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopy.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnCopy.Location = New System.Drawing.Point(295, 1)
        Me.btnCopy.Margin = New System.Windows.Forms.Padding(1)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(56, 24)
        Me.btnCopy.TabIndex = 330
        Me.btnCopy.Text = "&Copy >"
        Me.btnCopy.UseVisualStyleBackColor = True
        '
        'lblName1Simple
        '
        Me.lblName1Simple.AutoSize = True
        Me.lblName1Simple.BackColor = System.Drawing.Color.Transparent
        Me.lblName1Simple.Font = New System.Drawing.Font("Arial Unicode MS", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName1Simple.ForeColor = System.Drawing.Color.Cyan
        Me.lblName1Simple.Location = New System.Drawing.Point(242, 38)
        Me.lblName1Simple.Name = "lblName1Simple"
        Me.lblName1Simple.Size = New System.Drawing.Size(86, 28)
        Me.lblName1Simple.TabIndex = 367
        Me.lblName1Simple.Text = "Name1"
        '
        'lblName2Simple
        '
        Me.lblName2Simple.AutoSize = True
        Me.lblName2Simple.BackColor = System.Drawing.Color.Transparent
        Me.lblName2Simple.Font = New System.Drawing.Font("Arial Unicode MS", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName2Simple.ForeColor = System.Drawing.Color.Cyan
        Me.lblName2Simple.Location = New System.Drawing.Point(422, 38)
        Me.lblName2Simple.Name = "lblName2Simple"
        Me.lblName2Simple.Size = New System.Drawing.Size(86, 28)
        Me.lblName2Simple.TabIndex = 366
        Me.lblName2Simple.Text = "Name2"
        '
        'lblMain
        '
        Me.lblMain.BackColor = System.Drawing.Color.Transparent
        Me.lblMain.Font = New System.Drawing.Font("Arial Unicode MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMain.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.lblMain.Location = New System.Drawing.Point(400, 80)
        Me.lblMain.Name = "lblMain"
        Me.lblMain.Size = New System.Drawing.Size(200, 18)
        Me.lblMain.TabIndex = 365
        Me.lblMain.Text = "Compatibility Software"
        Me.lblMain.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblUrl
        '
        Me.lblUrl.AutoSize = True
        Me.lblUrl.BackColor = System.Drawing.Color.Transparent
        Me.lblUrl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUrl.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUrl.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.lblUrl.Location = New System.Drawing.Point(469, 603)
        Me.lblUrl.Name = "lblUrl"
        Me.lblUrl.Size = New System.Drawing.Size(69, 15)
        Me.lblUrl.TabIndex = 361
        Me.lblUrl.Text = "compatibility.example"
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblVersion.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.lblVersion.Location = New System.Drawing.Point(939, 573)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(19, 15)
        Me.lblVersion.TabIndex = 360
        Me.lblVersion.Text = "v5"
        '
        'lblChallenge2
        '
        Me.lblChallenge2.AutoSize = True
        Me.lblChallenge2.BackColor = System.Drawing.Color.Transparent
        Me.lblChallenge2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChallenge2.ForeColor = System.Drawing.Color.SlateBlue
        Me.lblChallenge2.Location = New System.Drawing.Point(766, 175)
        Me.lblChallenge2.Name = "lblChallenge2"
        Me.lblChallenge2.Size = New System.Drawing.Size(26, 15)
        Me.lblChallenge2.TabIndex = 359
        Me.lblChallenge2.Text = "Bad"
        '
        'lblEase2
        '
        Me.lblEase2.AutoSize = True
        Me.lblEase2.BackColor = System.Drawing.Color.Transparent
        Me.lblEase2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEase2.ForeColor = System.Drawing.Color.SlateBlue
        Me.lblEase2.Location = New System.Drawing.Point(652, 175)
        Me.lblEase2.Name = "lblEase2"
        Me.lblEase2.Size = New System.Drawing.Size(34, 15)
        Me.lblEase2.TabIndex = 358
        Me.lblEase2.Text = "Good"
        '
        'lblAverage
        '
        Me.lblAverage.AutoSize = True
        Me.lblAverage.BackColor = System.Drawing.Color.Transparent
        Me.lblAverage.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAverage.ForeColor = System.Drawing.Color.Cyan
        Me.lblAverage.Location = New System.Drawing.Point(349, 42)
        Me.lblAverage.Name = "lblAverage"
        Me.lblAverage.Size = New System.Drawing.Size(40, 24)
        Me.lblAverage.TabIndex = 354
        Me.lblAverage.Text = "9.9"
        Me.lblAverage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblChallenge1
        '
        Me.lblChallenge1.AutoSize = True
        Me.lblChallenge1.BackColor = System.Drawing.Color.Transparent
        Me.lblChallenge1.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChallenge1.ForeColor = System.Drawing.Color.SlateBlue
        Me.lblChallenge1.Location = New System.Drawing.Point(405, 175)
        Me.lblChallenge1.Name = "lblChallenge1"
        Me.lblChallenge1.Size = New System.Drawing.Size(26, 15)
        Me.lblChallenge1.TabIndex = 357
        Me.lblChallenge1.Text = "Bad"
        '
        'lblEase1
        '
        Me.lblEase1.AutoSize = True
        Me.lblEase1.BackColor = System.Drawing.Color.Transparent
        Me.lblEase1.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEase1.ForeColor = System.Drawing.Color.SlateBlue
        Me.lblEase1.Location = New System.Drawing.Point(291, 175)
        Me.lblEase1.Name = "lblEase1"
        Me.lblEase1.Size = New System.Drawing.Size(34, 15)
        Me.lblEase1.TabIndex = 356
        Me.lblEase1.Text = "Good"
        '
        'btnSettings
        '
        Me.btnSettings.BackColor = System.Drawing.SystemColors.Control
        Me.btnSettings.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSettings.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnSettings.Location = New System.Drawing.Point(613, 1)
        Me.btnSettings.Margin = New System.Windows.Forms.Padding(1)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(58, 24)
        Me.btnSettings.TabIndex = 339
        Me.btnSettings.Text = "&Settings"
        Me.btnSettings.UseVisualStyleBackColor = True
        '
        'btnLoveDays
        '
        Me.btnLoveDays.BackColor = System.Drawing.Color.Azure
        Me.btnLoveDays.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLoveDays.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnLoveDays.Location = New System.Drawing.Point(108, 1)
        Me.btnLoveDays.Name = "btnLoveDays"
        Me.btnLoveDays.Size = New System.Drawing.Size(90, 24)
        Me.btnLoveDays.TabIndex = 338
        Me.btnLoveDays.Text = "Love Days"
        Me.btnLoveDays.UseVisualStyleBackColor = True
        '
        'btnHelp
        '
        Me.btnHelp.BackColor = System.Drawing.SystemColors.Control
        Me.btnHelp.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnHelp.Location = New System.Drawing.Point(671, 1)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(1)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(56, 24)
        Me.btnHelp.TabIndex = 340
        Me.btnHelp.Text = "&Help"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'btnAspects
        '
        Me.btnAspects.BackColor = System.Drawing.SystemColors.Control
        Me.btnAspects.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAspects.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnAspects.Location = New System.Drawing.Point(553, 1)
        Me.btnAspects.Margin = New System.Windows.Forms.Padding(1)
        Me.btnAspects.Name = "btnAspects"
        Me.btnAspects.Size = New System.Drawing.Size(60, 24)
        Me.btnAspects.TabIndex = 336
        Me.btnAspects.Text = "&Aspects"
        Me.btnAspects.UseVisualStyleBackColor = True
        '
        'btnDelete2
        '
        Me.btnDelete2.BackColor = System.Drawing.SystemColors.Control
        Me.btnDelete2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnDelete2.Location = New System.Drawing.Point(526, 1)
        Me.btnDelete2.Margin = New System.Windows.Forms.Padding(1)
        Me.btnDelete2.Name = "btnDelete2"
        Me.btnDelete2.Size = New System.Drawing.Size(18, 24)
        Me.btnDelete2.TabIndex = 333
        Me.btnDelete2.Text = "X"
        Me.btnDelete2.UseVisualStyleBackColor = True
        '
        'btnNew2
        '
        Me.btnNew2.BackColor = System.Drawing.SystemColors.Control
        Me.btnNew2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnNew2.Location = New System.Drawing.Point(382, 1)
        Me.btnNew2.Margin = New System.Windows.Forms.Padding(1)
        Me.btnNew2.Name = "btnNew2"
        Me.btnNew2.Size = New System.Drawing.Size(45, 24)
        Me.btnNew2.TabIndex = 331
        Me.btnNew2.Text = "&New"
        Me.btnNew2.UseVisualStyleBackColor = True
        '
        'btnSave2
        '
        Me.btnSave2.BackColor = System.Drawing.SystemColors.Control
        Me.btnSave2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnSave2.Location = New System.Drawing.Point(84, 5)
        Me.btnSave2.Margin = New System.Windows.Forms.Padding(1)
        Me.btnSave2.Name = "btnSave2"
        Me.btnSave2.Size = New System.Drawing.Size(59, 24)
        Me.btnSave2.TabIndex = 332
        Me.btnSave2.Text = "&Save"
        Me.btnSave2.UseVisualStyleBackColor = False
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.SystemColors.Control
        Me.btnDelete.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnDelete.Location = New System.Drawing.Point(351, 1)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(1)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(18, 24)
        Me.btnDelete.TabIndex = 329
        Me.btnDelete.Text = "X"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'cboName
        '
        Me.cboName.BackColor = System.Drawing.Color.White
        Me.cboName.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cboName.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboName.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cboName.Location = New System.Drawing.Point(208, 100)
        Me.cboName.Name = "cboName"
        Me.cboName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboName.Size = New System.Drawing.Size(141, 24)
        Me.cboName.TabIndex = 325
        '
        'btnNew
        '
        Me.btnNew.BackColor = System.Drawing.SystemColors.Control
        Me.btnNew.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnNew.Location = New System.Drawing.Point(207, 1)
        Me.btnNew.Margin = New System.Windows.Forms.Padding(1)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(45, 24)
        Me.btnNew.TabIndex = 327
        Me.btnNew.Text = "&New"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(185, 22)
        Me.ToolStripMenuItem1.Text = "Reading the report"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(185, 22)
        Me.ToolStripMenuItem2.Text = "Compatibility ratings"
        '
        'ProgressionsToolStripMenuItem
        '
        Me.ProgressionsToolStripMenuItem.Name = "ProgressionsToolStripMenuItem"
        Me.ProgressionsToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.ProgressionsToolStripMenuItem.Text = "Progressions"
        '
        'MideVoToolStripMenuItem
        '
        Me.MideVoToolStripMenuItem.BackColor = System.Drawing.Color.Crimson
        Me.MideVoToolStripMenuItem.Name = "MideVoToolStripMenuItem"
        Me.MideVoToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.MideVoToolStripMenuItem.Text = "MideVo"
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'cboName2
        '
        Me.cboName2.BackColor = System.Drawing.Color.White
        Me.cboName2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboName2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboName2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cboName2.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboName2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cboName2.Location = New System.Drawing.Point(382, 100)
        Me.cboName2.Name = "cboName2"
        Me.cboName2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboName2.Size = New System.Drawing.Size(141, 24)
        Me.cboName2.TabIndex = 326
        '
        'lblIntellectual2
        '
        Me.lblIntellectual2.AutoSize = True
        Me.lblIntellectual2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntellectual2.ForeColor = System.Drawing.Color.Lavender
        Me.lblIntellectual2.Location = New System.Drawing.Point(14, 44)
        Me.lblIntellectual2.Name = "lblIntellectual2"
        Me.lblIntellectual2.Size = New System.Drawing.Size(130, 15)
        Me.lblIntellectual2.TabIndex = 229
        Me.lblIntellectual2.Text = "Intellectual........................"
        '
        'lblPhysical2
        '
        Me.lblPhysical2.AutoSize = True
        Me.lblPhysical2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhysical2.ForeColor = System.Drawing.Color.Lavender
        Me.lblPhysical2.Location = New System.Drawing.Point(14, 23)
        Me.lblPhysical2.Name = "lblPhysical2"
        Me.lblPhysical2.Size = New System.Drawing.Size(127, 15)
        Me.lblPhysical2.TabIndex = 230
        Me.lblPhysical2.Text = "Physical Attraction ........."
        '
        'lblSports2
        '
        Me.lblSports2.AutoSize = True
        Me.lblSports2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSports2.ForeColor = System.Drawing.Color.Lavender
        Me.lblSports2.Location = New System.Drawing.Point(14, 98)
        Me.lblSports2.Name = "lblSports2"
        Me.lblSports2.Size = New System.Drawing.Size(130, 15)
        Me.lblSports2.TabIndex = 239
        Me.lblSports2.Text = "Sports Interests .............."
        '
        'lblCurrent
        '
        Me.lblCurrent.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrent.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrent.ForeColor = System.Drawing.Color.Cyan
        Me.lblCurrent.Location = New System.Drawing.Point(672, 90)
        Me.lblCurrent.Name = "lblCurrent"
        Me.lblCurrent.Size = New System.Drawing.Size(200, 16)
        Me.lblCurrent.TabIndex = 310
        Me.lblCurrent.Text = "Current Compatibility"
        Me.lblCurrent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnl2ProgTo1Natal
        '
        Me.pnl2ProgTo1Natal.BackColor = System.Drawing.Color.Transparent
        Me.pnl2ProgTo1Natal.Controls.Add(Me.pnlRight)
        Me.pnl2ProgTo1Natal.Controls.Add(Me.lblIntellectual2)
        Me.pnl2ProgTo1Natal.Controls.Add(Me.lblPhysical2)
        Me.pnl2ProgTo1Natal.Controls.Add(Me.lblSports2)
        Me.pnl2ProgTo1Natal.Controls.Add(Me.lblFinancial2)
        Me.pnl2ProgTo1Natal.Controls.Add(Me.lblExcitement2)
        Me.pnl2ProgTo1Natal.Controls.Add(Me.lblArtistic2)
        Me.pnl2ProgTo1Natal.Controls.Add(Me.lblCommon2)
        Me.pnl2ProgTo1Natal.Controls.Add(Me.lblCareer2)
        Me.pnl2ProgTo1Natal.Controls.Add(Me.lblSpirituality2)
        Me.pnl2ProgTo1Natal.Controls.Add(Me.lblLove2)
        Me.pnl2ProgTo1Natal.ForeColor = System.Drawing.Color.Purple
        Me.pnl2ProgTo1Natal.Location = New System.Drawing.Point(506, 192)
        Me.pnl2ProgTo1Natal.Name = "pnl2ProgTo1Natal"
        Me.pnl2ProgTo1Natal.Size = New System.Drawing.Size(370, 210)
        Me.pnl2ProgTo1Natal.TabIndex = 341
        '
        'lblFinancial2
        '
        Me.lblFinancial2.AutoSize = True
        Me.lblFinancial2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFinancial2.ForeColor = System.Drawing.Color.Lavender
        Me.lblFinancial2.Location = New System.Drawing.Point(14, 155)
        Me.lblFinancial2.Name = "lblFinancial2"
        Me.lblFinancial2.Size = New System.Drawing.Size(131, 15)
        Me.lblFinancial2.TabIndex = 238
        Me.lblFinancial2.Text = "Financial Assistance ......."
        '
        'lblExcitement2
        '
        Me.lblExcitement2.AutoSize = True
        Me.lblExcitement2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExcitement2.ForeColor = System.Drawing.Color.Lavender
        Me.lblExcitement2.Location = New System.Drawing.Point(14, 61)
        Me.lblExcitement2.Name = "lblExcitement2"
        Me.lblExcitement2.Size = New System.Drawing.Size(129, 15)
        Me.lblExcitement2.TabIndex = 232
        Me.lblExcitement2.Text = "Excitement ......................"
        '
        'lblArtistic2
        '
        Me.lblArtistic2.AutoSize = True
        Me.lblArtistic2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArtistic2.ForeColor = System.Drawing.Color.Lavender
        Me.lblArtistic2.Location = New System.Drawing.Point(14, 117)
        Me.lblArtistic2.Name = "lblArtistic2"
        Me.lblArtistic2.Size = New System.Drawing.Size(130, 15)
        Me.lblArtistic2.TabIndex = 237
        Me.lblArtistic2.Text = "Artistic Appreciation ........"
        '
        'lblCommon2
        '
        Me.lblCommon2.AutoSize = True
        Me.lblCommon2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommon2.ForeColor = System.Drawing.Color.Lavender
        Me.lblCommon2.Location = New System.Drawing.Point(14, 80)
        Me.lblCommon2.Name = "lblCommon2"
        Me.lblCommon2.Size = New System.Drawing.Size(128, 15)
        Me.lblCommon2.TabIndex = 233
        Me.lblCommon2.Text = "Common Interests .........."
        '
        'lblCareer2
        '
        Me.lblCareer2.AutoSize = True
        Me.lblCareer2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCareer2.ForeColor = System.Drawing.Color.Lavender
        Me.lblCareer2.Location = New System.Drawing.Point(14, 174)
        Me.lblCareer2.Name = "lblCareer2"
        Me.lblCareer2.Size = New System.Drawing.Size(128, 15)
        Me.lblCareer2.TabIndex = 236
        Me.lblCareer2.Text = "Career Assistance ........."
        '
        'lblSpirituality2
        '
        Me.lblSpirituality2.AutoSize = True
        Me.lblSpirituality2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSpirituality2.ForeColor = System.Drawing.Color.Lavender
        Me.lblSpirituality2.Location = New System.Drawing.Point(14, 136)
        Me.lblSpirituality2.Name = "lblSpirituality2"
        Me.lblSpirituality2.Size = New System.Drawing.Size(131, 15)
        Me.lblSpirituality2.TabIndex = 234
        Me.lblSpirituality2.Text = "Spirituality ........................"
        '
        'lblLove2
        '
        Me.lblLove2.AutoSize = True
        Me.lblLove2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLove2.ForeColor = System.Drawing.Color.Lavender
        Me.lblLove2.Location = New System.Drawing.Point(14, 3)
        Me.lblLove2.Name = "lblLove2"
        Me.lblLove2.Size = New System.Drawing.Size(131, 15)
        Me.lblLove2.TabIndex = 235
        Me.lblLove2.Text = "Love Attraction ................"
        '
        'lblComment2
        '
        Me.lblComment2.BackColor = System.Drawing.Color.Transparent
        Me.lblComment2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComment2.ForeColor = System.Drawing.Color.PowderBlue
        Me.lblComment2.Location = New System.Drawing.Point(675, 143)
        Me.lblComment2.Name = "lblComment2"
        Me.lblComment2.Size = New System.Drawing.Size(200, 15)
        Me.lblComment2.TabIndex = 257
        Me.lblComment2.Text = "Compatible"
        Me.lblComment2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblGood2
        '
        Me.lblGood2.AutoSize = True
        Me.lblGood2.BackColor = System.Drawing.Color.Transparent
        Me.lblGood2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGood2.ForeColor = System.Drawing.Color.SlateBlue
        Me.lblGood2.Location = New System.Drawing.Point(524, -2)
        Me.lblGood2.Name = "lblGood2"
        Me.lblGood2.Size = New System.Drawing.Size(34, 15)
        Me.lblGood2.TabIndex = 256
        Me.lblGood2.Text = "Good"
        '
        'lblHeading2
        '
        Me.lblHeading2.AutoSize = True
        Me.lblHeading2.BackColor = System.Drawing.Color.Transparent
        Me.lblHeading2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading2.ForeColor = System.Drawing.Color.SlateBlue
        Me.lblHeading2.Location = New System.Drawing.Point(393, -2)
        Me.lblHeading2.Name = "lblHeading2"
        Me.lblHeading2.Size = New System.Drawing.Size(64, 15)
        Me.lblHeading2.TabIndex = 253
        Me.lblHeading2.Text = "Progressed"
        '
        'lblCommentSimple
        '
        Me.lblCommentSimple.BackColor = System.Drawing.Color.Transparent
        Me.lblCommentSimple.Font = New System.Drawing.Font("Arial Unicode MS", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommentSimple.ForeColor = System.Drawing.Color.PowderBlue
        Me.lblCommentSimple.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCommentSimple.Location = New System.Drawing.Point(224, 69)
        Me.lblCommentSimple.Name = "lblCommentSimple"
        Me.lblCommentSimple.Size = New System.Drawing.Size(300, 18)
        Me.lblCommentSimple.TabIndex = 368
        Me.lblCommentSimple.Text = "Excellent"
        Me.lblCommentSimple.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlBottom
        '
        Me.pnlBottom.BackColor = System.Drawing.Color.Transparent
        Me.pnlBottom.Controls.Add(Me.SunMatch2)
        Me.pnlBottom.Controls.Add(Me.SunMatch1)
        Me.pnlBottom.Controls.Add(Me.PictureBox3)
        Me.pnlBottom.Controls.Add(Me.PictureBox5)
        Me.pnlBottom.Controls.Add(Me.PictureBox1)
        Me.pnlBottom.Controls.Add(Me.PictureBox2)
        Me.pnlBottom.Controls.Add(Me.lblBirth2)
        Me.pnlBottom.Controls.Add(Me.lblBirth1)
        Me.pnlBottom.Controls.Add(Me.lblBad2)
        Me.pnlBottom.Controls.Add(Me.lblBad1)
        Me.pnlBottom.Controls.Add(Me.lblCommentSimple)
        Me.pnlBottom.Controls.Add(Me.cboName2)
        Me.pnlBottom.Controls.Add(Me.cboName)
        Me.pnlBottom.Controls.Add(Me.lblName2Simple)
        Me.pnlBottom.Controls.Add(Me.lblGood2)
        Me.pnlBottom.Controls.Add(Me.lblGood1)
        Me.pnlBottom.Controls.Add(Me.lblName1Simple)
        Me.pnlBottom.Controls.Add(Me.lblAverage)
        Me.pnlBottom.Controls.Add(Me.lblHeading2)
        Me.pnlBottom.Controls.Add(Me.lblHeading1)
        Me.pnlBottom.Location = New System.Drawing.Point(128, 384)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(748, 144)
        Me.pnlBottom.TabIndex = 401
        '
        'SunMatch2
        '
        Me.SunMatch2.BackColor = System.Drawing.Color.Transparent
        Me.SunMatch2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SunMatch2.ForeColor = System.Drawing.Color.Lavender
        Me.SunMatch2.Location = New System.Drawing.Point(541, 44)
        Me.SunMatch2.Name = "SunMatch2"
        Me.SunMatch2.Size = New System.Drawing.Size(180, 18)
        Me.SunMatch2.TabIndex = 421
        Me.SunMatch2.Text = "Compatible"
        Me.SunMatch2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SunMatch1
        '
        Me.SunMatch1.BackColor = System.Drawing.Color.Transparent
        Me.SunMatch1.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SunMatch1.ForeColor = System.Drawing.Color.Lavender
        Me.SunMatch1.Location = New System.Drawing.Point(26, 44)
        Me.SunMatch1.Name = "SunMatch1"
        Me.SunMatch1.Size = New System.Drawing.Size(180, 18)
        Me.SunMatch1.TabIndex = 420
        Me.SunMatch1.Text = "Compatible"
        Me.SunMatch1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.BackgroundImage = My.Resources.Resources.downarrow
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(525, 112)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(13, 11)
        Me.PictureBox3.TabIndex = 380
        Me.PictureBox3.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox5.BackgroundImage = My.Resources.Resources.uparrow
        Me.PictureBox5.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(525, 101)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(13, 11)
        Me.PictureBox5.TabIndex = 379
        Me.PictureBox5.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.downarrow
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(351, 112)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(13, 11)
        Me.PictureBox1.TabIndex = 378
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.uparrow
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(351, 101)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(13, 11)
        Me.PictureBox2.TabIndex = 377
        Me.PictureBox2.TabStop = False
        '
        'lblBirth2
        '
        Me.lblBirth2.AutoSize = True
        Me.lblBirth2.BackColor = System.Drawing.Color.Transparent
        Me.lblBirth2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBirth2.ForeColor = System.Drawing.Color.SlateBlue
        Me.lblBirth2.Location = New System.Drawing.Point(383, 128)
        Me.lblBirth2.Name = "lblBirth2"
        Me.lblBirth2.Size = New System.Drawing.Size(50, 15)
        Me.lblBirth2.TabIndex = 376
        Me.lblBirth2.Text = "Birthdate"
        '
        'lblBirth1
        '
        Me.lblBirth1.AutoSize = True
        Me.lblBirth1.BackColor = System.Drawing.Color.Transparent
        Me.lblBirth1.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBirth1.ForeColor = System.Drawing.Color.SlateBlue
        Me.lblBirth1.Location = New System.Drawing.Point(211, 128)
        Me.lblBirth1.Name = "lblBirth1"
        Me.lblBirth1.Size = New System.Drawing.Size(50, 15)
        Me.lblBirth1.TabIndex = 375
        Me.lblBirth1.Text = "Birthdate"
        '
        'lblBad2
        '
        Me.lblBad2.AutoSize = True
        Me.lblBad2.BackColor = System.Drawing.Color.Transparent
        Me.lblBad2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBad2.ForeColor = System.Drawing.Color.SlateBlue
        Me.lblBad2.Location = New System.Drawing.Point(638, -2)
        Me.lblBad2.Name = "lblBad2"
        Me.lblBad2.Size = New System.Drawing.Size(26, 15)
        Me.lblBad2.TabIndex = 372
        Me.lblBad2.Text = "Bad"
        '
        'lblBad1
        '
        Me.lblBad1.AutoSize = True
        Me.lblBad1.BackColor = System.Drawing.Color.Transparent
        Me.lblBad1.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBad1.ForeColor = System.Drawing.Color.SlateBlue
        Me.lblBad1.Location = New System.Drawing.Point(277, -2)
        Me.lblBad1.Name = "lblBad1"
        Me.lblBad1.Size = New System.Drawing.Size(26, 15)
        Me.lblBad1.TabIndex = 371
        Me.lblBad1.Text = "Bad"
        '
        'btnEdit
        '
        Me.btnEdit.BackColor = System.Drawing.SystemColors.Control
        Me.btnEdit.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEdit.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnEdit.Location = New System.Drawing.Point(252, 1)
        Me.btnEdit.Margin = New System.Windows.Forms.Padding(1)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(43, 24)
        Me.btnEdit.TabIndex = 402
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnEdit2
        '
        Me.btnEdit2.BackColor = System.Drawing.SystemColors.Control
        Me.btnEdit2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEdit2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnEdit2.Location = New System.Drawing.Point(427, 1)
        Me.btnEdit2.Margin = New System.Windows.Forms.Padding(1)
        Me.btnEdit2.Name = "btnEdit2"
        Me.btnEdit2.Size = New System.Drawing.Size(43, 24)
        Me.btnEdit2.TabIndex = 403
        Me.btnEdit2.Text = "Edit"
        Me.btnEdit2.UseVisualStyleBackColor = True
        '
        'pnlPerson2
        '
        Me.pnlPerson2.BackColor = System.Drawing.Color.White
        Me.pnlPerson2.Controls.Add(Me.pnlSimple22)
        Me.pnlPerson2.Controls.Add(Me.lblCloseEdit2)
        Me.pnlPerson2.Controls.Add(Me.pnlSimple2)
        Me.pnlPerson2.Controls.Add(Me.lblName2)
        Me.pnlPerson2.Controls.Add(Me.txtName2)
        Me.pnlPerson2.Controls.Add(Me.imgEllipsesDS2)
        Me.pnlPerson2.Controls.Add(Me.cboBirthMinutes2)
        Me.pnlPerson2.Controls.Add(Me.cboCurrentEastWest2)
        Me.pnlPerson2.Controls.Add(Me.cboBirthMonth2)
        Me.pnlPerson2.Controls.Add(Me.cboCurrentLongitudeMinutes2)
        Me.pnlPerson2.Controls.Add(Me.cboCurrentLongitudeDegrees2)
        Me.pnlPerson2.Controls.Add(Me.cboBirthEastWest2)
        Me.pnlPerson2.Controls.Add(Me.cboBirthLongitudeMinutes2)
        Me.pnlPerson2.Controls.Add(Me.cboBirthLongitudeDegrees2)
        Me.pnlPerson2.Controls.Add(Me.lblCLongitude2)
        Me.pnlPerson2.Controls.Add(Me.cboBirthDay2)
        Me.pnlPerson2.Controls.Add(Me.lblBLongitude2)
        Me.pnlPerson2.Controls.Add(Me.cboBirthYear2)
        Me.pnlPerson2.Controls.Add(Me.cboBirthHours2)
        Me.pnlPerson2.Controls.Add(Me.lblBirthDate2)
        Me.pnlPerson2.Controls.Add(Me.cboBirthAMPM2)
        Me.pnlPerson2.Controls.Add(Me.cboAccuracy2)
        Me.pnlPerson2.Controls.Add(Me.cboDaylightSavings2)
        Me.pnlPerson2.Controls.Add(Me.imgEllipsesBL2)
        Me.pnlPerson2.Controls.Add(Me.lblBirthTime2)
        Me.pnlPerson2.Controls.Add(Me.imgEllipsesCL2)
        Me.pnlPerson2.Controls.Add(Me.lblDaylight2)
        Me.pnlPerson2.Controls.Add(Me.lblAccuracy2)
        Me.pnlPerson2.Location = New System.Drawing.Point(3, 0)
        Me.pnlPerson2.Name = "pnlPerson2"
        Me.pnlPerson2.Size = New System.Drawing.Size(200, 291)
        Me.pnlPerson2.TabIndex = 404
        Me.pnlPerson2.Visible = False
        '
        'pnlSimple22
        '
        Me.pnlSimple22.BackColor = System.Drawing.Color.White
        Me.pnlSimple22.Controls.Add(Me.lblLongitude2)
        Me.pnlSimple22.Controls.Add(Me.btnLongitude2)
        Me.pnlSimple22.Location = New System.Drawing.Point(0, 98)
        Me.pnlSimple22.Name = "pnlSimple22"
        Me.pnlSimple22.Size = New System.Drawing.Size(200, 160)
        Me.pnlSimple22.TabIndex = 405
        '
        'lblLongitude2
        '
        Me.lblLongitude2.BackColor = System.Drawing.Color.Transparent
        Me.lblLongitude2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLongitude2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLongitude2.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblLongitude2.Location = New System.Drawing.Point(11, 8)
        Me.lblLongitude2.Name = "lblLongitude2"
        Me.lblLongitude2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLongitude2.Size = New System.Drawing.Size(160, 16)
        Me.lblLongitude2.TabIndex = 408
        Me.lblLongitude2.Text = "Birth Longitude:"
        '
        'btnLongitude2
        '
        Me.btnLongitude2.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnLongitude2.Image = CType(resources.GetObject("btnLongitude2.Image"), System.Drawing.Image)
        Me.btnLongitude2.Location = New System.Drawing.Point(175, 11)
        Me.btnLongitude2.Name = "btnLongitude2"
        Me.btnLongitude2.Size = New System.Drawing.Size(20, 15)
        Me.btnLongitude2.TabIndex = 407
        Me.btnLongitude2.TabStop = False
        '
        'lblCloseEdit2
        '
        Me.lblCloseEdit2.AutoSize = True
        Me.lblCloseEdit2.BackColor = System.Drawing.Color.Transparent
        Me.lblCloseEdit2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCloseEdit2.ForeColor = System.Drawing.Color.DarkGray
        Me.lblCloseEdit2.Location = New System.Drawing.Point(184, 0)
        Me.lblCloseEdit2.Name = "lblCloseEdit2"
        Me.lblCloseEdit2.Size = New System.Drawing.Size(14, 15)
        Me.lblCloseEdit2.TabIndex = 354
        Me.lblCloseEdit2.Text = "x"
        '
        'pnlSimple2
        '
        Me.pnlSimple2.BackColor = System.Drawing.Color.RoyalBlue
        Me.pnlSimple2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSimple2.Controls.Add(Me.chkAdvanced2)
        Me.pnlSimple2.Controls.Add(Me.btnCancel2)
        Me.pnlSimple2.Controls.Add(Me.btnSave2)
        Me.pnlSimple2.Controls.Add(Me.lblAdvanced2)
        Me.pnlSimple2.Location = New System.Drawing.Point(0, 261)
        Me.pnlSimple2.Name = "pnlSimple2"
        Me.pnlSimple2.Size = New System.Drawing.Size(200, 30)
        Me.pnlSimple2.TabIndex = 334
        '
        'chkAdvanced2
        '
        Me.chkAdvanced2.AutoSize = True
        Me.chkAdvanced2.BackColor = System.Drawing.Color.Transparent
        Me.chkAdvanced2.ForeColor = System.Drawing.Color.Transparent
        Me.chkAdvanced2.Location = New System.Drawing.Point(5, 10)
        Me.chkAdvanced2.Name = "chkAdvanced2"
        Me.chkAdvanced2.Size = New System.Drawing.Size(15, 14)
        Me.chkAdvanced2.TabIndex = 410
        Me.chkAdvanced2.UseVisualStyleBackColor = False
        '
        'btnCancel2
        '
        Me.btnCancel2.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnCancel2.Location = New System.Drawing.Point(139, 5)
        Me.btnCancel2.Margin = New System.Windows.Forms.Padding(1)
        Me.btnCancel2.Name = "btnCancel2"
        Me.btnCancel2.Size = New System.Drawing.Size(59, 24)
        Me.btnCancel2.TabIndex = 333
        Me.btnCancel2.Text = "Cancel"
        Me.btnCancel2.UseVisualStyleBackColor = False
        '
        'lblAdvanced2
        '
        Me.lblAdvanced2.AutoSize = True
        Me.lblAdvanced2.BackColor = System.Drawing.Color.Transparent
        Me.lblAdvanced2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdvanced2.ForeColor = System.Drawing.Color.PowderBlue
        Me.lblAdvanced2.Location = New System.Drawing.Point(17, 9)
        Me.lblAdvanced2.Name = "lblAdvanced2"
        Me.lblAdvanced2.Size = New System.Drawing.Size(56, 15)
        Me.lblAdvanced2.TabIndex = 409
        Me.lblAdvanced2.Text = "Advanced"
        '
        'lblName2
        '
        Me.lblName2.BackColor = System.Drawing.Color.Transparent
        Me.lblName2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblName2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName2.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblName2.Location = New System.Drawing.Point(11, 9)
        Me.lblName2.Name = "lblName2"
        Me.lblName2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblName2.Size = New System.Drawing.Size(120, 16)
        Me.lblName2.TabIndex = 289
        Me.lblName2.Text = "Name"
        '
        'txtName2
        '
        Me.txtName2.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName2.Location = New System.Drawing.Point(11, 25)
        Me.txtName2.Name = "txtName2"
        Me.txtName2.Size = New System.Drawing.Size(157, 24)
        Me.txtName2.TabIndex = 288
        '
        'pnlEdit
        '
        Me.pnlEdit.BackColor = System.Drawing.Color.Transparent
        Me.pnlEdit.Controls.Add(Me.pnlPerson1)
        Me.pnlEdit.Location = New System.Drawing.Point(290, 107)
        Me.pnlEdit.Name = "pnlEdit"
        Me.pnlEdit.Size = New System.Drawing.Size(210, 295)
        Me.pnlEdit.TabIndex = 355
        '
        'pnlPerson1
        '
        Me.pnlPerson1.BackColor = System.Drawing.Color.White
        Me.pnlPerson1.Controls.Add(Me.pnlSimple11)
        Me.pnlPerson1.Controls.Add(Me.lblCloseEdit1)
        Me.pnlPerson1.Controls.Add(Me.pnlSimple1)
        Me.pnlPerson1.Controls.Add(Me.txtName1)
        Me.pnlPerson1.Controls.Add(Me.lblName1)
        Me.pnlPerson1.Controls.Add(Me.imgEllipsesDS)
        Me.pnlPerson1.Controls.Add(Me.lblCLongitude1)
        Me.pnlPerson1.Controls.Add(Me.lblBLongitude1)
        Me.pnlPerson1.Controls.Add(Me.lblBirthDate1)
        Me.pnlPerson1.Controls.Add(Me.imgEllipsesBL)
        Me.pnlPerson1.Controls.Add(Me.imgEllipsesCL)
        Me.pnlPerson1.Controls.Add(Me.lblAccuracy1)
        Me.pnlPerson1.Controls.Add(Me.cboCurrentEastWest)
        Me.pnlPerson1.Controls.Add(Me.lblDaylight1)
        Me.pnlPerson1.Controls.Add(Me.lblBirthTime1)
        Me.pnlPerson1.Controls.Add(Me.cboCurrentLongitudeMinutes)
        Me.pnlPerson1.Controls.Add(Me.cboBirthYear)
        Me.pnlPerson1.Controls.Add(Me.cboAccuracy)
        Me.pnlPerson1.Controls.Add(Me.cboBirthAMPM)
        Me.pnlPerson1.Controls.Add(Me.cboCurrentLongitudeDegrees)
        Me.pnlPerson1.Controls.Add(Me.cboDaylightSavings)
        Me.pnlPerson1.Controls.Add(Me.cboBirthMinutes)
        Me.pnlPerson1.Controls.Add(Me.cboBirthEastWest)
        Me.pnlPerson1.Controls.Add(Me.cboBirthHours)
        Me.pnlPerson1.Controls.Add(Me.cboBirthLongitudeMinutes)
        Me.pnlPerson1.Controls.Add(Me.cboBirthLongitudeDegrees)
        Me.pnlPerson1.Controls.Add(Me.cboBirthDay)
        Me.pnlPerson1.Controls.Add(Me.cboBirthMonth)
        Me.pnlPerson1.ForeColor = System.Drawing.Color.White
        Me.pnlPerson1.Location = New System.Drawing.Point(5, 1)
        Me.pnlPerson1.Name = "pnlPerson1"
        Me.pnlPerson1.Size = New System.Drawing.Size(200, 291)
        Me.pnlPerson1.TabIndex = 405
        Me.pnlPerson1.Visible = False
        '
        'pnlSimple11
        '
        Me.pnlSimple11.BackColor = System.Drawing.Color.White
        Me.pnlSimple11.Controls.Add(Me.lblLongitude1)
        Me.pnlSimple11.Controls.Add(Me.btnLongitude1)
        Me.pnlSimple11.Location = New System.Drawing.Point(0, 98)
        Me.pnlSimple11.Name = "pnlSimple11"
        Me.pnlSimple11.Size = New System.Drawing.Size(200, 160)
        Me.pnlSimple11.TabIndex = 404
        '
        'lblLongitude1
        '
        Me.lblLongitude1.BackColor = System.Drawing.Color.Transparent
        Me.lblLongitude1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLongitude1.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLongitude1.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblLongitude1.Location = New System.Drawing.Point(13, 11)
        Me.lblLongitude1.Name = "lblLongitude1"
        Me.lblLongitude1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLongitude1.Size = New System.Drawing.Size(160, 16)
        Me.lblLongitude1.TabIndex = 407
        Me.lblLongitude1.Text = "Birth Longitude:"
        '
        'btnLongitude1
        '
        Me.btnLongitude1.Cursor = System.Windows.Forms.Cursors.Default
        Me.btnLongitude1.Image = CType(resources.GetObject("btnLongitude1.Image"), System.Drawing.Image)
        Me.btnLongitude1.Location = New System.Drawing.Point(175, 14)
        Me.btnLongitude1.Name = "btnLongitude1"
        Me.btnLongitude1.Size = New System.Drawing.Size(20, 15)
        Me.btnLongitude1.TabIndex = 406
        Me.btnLongitude1.TabStop = False
        '
        'lblCloseEdit1
        '
        Me.lblCloseEdit1.AutoSize = True
        Me.lblCloseEdit1.BackColor = System.Drawing.Color.Transparent
        Me.lblCloseEdit1.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCloseEdit1.ForeColor = System.Drawing.Color.DarkGray
        Me.lblCloseEdit1.Location = New System.Drawing.Point(184, 0)
        Me.lblCloseEdit1.Name = "lblCloseEdit1"
        Me.lblCloseEdit1.Size = New System.Drawing.Size(14, 15)
        Me.lblCloseEdit1.TabIndex = 353
        Me.lblCloseEdit1.Text = "x"
        '
        'pnlSimple1
        '
        Me.pnlSimple1.BackColor = System.Drawing.Color.RoyalBlue
        Me.pnlSimple1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSimple1.Controls.Add(Me.btnCancel1)
        Me.pnlSimple1.Controls.Add(Me.chkAdvanced)
        Me.pnlSimple1.Controls.Add(Me.btnSave)
        Me.pnlSimple1.Controls.Add(Me.lblAdvanced)
        Me.pnlSimple1.Location = New System.Drawing.Point(0, 261)
        Me.pnlSimple1.Name = "pnlSimple1"
        Me.pnlSimple1.Size = New System.Drawing.Size(200, 30)
        Me.pnlSimple1.TabIndex = 330
        '
        'btnCancel1
        '
        Me.btnCancel1.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel1.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnCancel1.Location = New System.Drawing.Point(140, 4)
        Me.btnCancel1.Margin = New System.Windows.Forms.Padding(1)
        Me.btnCancel1.Name = "btnCancel1"
        Me.btnCancel1.Size = New System.Drawing.Size(59, 24)
        Me.btnCancel1.TabIndex = 329
        Me.btnCancel1.Text = "Cancel"
        Me.btnCancel1.UseVisualStyleBackColor = False
        '
        'chkAdvanced
        '
        Me.chkAdvanced.AutoSize = True
        Me.chkAdvanced.BackColor = System.Drawing.Color.Transparent
        Me.chkAdvanced.ForeColor = System.Drawing.Color.Transparent
        Me.chkAdvanced.Location = New System.Drawing.Point(5, 10)
        Me.chkAdvanced.Name = "chkAdvanced"
        Me.chkAdvanced.Size = New System.Drawing.Size(15, 14)
        Me.chkAdvanced.TabIndex = 408
        Me.chkAdvanced.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.Control
        Me.btnSave.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnSave.Location = New System.Drawing.Point(83, 4)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(1)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(59, 24)
        Me.btnSave.TabIndex = 328
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'lblAdvanced
        '
        Me.lblAdvanced.AutoSize = True
        Me.lblAdvanced.BackColor = System.Drawing.Color.Transparent
        Me.lblAdvanced.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdvanced.ForeColor = System.Drawing.Color.PowderBlue
        Me.lblAdvanced.Location = New System.Drawing.Point(17, 9)
        Me.lblAdvanced.Name = "lblAdvanced"
        Me.lblAdvanced.Size = New System.Drawing.Size(56, 15)
        Me.lblAdvanced.TabIndex = 407
        Me.lblAdvanced.Text = "Advanced"
        '
        'txtName1
        '
        Me.txtName1.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName1.Location = New System.Drawing.Point(13, 24)
        Me.txtName1.Name = "txtName1"
        Me.txtName1.Size = New System.Drawing.Size(155, 24)
        Me.txtName1.TabIndex = 288
        '
        'lblName1
        '
        Me.lblName1.BackColor = System.Drawing.Color.Transparent
        Me.lblName1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblName1.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName1.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblName1.Location = New System.Drawing.Point(11, 9)
        Me.lblName1.Name = "lblName1"
        Me.lblName1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblName1.Size = New System.Drawing.Size(120, 16)
        Me.lblName1.TabIndex = 287
        Me.lblName1.Text = "Name"
        '
        'imgEllipsesDS
        '
        Me.imgEllipsesDS.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEllipsesDS.Image = CType(resources.GetObject("imgEllipsesDS.Image"), System.Drawing.Image)
        Me.imgEllipsesDS.Location = New System.Drawing.Point(170, 163)
        Me.imgEllipsesDS.Name = "imgEllipsesDS"
        Me.imgEllipsesDS.Size = New System.Drawing.Size(20, 15)
        Me.imgEllipsesDS.TabIndex = 286
        Me.imgEllipsesDS.TabStop = False
        '
        'lblCLongitude1
        '
        Me.lblCLongitude1.BackColor = System.Drawing.Color.Transparent
        Me.lblCLongitude1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCLongitude1.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCLongitude1.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblCLongitude1.Location = New System.Drawing.Point(10, 217)
        Me.lblCLongitude1.Name = "lblCLongitude1"
        Me.lblCLongitude1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCLongitude1.Size = New System.Drawing.Size(150, 16)
        Me.lblCLongitude1.TabIndex = 169
        Me.lblCLongitude1.Text = "Current Longitude"
        '
        'lblBLongitude1
        '
        Me.lblBLongitude1.BackColor = System.Drawing.Color.Transparent
        Me.lblBLongitude1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBLongitude1.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBLongitude1.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblBLongitude1.Location = New System.Drawing.Point(9, 180)
        Me.lblBLongitude1.Name = "lblBLongitude1"
        Me.lblBLongitude1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBLongitude1.Size = New System.Drawing.Size(130, 16)
        Me.lblBLongitude1.TabIndex = 170
        Me.lblBLongitude1.Text = "Birth Longitude"
        '
        'lblBirthDate1
        '
        Me.lblBirthDate1.BackColor = System.Drawing.Color.Transparent
        Me.lblBirthDate1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBirthDate1.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBirthDate1.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblBirthDate1.Location = New System.Drawing.Point(11, 59)
        Me.lblBirthDate1.Name = "lblBirthDate1"
        Me.lblBirthDate1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBirthDate1.Size = New System.Drawing.Size(120, 16)
        Me.lblBirthDate1.TabIndex = 171
        Me.lblBirthDate1.Text = "Birthdate"
        '
        'imgEllipsesBL
        '
        Me.imgEllipsesBL.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEllipsesBL.Image = CType(resources.GetObject("imgEllipsesBL.Image"), System.Drawing.Image)
        Me.imgEllipsesBL.Location = New System.Drawing.Point(170, 201)
        Me.imgEllipsesBL.Name = "imgEllipsesBL"
        Me.imgEllipsesBL.Size = New System.Drawing.Size(20, 15)
        Me.imgEllipsesBL.TabIndex = 168
        Me.imgEllipsesBL.TabStop = False
        '
        'imgEllipsesCL
        '
        Me.imgEllipsesCL.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgEllipsesCL.Image = CType(resources.GetObject("imgEllipsesCL.Image"), System.Drawing.Image)
        Me.imgEllipsesCL.Location = New System.Drawing.Point(170, 239)
        Me.imgEllipsesCL.Name = "imgEllipsesCL"
        Me.imgEllipsesCL.Size = New System.Drawing.Size(20, 15)
        Me.imgEllipsesCL.TabIndex = 167
        Me.imgEllipsesCL.TabStop = False
        '
        'lblAccuracy1
        '
        Me.lblAccuracy1.BackColor = System.Drawing.Color.Transparent
        Me.lblAccuracy1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAccuracy1.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAccuracy1.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblAccuracy1.Location = New System.Drawing.Point(9, 140)
        Me.lblAccuracy1.Name = "lblAccuracy1"
        Me.lblAccuracy1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAccuracy1.Size = New System.Drawing.Size(104, 16)
        Me.lblAccuracy1.TabIndex = 217
        Me.lblAccuracy1.Text = "Birthtime Accuracy"
        '
        'cboCurrentEastWest
        '
        Me.cboCurrentEastWest.BackColor = System.Drawing.SystemColors.Control
        Me.cboCurrentEastWest.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboCurrentEastWest.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCurrentEastWest.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboCurrentEastWest.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCurrentEastWest.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cboCurrentEastWest.Location = New System.Drawing.Point(113, 231)
        Me.cboCurrentEastWest.Name = "cboCurrentEastWest"
        Me.cboCurrentEastWest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboCurrentEastWest.Size = New System.Drawing.Size(55, 23)
        Me.cboCurrentEastWest.TabIndex = 15
        '
        'lblDaylight1
        '
        Me.lblDaylight1.BackColor = System.Drawing.Color.Transparent
        Me.lblDaylight1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDaylight1.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDaylight1.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblDaylight1.Location = New System.Drawing.Point(114, 140)
        Me.lblDaylight1.Name = "lblDaylight1"
        Me.lblDaylight1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDaylight1.Size = New System.Drawing.Size(92, 16)
        Me.lblDaylight1.TabIndex = 218
        Me.lblDaylight1.Text = "Daylight Saving"
        '
        'lblBirthTime1
        '
        Me.lblBirthTime1.BackColor = System.Drawing.Color.Transparent
        Me.lblBirthTime1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBirthTime1.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBirthTime1.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblBirthTime1.Location = New System.Drawing.Point(9, 98)
        Me.lblBirthTime1.Name = "lblBirthTime1"
        Me.lblBirthTime1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBirthTime1.Size = New System.Drawing.Size(120, 14)
        Me.lblBirthTime1.TabIndex = 219
        Me.lblBirthTime1.Text = "Birthtime"
        '
        'cboCurrentLongitudeMinutes
        '
        Me.cboCurrentLongitudeMinutes.BackColor = System.Drawing.SystemColors.Control
        Me.cboCurrentLongitudeMinutes.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboCurrentLongitudeMinutes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCurrentLongitudeMinutes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboCurrentLongitudeMinutes.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCurrentLongitudeMinutes.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cboCurrentLongitudeMinutes.Location = New System.Drawing.Point(62, 231)
        Me.cboCurrentLongitudeMinutes.Name = "cboCurrentLongitudeMinutes"
        Me.cboCurrentLongitudeMinutes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboCurrentLongitudeMinutes.Size = New System.Drawing.Size(50, 23)
        Me.cboCurrentLongitudeMinutes.TabIndex = 14
        '
        'cboBirthYear
        '
        Me.cboBirthYear.BackColor = System.Drawing.SystemColors.Control
        Me.cboBirthYear.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboBirthYear.DropDownHeight = 200
        Me.cboBirthYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBirthYear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboBirthYear.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBirthYear.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cboBirthYear.IntegralHeight = False
        Me.cboBirthYear.Location = New System.Drawing.Point(113, 73)
        Me.cboBirthYear.Name = "cboBirthYear"
        Me.cboBirthYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboBirthYear.Size = New System.Drawing.Size(55, 23)
        Me.cboBirthYear.TabIndex = 4
        '
        'cboAccuracy
        '
        Me.cboAccuracy.BackColor = System.Drawing.SystemColors.Control
        Me.cboAccuracy.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAccuracy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAccuracy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboAccuracy.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboAccuracy.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cboAccuracy.Location = New System.Drawing.Point(11, 155)
        Me.cboAccuracy.Name = "cboAccuracy"
        Me.cboAccuracy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAccuracy.Size = New System.Drawing.Size(101, 23)
        Me.cboAccuracy.TabIndex = 8
        '
        'cboBirthAMPM
        '
        Me.cboBirthAMPM.BackColor = System.Drawing.SystemColors.Control
        Me.cboBirthAMPM.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboBirthAMPM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBirthAMPM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboBirthAMPM.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBirthAMPM.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cboBirthAMPM.Location = New System.Drawing.Point(113, 112)
        Me.cboBirthAMPM.Name = "cboBirthAMPM"
        Me.cboBirthAMPM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboBirthAMPM.Size = New System.Drawing.Size(55, 23)
        Me.cboBirthAMPM.TabIndex = 7
        '
        'cboCurrentLongitudeDegrees
        '
        Me.cboCurrentLongitudeDegrees.BackColor = System.Drawing.SystemColors.Control
        Me.cboCurrentLongitudeDegrees.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboCurrentLongitudeDegrees.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCurrentLongitudeDegrees.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboCurrentLongitudeDegrees.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCurrentLongitudeDegrees.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cboCurrentLongitudeDegrees.Location = New System.Drawing.Point(11, 231)
        Me.cboCurrentLongitudeDegrees.Name = "cboCurrentLongitudeDegrees"
        Me.cboCurrentLongitudeDegrees.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboCurrentLongitudeDegrees.Size = New System.Drawing.Size(50, 23)
        Me.cboCurrentLongitudeDegrees.TabIndex = 13
        '
        'cboDaylightSavings
        '
        Me.cboDaylightSavings.BackColor = System.Drawing.SystemColors.Control
        Me.cboDaylightSavings.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboDaylightSavings.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDaylightSavings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboDaylightSavings.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDaylightSavings.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cboDaylightSavings.Location = New System.Drawing.Point(113, 155)
        Me.cboDaylightSavings.Name = "cboDaylightSavings"
        Me.cboDaylightSavings.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboDaylightSavings.Size = New System.Drawing.Size(55, 23)
        Me.cboDaylightSavings.TabIndex = 9
        '
        'cboBirthMinutes
        '
        Me.cboBirthMinutes.BackColor = System.Drawing.SystemColors.Control
        Me.cboBirthMinutes.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboBirthMinutes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBirthMinutes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboBirthMinutes.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBirthMinutes.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cboBirthMinutes.Location = New System.Drawing.Point(62, 112)
        Me.cboBirthMinutes.Name = "cboBirthMinutes"
        Me.cboBirthMinutes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboBirthMinutes.Size = New System.Drawing.Size(50, 23)
        Me.cboBirthMinutes.TabIndex = 6
        '
        'cboBirthEastWest
        '
        Me.cboBirthEastWest.BackColor = System.Drawing.SystemColors.Control
        Me.cboBirthEastWest.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboBirthEastWest.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBirthEastWest.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboBirthEastWest.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBirthEastWest.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cboBirthEastWest.Location = New System.Drawing.Point(114, 194)
        Me.cboBirthEastWest.Name = "cboBirthEastWest"
        Me.cboBirthEastWest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboBirthEastWest.Size = New System.Drawing.Size(54, 23)
        Me.cboBirthEastWest.TabIndex = 12
        '
        'cboBirthHours
        '
        Me.cboBirthHours.BackColor = System.Drawing.SystemColors.Control
        Me.cboBirthHours.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboBirthHours.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBirthHours.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboBirthHours.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBirthHours.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cboBirthHours.Location = New System.Drawing.Point(11, 112)
        Me.cboBirthHours.Name = "cboBirthHours"
        Me.cboBirthHours.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboBirthHours.Size = New System.Drawing.Size(50, 23)
        Me.cboBirthHours.TabIndex = 5
        '
        'cboBirthLongitudeMinutes
        '
        Me.cboBirthLongitudeMinutes.BackColor = System.Drawing.SystemColors.Control
        Me.cboBirthLongitudeMinutes.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboBirthLongitudeMinutes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBirthLongitudeMinutes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboBirthLongitudeMinutes.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBirthLongitudeMinutes.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cboBirthLongitudeMinutes.Location = New System.Drawing.Point(63, 194)
        Me.cboBirthLongitudeMinutes.Name = "cboBirthLongitudeMinutes"
        Me.cboBirthLongitudeMinutes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboBirthLongitudeMinutes.Size = New System.Drawing.Size(50, 23)
        Me.cboBirthLongitudeMinutes.TabIndex = 11
        '
        'cboBirthLongitudeDegrees
        '
        Me.cboBirthLongitudeDegrees.BackColor = System.Drawing.SystemColors.Control
        Me.cboBirthLongitudeDegrees.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboBirthLongitudeDegrees.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBirthLongitudeDegrees.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboBirthLongitudeDegrees.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBirthLongitudeDegrees.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cboBirthLongitudeDegrees.ItemHeight = 15
        Me.cboBirthLongitudeDegrees.Location = New System.Drawing.Point(11, 194)
        Me.cboBirthLongitudeDegrees.Name = "cboBirthLongitudeDegrees"
        Me.cboBirthLongitudeDegrees.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboBirthLongitudeDegrees.Size = New System.Drawing.Size(50, 23)
        Me.cboBirthLongitudeDegrees.TabIndex = 10
        '
        'cboBirthDay
        '
        Me.cboBirthDay.BackColor = System.Drawing.SystemColors.Control
        Me.cboBirthDay.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboBirthDay.DropDownHeight = 200
        Me.cboBirthDay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBirthDay.DropDownWidth = 57
        Me.cboBirthDay.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboBirthDay.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBirthDay.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cboBirthDay.IntegralHeight = False
        Me.cboBirthDay.Location = New System.Drawing.Point(11, 73)
        Me.cboBirthDay.Name = "cboBirthDay"
        Me.cboBirthDay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboBirthDay.Size = New System.Drawing.Size(50, 23)
        Me.cboBirthDay.TabIndex = 2
        '
        'cboBirthMonth
        '
        Me.cboBirthMonth.BackColor = System.Drawing.SystemColors.Control
        Me.cboBirthMonth.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboBirthMonth.DropDownHeight = 220
        Me.cboBirthMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBirthMonth.DropDownWidth = 57
        Me.cboBirthMonth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboBirthMonth.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBirthMonth.ForeColor = System.Drawing.Color.MidnightBlue
        Me.cboBirthMonth.IntegralHeight = False
        Me.cboBirthMonth.Location = New System.Drawing.Point(62, 73)
        Me.cboBirthMonth.Name = "cboBirthMonth"
        Me.cboBirthMonth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboBirthMonth.Size = New System.Drawing.Size(50, 23)
        Me.cboBirthMonth.TabIndex = 3
        '
        'pnlDetails
        '
        Me.pnlDetails.BackColor = System.Drawing.Color.White
        Me.pnlDetails.Controls.Add(Me.lblDetailsHelp)
        Me.pnlDetails.Controls.Add(Me.lblAge1)
        Me.pnlDetails.Controls.Add(Me.lblDetailsClose)
        Me.pnlDetails.Controls.Add(Me.txtChart2)
        Me.pnlDetails.Controls.Add(Me.lblAge2)
        Me.pnlDetails.Controls.Add(Me.optProgressedToNatal)
        Me.pnlDetails.Controls.Add(Me.txtChart1)
        Me.pnlDetails.Controls.Add(Me.txtAspects)
        Me.pnlDetails.Controls.Add(Me.optNatalToProgressed)
        Me.pnlDetails.Controls.Add(Me.optNatalToNatal)
        Me.pnlDetails.Controls.Add(Me.lblPerson2Age)
        Me.pnlDetails.Controls.Add(Me.lblPerson1Age)
        Me.pnlDetails.Location = New System.Drawing.Point(268, 399)
        Me.pnlDetails.Name = "pnlDetails"
        Me.pnlDetails.Size = New System.Drawing.Size(460, 239)
        Me.pnlDetails.TabIndex = 353
        '
        'lblDetailsHelp
        '
        Me.lblDetailsHelp.AutoSize = True
        Me.lblDetailsHelp.BackColor = System.Drawing.Color.Transparent
        Me.lblDetailsHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDetailsHelp.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetailsHelp.ForeColor = System.Drawing.Color.DarkGray
        Me.lblDetailsHelp.Location = New System.Drawing.Point(429, 1)
        Me.lblDetailsHelp.Name = "lblDetailsHelp"
        Me.lblDetailsHelp.Size = New System.Drawing.Size(14, 15)
        Me.lblDetailsHelp.TabIndex = 301
        Me.lblDetailsHelp.Text = "?"
        '
        'lblAge1
        '
        Me.lblAge1.AutoSize = True
        Me.lblAge1.BackColor = System.Drawing.Color.Transparent
        Me.lblAge1.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAge1.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblAge1.Location = New System.Drawing.Point(75, 2)
        Me.lblAge1.Name = "lblAge1"
        Me.lblAge1.Size = New System.Drawing.Size(53, 15)
        Me.lblAge1.TabIndex = 300
        Me.lblAge1.Text = "        Age:"
        '
        'lblDetailsClose
        '
        Me.lblDetailsClose.AutoSize = True
        Me.lblDetailsClose.BackColor = System.Drawing.Color.Transparent
        Me.lblDetailsClose.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDetailsClose.ForeColor = System.Drawing.Color.DarkGray
        Me.lblDetailsClose.Location = New System.Drawing.Point(441, 0)
        Me.lblDetailsClose.Name = "lblDetailsClose"
        Me.lblDetailsClose.Size = New System.Drawing.Size(14, 15)
        Me.lblDetailsClose.TabIndex = 264
        Me.lblDetailsClose.Text = "x"
        '
        'txtChart2
        '
        Me.txtChart2.BackColor = System.Drawing.Color.White
        Me.txtChart2.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChart2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtChart2.Location = New System.Drawing.Point(157, 17)
        Me.txtChart2.Multiline = True
        Me.txtChart2.Name = "txtChart2"
        Me.txtChart2.Size = New System.Drawing.Size(140, 204)
        Me.txtChart2.TabIndex = 243
        '
        'lblAge2
        '
        Me.lblAge2.AutoSize = True
        Me.lblAge2.BackColor = System.Drawing.Color.Transparent
        Me.lblAge2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAge2.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblAge2.Location = New System.Drawing.Point(217, 2)
        Me.lblAge2.Name = "lblAge2"
        Me.lblAge2.Size = New System.Drawing.Size(53, 15)
        Me.lblAge2.TabIndex = 296
        Me.lblAge2.Text = "        Age:"
        '
        'optProgressedToNatal
        '
        Me.optProgressedToNatal.AutoSize = True
        Me.optProgressedToNatal.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optProgressedToNatal.ForeColor = System.Drawing.Color.SteelBlue
        Me.optProgressedToNatal.Location = New System.Drawing.Point(275, 221)
        Me.optProgressedToNatal.Name = "optProgressedToNatal"
        Me.optProgressedToNatal.Size = New System.Drawing.Size(122, 19)
        Me.optProgressedToNatal.TabIndex = 262
        Me.optProgressedToNatal.Text = "Progressed to Natal"
        Me.optProgressedToNatal.UseVisualStyleBackColor = True
        '
        'txtChart1
        '
        Me.txtChart1.BackColor = System.Drawing.Color.White
        Me.txtChart1.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChart1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtChart1.Location = New System.Drawing.Point(10, 17)
        Me.txtChart1.Multiline = True
        Me.txtChart1.Name = "txtChart1"
        Me.txtChart1.Size = New System.Drawing.Size(140, 204)
        Me.txtChart1.TabIndex = 242
        '
        'txtAspects
        '
        Me.txtAspects.BackColor = System.Drawing.Color.White
        Me.txtAspects.Font = New System.Drawing.Font("Arial Narrow", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAspects.ForeColor = System.Drawing.Color.MidnightBlue
        Me.txtAspects.Location = New System.Drawing.Point(304, 17)
        Me.txtAspects.Multiline = True
        Me.txtAspects.Name = "txtAspects"
        Me.txtAspects.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAspects.Size = New System.Drawing.Size(148, 204)
        Me.txtAspects.TabIndex = 241
        '
        'optNatalToProgressed
        '
        Me.optNatalToProgressed.AutoSize = True
        Me.optNatalToProgressed.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNatalToProgressed.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNatalToProgressed.Location = New System.Drawing.Point(146, 221)
        Me.optNatalToProgressed.Name = "optNatalToProgressed"
        Me.optNatalToProgressed.Size = New System.Drawing.Size(122, 19)
        Me.optNatalToProgressed.TabIndex = 263
        Me.optNatalToProgressed.Text = "Natal to Progressed"
        Me.optNatalToProgressed.UseVisualStyleBackColor = True
        '
        'optNatalToNatal
        '
        Me.optNatalToNatal.AutoSize = True
        Me.optNatalToNatal.Checked = True
        Me.optNatalToNatal.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNatalToNatal.ForeColor = System.Drawing.Color.SteelBlue
        Me.optNatalToNatal.Location = New System.Drawing.Point(12, 221)
        Me.optNatalToNatal.Name = "optNatalToNatal"
        Me.optNatalToNatal.Size = New System.Drawing.Size(90, 19)
        Me.optNatalToNatal.TabIndex = 261
        Me.optNatalToNatal.TabStop = True
        Me.optNatalToNatal.Text = "Natal to Natal"
        Me.optNatalToNatal.UseVisualStyleBackColor = True
        '
        'lblPerson2Age
        '
        Me.lblPerson2Age.AutoSize = True
        Me.lblPerson2Age.BackColor = System.Drawing.Color.Transparent
        Me.lblPerson2Age.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPerson2Age.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblPerson2Age.Location = New System.Drawing.Point(269, 2)
        Me.lblPerson2Age.Name = "lblPerson2Age"
        Me.lblPerson2Age.Size = New System.Drawing.Size(29, 15)
        Me.lblPerson2Age.TabIndex = 270
        Me.lblPerson2Age.Text = " Age"
        '
        'lblPerson1Age
        '
        Me.lblPerson1Age.AutoSize = True
        Me.lblPerson1Age.BackColor = System.Drawing.Color.Transparent
        Me.lblPerson1Age.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPerson1Age.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblPerson1Age.Location = New System.Drawing.Point(127, 2)
        Me.lblPerson1Age.Name = "lblPerson1Age"
        Me.lblPerson1Age.Size = New System.Drawing.Size(26, 15)
        Me.lblPerson1Age.TabIndex = 269
        Me.lblPerson1Age.Text = "Age"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.RoyalBlue
        Me.Panel1.Controls.Add(Me.btnLoveDays)
        Me.Panel1.Controls.Add(Me.PictureBox6)
        Me.Panel1.Controls.Add(Me.lblProgressedMonth)
        Me.Panel1.Controls.Add(Me.cboProgressedYear)
        Me.Panel1.Controls.Add(Me.btnEdit2)
        Me.Panel1.Controls.Add(Me.btnCopy2)
        Me.Panel1.Controls.Add(Me.btnEdit)
        Me.Panel1.Controls.Add(Me.btnCopy)
        Me.Panel1.Controls.Add(Me.btnSettings)
        Me.Panel1.Controls.Add(Me.btnHelp)
        Me.Panel1.Controls.Add(Me.btnAspects)
        Me.Panel1.Controls.Add(Me.btnDelete2)
        Me.Panel1.Controls.Add(Me.btnNew2)
        Me.Panel1.Controls.Add(Me.btnNew)
        Me.Panel1.Controls.Add(Me.PictureBox4)
        Me.Panel1.Controls.Add(Me.btnDelete)
        Me.Panel1.Location = New System.Drawing.Point(126, 534)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(750, 26)
        Me.Panel1.TabIndex = 406
        '
        'lblCurrentSmall
        '
        Me.lblCurrentSmall.AutoSize = True
        Me.lblCurrentSmall.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrentSmall.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentSmall.ForeColor = System.Drawing.Color.SlateBlue
        Me.lblCurrentSmall.Location = New System.Drawing.Point(521, 175)
        Me.lblCurrentSmall.Name = "lblCurrentSmall"
        Me.lblCurrentSmall.Size = New System.Drawing.Size(44, 15)
        Me.lblCurrentSmall.TabIndex = 373
        Me.lblCurrentSmall.Text = "Current"
        '
        'lblBasic
        '
        Me.lblBasic.AutoSize = True
        Me.lblBasic.BackColor = System.Drawing.Color.Transparent
        Me.lblBasic.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBasic.ForeColor = System.Drawing.Color.SlateBlue
        Me.lblBasic.Location = New System.Drawing.Point(161, 175)
        Me.lblBasic.Name = "lblBasic"
        Me.lblBasic.Size = New System.Drawing.Size(34, 15)
        Me.lblBasic.TabIndex = 374
        Me.lblBasic.Text = "Basic"
        '
        'btnReportNatal
        '
        Me.btnReportNatal.BackColor = System.Drawing.SystemColors.Control
        Me.btnReportNatal.BackgroundImage = CType(resources.GetObject("btnReportNatal.BackgroundImage"), System.Drawing.Image)
        Me.btnReportNatal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnReportNatal.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnReportNatal.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReportNatal.ForeColor = System.Drawing.Color.Blue
        Me.btnReportNatal.Image = My.Resources.Resources.reportt1
        Me.btnReportNatal.Location = New System.Drawing.Point(87, 111)
        Me.btnReportNatal.Margin = New System.Windows.Forms.Padding(1)
        Me.btnReportNatal.Name = "btnReportNatal"
        Me.btnReportNatal.Size = New System.Drawing.Size(24, 30)
        Me.btnReportNatal.TabIndex = 409
        Me.btnReportNatal.UseVisualStyleBackColor = False
        '
        'btnReportProgressed
        '
        Me.btnReportProgressed.BackColor = System.Drawing.SystemColors.Control
        Me.btnReportProgressed.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnReportProgressed.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnReportProgressed.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReportProgressed.ForeColor = System.Drawing.Color.Blue
        Me.btnReportProgressed.Image = My.Resources.Resources.reportt1
        Me.btnReportProgressed.Location = New System.Drawing.Point(895, 111)
        Me.btnReportProgressed.Margin = New System.Windows.Forms.Padding(1)
        Me.btnReportProgressed.Name = "btnReportProgressed"
        Me.btnReportProgressed.Size = New System.Drawing.Size(24, 30)
        Me.btnReportProgressed.TabIndex = 410
        Me.btnReportProgressed.UseVisualStyleBackColor = True
        '
        'pnlEdit2
        '
        Me.pnlEdit2.BackColor = System.Drawing.Color.Transparent
        Me.pnlEdit2.Controls.Add(Me.pnlPerson2)
        Me.pnlEdit2.Location = New System.Drawing.Point(498, 108)
        Me.pnlEdit2.Name = "pnlEdit2"
        Me.pnlEdit2.Size = New System.Drawing.Size(210, 295)
        Me.pnlEdit2.TabIndex = 406
        '
        'btnReportProgressed2
        '
        Me.btnReportProgressed2.BackColor = System.Drawing.SystemColors.Control
        Me.btnReportProgressed2.BackgroundImage = CType(resources.GetObject("btnReportProgressed2.BackgroundImage"), System.Drawing.Image)
        Me.btnReportProgressed2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnReportProgressed2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnReportProgressed2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReportProgressed2.ForeColor = System.Drawing.Color.Blue
        Me.btnReportProgressed2.Image = My.Resources.Resources.reportt1
        Me.btnReportProgressed2.Location = New System.Drawing.Point(895, 144)
        Me.btnReportProgressed2.Margin = New System.Windows.Forms.Padding(1)
        Me.btnReportProgressed2.Name = "btnReportProgressed2"
        Me.btnReportProgressed2.Size = New System.Drawing.Size(24, 30)
        Me.btnReportProgressed2.TabIndex = 411
        Me.btnReportProgressed2.UseVisualStyleBackColor = True
        '
        'imgAngel
        '
        Me.imgAngel.BackgroundImage = My.Resources.Resources.angel
        Me.imgAngel.Location = New System.Drawing.Point(429, 64)
        Me.imgAngel.Name = "imgAngel"
        Me.imgAngel.Size = New System.Drawing.Size(44, 54)
        Me.imgAngel.TabIndex = 412
        Me.imgAngel.TabStop = False
        '
        'imgWarning
        '
        Me.imgWarning.BackgroundImage = My.Resources.Resources.warningbig
        Me.imgWarning.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.imgWarning.Location = New System.Drawing.Point(530, 64)
        Me.imgWarning.Name = "imgWarning"
        Me.imgWarning.Size = New System.Drawing.Size(40, 49)
        Me.imgWarning.TabIndex = 413
        Me.imgWarning.TabStop = False
        '
        'imgAngel2
        '
        Me.imgAngel2.BackgroundImage = My.Resources.Resources.angel
        Me.imgAngel2.Location = New System.Drawing.Point(480, 64)
        Me.imgAngel2.Name = "imgAngel2"
        Me.imgAngel2.Size = New System.Drawing.Size(44, 54)
        Me.imgAngel2.TabIndex = 414
        Me.imgAngel2.TabStop = False
        '
        'imgWarning2
        '
        Me.imgWarning2.BackgroundImage = My.Resources.Resources.warningbig
        Me.imgWarning2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.imgWarning2.Location = New System.Drawing.Point(575, 64)
        Me.imgWarning2.Name = "imgWarning2"
        Me.imgWarning2.Size = New System.Drawing.Size(40, 49)
        Me.imgWarning2.TabIndex = 415
        Me.imgWarning2.TabStop = False
        '
        'imgBurst
        '
        Me.imgBurst.BackColor = System.Drawing.Color.Transparent
        Me.imgBurst.BackgroundImage = My.Resources.Resources.burst
        Me.imgBurst.Location = New System.Drawing.Point(621, 64)
        Me.imgBurst.Name = "imgBurst"
        Me.imgBurst.Size = New System.Drawing.Size(238, 65)
        Me.imgBurst.TabIndex = 416
        Me.imgBurst.TabStop = False
        '
        'imgCross
        '
        Me.imgCross.BackColor = System.Drawing.Color.Transparent
        Me.imgCross.BackgroundImage = My.Resources.Resources.cross
        Me.imgCross.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.imgCross.Location = New System.Drawing.Point(384, 64)
        Me.imgCross.Name = "imgCross"
        Me.imgCross.Size = New System.Drawing.Size(38, 38)
        Me.imgCross.TabIndex = 417
        Me.imgCross.TabStop = False
        '
        'imgJackpot
        '
        Me.imgJackpot.BackColor = System.Drawing.Color.Transparent
        Me.imgJackpot.BackgroundImage = My.Resources.Resources.jackpot
        Me.imgJackpot.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.imgJackpot.Location = New System.Drawing.Point(777, 221)
        Me.imgJackpot.Name = "imgJackpot"
        Me.imgJackpot.Size = New System.Drawing.Size(198, 130)
        Me.imgJackpot.TabIndex = 418
        Me.imgJackpot.TabStop = False
        '
        'frmTaldeRa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.MidnightBlue
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(1004, 642)
        Me.Controls.Add(Me.imgJackpot)
        Me.Controls.Add(Me.imgCross)
        Me.Controls.Add(Me.imgBurst)
        Me.Controls.Add(Me.imgWarning2)
        Me.Controls.Add(Me.imgAngel2)
        Me.Controls.Add(Me.imgWarning)
        Me.Controls.Add(Me.imgAngel)
        Me.Controls.Add(Me.btnReportProgressed2)
        Me.Controls.Add(Me.pnlEdit2)
        Me.Controls.Add(Me.btnReportProgressed)
        Me.Controls.Add(Me.btnReportNatal)
        Me.Controls.Add(Me.pnlDetails)
        Me.Controls.Add(Me.lblCurrentSmall)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblBasic)
        Me.Controls.Add(Me.pnlEdit)
        Me.Controls.Add(Me.lblComment2)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.lblComment1)
        Me.Controls.Add(Me.lblNatalToProgressed)
        Me.Controls.Add(Me.lblNatalToNatal)
        Me.Controls.Add(Me.lblCompatibility3)
        Me.Controls.Add(Me.lblCurrent)
        Me.Controls.Add(Me.pnlResults)
        Me.Controls.Add(Me.lblMain)
        Me.Controls.Add(Me.lblUrl)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lblChallenge2)
        Me.Controls.Add(Me.lblEase2)
        Me.Controls.Add(Me.lblChallenge1)
        Me.Controls.Add(Me.lblEase1)
        Me.Controls.Add(Me.pnl2ProgTo1Natal)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmTaldeRa"
        Me.Text = "TaldeRa"
        Me.pnlLeft.ResumeLayout(False)
        Me.pnlResults.ResumeLayout(False)
        Me.pnlResults.PerformLayout()
        CType(Me.imgEllipsesCL2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRight.ResumeLayout(False)
        CType(Me.imgWarningSmall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEllipsesDS2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEllipsesBL2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnl2ProgTo1Natal.ResumeLayout(False)
        Me.pnl2ProgTo1Natal.PerformLayout()
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPerson2.ResumeLayout(False)
        Me.pnlPerson2.PerformLayout()
        Me.pnlSimple22.ResumeLayout(False)
        CType(Me.btnLongitude2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSimple2.ResumeLayout(False)
        Me.pnlSimple2.PerformLayout()
        Me.pnlEdit.ResumeLayout(False)
        Me.pnlPerson1.ResumeLayout(False)
        Me.pnlPerson1.PerformLayout()
        Me.pnlSimple11.ResumeLayout(False)
        CType(Me.btnLongitude1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSimple1.ResumeLayout(False)
        Me.pnlSimple1.PerformLayout()
        CType(Me.imgEllipsesDS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEllipsesBL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEllipsesCL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDetails.ResumeLayout(False)
        Me.pnlDetails.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlEdit2.ResumeLayout(False)
        CType(Me.imgAngel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgWarning, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAngel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgWarning2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBurst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCross, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgJackpot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
