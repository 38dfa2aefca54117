<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHelpMenu
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHelpMenu))
        Me.pnlHelp = New System.Windows.Forms.Panel
        Me.lblTranslate = New System.Windows.Forms.Label
        Me.PictureBox11 = New System.Windows.Forms.PictureBox
        Me.lblMajor = New System.Windows.Forms.Label
        Me.lblDating = New System.Windows.Forms.Label
        Me.lblWoman = New System.Windows.Forms.Label
        Me.lblMan = New System.Windows.Forms.Label
        Me.lblReading = New System.Windows.Forms.Label
        Me.lblHow = New System.Windows.Forms.Label
        Me.lblRating = New System.Windows.Forms.Label
        Me.lblLucky = New System.Windows.Forms.Label
        Me.lblProgressed = New System.Windows.Forms.Label
        Me.lblHelp = New System.Windows.Forms.Label
        Me.pnlHelp.SuspendLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlHelp
        '
        Me.pnlHelp.BackColor = System.Drawing.Color.Transparent
        Me.pnlHelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlHelp.Controls.Add(Me.lblTranslate)
        Me.pnlHelp.Controls.Add(Me.PictureBox11)
        Me.pnlHelp.Controls.Add(Me.lblMajor)
        Me.pnlHelp.Controls.Add(Me.lblDating)
        Me.pnlHelp.Controls.Add(Me.lblWoman)
        Me.pnlHelp.Controls.Add(Me.lblMan)
        Me.pnlHelp.Controls.Add(Me.lblReading)
        Me.pnlHelp.Controls.Add(Me.lblHow)
        Me.pnlHelp.Controls.Add(Me.lblRating)
        Me.pnlHelp.Controls.Add(Me.lblLucky)
        Me.pnlHelp.Controls.Add(Me.lblProgressed)
        Me.pnlHelp.Controls.Add(Me.lblHelp)
        Me.pnlHelp.ForeColor = System.Drawing.Color.White
        Me.pnlHelp.Location = New System.Drawing.Point(5, 39)
        Me.pnlHelp.Name = "pnlHelp"
        Me.pnlHelp.Size = New System.Drawing.Size(390, 275)
        Me.pnlHelp.TabIndex = 300
        '
        'lblTranslate
        '
        Me.lblTranslate.AutoSize = True
        Me.lblTranslate.BackColor = System.Drawing.Color.Transparent
        Me.lblTranslate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblTranslate.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTranslate.ForeColor = System.Drawing.Color.Navy
        Me.lblTranslate.Location = New System.Drawing.Point(136, 237)
        Me.lblTranslate.Name = "lblTranslate"
        Me.lblTranslate.Size = New System.Drawing.Size(92, 15)
        Me.lblTranslate.TabIndex = 246
        Me.lblTranslate.Text = "Translate Help"
        '
        'PictureBox11
        '
        Me.PictureBox11.BackColor = System.Drawing.Color.AliceBlue
        Me.PictureBox11.BackgroundImage = My.Resources.Resources.flags
        Me.PictureBox11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox11.Location = New System.Drawing.Point(86, 255)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(220, 10)
        Me.PictureBox11.TabIndex = 245
        Me.PictureBox11.TabStop = False
        '
        'lblMajor
        '
        Me.lblMajor.AutoSize = True
        Me.lblMajor.BackColor = System.Drawing.Color.Transparent
        Me.lblMajor.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMajor.ForeColor = System.Drawing.Color.Navy
        Me.lblMajor.Location = New System.Drawing.Point(148, 110)
        Me.lblMajor.Name = "lblMajor"
        Me.lblMajor.Size = New System.Drawing.Size(101, 15)
        Me.lblMajor.TabIndex = 244
        Me.lblMajor.Text = "Major Love Periods"
        '
        'lblDating
        '
        Me.lblDating.AutoSize = True
        Me.lblDating.BackColor = System.Drawing.Color.Transparent
        Me.lblDating.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDating.ForeColor = System.Drawing.Color.Navy
        Me.lblDating.Location = New System.Drawing.Point(163, 170)
        Me.lblDating.Name = "lblDating"
        Me.lblDating.Size = New System.Drawing.Size(73, 15)
        Me.lblDating.TabIndex = 241
        Me.lblDating.Text = "Dating Tips"
        '
        'lblWoman
        '
        Me.lblWoman.AutoSize = True
        Me.lblWoman.BackColor = System.Drawing.Color.Transparent
        Me.lblWoman.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWoman.ForeColor = System.Drawing.Color.Navy
        Me.lblWoman.Location = New System.Drawing.Point(90, 208)
        Me.lblWoman.Name = "lblWoman"
        Me.lblWoman.Size = New System.Drawing.Size(213, 15)
        Me.lblWoman.TabIndex = 240
        Me.lblWoman.Text = "13 Of The Worst Things A Woman Can Do"
        '
        'lblMan
        '
        Me.lblMan.AutoSize = True
        Me.lblMan.BackColor = System.Drawing.Color.Transparent
        Me.lblMan.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMan.ForeColor = System.Drawing.Color.Navy
        Me.lblMan.Location = New System.Drawing.Point(98, 190)
        Me.lblMan.Name = "lblMan"
        Me.lblMan.Size = New System.Drawing.Size(198, 15)
        Me.lblMan.TabIndex = 239
        Me.lblMan.Text = "13 Of The Worst Things A Man Can Do"
        '
        'lblReading
        '
        Me.lblReading.AutoSize = True
        Me.lblReading.BackColor = System.Drawing.Color.Transparent
        Me.lblReading.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReading.ForeColor = System.Drawing.Color.Navy
        Me.lblReading.Location = New System.Drawing.Point(133, 54)
        Me.lblReading.Name = "lblReading"
        Me.lblReading.Size = New System.Drawing.Size(128, 15)
        Me.lblReading.TabIndex = 229
        Me.lblReading.Text = "How to Read the Graphs"
        '
        'lblHow
        '
        Me.lblHow.AutoSize = True
        Me.lblHow.BackColor = System.Drawing.Color.Transparent
        Me.lblHow.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHow.ForeColor = System.Drawing.Color.Navy
        Me.lblHow.Location = New System.Drawing.Point(163, 35)
        Me.lblHow.Name = "lblHow"
        Me.lblHow.Size = New System.Drawing.Size(72, 15)
        Me.lblHow.TabIndex = 230
        Me.lblHow.Text = "How it Works"
        '
        'lblRating
        '
        Me.lblRating.AutoSize = True
        Me.lblRating.BackColor = System.Drawing.Color.Transparent
        Me.lblRating.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRating.ForeColor = System.Drawing.Color.Navy
        Me.lblRating.Location = New System.Drawing.Point(135, 72)
        Me.lblRating.Name = "lblRating"
        Me.lblRating.Size = New System.Drawing.Size(123, 15)
        Me.lblRating.TabIndex = 232
        Me.lblRating.Text = "The Compatibility Rating"
        '
        'lblLucky
        '
        Me.lblLucky.AutoSize = True
        Me.lblLucky.BackColor = System.Drawing.Color.Transparent
        Me.lblLucky.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLucky.ForeColor = System.Drawing.Color.Navy
        Me.lblLucky.Location = New System.Drawing.Point(166, 128)
        Me.lblLucky.Name = "lblLucky"
        Me.lblLucky.Size = New System.Drawing.Size(66, 15)
        Me.lblLucky.TabIndex = 237
        Me.lblLucky.Text = "MideVo"
        '
        'lblProgressed
        '
        Me.lblProgressed.AutoSize = True
        Me.lblProgressed.BackColor = System.Drawing.Color.Transparent
        Me.lblProgressed.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgressed.ForeColor = System.Drawing.Color.Navy
        Me.lblProgressed.Location = New System.Drawing.Point(147, 91)
        Me.lblProgressed.Name = "lblProgressed"
        Me.lblProgressed.Size = New System.Drawing.Size(103, 15)
        Me.lblProgressed.TabIndex = 233
        Me.lblProgressed.Text = "Progressed Planets"
        '
        'lblHelp
        '
        Me.lblHelp.AutoSize = True
        Me.lblHelp.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp.ForeColor = System.Drawing.Color.Navy
        Me.lblHelp.Location = New System.Drawing.Point(183, 5)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(33, 15)
        Me.lblHelp.TabIndex = 235
        Me.lblHelp.Text = "Help"
        '
        'frmHelpMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.BackgroundImage = My.Resources.Resources.helpbgsmall
        Me.ClientSize = New System.Drawing.Size(402, 358)
        Me.Controls.Add(Me.pnlHelp)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmHelpMenu"
        Me.Text = "Help"
        Me.pnlHelp.ResumeLayout(False)
        Me.pnlHelp.PerformLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlHelp As System.Windows.Forms.Panel
    Friend WithEvents lblTranslate As System.Windows.Forms.Label
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents lblMajor As System.Windows.Forms.Label
    Friend WithEvents lblDating As System.Windows.Forms.Label
    Friend WithEvents lblWoman As System.Windows.Forms.Label
    Friend WithEvents lblMan As System.Windows.Forms.Label
    Friend WithEvents lblReading As System.Windows.Forms.Label
    Friend WithEvents lblHow As System.Windows.Forms.Label
    Friend WithEvents lblRating As System.Windows.Forms.Label
    Friend WithEvents lblLucky As System.Windows.Forms.Label
    Friend WithEvents lblProgressed As System.Windows.Forms.Label
    Friend WithEvents lblHelp As System.Windows.Forms.Label
End Class
