<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInfluences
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
        Me.txtInfluences = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'txtInfluences
        '
        Me.txtInfluences.BackColor = System.Drawing.Color.White
        Me.txtInfluences.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtInfluences.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInfluences.Multiline = True
        Me.txtInfluences.Name = "txtInfluences"
        Me.txtInfluences.ReadOnly = True
        Me.txtInfluences.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtInfluences.WordWrap = False
        '
        'frmInfluences
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(820, 220)
        Me.Controls.Add(Me.txtInfluences)
        Me.Name = "frmInfluences"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Planets and Aspects"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents txtInfluences As System.Windows.Forms.TextBox
End Class
