Imports System.Drawing
Imports System.Drawing.Printing
Imports System.IO
Imports System.Reflection
Imports System.Text.RegularExpressions

<Collection("App")>
Public Class TransitReportTests

    ''' <summary>
    ''' Love Days' Transits button for person 1, on the calendar from the 1st of the given month
    ''' (default: as Love Days opens).
    ''' </summary>
    Private Shared Function OpenTransits(Optional month As Integer = 0, Optional year As String = Nothing) As frmLoveProgressions
        ' Love Days opens with person 1 loaded; the calendar is only moved when a year is given.
        Dim ld = LoveDaysTests.Open()
        If year IsNot Nothing Then
            ' Month is 1-based here while the list index is 0-based, so month 2 selects index 1;
            ' day index 0 is the 1st.
            ld.cboMonth.SelectedIndex = month - 1 : ld.cboYear.SelectedItem = year : ld.cboDay.SelectedIndex = 0
            ld.btnOK.PerformClick()
            ' Lets the form process the OK click before the report is opened from it.
            Application.DoEvents()
        End If
        ld.btnReport.PerformClick()
        ' The report just opened is the last frmLoveProgressions in OpenForms.
        Return Application.OpenForms.OfType(Of frmLoveProgressions).Last()
    End Function

    ''' <summary>Picks a day in the report's month list (0 or 1), presses Interpret and returns what frmComment shows.</summary>
    Private Shared Function Interpret(r As frmLoveProgressions, month As Integer, day As Integer) As String
        ' Day is 1-based like month in OpenTransits, so day 15 selects index 14.
        r.cboMonth.SelectedIndex = month : r.cboDay.SelectedIndex = day - 1
        r.btnInterpret.PerformClick()
        Dim c = Application.OpenForms.OfType(Of frmComment).Last()
        Assert.True(c.txtComment.Multiline And c.txtComment.ReadOnly And c.txtComment.WordWrap)
        Interpret = c.txtComment.Text
        c.Close()
    End Function

    ''' <summary>The transits in person 1's chart on column col, as transits.txt heads them ("Venus trine Mars").</summary>
    Private Shared Function Heads(col As Integer) As List(Of String)
        Dim p = "SU Sun MO Moon ME Mercury VE Venus MA Mars JU Jupiter SA Saturn UR Uranus NE Neptune PL Pluto".Split(" "c)
        Dim a = "* sextile T trine S square O opposite C conjunct".Split(" "c)
        ' Finds key k in a code/name list and returns the entry after it, so "VE" gives "Venus"
        ' and "T" gives "trine".
        Dim name = Function(k As String, l() As String) l(Array.IndexOf(l, k) + 1)
        Heads = New List(Of String)
        For row = 0 To MaxRows
            ' UCase lets lower-case aspect codes, such as those written by the test below, match
            ' the pattern.
            Dim c As String = UCase(GraphArr(row, col))
            ' A cell like "VETMA" splits into "VE", "T", "MA" and becomes "Venus trine Mars";
            ' filler cells such as "....." do not match and are skipped.
            If c Like "[A-Z][A-Z][*TSOC][A-Z][A-Z]" Then Heads.Add(name(c.Substring(0, 2), p) & " " & name(c.Substring(2, 1), a) & " " & name(c.Substring(3, 2), p))
        Next
    End Function

    ''' <summary>Each head is shown once, followed by its own text.</summary>
    Private Shared Sub AssertShows(text As String, heads As List(Of String))
        ' One "Transiting " line per head proves no transit is shown twice or left out.
        Assert.Equal(heads.Count, Regex.Matches(text, "\nTransiting ").Count)
        For Each h In heads
            Dim w = h.Split(" "c)
            ' For "Venus trine Mars" this needs the head, a blank line, then "Transiting Venus,"
            ' and later " is trine " and "natal Mars,".
            Assert.Matches(h & "\r\n\r\nTransiting " & w(0) & ",.* is " & w(1) & " .* natal " & w(2) & ",", text)
        Next
    End Sub

    <Fact>
    Public Sub InterpretShowsTheDaysTransitsWithTheirTexts()
        App.UI(Sub()
                   Dim r = OpenTransits()
                   Dim text = Interpret(r, 0, 15)
                   Assert.Contains("Your Stars for 15", text)
                   ' Without this the check below would pass on an empty column.
                   Assert.NotEmpty(Heads(15))
                   AssertShows(text, Heads(15))
                   r.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub EveryTransitTheChartCanHoldHasItsText()
        App.UI(Sub()
                   Dim r = OpenTransits()
                   ' Nine transiting bodies (no Moon) by ten natal bodies by five aspects gives
                   ' 450 codes.
                   Dim codes = (From t In "SU ME VE MA JU SA UR NE PL".Split(" "c), n In "SU MO ME VE MA JU SA UR NE PL".Split(" "c), a In "*tsoc" Select t & a & n).ToList()
                   ' Each pass fills column 15 with MaxRows + 1 codes, so every code is
                   ' interpreted once.
                   For i = 0 To codes.Count - 1 Step MaxRows + 1
                       For row = 0 To MaxRows
                           ' Rows past the last code are filled with "....." so no code from the
                           ' previous pass remains.
                           GraphArr(row, 15) = If(i + row < codes.Count, codes(i + row), ".....")
                       Next
                       AssertShows(Interpret(r, 0, 15), Heads(15))
                   Next
                   r.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub AMarchDayInALeapYearReadsThatDay()
        App.UI(Sub()
                   ' Starts the calendar on 1 February 2024, a leap year, so February has 29
                   ' columns.
                   Dim r = OpenTransits(2, "2024")
                   ' Column 1 is 1 February, so 5 March is column 34 (29 + 5) and a 28-day
                   ' February would give 33; the two must differ for the test to tell them apart.
                   Assert.NotEqual(Heads(28 + 5), Heads(29 + 5))
                   ' Month index 1 in the report's list is March.
                   AssertShows(Interpret(r, 1, 5), Heads(29 + 5))
                   r.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub PrintPreviewsThePagesAndSavesTheText()
        App.UI(Sub()
                   Dim r = OpenTransits()
                   r.btnPrint.PerformClick()
                   Dim o = Application.OpenForms.OfType(Of frmOutput).Last()
                   Dim preview As New PreviewPrintController
                   ' The preview controller renders pages in memory instead of sending them to a
                   ' printer.
                   o.PrintDocument1.PrintController = preview
                   o.PrintDocument1.Print()
                   Assert.True(preview.GetPreviewPageInfo().Length > 1)
                   ' Save: type a path in the save dialog and press Save, as a user would.
                   Dim file = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".txt")
                   ' btnSave shows the save dialog modally and blocks, so a timer polls every 50
                   ' ms for the form titled "Save file".
                   Dim t As New Timer With {.Interval = 50}
                   AddHandler t.Tick, Sub()
                                          Dim d = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Text = "Save file")
                                          If d Is Nothing Then Exit Sub
                                          ' Stopped first so the dialog is filled and saved only
                                          ' once.
                                          t.Stop()
                                          ' The combo box is found by holding the dialog's default
                                          ' file name, then given the temporary path.
                                          d.Controls.OfType(Of ComboBox).First(Function(c) c.Text = o.SaveFileDialog1.FileName).Text = file
                                          d.Controls.OfType(Of Button).First(Function(c) c.Text = "Save").PerformClick()
                                      End Sub
                   t.Start()
                   o.btnSave.PerformClick()
                   Dim bare = Function(x As String) Regex.Replace(x, "\s", "") ' Mono breaks the footer's long lines
                   ' The saved file is read as UTF-16, as Encoding.Unicode gives.
                   Assert.Equal(bare(o.RichTextBoxPrintCtrl1.Text), bare(IO.File.ReadAllText(file, System.Text.Encoding.Unicode)))
                   IO.File.Delete(file)
                   o.Close() : r.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub JapaneseReportLabelsPrintAndClose()
        App.UI(Sub()
                   ' Language is shared state; the Finally block sets it back to "en" and closes
                   ' Love Days so later tests start in English.
                   modMideVo.Language = "jp"
                   Try
                       Dim r = OpenTransits()
                       Assert.Equal("印刷", r.btnPrint.Text)
                       Assert.Equal("閉じる", r.btnCancel.Text)
                       r.Close()
                   Finally
                       modMideVo.Language = "en"
                       App.CloseAll(Of frmLoveDays)()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub ExplainShowsHowToReadTheTransitReport()
        App.UI(Sub()
                   Dim r = OpenTransits()
                   r.btnExplain.PerformClick()
                   Dim h = Global.TaldeRa.My.MyProject.Forms.frmHelp
                   Assert.True(h.Visible)
                   Assert.Equal("How To Read The Transit Report", h.lblHeading.Text)
                   h.Close() : r.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub MajorLovePeriodsShowsVenusPeriodsAndExplainShowsTheLegend()
        App.UI(Sub()
                   Dim ld = LoveDaysTests.Open()
                   Dim menu = Global.TaldeRa.My.MyProject.Forms.frmHelpMenu
                   menu.Show()
                   ' Label has no PerformClick, so the protected OnClick is invoked through
                   ' reflection to simulate the click on lblMajor.
                   GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(menu.lblMajor, {EventArgs.Empty})
                   Dim r = Application.OpenForms.OfType(Of frmLoveProgressions).Last()
                   Assert.Equal("Progressions Involving Venus", r.Text)
                   Assert.EndsWith("Compatible signs include Gemini, Libra, Sagittarius and Aries.", r.lblBestMatch.Text)
                   Assert.Contains("LOVE PROGRESSIONS", r.txtResults.Text)
                   Assert.Contains("Barack Obama", r.txtResults.Text)
                   Assert.Matches("VE[*tsoc]", r.txtResults.Text)
                   Dim body = txtBody
                   r.btnExplain.PerformClick()
                   ' Explain must leave the shared txtBody as it was.
                   Assert.Equal(body, txtBody)
                   Dim i = Application.OpenForms.OfType(Of frmInfluences).Last()
                   Assert.Contains("Love,Money", i.txtComment.Text)
                   Assert.Contains("Sextile", i.txtComment.Text)
                   i.Close() : r.Close() : menu.Close()
                   ' Love Days, open meanwhile, still prints the transit chart.
                   ld.btnReport.PerformClick()
                   r = Application.OpenForms.OfType(Of frmLoveProgressions).Last()
                   r.btnPrint.PerformClick()
                   Dim o = Application.OpenForms.OfType(Of frmOutput).Last()
                   Assert.Matches("[A-Z]{2}[*TSOC][A-Z]{2}", o.RichTextBoxPrintCtrl1.Text)
                   Assert.Contains("goodfortune.example", o.RichTextBoxPrintCtrl1.Text)
                   o.Close() : r.Close() : ld.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub MajorLovePeriodsKeepsABirthdayOn31December()
        App.UI(Sub()
                   Dim main = Global.TaldeRa.My.MyProject.Forms.frmTaldeRa
                   Try
                       ' Index 11 is December and index 30 is day 31.
                       main.cboBirthMonth.SelectedIndex = 11
                       main.cboBirthDay.SelectedIndex = 30
                       main.btnMajor1_Click()
                       Application.OpenForms.OfType(Of frmLoveProgressions)().Last().Close()
                       Assert.Equal("31", Trim(main.cboBirthDay.Text))
                       ' strDateFrom keeps the 31st, and its year 1961 matches the sample birth
                       ' year.
                       Assert.Equal("12/31/1961", strDateFrom)
                   Finally
                       ' Runs even when an assertion above fails.
                       main.OK()
                   End Try
               End Sub)
    End Sub
End Class
