''' <summary>
''' Modeless help window. Its callers set lblHeading and lblMsg, choose the link labels and call
''' Show, so a topic opened while it is showing replaces the one before.
''' </summary>
Public Class frmHelp

    Private Sub frmHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each link label sits on the line its topic's text leaves blank for it.
        Dim lineHeight As Integer = TextRenderer.MeasureText("A", lblMsg.Font).Height
        lblUrl.Top = lblMsg.Top + lineHeight
        lblUrl2.Top = lblMsg.Top + 10 * lineHeight
        lblDaylightSavings.Top = lblUrl2.Top
        lblUrl3.Top = lblMsg.Top + 20 * lineHeight
        lblUrl1.Top = lblMsg.Top + 25 * lineHeight
    End Sub

    Private Sub lblUrl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblUrl.Click, lblUrl2.Click
        Process.Start("http://www.midevo.example")
    End Sub

    Private Sub lblUrl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblUrl1.Click
        Process.Start("http://www.vendor.example/lovedayshelp.html")
    End Sub

    Private Sub lblUrl3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblUrl3.Click
        Process.Start("http://www.starsite.example/relationships/how-to-get-your-ex-boyfriend-back.php")
    End Sub
End Class
