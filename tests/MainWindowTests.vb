<Collection("App")>
Public Class MainWindowTests

    <Fact>
    Public Sub StartShowsTheSamplePairAndTheirReading()
        App.Start()
        App.UI(Sub()
                   Dim f = Global.TaldeRa.My.MyProject.Forms.frmTaldeRa
                   Assert.Equal("Barack Obama", f.cboName.Text)
                   Assert.Equal("Michelle Obama", f.cboName2.Text)
                   Assert.Matches("^\d+%$", f.lblNatalToNatal.Text)
                   Assert.True(f.pnlLove.Width > 5 Or f.pnlLove2.Width > 5, "no love bar computed")
               End Sub)
    End Sub

    <Fact>
    Public Sub AnExceptionIsReportedAndTheProgramGoesOn()
        Dim reported As Boolean
        App.Answering(Of Form)(Sub() Application.OnThreadException(New InvalidOperationException("a fault")),
                               Sub(box)
                                   reported = True
                                   box.Close()
                               End Sub)
        Assert.True(reported, "the exception was not reported")
        App.UI(Sub() Assert.True(Global.TaldeRa.My.MyProject.Forms.frmTaldeRa.Visible, "the program ended"))
    End Sub
End Class
