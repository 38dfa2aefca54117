<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHelp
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblHeading = New System.Windows.Forms.Label
        Me.lblMsg = New System.Windows.Forms.Label
        Me.lblUrl = New System.Windows.Forms.Label
        Me.lblUrl1 = New System.Windows.Forms.Label
        Me.lblUrl2 = New System.Windows.Forms.Label
        Me.lblUrl3 = New System.Windows.Forms.Label
        Me.lblDaylightSavings = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblHeading
        '
        Me.lblHeading.Font = New System.Drawing.Font("Arial Unicode MS", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.ForeColor = System.Drawing.Color.Navy
        Me.lblHeading.Location = New System.Drawing.Point(12, 9)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(700, 24)
        '
        'lblMsg
        '
        Me.lblMsg.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.Location = New System.Drawing.Point(12, 40)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(700, 400)
        '
        'lblUrl
        '
        Me.lblUrl.AutoSize = True
        Me.lblUrl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUrl.ForeColor = System.Drawing.Color.Blue
        Me.lblUrl.Location = New System.Drawing.Point(12, 54)
        Me.lblUrl.Name = "lblUrl"
        Me.lblUrl.Text = "www.midevo.example"
        '
        'lblUrl1
        '
        Me.lblUrl1.AutoSize = True
        Me.lblUrl1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUrl1.ForeColor = System.Drawing.Color.Blue
        Me.lblUrl1.Location = New System.Drawing.Point(12, 365)
        Me.lblUrl1.Name = "lblUrl1"
        Me.lblUrl1.Text = "www.vendor.example/lovedayshelp.html"
        '
        'lblUrl2
        '
        Me.lblUrl2.AutoSize = True
        Me.lblUrl2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUrl2.ForeColor = System.Drawing.Color.Blue
        Me.lblUrl2.Location = New System.Drawing.Point(12, 180)
        Me.lblUrl2.Name = "lblUrl2"
        Me.lblUrl2.Text = "www.midevo.example"
        '
        'lblUrl3
        '
        Me.lblUrl3.AutoSize = True
        Me.lblUrl3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUrl3.ForeColor = System.Drawing.Color.Blue
        Me.lblUrl3.Location = New System.Drawing.Point(12, 300)
        Me.lblUrl3.Name = "lblUrl3"
        Me.lblUrl3.Text = "www.starsite.example/relationships"
        '
        'lblDaylightSavings
        '
        Me.lblDaylightSavings.AutoSize = True
        Me.lblDaylightSavings.ForeColor = System.Drawing.Color.Navy
        Me.lblDaylightSavings.Location = New System.Drawing.Point(12, 180)
        Me.lblDaylightSavings.Name = "lblDaylightSavings"
        Me.lblDaylightSavings.Text = "Daylight savings times by country and year"
        '
        'frmHelp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(724, 450)
        Me.Controls.Add(Me.lblUrl)
        Me.Controls.Add(Me.lblUrl1)
        Me.Controls.Add(Me.lblUrl2)
        Me.Controls.Add(Me.lblUrl3)
        Me.Controls.Add(Me.lblDaylightSavings)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.lblHeading)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmHelp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Help"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents lblUrl As System.Windows.Forms.Label
    Friend WithEvents lblUrl1 As System.Windows.Forms.Label
    Friend WithEvents lblUrl2 As System.Windows.Forms.Label
    Friend WithEvents lblUrl3 As System.Windows.Forms.Label
    Friend WithEvents lblDaylightSavings As System.Windows.Forms.Label
End Class
