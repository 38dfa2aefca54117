''' <summary>
''' Exercises the running main form through the shared App helper, whose UI calls take lambdas that
''' read or drive the form and can return a value, as savedAt does. Being in the xUnit "App"
''' collection keeps these tests from running in parallel with others in that collection. The first
''' test checks the sample pair loaded at start and their reading. The second saves person 1 twice
''' with an edited time, compares the stored record and chart, then restores the sample record. The
''' third raises a thread exception, closes whatever form reports it, and checks the main form is
''' still shown.
''' </summary>
<Collection("App")>
Public Class MainWindowTests

    <Fact>
    Public Sub StartShowsTheSamplePairAndTheirReading()
        App.Start()
        App.UI(Sub()
                   Dim f = Global.TaldeRa.My.MyProject.Forms.frmTaldeRa
                   Assert.Equal("Barack Obama", f.cboName.Text)
                   Assert.Equal("Michelle Obama", f.cboName2.Text)
                   ' The compatibility reading must be whole digits followed by a percent sign,
                   ' such as "72%".
                   Assert.Matches("^\d+%$", f.lblNatalToNatal.Text)
                   Assert.True(f.pnlLove.Width > 5 Or f.pnlLove2.Width > 5, "no love bar computed")
                   ' Leo and Capricorn Suns make no sign match, and years three apart no year match.
                   Assert.Equal("Good: 108", f.lblGood1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub TwelveAmIsMidnightWhenSavedAndInTheReading()
        ' Person 1 saved with an accurate birth time of hour:30 AM; the stored record and the chart.
        Dim savedAt = Function(hour As Integer)
                          ' The first lambda edits and saves person 1; the second receives the
                          ' frmMessageBox that appears and presses its btnOne.
                          App.Answering(Of frmMessageBox)(Sub()
                                                              Dim f = Global.TaldeRa.My.MyProject.Forms.frmTaldeRa
                                                              f.cboName.SelectedIndex = f.cboName.FindStringExact("Barack Obama")
                                                              f.btnEdit.PerformClick()
                                                              f.chkAdvanced.Checked = True
                                                              ' Index 0 of accuracy is the accurate setting and
                                                              ' index 0 of AM/PM is AM, per the test's own
                                                              ' comment, so only the hour varies between calls.
                                                              f.cboAccuracy.SelectedIndex = 0
                                                              f.cboBirthAMPM.SelectedIndex = 0
                                                              f.cboBirthHours.SelectedIndex = hour
                                                              f.cboBirthMinutes.SelectedIndex = 30
                                                              f.btnSave.PerformClick()
                                                          End Sub,
                                                          Sub(box) box.btnOne.PerformClick())
                          Return App.UI(Function()
                                            Dim f = Global.TaldeRa.My.MyProject.Forms.frmTaldeRa
                                            ' Group1 holds records separated by "~", and the first
                                            ' record is person 1.
                                            Dim record As String = Global.TaldeRa.My.MySettings.Default.Group1.Split("~"c)(0)
                                            ' Pressed once to fill txtChart1 and again after
                                            ' reading it, so each call of savedAt presses it an
                                            ' even number of times.
                                            f.btnAspects.PerformClick()
                                            Dim chart As String = f.txtChart1.Text
                                            f.btnAspects.PerformClick()
                                            ' Joining the record and the chart lets one equality
                                            ' below compare both at once.
                                            Return record & chart
                                        End Function)
                      End Function
        Dim midnight As String = savedAt(0)
        Assert.StartsWith("Barack Obama|4/8/1961|0:30|0|0|", midnight)
        ' Hour index 12 is 12 AM, which must store and chart exactly as hour index 0 does, giving
        ' "0:30".
        Assert.Equal(midnight, savedAt(12))
        App.UI(Sub()
                   ' Puts back the sample record with a 10:00 time and reloads it, since later
                   ' tests in the collection share this saved state.
                   Global.TaldeRa.My.MySettings.Default.Group1 = "Barack Obama|4/8/1961|10:00|0|0|150W57|77W10|~"
                   Global.TaldeRa.My.MyProject.Forms.frmTaldeRa.ReadDefaults()
               End Sub)
    End Sub

    <Fact>
    Public Sub AnExceptionIsReportedAndTheProgramGoesOn()
        Dim reported As Boolean
        ' OnThreadException raises the application's ThreadException event; any form that appears
        ' in answer counts as the report.
        App.Answering(Of Form)(Sub() Application.OnThreadException(New InvalidOperationException("a fault")),
                               Sub(box)
                                   reported = True
                                   box.Close()
                               End Sub)
        Assert.True(reported, "the exception was not reported")
        ' Visible must still be True after the exception, showing the program went on.
        App.UI(Sub() Assert.True(Global.TaldeRa.My.MyProject.Forms.frmTaldeRa.Visible, "the program ended"))
    End Sub
End Class
