' Builds a day-for-a-year love progressions report for the second person on the form and shows it
' in a new results window. Birth time, daylight saving and longitude are first normalised from the
' form's boxes. A grid, GraphArr2, is then filled with a five-dot empty marker, plus one row of
' year labels. For each day from dtDateFrom to dtDateTo, transit positions read from TodayArr
' after GetToday are paired with natal positions in NatalArr2. Any aspect involving Venus is
' written as a five-character label into that day's column, on the row it used the day before
' where possible. Last, a heading, a centred birth-data line and every non-empty grid row are
' joined into the report text.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Threading
Imports System.Globalization
Partial Public Class frmTaldeRa
	Inherits System.Windows.Forms.Form
	
	
    Private Sub btnMajor2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim I As Integer
        Dim PD As Short
        Dim PH As Short
        Dim TextMargin As Short
        Dim strTestDate As String
        Dim dval As String
        Dim days As Integer
        Dim TranPos As Short
        Dim NatalPos As Short
        Dim TodayDegrees As Double
        Dim NatalDegrees As Double
        Dim DayBefore As Integer
        Dim LIN As Integer
        Dim nHeadingLength As Integer
        Dim nCentre As Integer
        Dim strDate1 As String
        Dim strName1 As String
        Dim strDate2 As String
        Dim strDay As String
        ' Fixes the thread culture to en-US, so CDate parsing and date-to-string conversions below
        ' follow month/day/year order whatever the system settings are.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US", False)
        Dim bDate As New CultureInfo("en-US", False)
        bDate.DateTimeFormat.ShortDatePattern = "MM/dd/yy"

        ' Progression mode is forced on here. As a result the orb below is always 1, same-planet
        ' pairs are dropped and the heading spans 91 days. The grid is sized one past these
        ' limits, but the fill loop only initialises rows 0 to MaxRows and columns 0 to MaxDays -
        ' 1.
        mProgressionReport = True
        MaxDays = 93
        MaxRows = 68

        If cboName.Text = cboName2.Text Then
            Call ReadDefaults("")
        End If

        'Setup GRAPH
        Try
            intReportRows = 1
            ReDim GraphArr2(MaxRows + 1, MaxDays)

            SignArr = "ArTaGeCnLeViLiScSgCpAqPi"
            strAspect = "  "

            If mOrbSelection = "1" Or mProgressionReport = True Then
                Orb = 1
            ElseIf mOrbSelection = "2" Then
                Orb = 2
            Else
                Orb = CustomOrb
            End If

            ' Accuracy choices 0 to 2 count as a known birth time; the same test later decides
            ' whether the time is printed.
            If cboAccuracy2.SelectedIndex < 3 Then
                AccurateTime2 = True
            Else
                AccurateTime2 = False
            End If

            ThisPerson = 2
            Call GetstrBirthDates(2)

            ' Choice 6 means no time is known, so noon is used. The AM/PM step converts to a
            ' 24-hour clock: 3 PM gains 12 hours and 12 AM becomes 0.
            If cboAccuracy2.SelectedIndex = 6 Then
                sngBirthTime2 = 12
            Else
                sngBirthTime2 = SingleTime(Trim$(cboBirthHours2.Text) & ":" & Trim$(cboBirthMinutes2.Text))
            End If
            If cboBirthAMPM2.Text = "PM" Then
                If Int(CDbl(Trim$(cboBirthHours2.Text))) < 12 Then
                    sngBirthTime2 = sngBirthTime2 + 12
                End If
            ElseIf cboBirthAMPM2.Text = "AM" And cboAccuracy2.SelectedIndex <> 6 Then
                If Int(CDbl(Trim$(cboBirthHours2.Text))) = 12 Then
                    sngBirthTime2 = sngBirthTime2 - 12
                End If
            End If

            ' Daylight saving choices 1 and 2 take one or two hours off. A negative result wraps
            ' into the previous day: 00:30 with one hour off gives -0.5, which becomes 23.5, and
            ' AdjustDate2 moves the date back.
            If cboDaylightSavings2.SelectedIndex = 1 Then
                sngBirthTime2 = sngBirthTime2 - 1
            ElseIf cboDaylightSavings2.SelectedIndex = 2 Then
                sngBirthTime2 = sngBirthTime2 - 2
            End If

            If sngBirthTime2 < 0 Then
                sngBirthTime2 = 24 + sngBirthTime2
                Call AdjustDate2("-")
            End If
        Catch ex As Exception
            Call DisplayError(ex)
        End Try

        Try
            ' Converts degrees and minutes to decimal degrees: minutes*100/60/100 equals
            ' minutes/60, so 30 minutes adds 0.5.
            sngBirthLongitude2 = (CDbl(Trim$(cboBirthLongitudeMinutes2.Text)) * 100 / 60) / 100
            sngBirthLongitude2 = sngBirthLongitude2 + CDbl(Trim$(cboBirthLongitudeDegrees2.Text))

            sngCurrentLongitude2 = (CDbl(Trim$(cboCurrentLongitudeMinutes2.Text)) * 100 / 60) / 100
            sngCurrentLongitude2 = sngCurrentLongitude2 + CDbl(Trim$(cboCurrentLongitudeDegrees2.Text))
        Catch ex As Exception
            Call DisplayError(ex)
        End Try

        Try
            ' List index 0 is East; every other index is handled as West.
            If cboBirthEastWest2.SelectedIndex = 0 Then
                Call SetPercentOffCentre2("East")
                Call CalculateGMTBirthTime2("East")
            Else
                Call SetPercentOffCentre2("West")
                Call CalculateGMTBirthTime2("West")
            End If
        Catch ex As Exception
            Call DisplayError(ex)
        End Try

        ' Failures in these two steps are ignored without any message, unlike the other blocks.
        Try
            Call CalculateGMTBirthPercent2()

            Call CalculateGMTCurrentPercent2()
        Catch ex As Exception
        End Try

        Try
            Call GetNatal(strGMTBirthDate2)
        Catch ex As Exception
            Call DisplayError(ex)
        End Try

        Try
            Call SetupBirthDates2()
        Catch ex As Exception
            MsgBox("*** Error 12  Please will you change your system date format to a more standard one like MM/dd/yyyy to run this system." & vbNewLine & vbNewLine & "To do this, go to Start, Control Panel, Clock, Language and Region, Regional and Language Options, Change the date format, Customize this format, Date, Short Date MM/dd/yyyy or dd/MM/yyyy.  Thanks!" & vbNewLine)
        End Try

        PD = 0
        PH = 0

        ' GoTo-based nested loop. L27 tests the row counter PD against MaxRows, L26 tests the
        ' column counter PH against MaxDays, and Frig28 fills one cell, covering rows 0 to 68 and
        ' columns 0 to 92. Every cell gets the empty marker except those in row 27.
        GoTo L27
Frig28:
        If PD = 27 Then
            If mProgressionReport Then
                Try
                    ' A date stored into a String is formatted by the current culture, so its
                    ' leading characters show whether that culture writes month or year first. The
                    ' year-first branch swaps the first and third two-character fields of
                    ' strGMTBirthDate2 before parsing it.
                    strTestDate = CDate("1 Jul 1999")
                    If strTestDate.Substring(0, 1) = "7" Or strTestDate.Substring(0, 2) = "07" Then
                        dval = String.Format("{0:MM/dd/yy}", CDate(strGMTBirthDate2))
                    ElseIf strTestDate.Substring(0, 2) = "99" Or strTestDate.Substring(0, 4) = "1999" Then
                        strGMTBirthDate2 = Mid$(strGMTBirthDate2, 7, 2) & "/" & Mid$(strGMTBirthDate2, 4, 2) & "/" & Mid$(strGMTBirthDate2, 1, 2)
                        dval = String.Format("{0:yy/MM/dd}", CDate(strGMTBirthDate2))
                    Else
                        dval = String.Format("{0:MM/dd/yy}", CDate(strGMTBirthDate2))
                    End If
                    ' Both branches give the signed number of days from the GMT birth date to the
                    ' start date. Example: birth year 1980 and a start 30 days after birth give
                    ' 2010 in column 0 and 2011 in column 1. The trailing space keeps each label
                    ' five characters wide, like the other cells.
                    If dtDateFrom >= CDate(dval) Then
                        days = -1 * DateDiff(DateInterval.Day, dtDateFrom, CDate(dval))
                    Else
                        days = DateDiff(DateInterval.Day, CDate(dval), dtDateFrom)
                    End If
                    ' The birth date is rewritten as MM/dd/yy, so the later cells of this row
                    ' parse the normalised value.
                    strGMTBirthDate2 = String.Format("{0:MM/dd/yy}", CDate(dval))
                    GraphArr2(PD, PH) = CInt(cboBirthYear2.Text) + days + PH & " "
                Catch ex As Exception
                    MsgBox("*** Error 13  Please will you change your system date format to a more standard one like MM/dd/yyyy to run this system." & vbNewLine & vbNewLine & "To do this, go to Start, Control Panel, Clock, Language and Region, Regional and Language Options, Change the date format, Customize this format, Date, Short Date MM/dd/yyyy or dd/MM/yyyy.  Thanks!" & vbNewLine)
                End Try
            End If
        Else
            GraphArr2(PD, PH) = "....."
        End If
        PH = PH + 1
L26:
        If PH < MaxDays Then GoTo Frig28
        PH = 0
        PD = PD + 1
L27:
        If PD <= MaxRows Then GoTo L26
        StopRun = False

        'NOW DO A TRANSIT ALL YEAR

        'ONE YEAR TRANSITS - READ EACH DAY'S TRANSITS
        'READ TODAY'S TRANSITS AND THEN SCAN THROUGH EACH PLANET TO SEE WHAT
        'ASPECTS ARE BEING MADE

        nDay = 0
        ' Each pass writes into column nDay, so the day count from dtDateFrom to dtDateTo must fit
        ' the grid's columns. dtDateFrom is advanced in place.
        Do Until dtDateFrom > dtDateTo
            Call GetToday()

            ' TodayArr and NatalArr2 are read as 17-character records: a 6-character degree value
            ' at the step position and a 3-letter planet code 11 characters earlier. This gives 9
            ' transit and 10 natal positions.
            For TranPos = 20 To 160 Step 17
                TodayDegrees = Val(Mid$(TodayArr, TranPos, 6))

                For NatalPos = 20 To 187 Step 17
                    strTPlanet = Mid$(TodayArr, TranPos - 11, 3)
                    strNPlanet = Mid$(NatalArr2, NatalPos - 11, 3)

                    If strTPlanet = "" Or strTPlanet = "" Then nLine = nLine
                    NatalDegrees = Val(Mid$(NatalArr2, NatalPos, 6))
                    If NatalDegrees > TodayDegrees Then
                        DegreeDiff = NatalDegrees - TodayDegrees
                    Else
                        DegreeDiff = TodayDegrees - NatalDegrees
                    End If
                    strAspect = "  "
                    ' Moon transits are never tested. Only pairs with Venus on either side reach
                    ' GetAspect; all other pairs keep the blank aspect and are skipped.
                    If strTPlanet = "MOO" Then
                        'Do Nothing!
                    ElseIf UCase$(strTPlanet) = "VEN" Or UCase$(strNPlanet) = "VEN" Then
                        Call GetAspect()
                    End If
                    If strAspect <> "  " Then
                        ' Each two-letter aspect code becomes one symbol, so a label is two
                        ' letters of the transit planet, the symbol and two letters of the natal
                        ' planet, for example JUtVE.
                        Select Case strAspect
                            Case "SX"
                                DisplayAspect = "*"
                            Case "TR"
                                DisplayAspect = "t"
                            Case "CO"
                                DisplayAspect = "c"
                            Case "SQ"
                                DisplayAspect = "s"
                            Case "OP"
                                DisplayAspect = "o"
                            Case "S+"
                                DisplayAspect = "+"
                            Case "S-"
                                DisplayAspect = "-"
                            Case "IN"
                                DisplayAspect = "i"
                            Case Else
                                DisplayAspect = "?"
                        End Select

                        'FIRST FIND OUT IF THERE'S ALREADY A TARGET PLANET IN THE SAME LINE
                        Call FindLine()

                        'If Planet is in the graph just add additional planets down the one column (nDay)
                        If GraphArr2(nLine, nDay) <> "....." Then
                            nLine = nLine + 1
                        End If
                        DayBefore = nDay - 1
                        If DayBefore > 0 Then
                            If GraphArr2(nLine, DayBefore) <> "....." Then
                                If UCase(GraphArr2(nLine, DayBefore)) <> VB.Left(strTPlanet, 2) & UCase$(DisplayAspect) & VB.Left(strNPlanet, 2) Then
                                    nLine = nLine + 1
                                End If
                            Else
                                LIN = nLine
                                If UCase(GraphArr2(nLine, nDay - 1)) = VB.Left(strTPlanet, 2) & UCase$(DisplayAspect) & VB.Left(strNPlanet, 2) Then
                                    LIN = nLine + 1
                                ElseIf UCase(GraphArr2(nLine + 1, nDay - 1)) = VB.Left(strTPlanet, 2) & UCase$(DisplayAspect) & VB.Left(strNPlanet, 2) Then
                                    LIN = nLine + 1
                                ElseIf UCase(GraphArr2(nLine + 2, nDay - 1)) = VB.Left(strTPlanet, 2) & UCase$(DisplayAspect) & VB.Left(strNPlanet, 2) Then
                                    LIN = nLine + 2
                                End If
                                nLine = LIN
                            End If
                        End If
                        ' With progression mode on, aspects of a planet to itself, such as Venus
                        ' to Venus, are never written.
                        If mProgressionReport = True And VB.Left(strTPlanet, 2) = VB.Left(strNPlanet, 2) Then
                            'Skip, because less exact - least important
                        Else
                            ' An outer-planet transit within 0.1 degree of exact, on either side
                            ' of the 0/360 wrap, is written in lower case; the print loop relies
                            ' on this.
                            If (OffExact < 0.1 Or OffExact > 359.9) And (strTPlanet = "JUP" Or strTPlanet = "SAT" Or strTPlanet = "URA" Or strTPlanet = "NEP" Or strTPlanet = "PLU") Then
                                ' ALTERNATE Planet 1 and Planet 2 for clarity
                                GraphArr2(nLine, nDay) = LCase$(VB.Left(strTPlanet, 2)) & DisplayAspect & LCase$(VB.Left(strNPlanet, 2))
                            Else
                                GraphArr2(nLine, nDay) = VB.Left(strTPlanet, 2) & DisplayAspect & VB.Left(strNPlanet, 2)
                            End If
                        End If

                    End If

                Next
            Next
            ' Adds one whole day through the OLE Automation date number.
            dtDateFrom = dtDateFrom.FromOADate(dtDateFrom.ToOADate + 1)
            nDay = nDay + 1

        Loop

        'Print headings
        txtHeading = Space(1) & Chr(13) & Chr(10)
        txtGraphHeading = Space(1) & Chr(13) & Chr(10)
        If mProgressionReport = True Then
            ' The heading's end date is recomputed as 91 days after strDateFrom, independent of
            ' dtDateTo.
            strDateTo = DateAdd(DateInterval.Day, 91, CDate(strDateFrom))
        End If
        txtHeading = txtHeading & Space(30) & "DAY-FOR-A-YEAR LOVE PROGRESSIONS FROM " & FullDate(strDateFrom) & " TO " & FullDate(strDateTo)

        nHeadingLength = Len(Trim$(txtHeading))

        ' Half the trimmed heading length plus 7 sets the width that spreads date, name and time;
        ' a 90-character heading gives 52.
        nCentre = CInt(Len(Trim$(txtHeading)) / 2 + 7)

        If mOrbSelection = "C" Then
            txtHeading = txtHeading & "     (" & Orb & " degree orb)" & vbCrLf
            txtGraphHeading = txtGraphHeading & "     (" & Orb & " degree orb)" & vbCrLf
        Else
            txtHeading = txtHeading & vbCrLf
            txtGraphHeading = txtGraphHeading & vbCrLf
        End If

        strDate1 = Trim$(cboBirthDay2.Text) & " " & Trim$(cboBirthMonth2.Text) & " " & Trim$(cboBirthYear2.Text)

        Try
            ' Pads the birth date to 13 characters in MMDD mode, or 10 otherwise.
            If MMDD = True Then
                If strDate1.Length < 13 Then
                    strDate1 = strDate1 & Space(13 - strDate1.Length)
                End If
            Else
                If strDate1.Length < 10 Then
                    strDate1 = strDate1 & Space(10 - strDate1.Length)
                End If
            End If
        Catch ex As Exception
            strDate1 = strDate1 & Space(4)
        End Try
        strName1 = Trim$(cboName2.Text)
        TextMargin = 30

        If cboAccuracy2.SelectedIndex < 3 Then

            If mFullOrLucky = "F" Then strName1 = " " & strName1
            'Time is 2 digits SPACE 2 digits Space am/pm
            strDate2 = Trim$(cboBirthHours2.Text) & ":" & Trim$(cboBirthMinutes2.Text) & " " & cboBirthAMPM2.Text

            Try
                If MMDD = True Then
                    If mFullOrLucky = "F" Then
                        ' Right-aligns the time to 9, 10 or 8 characters. A longer time makes
                        ' Space throw, and the Catch then prefixes two spaces.
                        strDate2 = Space(9 - strDate2.Length) & strDate2
                    Else
                        strDate2 = Space(10 - strDate2.Length) & strDate2
                    End If
                Else
                    strDate2 = Space(8 - strDate2.Length) & strDate2
                End If
            Catch ex As Exception
                strDate2 = Space(2) & strDate2
            End Try

            Try
                If MMDD = True Then
                    ' Each gap is half of nCentre minus the three lengths: nCentre 52 with lengths
                    ' 13, 10 and 9 gives 10 spaces. A negative count makes Space throw, and the
                    ' Catch falls back to 4-space gaps.
                    txtBlock = Space(TextMargin) & strDate1 & Space(CInt((nCentre - (strDate1.Length + strName1.Length + strDate2.Length)) / 2)) & strName1
                    txtBlock = txtBlock & Space(CInt((nCentre - (strDate1.Length + strName1.Length + strDate2.Length)) / 2)) & " " & strDate2 & Chr(13) & Chr(10)
                Else
                    txtBlock = Space(TextMargin) & strDate1 & Space(CInt((nCentre - (strDate1.Length + strName1.Length + strDate2.Length)) / 2)) & strName1
                    txtBlock = txtBlock & Space(CInt((nCentre - (strDate1.Length + strName1.Length + strDate2.Length)) / 2)) & strDate2 & Chr(13) & Chr(10)
                End If
            Catch ex As Exception
                txtBlock = Space(TextMargin) & strDate1 & Space(4) & strName1
                txtBlock = txtBlock & Space(4) & " " & strDate2 & Chr(13) & Chr(10)
            End Try

        Else
            strDate2 = ""
            Try
                If MMDD = True Then
                    ' Without a known time, only date and name appear, separated by nCentre less
                    ' their combined length (plus two in MMDD mode).
                    txtBlock = Space(TextMargin) & strDate1 & Space(nCentre - (strDate1.Length + strName1.Length) + 2) & strName1 & Chr(13) & Chr(10)
                Else
                    txtBlock = Space(TextMargin) & strDate1 & Space(nCentre - (strDate1.Length + strName1.Length)) & strName1 & Chr(13) & Chr(10)
                End If
            Catch ex As Exception
                txtBlock = Space(TextMargin) & strDate1 & Space(4) & strName1 & Chr(13) & Chr(10)
            End Try
        End If
        ' A block longer than the trimmed heading loses the single character at index 43. A
        ' shorter block gets spaces inserted at index 43 until the lengths match.
        If txtBlock.Length > nHeadingLength Then
            txtBlock = txtBlock.Substring(0, 43) & txtBlock.Substring(44)
        End If

        Try
            If txtBlock.Length < nHeadingLength Then
                txtBlock = txtBlock.Substring(0, 43) & Space(nHeadingLength - txtBlock.Length) & txtBlock.Substring(43)
            End If
        Catch ex As Exception
            txtBlock = txtBlock.Substring(0, 43) & Space(4) & txtBlock.Substring(43)
        End Try

        '    PRINT SUMMARY OF PEAK DAYS ONE YEAR TRANSITS
        PD = 0
L39:
        If PD > MaxRows Then GoTo Shit47

        PH = 0
        GoTo Frig44
Frig45:
        PH = PH + 1
Frig44:
        If PH >= MaxDays Then GoTo L43
        strDay = ""
        If GraphArr2(PD, PH) <> "....." And GraphArr2(PD, PH) <> "" Then

            For I = 0 To MaxDays - 1
                ' A first character from j to z (ASCII 106 to 122) marks a lower-case exact label,
                ' which is printed upper-case followed by a bar. Every cell is five characters, so
                ' each day takes six.
                If Asc(VB.Left(GraphArr2(PD, I), 1)) > 105 And Asc(VB.Left(GraphArr2(PD, I), 1)) < 123 Then
                    strDay = strDay & UCase(GraphArr2(PD, I)) & "|"
                Else
                    strDay = strDay & GraphArr2(PD, I) & " "
                End If
            Next

            intReportRows = intReportRows + 1
            ' Starting Mid at position 7 drops column 0 from each printed row.
            txtBody = txtBody & Mid(strDay, 7) & Chr(13) & Chr(10)

            GoTo L43
        End If
        GoTo Frig45
L43:
        PD = PD + 1
        GoTo L39
Shit47:

        ReportType = "L"


        Dim frmLoveProgressions As New frmLoveProgressions
        ' Because txtBody is only ever appended to, the shared text fields are cleared after
        ' display; otherwise this report would carry into the next one.
        frmLoveProgressions.txtResults.Text = txtHeading & txtBlock & Chr(13) & Chr(10) & Chr(13) & Chr(10) & txtBody

        frmLoveProgressions.Show()

        txtHeading = ""
        txtBlock = ""
        txtBody = ""
    End Sub
End Class
