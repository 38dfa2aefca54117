''' <summary>
''' Explains the Major Love Periods report: what each planet influences and what each aspect
''' means, the legend MakeFooter builds for the current Language, shown unwrapped in frmComment's
''' text box. txtBody and txtKey of the open report are left as they were.
''' </summary>
Public Class frmInfluences
    Inherits frmComment

    Private Sub frmInfluences_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim saveBody As String = txtBody
        Dim saveKey As String = txtKey
        txtKey = ""
        MakeFooter()
        Text = "Planets and Aspects"
        txtComment.WordWrap = False
        txtComment.ScrollBars = ScrollBars.Both
        txtComment.Text = txtKey
        txtBody = saveBody
        txtKey = saveKey
        txtComment.Select(0, 0)
    End Sub
End Class
