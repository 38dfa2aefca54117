<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLoveProgressions
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLoveProgressions))
    Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
    Me.Panel1 = New System.Windows.Forms.Panel
    Me.Panel2 = New System.Windows.Forms.Panel
    Me.cboDay = New System.Windows.Forms.ComboBox
    Me.cboMonth = New System.Windows.Forms.ComboBox
    Me.btnInterpret = New System.Windows.Forms.Button
    Me.lblBestMatch = New System.Windows.Forms.Label
    Me.lblUrl = New System.Windows.Forms.Label
    Me.lblUrlText = New System.Windows.Forms.Label
    Me.btnExplain = New System.Windows.Forms.Button
    Me.btnCancel = New System.Windows.Forms.Button
    Me.btnPrint = New System.Windows.Forms.Button
    Me.txtResults = New System.Windows.Forms.TextBox
    Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
    Me.Panel1.SuspendLayout()
    Me.Panel2.SuspendLayout()
    Me.SuspendLayout()
    '
    'Panel1
    '
    Me.Panel1.Controls.Add(Me.Panel2)
    Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.Panel1.Location = New System.Drawing.Point(0, 188)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(1116, 54)
    Me.Panel1.TabIndex = 11
    '
    'Panel2
    '
    Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
    Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
    Me.Panel2.Controls.Add(Me.cboDay)
    Me.Panel2.Controls.Add(Me.cboMonth)
    Me.Panel2.Controls.Add(Me.btnInterpret)
    Me.Panel2.Controls.Add(Me.lblBestMatch)
    Me.Panel2.Controls.Add(Me.lblUrl)
    Me.Panel2.Controls.Add(Me.lblUrlText)
    Me.Panel2.Controls.Add(Me.btnExplain)
    Me.Panel2.Controls.Add(Me.btnCancel)
    Me.Panel2.Controls.Add(Me.btnPrint)
    Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.Panel2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Panel2.Location = New System.Drawing.Point(0, -9)
    Me.Panel2.Name = "Panel2"
    Me.Panel2.Size = New System.Drawing.Size(1116, 63)
    Me.Panel2.TabIndex = 7
    '
    'cboDay
    '
    Me.cboDay.BackColor = System.Drawing.Color.White
    Me.cboDay.Cursor = System.Windows.Forms.Cursors.Default
    Me.cboDay.DropDownHeight = 180
    Me.cboDay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboDay.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cboDay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.cboDay.IntegralHeight = False
    Me.cboDay.Location = New System.Drawing.Point(278, 17)
    Me.cboDay.Name = "cboDay"
    Me.cboDay.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cboDay.Size = New System.Drawing.Size(56, 25)
    Me.cboDay.TabIndex = 316
    '
    'cboMonth
    '
    Me.cboMonth.BackColor = System.Drawing.Color.White
    Me.cboMonth.Cursor = System.Windows.Forms.Cursors.Default
    Me.cboMonth.DropDownHeight = 220
    Me.cboMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboMonth.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cboMonth.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
    Me.cboMonth.IntegralHeight = False
    Me.cboMonth.Location = New System.Drawing.Point(218, 17)
    Me.cboMonth.Name = "cboMonth"
    Me.cboMonth.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cboMonth.Size = New System.Drawing.Size(56, 25)
    Me.cboMonth.TabIndex = 315
    '
    'btnInterpret
    '
    Me.btnInterpret.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnInterpret.Location = New System.Drawing.Point(337, 16)
    Me.btnInterpret.Name = "btnInterpret"
    Me.btnInterpret.Size = New System.Drawing.Size(72, 27)
    Me.btnInterpret.TabIndex = 314
    Me.btnInterpret.Text = "&Interpret"
    Me.btnInterpret.UseVisualStyleBackColor = True
    '
    'lblBestMatch
    '
    Me.lblBestMatch.AutoSize = True
    Me.lblBestMatch.BackColor = System.Drawing.Color.Transparent
    Me.lblBestMatch.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblBestMatch.ForeColor = System.Drawing.Color.Navy
    Me.lblBestMatch.Location = New System.Drawing.Point(12, 31)
    Me.lblBestMatch.Name = "lblBestMatch"
    Me.lblBestMatch.Size = New System.Drawing.Size(190, 15)
    Me.lblBestMatch.TabIndex = 313
    Me.lblBestMatch.Text = "Some of your best matched signs are:"
    '
    'lblUrl
    '
    Me.lblUrl.AutoSize = True
    Me.lblUrl.BackColor = System.Drawing.Color.Transparent
    Me.lblUrl.Cursor = System.Windows.Forms.Cursors.Hand
    Me.lblUrl.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblUrl.ForeColor = System.Drawing.Color.Blue
    Me.lblUrl.Location = New System.Drawing.Point(337, 44)
    Me.lblUrl.Name = "lblUrl"
    Me.lblUrl.Size = New System.Drawing.Size(111, 15)
    Me.lblUrl.TabIndex = 312
    Me.lblUrl.Text = "MideVo software"
    '
    'lblUrlText
    '
    Me.lblUrlText.AutoSize = True
    Me.lblUrlText.BackColor = System.Drawing.Color.Transparent
    Me.lblUrlText.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblUrlText.ForeColor = System.Drawing.Color.Navy
    Me.lblUrlText.Location = New System.Drawing.Point(13, 44)
    Me.lblUrlText.Name = "lblUrlText"
    Me.lblUrlText.Size = New System.Drawing.Size(326, 15)
    Me.lblUrlText.TabIndex = 311
    Me.lblUrlText.Text = "Please note that the full Progression Report is a free feature of the"
    '
    'btnExplain
    '
    Me.btnExplain.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnExplain.Location = New System.Drawing.Point(568, 17)
    Me.btnExplain.Name = "btnExplain"
    Me.btnExplain.Size = New System.Drawing.Size(72, 27)
    Me.btnExplain.TabIndex = 105
    Me.btnExplain.Text = "&Explain"
    Me.btnExplain.UseVisualStyleBackColor = True
    '
    'btnCancel
    '
    Me.btnCancel.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnCancel.Location = New System.Drawing.Point(730, 17)
    Me.btnCancel.Name = "btnCancel"
    Me.btnCancel.Size = New System.Drawing.Size(72, 27)
    Me.btnCancel.TabIndex = 6
    Me.btnCancel.Text = "&Close"
    Me.btnCancel.UseVisualStyleBackColor = True
    '
    'btnPrint
    '
    Me.btnPrint.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnPrint.Location = New System.Drawing.Point(646, 17)
    Me.btnPrint.Name = "btnPrint"
    Me.btnPrint.Size = New System.Drawing.Size(78, 27)
    Me.btnPrint.TabIndex = 4
    Me.btnPrint.Text = "&Print"
    Me.btnPrint.UseVisualStyleBackColor = True
    '
    'txtResults
    '
    Me.txtResults.AcceptsReturn = True
    Me.txtResults.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
    Me.txtResults.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.txtResults.Dock = System.Windows.Forms.DockStyle.Top
    Me.txtResults.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtResults.ForeColor = System.Drawing.Color.White
    Me.txtResults.Location = New System.Drawing.Point(0, 0)
    Me.txtResults.MaxLength = 0
    Me.txtResults.Multiline = True
    Me.txtResults.Name = "txtResults"
    Me.txtResults.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.txtResults.ScrollBars = System.Windows.Forms.ScrollBars.Both
    Me.txtResults.Size = New System.Drawing.Size(1116, 184)
    Me.txtResults.TabIndex = 10
    Me.txtResults.WordWrap = False
    '
    'frmLoveProgressions
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 15.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(1116, 242)
    Me.Controls.Add(Me.Panel1)
    Me.Controls.Add(Me.txtResults)
    Me.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "frmLoveProgressions"
    Me.Text = "Progressions involving Venus"
    Me.Panel1.ResumeLayout(False)
    Me.Panel2.ResumeLayout(False)
    Me.Panel2.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

End Sub
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel

    Friend WithEvents btnExplain As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Public WithEvents txtResults As System.Windows.Forms.TextBox
    Friend WithEvents lblUrl As System.Windows.Forms.Label
    Friend WithEvents lblUrlText As System.Windows.Forms.Label
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents lblBestMatch As System.Windows.Forms.Label
    Public WithEvents cboDay As System.Windows.Forms.ComboBox
    Public WithEvents cboMonth As System.Windows.Forms.ComboBox
    Friend WithEvents btnInterpret As System.Windows.Forms.Button
End Class
