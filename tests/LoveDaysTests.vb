Imports System.Drawing
Imports AppMy = TaldeRa.My

''' <summary>
''' Love Days as a user reaches it: the main window's Love Days button, then the default frmLoveDays.
''' </summary>
<Collection("App")>
Public Class LoveDaysTests

    ''' <summary>On the program's thread: the sample pair, the trial ending in endDays days (none: a new user, a new trial starts), Love Days clicked.</summary>
    Friend Shared Function Open(Optional ByVal endDays As Integer? = Nothing) As frmLoveDays
        ' Open runs on the program's thread, and callers wrap it in App.UI.
        Dim main = AppMy.MyProject.Forms.frmTaldeRa
        ' Closing any Love Days window first makes My.Forms hand back a new default instance for
        ' this open.
        App.CloseAll(Of frmLoveDays)()
        main.cboName.SelectedIndex = main.cboName.FindStringExact("Barack Obama")
        main.cboName2.SelectedIndex = main.cboName2.FindStringExact("Michelle Obama")
        ' The BirthDate setting holds the trial's end date as text: today plus endDays, or empty
        ' for a new user.
        AppMy.MySettings.Default.BirthDate = If(endDays.HasValue, CStr(DateAdd(DateInterval.Day, endDays.Value, Today)), "")
        ' The registry copy of the end date is removed too, so the program sees a new user. The ?.
        ' covers a missing key, and False makes a missing value no error.
        If Not endDays.HasValue Then Microsoft.Win32.Registry.CurrentUser.OpenSubKey("System32\BirthDate", True)?.DeleteValue("BirthDate", False)
        Saturn = 0
        main.btnLoveDays.PerformClick()
        ' DoEvents runs the loading and paint messages the click queued, before the caller
        ' inspects the form.
        Application.DoEvents()
        Return AppMy.MyProject.Forms.frmLoveDays
    End Function

    ''' <summary>Pixels painted in the calendar's day colours when the panel draws itself.</summary>
    Private Shared Function Cells(ByVal p As Panel) As Integer
        ' Colours are compared as ARGB integers, because a named Color does not equal a pixel read
        ' from a bitmap even when the values match.
        Dim colours = {Color.Tomato, Color.Violet, Color.Pink, Color.LightPink, Color.PaleTurquoise}.Select(Function(c) c.ToArgb()).ToList()
        Using bmp As New Bitmap(p.Width, p.Height)
            ' DrawToBitmap makes the panel paint itself into the bitmap, whether or not the panel
            ' is covered on screen.
            p.DrawToBitmap(bmp, New Rectangle(0, 0, p.Width, p.Height))
            Dim n As Integer
            ' Every fourth pixel is sampled in both directions, so a count of 100 covers roughly
            ' 1600 coloured pixels.
            For x = 0 To bmp.Width - 1 Step 4
                For y = 0 To bmp.Height - 1 Step 4
                    If colours.Contains(bmp.GetPixel(x, y).ToArgb()) Then n += 1
                Next
            Next
            Return n
        End Using
    End Function

    ''' <summary>Runs act and the paints it queues; returns how often each calendar was painted (none if it offered Purchase).</summary>
    Private Shared Function Paints(ByVal f As frmLoveDays, ByVal act As Action) As Integer()
        Dim n(1) As Integer
        ' The counters only count Paint events. The handlers are removed again before returning.
        Dim p1 As PaintEventHandler = Sub() n(0) += 1
        Dim p2 As PaintEventHandler = Sub() n(1) += 1
        AddHandler f.pnlLoveDays.Paint, p1
        AddHandler f.pnlLoveDays2.Paint, p2
        Dim purchase = PurchaseSays(act)
        ' This DoEvents delivers the paints that act invalidated, while the counting handlers are
        ' still attached.
        Application.DoEvents()
        RemoveHandler f.pnlLoveDays.Paint, p1
        RemoveHandler f.pnlLoveDays2.Paint, p2
        ' A purchase window means act was refused, so the counts are reported as zero.
        Return If(purchase Is Nothing, n, {0, 0})
    End Function

    ''' <summary>Runs act on the program's thread, closing each frmPurchase it opens; returns what the last one said.</summary>
    Private Shared Function PurchaseSays(ByVal act As Action) As String
        Dim said As String = Nothing
        App.UI(Sub()
                   ' This is a Windows Forms timer, so its ticks run on the program's thread,
                   ' inside the modal loop a frmPurchase starts.
                   Dim timer As New Timer With {.Interval = 50}
                   AddHandler timer.Tick, Sub()
                                              For Each p In Application.OpenForms.OfType(Of frmPurchase)().Where(Function(o) o.Visible).ToList()
                                                  ' Each purchase window overwrites said, so the
                                                  ' caller gets the text of the last one.
                                                  said = p.lblTrial.Text
                                                  p.Close()
                                              Next
                                          End Sub
                   timer.Start()
                   Try
                       act()
                   Finally
                       ' Stopping in Finally means a failing act leaves no timer ticking into
                       ' later tests.
                       timer.Stop()
                   End Try
               End Sub)
        Return said
    End Function

    <Fact>
    Public Sub NewUserOpensLoveDaysWithCaptionsTrialNamesAndBothCalendars()
        App.UI(Sub()
                   Dim f = Open()
                   Assert.True(f.Visible, "the default frmLoveDays is not the one shown")
                   Assert.Equal("Love Days", f.Text)
                   ' A new user gets a trial ending 122 days from today, stored in the setting.
                   Assert.Equal(DateAdd(DateInterval.Day, 122, Today), CDate(AppMy.MySettings.Default.BirthDate))
                   ' The days left show as 122.
                   Assert.Equal("122", f.lblSaturnOrb.Text)
                   Assert.Equal("Barack Obama", f.lblName1.Text)
                   Assert.Equal("Michelle Obama", f.lblName2.Text)
                   Assert.True(Cells(f.pnlLoveDays) > 100, "person 1's calendar not drawn")
                   Assert.True(Cells(f.pnlLoveDays2) > 100, "person 2's calendar not drawn")
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub OkWithAnotherStartDateRedrawsBothCalendars()
        App.UI(Sub()
                   Dim f = Open()
                   Dim start = DateAdd(DateInterval.Month, 1, Today)
                   f.cboMonth.SelectedIndex = start.Month - 1
                   ' The year list starts at 1920, so index = year − 1920.
                   f.cboYear.SelectedIndex = start.Year - 1920
                   Dim n = Paints(f, Sub() f.btnOK.PerformClick())
                   Assert.True(n(0) > 0 And n(1) > 0, "not redrawn")
                   ' The first calendar's month label follows the chosen month.
                   Assert.Equal(f.cboMonth.Text, f.lblMonth1.Text)
                   ' 31 December is a day of its own.
                   f.cboYear.SelectedIndex = Today.Year - 1920
                   f.cboMonth.SelectedIndex = 11
                   ' Index 30 is day 31. After OK the day list still shows 31, trimmed because the
                   ' day texts are space-padded.
                   f.cboDay.SelectedIndex = 30
                   f.btnOK.PerformClick()
                   Assert.Equal("31", Trim(f.cboDay.Text))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub TheSecondCalendarIsTheNextMonthInTheChosenLanguage()
        ' Each pair is a language and a month index. Indices 10 and 11 cover the turn of the year,
        ' and 11 (December) wraps to January.
        For Each c In {("gr", 5), ("gr", 10), ("gr", 11), ("ar", 8), ("hu", 0)}
            App.UI(Sub()
                       modMideVo.Language = c.Item1
                       Try
                           Dim f = Open()
                           f.cboYear.SelectedIndex = Today.Year - 1920
                           f.cboMonth.SelectedIndex = c.Item2
                           Paints(f, Sub() f.btnOK.PerformClick())
                           ' Worked example: for index 11, (11 + 1) Mod 12 = 0, so the second
                           ' label must read the first month name in that language.
                           Assert.Equal(f.cboMonth.Items((c.Item2 + 1) Mod 12), f.lblMonth2.Text)
                           Assert.NotEqual(f.lblMonth1.Text, f.lblMonth2.Text)
                           ' For index 11, (11 + 1) \ 12 = 1, so the year moves on. Every smaller
                           ' index adds 0.
                           Assert.Equal(CStr(Today.Year + (c.Item2 + 1) \ 12), f.lblYear2.Text)
                           f.Close()
                       Finally
                           ' English is restored in Finally, so a failing language does not leave
                           ' later tests in another one.
                           modMideVo.Language = "en"
                       End Try
                   End Sub)
        Next
    End Sub

    <Fact>
    Public Sub NextAndPreviousMoveTwoMonths()
        App.UI(Sub()
                   Dim f = Open()
                   Dim first = f.cboMonth.SelectedIndex
                   Dim n = Paints(f, Sub() f.btnNext.PerformClick())
                   ' Next moves two months ahead. From index 11 it lands on (11 + 2) Mod 12 = 1.
                   Assert.Equal((first + 2) Mod 12, f.cboMonth.SelectedIndex)
                   Assert.True(n(0) > 0 And n(1) > 0, "Next did not redraw")
                   n = Paints(f, Sub() f.btnPrevious.PerformClick())
                   Assert.Equal(first, f.cboMonth.SelectedIndex)
                   Assert.True(n(0) > 0 And n(1) > 0, "Previous did not redraw")
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub BetterDaysAndAspectsRedraw()
        App.UI(Sub()
                   Dim f = Open()
                   ' Toggling rather than setting makes a change whatever the box started as, so
                   ' the redraw is always triggered.
                   Dim n = Paints(f, Sub() f.chkRecommend.Checked = Not f.chkRecommend.Checked)
                   Assert.True(n(0) > 0 And n(1) > 0, "Better Days did not redraw")
                   n = Paints(f, Sub() f.chkAspects.Checked = Not f.chkAspects.Checked)
                   Assert.True(n(0) > 0 And n(1) > 0, "Aspects did not redraw")
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub SaveWritesAPictureFile()
        ' A fresh Guid name keeps runs from meeting an old file.
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".gif")
        App.UI(Sub()
                   Dim f = Open()
                   f.Location = Point.Empty ' the copied part of the screen must lie on it
                   ' Mono's save dialog is a form of its own: type the name and press Save.
                   Dim timer As New Timer With {.Interval = 50}
                   AddHandler timer.Tick, Sub()
                                              ' The save dialog is found by its type name, once it
                                              ' is visible.
                                              Dim d = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(o) o.Visible And o.GetType().Name = "DialogForm")
                                              If d Is Nothing Then Exit Sub
                                              timer.Stop()
                                              ' The file name goes into the one editable combo,
                                              ' the one with DropDown style.
                                              d.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                                              d.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save").PerformClick()
                                          End Sub
                   timer.Start()
                   ' The save dialog blocks here until the timer has typed the name and pressed
                   ' Save.
                   f.btnPrint.PerformClick()
                   timer.Stop()
                   f.Close()
               End Sub)
        ' A GIF file begins with the bytes "GIF8".
        Assert.Equal("GIF8", System.Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(file), 0, 4))
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub HelpShowsItsText()
        App.UI(Sub()
                   Dim f = Open()
                   f.btnHelp.PerformClick()
                   f.btnHelp.PerformClick()
                   ' The default frmHelp instance is the one Love Days shows.
                   Assert.True(AppMy.MyProject.Forms.frmHelp.Visible)
                   ' A second click while it shows gives the text once.
                   Assert.StartsWith("The Love Days calendar displays a two-month period", AppMy.MyProject.Forms.frmHelp.lblMsg.Text)
                   ' Exactly one match: the second click did not append the text again.
                   Assert.Single(System.Text.RegularExpressions.Regex.Matches(AppMy.MyProject.Forms.frmHelp.lblMsg.Text, "The Love Days calendar"))
                   AppMy.MyProject.Forms.frmHelp.Close()
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub TransitsButtonsOpenTheReportForTheirPerson()
        App.UI(Sub()
                   Dim f = Open()
                   ' Cells is called only for the drawing it causes, and its count is not used.
                   Cells(f.pnlLoveDays2)
                   For Each b In {f.btnReport, f.btnReport2}
                       b.PerformClick()
                       ' Each button opens exactly one report, which is read and closed before the
                       ' next button.
                       Dim report = Application.OpenForms.OfType(Of frmLoveProgressions)().Single()
                       Dim text = report.txtResults.Text
                       report.Close()
                       ' Each report names its own person and not the other.
                       Assert.Contains(If(b Is f.btnReport, "Barack Obama", "Michelle Obama"), text)
                       Assert.DoesNotContain(If(b Is f.btnReport, "Michelle Obama", "Barack Obama"), text)
                   Next
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub EndedTrialRefusesNextAndOkWithThePurchaseWindow()
        Dim f As frmLoveDays = App.UI(Function()
                                          ' The first open starts the trial as a new user. The
                                          ' second then sets the end date 100 days in the past.
                                          Open().Close()
                                          Return Open(-100)
                                      End Function)
        Try
            Dim month = App.UI(Function() f.cboMonth.SelectedIndex)
            Assert.Contains("ended", PurchaseSays(Sub() f.btnNext.PerformClick()))
            ' The refused Next left the month unchanged.
            Assert.Equal(month, App.UI(Function() f.cboMonth.SelectedIndex))
            ' An ended trial shows 0 days left, not a negative count.
            Assert.Equal("0", App.UI(Function() f.lblSaturnOrb.Text))
            Assert.Contains("ended", PurchaseSays(Sub() f.btnOK.PerformClick()))
            ' A refused OK closes Love Days altogether.
            Assert.True(App.UI(Function() f.IsDisposed), "Love Days stayed open with its calendars")
        Finally
            App.UI(Sub()
                       If Not f.IsDisposed Then f.Close()
                       ' Saturn is put back to 0 for the tests that follow.
                       Saturn = 0
                   End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub EmptiedSettingStartsNoNewTrial()
        Dim shown As New List(Of String)
        App.UI(Sub()
                   Open().Close()
                   ' This leaves the registry copy holding an end date 100 days ago.
                   Open(-100).Close()
                   AppMy.MySettings.Default.BirthDate = ""
               End Sub)
        ' Answering(Of Form) catches any window at all that the button opens.
        App.Answering(Of Form)(Sub()
                                   AppMy.MyProject.Forms.frmTaldeRa.btnLoveDays.PerformClick()
                                   Application.DoEvents()
                               End Sub,
                               Sub(box)
                                   shown.Add(box.Text)
                                   box.Close()
                               End Sub)
        App.UI(Sub()
                   ' Not even a purchase window opened.
                   Assert.Empty(shown)
                   Assert.False(Application.OpenForms.OfType(Of frmLoveDays)().Any(Function(o) o.Visible), "Love Days opened its calendars")
                   Assert.Equal("", AppMy.MySettings.Default.BirthDate)
                   ' The registry still holds today − 100 days, so emptying the setting did not
                   ' start a new trial.
                   Assert.Equal(DateAdd(DateInterval.Day, -100, Today), CDate(Microsoft.Win32.Registry.CurrentUser.OpenSubKey("System32\BirthDate").GetValue("BirthDate")))
               End Sub)
    End Sub

    <Fact>
    Public Sub LoveDaysOpenWhileMajorLovePeriodsRunsStillDrawsItsCalendars()
        App.UI(Sub()
                   Dim f = Open()
                   Try
                       ' btnMajor1_Click is called directly. The report it opens is closed on the
                       ' next line.
                       AppMy.MyProject.Forms.frmTaldeRa.btnMajor1_Click()
                       Application.OpenForms.OfType(Of frmLoveProgressions)().Single().Close()
                       ' Next still redraws both calendars while that other report has been shown.
                       f.btnNext.PerformClick()
                       Assert.True(Cells(f.pnlLoveDays) > 100, "person 1's calendar not drawn")
                       Assert.True(Cells(f.pnlLoveDays2) > 100, "person 2's calendar not drawn")
                   Finally
                       f.Close() ' with the paints it queued
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub Person2BornOnADayBelowTenIn2015GetsTheirOwnChart()
        App.UI(Sub()
                   Dim main = AppMy.MyProject.Forms.frmTaldeRa
                   Dim f = Open()
                   Try
                       ' Edited on the main window, as a user does before saving.
                       main.cboBirthDay2.SelectedIndex = 4
                       main.cboBirthYear2.SelectedIndex = main.cboBirthYear2.FindStringExact("2015")
                       Assert.True(Cells(f.pnlLoveDays2) > 100, "person 2's calendar not drawn")
                       ' NatalArr2 begins with the date in the ephemeris layout. Month 1 and day 5
                       ' are space-padded, then year 15, giving " 1/ 5/15".
                       Assert.Equal(" 1/ 5/15", Left(NatalArr2, 8))
                   Finally
                       f.Close()
                       ' OK recomputes the main window's reading from its edited fields, after
                       ' Love Days has closed.
                       main.OK()
                   End Try
               End Sub)
    End Sub
End Class
