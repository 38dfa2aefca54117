Partial Class frmLoveDays
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLoveDays))
        Me.cboDay = New System.Windows.Forms.ComboBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.cboYear = New System.Windows.Forms.ComboBox
        Me.cboMonth = New System.Windows.Forms.ComboBox
        Me.btnReport = New System.Windows.Forms.Button
        Me.btnPrevious = New System.Windows.Forms.Button
        Me.btnHelp = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.pnlLeft = New System.Windows.Forms.Panel
        Me.lblSexy = New System.Windows.Forms.Label
        Me.lblExciting = New System.Windows.Forms.Label
        Me.lblLoving = New System.Windows.Forms.Label
        Me.lblCommunicative = New System.Windows.Forms.Label
        Me.pnlLoveDays2 = New System.Windows.Forms.Panel
        Me.pnlAspects = New System.Windows.Forms.Panel
        Me.lblConjunct = New System.Windows.Forms.Label
        Me.lblTrine = New System.Windows.Forms.Label
        Me.lblSextile = New System.Windows.Forms.Label
        Me.lblYear4 = New System.Windows.Forms.Label
        Me.lblYear3 = New System.Windows.Forms.Label
        Me.lblMonth4 = New System.Windows.Forms.Label
        Me.lblMonth3 = New System.Windows.Forms.Label
        Me.lblName2 = New System.Windows.Forms.Label
        Me.pnlControl = New System.Windows.Forms.Panel
        Me.chkAspects = New System.Windows.Forms.CheckBox
        Me.chkRecommend = New System.Windows.Forms.CheckBox
        Me.lblSexy2 = New System.Windows.Forms.Label
        Me.pnlRight = New System.Windows.Forms.Panel
        Me.lblExciting2 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.lblLoving2 = New System.Windows.Forms.Label
        Me.lblCommunicative2 = New System.Windows.Forms.Label
        Me.pnlRemainingDays = New System.Windows.Forms.Panel
        Me.lblFreeDays4 = New System.Windows.Forms.Label
        Me.lblFreeDays3 = New System.Windows.Forms.Label
        Me.lblSaturnOrb = New System.Windows.Forms.Label
        Me.lblFreeDays2 = New System.Windows.Forms.Label
        Me.pnlLoveDays = New System.Windows.Forms.Panel
        Me.lblYear2 = New System.Windows.Forms.Label
        Me.lblYear1 = New System.Windows.Forms.Label
        Me.lblMonth2 = New System.Windows.Forms.Label
        Me.lblMonth1 = New System.Windows.Forms.Label
        Me.lblName1 = New System.Windows.Forms.Label
        Me.lblLoveDate = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lblHeading = New System.Windows.Forms.Label
        Me.btnReport2 = New System.Windows.Forms.Button
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.pnlLoveDays2.SuspendLayout()
        Me.pnlAspects.SuspendLayout()
        Me.pnlControl.SuspendLayout()
        Me.pnlRemainingDays.SuspendLayout()
        Me.pnlLoveDays.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboDay
        '
        Me.cboDay.BackColor = System.Drawing.Color.White
        Me.cboDay.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboDay.DropDownHeight = 180
        Me.cboDay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDay.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cboDay.IntegralHeight = False
        Me.cboDay.Location = New System.Drawing.Point(481, 18)
        Me.cboDay.Name = "cboDay"
        Me.cboDay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboDay.Size = New System.Drawing.Size(39, 23)
        Me.cboDay.TabIndex = 2
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnOK.Location = New System.Drawing.Point(625, 17)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(49, 24)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'cboYear
        '
        Me.cboYear.BackColor = System.Drawing.Color.White
        Me.cboYear.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboYear.DropDownHeight = 180
        Me.cboYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboYear.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboYear.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cboYear.IntegralHeight = False
        Me.cboYear.Location = New System.Drawing.Point(571, 18)
        Me.cboYear.Name = "cboYear"
        Me.cboYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboYear.Size = New System.Drawing.Size(48, 23)
        Me.cboYear.TabIndex = 4
        '
        'cboMonth
        '
        Me.cboMonth.BackColor = System.Drawing.Color.White
        Me.cboMonth.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboMonth.DropDownHeight = 220
        Me.cboMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMonth.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboMonth.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cboMonth.IntegralHeight = False
        Me.cboMonth.Location = New System.Drawing.Point(523, 18)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboMonth.Size = New System.Drawing.Size(45, 23)
        Me.cboMonth.TabIndex = 3
        '
        'btnReport
        '
        Me.btnReport.BackColor = System.Drawing.Color.Transparent
        Me.btnReport.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReport.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnReport.Location = New System.Drawing.Point(12, 484)
        Me.btnReport.Name = "btnReport"
        Me.btnReport.Size = New System.Drawing.Size(74, 24)
        Me.btnReport.TabIndex = 9
        Me.btnReport.Text = "Transits"
        Me.btnReport.UseVisualStyleBackColor = False
        '
        'btnPrevious
        '
        Me.btnPrevious.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrevious.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnPrevious.Location = New System.Drawing.Point(463, 49)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Size = New System.Drawing.Size(80, 24)
        Me.btnPrevious.TabIndex = 8
        Me.btnPrevious.Text = "&Previous"
        Me.btnPrevious.UseVisualStyleBackColor = True
        '
        'btnHelp
        '
        Me.btnHelp.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnHelp.Location = New System.Drawing.Point(622, 49)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(64, 24)
        Me.btnHelp.TabIndex = 13
        Me.btnHelp.Text = "&Help"
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnNext.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNext.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnNext.Location = New System.Drawing.Point(391, 49)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(69, 24)
        Me.btnNext.TabIndex = 7
        Me.btnNext.Text = "&Next"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnClose.Location = New System.Drawing.Point(689, 49)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(70, 24)
        Me.btnClose.TabIndex = 14
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnPrint.Location = New System.Drawing.Point(546, 49)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(73, 24)
        Me.btnPrint.TabIndex = 12
        Me.btnPrint.Text = "&Save"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'PrintDocument1
        '
        '
        'pnlLeft
        '
        Me.pnlLeft.BackColor = System.Drawing.Color.SteelBlue
        Me.pnlLeft.BackgroundImage = CType(resources.GetObject("pnlLeft.BackgroundImage"), System.Drawing.Image)
        Me.pnlLeft.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlLeft.ForeColor = System.Drawing.Color.White
        Me.pnlLeft.Location = New System.Drawing.Point(104, 13)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.Size = New System.Drawing.Size(27, 58)
        Me.pnlLeft.TabIndex = 15
        '
        'lblSexy
        '
        Me.lblSexy.AutoSize = True
        Me.lblSexy.BackColor = System.Drawing.Color.Transparent
        Me.lblSexy.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSexy.ForeColor = System.Drawing.Color.White
        Me.lblSexy.Location = New System.Drawing.Point(133, 57)
        Me.lblSexy.Name = "lblSexy"
        Me.lblSexy.Size = New System.Drawing.Size(32, 15)
        Me.lblSexy.TabIndex = 29
        Me.lblSexy.Text = "Sexy"
        '
        'lblExciting
        '
        Me.lblExciting.AutoSize = True
        Me.lblExciting.BackColor = System.Drawing.Color.Transparent
        Me.lblExciting.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExciting.ForeColor = System.Drawing.Color.White
        Me.lblExciting.Location = New System.Drawing.Point(133, 42)
        Me.lblExciting.Name = "lblExciting"
        Me.lblExciting.Size = New System.Drawing.Size(45, 15)
        Me.lblExciting.TabIndex = 28
        Me.lblExciting.Text = "Exciting"
        '
        'lblLoving
        '
        Me.lblLoving.AutoSize = True
        Me.lblLoving.BackColor = System.Drawing.Color.Transparent
        Me.lblLoving.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoving.ForeColor = System.Drawing.Color.White
        Me.lblLoving.Location = New System.Drawing.Point(133, 28)
        Me.lblLoving.Name = "lblLoving"
        Me.lblLoving.Size = New System.Drawing.Size(39, 15)
        Me.lblLoving.TabIndex = 27
        Me.lblLoving.Text = "Loving"
        '
        'lblCommunicative
        '
        Me.lblCommunicative.AutoSize = True
        Me.lblCommunicative.BackColor = System.Drawing.Color.Transparent
        Me.lblCommunicative.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommunicative.ForeColor = System.Drawing.Color.White
        Me.lblCommunicative.Location = New System.Drawing.Point(133, 14)
        Me.lblCommunicative.Name = "lblCommunicative"
        Me.lblCommunicative.Size = New System.Drawing.Size(80, 15)
        Me.lblCommunicative.TabIndex = 26
        Me.lblCommunicative.Text = "Communicative"
        '
        'pnlLoveDays2
        '
        Me.pnlLoveDays2.BackColor = System.Drawing.Color.White
        Me.pnlLoveDays2.BackgroundImage = My.Resources.Resources.slbg0
        Me.pnlLoveDays2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlLoveDays2.Controls.Add(Me.pnlAspects)
        Me.pnlLoveDays2.Controls.Add(Me.lblYear4)
        Me.pnlLoveDays2.Controls.Add(Me.lblYear3)
        Me.pnlLoveDays2.Controls.Add(Me.lblMonth4)
        Me.pnlLoveDays2.Controls.Add(Me.lblMonth3)
        Me.pnlLoveDays2.Controls.Add(Me.lblName2)
        Me.pnlLoveDays2.ForeColor = System.Drawing.Color.White
        Me.pnlLoveDays2.Location = New System.Drawing.Point(541, 45)
        Me.pnlLoveDays2.Name = "pnlLoveDays2"
        Me.pnlLoveDays2.Size = New System.Drawing.Size(513, 440)
        Me.pnlLoveDays2.TabIndex = 20
        '
        'pnlAspects
        '
        Me.pnlAspects.Controls.Add(Me.lblConjunct)
        Me.pnlAspects.Controls.Add(Me.lblTrine)
        Me.pnlAspects.Controls.Add(Me.lblSextile)
        Me.pnlAspects.Location = New System.Drawing.Point(0, 383)
        Me.pnlAspects.Name = "pnlAspects"
        Me.pnlAspects.Size = New System.Drawing.Size(76, 50)
        Me.pnlAspects.TabIndex = 33
        '
        'lblConjunct
        '
        Me.lblConjunct.AutoSize = True
        Me.lblConjunct.BackColor = System.Drawing.Color.Transparent
        Me.lblConjunct.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConjunct.ForeColor = System.Drawing.Color.Gray
        Me.lblConjunct.Location = New System.Drawing.Point(-3, 34)
        Me.lblConjunct.Name = "lblConjunct"
        Me.lblConjunct.Size = New System.Drawing.Size(64, 15)
        Me.lblConjunct.TabIndex = 33
        Me.lblConjunct.Text = "c - conjunct"
        '
        'lblTrine
        '
        Me.lblTrine.AutoSize = True
        Me.lblTrine.BackColor = System.Drawing.Color.Transparent
        Me.lblTrine.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrine.ForeColor = System.Drawing.Color.Gray
        Me.lblTrine.Location = New System.Drawing.Point(0, 9)
        Me.lblTrine.Name = "lblTrine"
        Me.lblTrine.Size = New System.Drawing.Size(41, 15)
        Me.lblTrine.TabIndex = 30
        Me.lblTrine.Text = "t - trine"
        '
        'lblSextile
        '
        Me.lblSextile.AutoSize = True
        Me.lblSextile.BackColor = System.Drawing.Color.Transparent
        Me.lblSextile.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSextile.ForeColor = System.Drawing.Color.Gray
        Me.lblSextile.Location = New System.Drawing.Point(-1, 22)
        Me.lblSextile.Name = "lblSextile"
        Me.lblSextile.Size = New System.Drawing.Size(52, 15)
        Me.lblSextile.TabIndex = 31
        Me.lblSextile.Text = "* - sextile"
        '
        'lblYear4
        '
        Me.lblYear4.AutoSize = True
        Me.lblYear4.BackColor = System.Drawing.Color.White
        Me.lblYear4.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYear4.ForeColor = System.Drawing.Color.Gray
        Me.lblYear4.Location = New System.Drawing.Point(32, 250)
        Me.lblYear4.Name = "lblYear4"
        Me.lblYear4.Size = New System.Drawing.Size(46, 15)
        Me.lblYear4.TabIndex = 29
        Me.lblYear4.Text = "Name1"
        '
        'lblYear3
        '
        Me.lblYear3.AutoSize = True
        Me.lblYear3.BackColor = System.Drawing.Color.White
        Me.lblYear3.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYear3.ForeColor = System.Drawing.Color.Gray
        Me.lblYear3.Location = New System.Drawing.Point(32, 90)
        Me.lblYear3.Name = "lblYear3"
        Me.lblYear3.Size = New System.Drawing.Size(46, 15)
        Me.lblYear3.TabIndex = 28
        Me.lblYear3.Text = "Name1"
        '
        'lblMonth4
        '
        Me.lblMonth4.AutoSize = True
        Me.lblMonth4.BackColor = System.Drawing.Color.White
        Me.lblMonth4.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonth4.ForeColor = System.Drawing.Color.Gray
        Me.lblMonth4.Location = New System.Drawing.Point(32, 236)
        Me.lblMonth4.Name = "lblMonth4"
        Me.lblMonth4.Size = New System.Drawing.Size(46, 15)
        Me.lblMonth4.TabIndex = 27
        Me.lblMonth4.Text = "Name1"
        '
        'lblMonth3
        '
        Me.lblMonth3.AutoSize = True
        Me.lblMonth3.BackColor = System.Drawing.Color.White
        Me.lblMonth3.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonth3.ForeColor = System.Drawing.Color.Gray
        Me.lblMonth3.Location = New System.Drawing.Point(32, 76)
        Me.lblMonth3.Name = "lblMonth3"
        Me.lblMonth3.Size = New System.Drawing.Size(46, 15)
        Me.lblMonth3.TabIndex = 26
        Me.lblMonth3.Text = "Name1"
        '
        'lblName2
        '
        Me.lblName2.AutoSize = True
        Me.lblName2.BackColor = System.Drawing.Color.Transparent
        Me.lblName2.Font = New System.Drawing.Font("Arial Unicode MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblName2.Location = New System.Drawing.Point(272, 10)
        Me.lblName2.Name = "lblName2"
        Me.lblName2.Size = New System.Drawing.Size(67, 21)
        Me.lblName2.TabIndex = 24
        Me.lblName2.Text = "Name2"
        '
        'pnlControl
        '
        Me.pnlControl.BackColor = System.Drawing.Color.Azure
        Me.pnlControl.BackgroundImage = My.Resources.Resources.bottombar
        Me.pnlControl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pnlControl.Controls.Add(Me.chkAspects)
        Me.pnlControl.Controls.Add(Me.lblSexy)
        Me.pnlControl.Controls.Add(Me.chkRecommend)
        Me.pnlControl.Controls.Add(Me.lblExciting)
        Me.pnlControl.Controls.Add(Me.lblSexy2)
        Me.pnlControl.Controls.Add(Me.lblLoving)
        Me.pnlControl.Controls.Add(Me.pnlRight)
        Me.pnlControl.Controls.Add(Me.lblCommunicative)
        Me.pnlControl.Controls.Add(Me.lblExciting2)
        Me.pnlControl.Controls.Add(Me.Panel4)
        Me.pnlControl.Controls.Add(Me.lblLoving2)
        Me.pnlControl.Controls.Add(Me.cboDay)
        Me.pnlControl.Controls.Add(Me.lblCommunicative2)
        Me.pnlControl.Controls.Add(Me.cboMonth)
        Me.pnlControl.Controls.Add(Me.cboYear)
        Me.pnlControl.Controls.Add(Me.pnlLeft)
        Me.pnlControl.Controls.Add(Me.btnOK)
        Me.pnlControl.Controls.Add(Me.btnClose)
        Me.pnlControl.Controls.Add(Me.btnPrint)
        Me.pnlControl.Controls.Add(Me.btnNext)
        Me.pnlControl.Controls.Add(Me.btnHelp)
        Me.pnlControl.Controls.Add(Me.btnPrevious)
        Me.pnlControl.Location = New System.Drawing.Point(0, 513)
        Me.pnlControl.Name = "pnlControl"
        Me.pnlControl.Size = New System.Drawing.Size(1138, 80)
        Me.pnlControl.TabIndex = 23
        '
        'chkAspects
        '
        Me.chkAspects.AutoSize = True
        Me.chkAspects.BackColor = System.Drawing.Color.Transparent
        Me.chkAspects.Checked = True
        Me.chkAspects.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAspects.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAspects.ForeColor = System.Drawing.Color.White
        Me.chkAspects.Location = New System.Drawing.Point(275, 55)
        Me.chkAspects.Name = "chkAspects"
        Me.chkAspects.Size = New System.Drawing.Size(66, 19)
        Me.chkAspects.TabIndex = 34
        Me.chkAspects.Text = "Aspects"
        Me.chkAspects.UseVisualStyleBackColor = False
        '
        'chkRecommend
        '
        Me.chkRecommend.AutoSize = True
        Me.chkRecommend.BackColor = System.Drawing.Color.Transparent
        Me.chkRecommend.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRecommend.ForeColor = System.Drawing.Color.White
        Me.chkRecommend.Location = New System.Drawing.Point(819, 55)
        Me.chkRecommend.Name = "chkRecommend"
        Me.chkRecommend.Size = New System.Drawing.Size(84, 19)
        Me.chkRecommend.TabIndex = 33
        Me.chkRecommend.Text = "Better Days"
        Me.chkRecommend.UseVisualStyleBackColor = False
        '
        'lblSexy2
        '
        Me.lblSexy2.AutoSize = True
        Me.lblSexy2.BackColor = System.Drawing.Color.Transparent
        Me.lblSexy2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSexy2.ForeColor = System.Drawing.Color.White
        Me.lblSexy2.Location = New System.Drawing.Point(914, 57)
        Me.lblSexy2.Name = "lblSexy2"
        Me.lblSexy2.Size = New System.Drawing.Size(32, 15)
        Me.lblSexy2.TabIndex = 29
        Me.lblSexy2.Text = "Sexy"
        '
        'pnlRight
        '
        Me.pnlRight.BackColor = System.Drawing.Color.Azure
        Me.pnlRight.BackgroundImage = CType(resources.GetObject("pnlRight.BackgroundImage"), System.Drawing.Image)
        Me.pnlRight.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlRight.ForeColor = System.Drawing.Color.White
        Me.pnlRight.Location = New System.Drawing.Point(1014, 14)
        Me.pnlRight.Name = "pnlRight"
        Me.pnlRight.Size = New System.Drawing.Size(25, 57)
        Me.pnlRight.TabIndex = 32
        '
        'lblExciting2
        '
        Me.lblExciting2.AutoSize = True
        Me.lblExciting2.BackColor = System.Drawing.Color.Transparent
        Me.lblExciting2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExciting2.ForeColor = System.Drawing.Color.White
        Me.lblExciting2.Location = New System.Drawing.Point(914, 42)
        Me.lblExciting2.Name = "lblExciting2"
        Me.lblExciting2.Size = New System.Drawing.Size(45, 15)
        Me.lblExciting2.TabIndex = 28
        Me.lblExciting2.Text = "Exciting"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Silver
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1138, 1)
        Me.Panel4.TabIndex = 31
        '
        'lblLoving2
        '
        Me.lblLoving2.AutoSize = True
        Me.lblLoving2.BackColor = System.Drawing.Color.Transparent
        Me.lblLoving2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoving2.ForeColor = System.Drawing.Color.White
        Me.lblLoving2.Location = New System.Drawing.Point(914, 28)
        Me.lblLoving2.Name = "lblLoving2"
        Me.lblLoving2.Size = New System.Drawing.Size(39, 15)
        Me.lblLoving2.TabIndex = 27
        Me.lblLoving2.Text = "Loving"
        '
        'lblCommunicative2
        '
        Me.lblCommunicative2.AutoSize = True
        Me.lblCommunicative2.BackColor = System.Drawing.Color.Transparent
        Me.lblCommunicative2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommunicative2.ForeColor = System.Drawing.Color.White
        Me.lblCommunicative2.Location = New System.Drawing.Point(913, 14)
        Me.lblCommunicative2.Name = "lblCommunicative2"
        Me.lblCommunicative2.Size = New System.Drawing.Size(80, 15)
        Me.lblCommunicative2.TabIndex = 26
        Me.lblCommunicative2.Text = "Communicative"
        '
        'pnlRemainingDays
        '
        Me.pnlRemainingDays.Controls.Add(Me.lblFreeDays4)
        Me.pnlRemainingDays.Controls.Add(Me.lblFreeDays3)
        Me.pnlRemainingDays.Controls.Add(Me.lblSaturnOrb)
        Me.pnlRemainingDays.Controls.Add(Me.lblFreeDays2)
        Me.pnlRemainingDays.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlRemainingDays.Location = New System.Drawing.Point(1054, 2)
        Me.pnlRemainingDays.Name = "pnlRemainingDays"
        Me.pnlRemainingDays.Size = New System.Drawing.Size(85, 67)
        Me.pnlRemainingDays.TabIndex = 32
        '
        'lblFreeDays4
        '
        Me.lblFreeDays4.AutoSize = True
        Me.lblFreeDays4.BackColor = System.Drawing.Color.White
        Me.lblFreeDays4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFreeDays4.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFreeDays4.ForeColor = System.Drawing.Color.Silver
        Me.lblFreeDays4.Location = New System.Drawing.Point(7, 31)
        Me.lblFreeDays4.Name = "lblFreeDays4"
        Me.lblFreeDays4.Size = New System.Drawing.Size(62, 15)
        Me.lblFreeDays4.TabIndex = 31
        Me.lblFreeDays4.Text = "       module"
        '
        'lblFreeDays3
        '
        Me.lblFreeDays3.AutoSize = True
        Me.lblFreeDays3.BackColor = System.Drawing.Color.White
        Me.lblFreeDays3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFreeDays3.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFreeDays3.ForeColor = System.Drawing.Color.Silver
        Me.lblFreeDays3.Location = New System.Drawing.Point(6, 18)
        Me.lblFreeDays3.Name = "lblFreeDays3"
        Me.lblFreeDays3.Size = New System.Drawing.Size(61, 15)
        Me.lblFreeDays3.TabIndex = 30
        Me.lblFreeDays3.Text = "       for this"
        '
        'lblSaturnOrb
        '
        Me.lblSaturnOrb.AutoSize = True
        Me.lblSaturnOrb.BackColor = System.Drawing.Color.White
        Me.lblSaturnOrb.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSaturnOrb.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaturnOrb.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.lblSaturnOrb.Location = New System.Drawing.Point(24, 45)
        Me.lblSaturnOrb.Name = "lblSaturnOrb"
        Me.lblSaturnOrb.Size = New System.Drawing.Size(41, 15)
        Me.lblSaturnOrb.TabIndex = 25
        Me.lblSaturnOrb.Text = "Reload"
        '
        'lblFreeDays2
        '
        Me.lblFreeDays2.AutoSize = True
        Me.lblFreeDays2.BackColor = System.Drawing.Color.White
        Me.lblFreeDays2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFreeDays2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFreeDays2.ForeColor = System.Drawing.Color.Silver
        Me.lblFreeDays2.Location = New System.Drawing.Point(4, 5)
        Me.lblFreeDays2.Name = "lblFreeDays2"
        Me.lblFreeDays2.Size = New System.Drawing.Size(65, 15)
        Me.lblFreeDays2.TabIndex = 29
        Me.lblFreeDays2.Text = "     Days left"
        '
        'pnlLoveDays
        '
        Me.pnlLoveDays.BackColor = System.Drawing.Color.White
        Me.pnlLoveDays.BackgroundImage = My.Resources.Resources.slbg0
        Me.pnlLoveDays.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlLoveDays.Controls.Add(Me.lblYear2)
        Me.pnlLoveDays.Controls.Add(Me.lblYear1)
        Me.pnlLoveDays.Controls.Add(Me.lblMonth2)
        Me.pnlLoveDays.Controls.Add(Me.lblMonth1)
        Me.pnlLoveDays.Controls.Add(Me.lblName1)
        Me.pnlLoveDays.ForeColor = System.Drawing.Color.White
        Me.pnlLoveDays.Location = New System.Drawing.Point(22, 45)
        Me.pnlLoveDays.Name = "pnlLoveDays"
        Me.pnlLoveDays.Size = New System.Drawing.Size(513, 440)
        Me.pnlLoveDays.TabIndex = 24
        '
        'lblYear2
        '
        Me.lblYear2.AutoSize = True
        Me.lblYear2.BackColor = System.Drawing.Color.White
        Me.lblYear2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYear2.ForeColor = System.Drawing.Color.Gray
        Me.lblYear2.Location = New System.Drawing.Point(31, 250)
        Me.lblYear2.Name = "lblYear2"
        Me.lblYear2.Size = New System.Drawing.Size(46, 15)
        Me.lblYear2.TabIndex = 28
        Me.lblYear2.Text = "Name1"
        '
        'lblYear1
        '
        Me.lblYear1.AutoSize = True
        Me.lblYear1.BackColor = System.Drawing.Color.White
        Me.lblYear1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYear1.ForeColor = System.Drawing.Color.Gray
        Me.lblYear1.Location = New System.Drawing.Point(31, 90)
        Me.lblYear1.Name = "lblYear1"
        Me.lblYear1.Size = New System.Drawing.Size(44, 14)
        Me.lblYear1.TabIndex = 27
        Me.lblYear1.Text = "Name1"
        '
        'lblMonth2
        '
        Me.lblMonth2.AutoSize = True
        Me.lblMonth2.BackColor = System.Drawing.Color.White
        Me.lblMonth2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonth2.ForeColor = System.Drawing.Color.Gray
        Me.lblMonth2.Location = New System.Drawing.Point(31, 236)
        Me.lblMonth2.Name = "lblMonth2"
        Me.lblMonth2.Size = New System.Drawing.Size(46, 15)
        Me.lblMonth2.TabIndex = 26
        Me.lblMonth2.Text = "Name1"
        '
        'lblMonth1
        '
        Me.lblMonth1.AutoSize = True
        Me.lblMonth1.BackColor = System.Drawing.Color.White
        Me.lblMonth1.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonth1.ForeColor = System.Drawing.Color.Gray
        Me.lblMonth1.Location = New System.Drawing.Point(31, 73)
        Me.lblMonth1.Name = "lblMonth1"
        Me.lblMonth1.Size = New System.Drawing.Size(46, 15)
        Me.lblMonth1.TabIndex = 25
        Me.lblMonth1.Text = "Name1"
        '
        'lblName1
        '
        Me.lblName1.AutoSize = True
        Me.lblName1.BackColor = System.Drawing.Color.Transparent
        Me.lblName1.Font = New System.Drawing.Font("Arial Unicode MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblName1.Location = New System.Drawing.Point(254, 10)
        Me.lblName1.Name = "lblName1"
        Me.lblName1.Size = New System.Drawing.Size(67, 21)
        Me.lblName1.TabIndex = 23
        Me.lblName1.Text = "Name1"
        '
        'lblLoveDate
        '
        Me.lblLoveDate.AutoSize = True
        Me.lblLoveDate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoveDate.Location = New System.Drawing.Point(77, 27)
        Me.lblLoveDate.Name = "lblLoveDate"
        Me.lblLoveDate.Size = New System.Drawing.Size(0, 14)
        Me.lblLoveDate.TabIndex = 29
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lblHeading)
        Me.Panel3.Controls.Add(Me.lblLoveDate)
        Me.Panel3.Location = New System.Drawing.Point(434, 12)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(325, 49)
        Me.Panel3.TabIndex = 30
        '
        'lblHeading
        '
        Me.lblHeading.AutoSize = True
        Me.lblHeading.BackColor = System.Drawing.Color.Transparent
        Me.lblHeading.Font = New System.Drawing.Font("Arial Unicode MS", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblHeading.Location = New System.Drawing.Point(37, 2)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(347, 28)
        Me.lblHeading.TabIndex = 30
        Me.lblHeading.Text = "            Your Love Days            "
        '
        'btnReport2
        '
        Me.btnReport2.BackColor = System.Drawing.Color.Transparent
        Me.btnReport2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReport2.ForeColor = System.Drawing.Color.MidnightBlue
        Me.btnReport2.Location = New System.Drawing.Point(1051, 483)
        Me.btnReport2.Name = "btnReport2"
        Me.btnReport2.Size = New System.Drawing.Size(74, 24)
        Me.btnReport2.TabIndex = 16
        Me.btnReport2.Text = "Transits"
        Me.btnReport2.UseVisualStyleBackColor = False
        '
        'frmLoveDays
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(1137, 591)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.pnlRemainingDays)
        Me.Controls.Add(Me.btnReport2)
        Me.Controls.Add(Me.pnlLoveDays)
        Me.Controls.Add(Me.pnlControl)
        Me.Controls.Add(Me.btnReport)
        Me.Controls.Add(Me.pnlLoveDays2)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmLoveDays"
        Me.Text = "Your Love Days"
        Me.TransparencyKey = System.Drawing.Color.Lime
        Me.pnlLoveDays2.ResumeLayout(False)
        Me.pnlLoveDays2.PerformLayout()
        Me.pnlAspects.ResumeLayout(False)
        Me.pnlAspects.PerformLayout()
        Me.pnlControl.ResumeLayout(False)
        Me.pnlControl.PerformLayout()
        Me.pnlRemainingDays.ResumeLayout(False)
        Me.pnlRemainingDays.PerformLayout()
        Me.pnlLoveDays.ResumeLayout(False)
        Me.pnlLoveDays.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
