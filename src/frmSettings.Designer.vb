<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
        Me.chkSextile = New System.Windows.Forms.CheckBox
        Me.chkTrine = New System.Windows.Forms.CheckBox
        Me.chkConjunction = New System.Windows.Forms.CheckBox
        Me.chkSquare = New System.Windows.Forms.CheckBox
        Me.chkOpposition = New System.Windows.Forms.CheckBox
        Me.chkSemiSextile = New System.Windows.Forms.CheckBox
        Me.chkSemiSquare = New System.Windows.Forms.CheckBox
        Me.chkInconjunct = New System.Windows.Forms.CheckBox
        Me.chkMonthFirst = New System.Windows.Forms.CheckBox
        Me.chkSortNames = New System.Windows.Forms.CheckBox
        Me.lblLanguage = New System.Windows.Forms.Label
        Me.cboLanguage = New System.Windows.Forms.ComboBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'chkSextile
        '
        Me.chkSextile.AutoSize = True
        Me.chkSextile.Location = New System.Drawing.Point(16, 12)
        Me.chkSextile.Name = "chkSextile"
        Me.chkSextile.Text = "Sextile"
        '
        'chkTrine
        '
        Me.chkTrine.AutoSize = True
        Me.chkTrine.Location = New System.Drawing.Point(16, 36)
        Me.chkTrine.Name = "chkTrine"
        Me.chkTrine.Text = "Trine"
        '
        'chkConjunction
        '
        Me.chkConjunction.AutoSize = True
        Me.chkConjunction.Location = New System.Drawing.Point(16, 60)
        Me.chkConjunction.Name = "chkConjunction"
        Me.chkConjunction.Text = "Conjunction"
        '
        'chkSquare
        '
        Me.chkSquare.AutoSize = True
        Me.chkSquare.Location = New System.Drawing.Point(16, 84)
        Me.chkSquare.Name = "chkSquare"
        Me.chkSquare.Text = "Square"
        '
        'chkOpposition
        '
        Me.chkOpposition.AutoSize = True
        Me.chkOpposition.Location = New System.Drawing.Point(16, 108)
        Me.chkOpposition.Name = "chkOpposition"
        Me.chkOpposition.Text = "Opposition"
        '
        'chkSemiSextile
        '
        Me.chkSemiSextile.AutoSize = True
        Me.chkSemiSextile.Location = New System.Drawing.Point(16, 132)
        Me.chkSemiSextile.Name = "chkSemiSextile"
        Me.chkSemiSextile.Text = "Semi-Sextile"
        '
        'chkSemiSquare
        '
        Me.chkSemiSquare.AutoSize = True
        Me.chkSemiSquare.Location = New System.Drawing.Point(16, 156)
        Me.chkSemiSquare.Name = "chkSemiSquare"
        Me.chkSemiSquare.Text = "Semi-Square"
        '
        'chkInconjunct
        '
        Me.chkInconjunct.AutoSize = True
        Me.chkInconjunct.Location = New System.Drawing.Point(16, 180)
        Me.chkInconjunct.Name = "chkInconjunct"
        Me.chkInconjunct.Text = "Inconjunct"
        '
        'chkMonthFirst
        '
        Me.chkMonthFirst.AutoSize = True
        Me.chkMonthFirst.Location = New System.Drawing.Point(16, 216)
        Me.chkMonthFirst.Name = "chkMonthFirst"
        Me.chkMonthFirst.Text = "Month before day in dates"
        '
        'chkSortNames
        '
        Me.chkSortNames.AutoSize = True
        Me.chkSortNames.Location = New System.Drawing.Point(16, 240)
        Me.chkSortNames.Name = "chkSortNames"
        Me.chkSortNames.Text = "Sort names"
        '
        'lblLanguage
        '
        Me.lblLanguage.AutoSize = True
        Me.lblLanguage.Location = New System.Drawing.Point(16, 270)
        Me.lblLanguage.Name = "lblLanguage"
        Me.lblLanguage.Text = "Language"
        '
        'cboLanguage
        '
        Me.cboLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLanguage.Font = New System.Drawing.Font("Arial Unicode MS", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLanguage.Location = New System.Drawing.Point(90, 266)
        Me.cboLanguage.Name = "cboLanguage"
        Me.cboLanguage.Size = New System.Drawing.Size(150, 21)
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(40, 306)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 26)
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(140, 306)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 26)
        Me.btnCancel.Text = "Cancel"
        '
        'frmSettings
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(260, 344)
        Me.Controls.Add(Me.chkSextile)
        Me.Controls.Add(Me.chkTrine)
        Me.Controls.Add(Me.chkConjunction)
        Me.Controls.Add(Me.chkSquare)
        Me.Controls.Add(Me.chkOpposition)
        Me.Controls.Add(Me.chkSemiSextile)
        Me.Controls.Add(Me.chkSemiSquare)
        Me.Controls.Add(Me.chkInconjunct)
        Me.Controls.Add(Me.chkMonthFirst)
        Me.Controls.Add(Me.chkSortNames)
        Me.Controls.Add(Me.lblLanguage)
        Me.Controls.Add(Me.cboLanguage)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkSextile As System.Windows.Forms.CheckBox
    Friend WithEvents chkTrine As System.Windows.Forms.CheckBox
    Friend WithEvents chkConjunction As System.Windows.Forms.CheckBox
    Friend WithEvents chkSquare As System.Windows.Forms.CheckBox
    Friend WithEvents chkOpposition As System.Windows.Forms.CheckBox
    Friend WithEvents chkSemiSextile As System.Windows.Forms.CheckBox
    Friend WithEvents chkSemiSquare As System.Windows.Forms.CheckBox
    Friend WithEvents chkInconjunct As System.Windows.Forms.CheckBox
    Friend WithEvents chkMonthFirst As System.Windows.Forms.CheckBox
    Friend WithEvents chkSortNames As System.Windows.Forms.CheckBox
    Friend WithEvents lblLanguage As System.Windows.Forms.Label
    Friend WithEvents cboLanguage As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
