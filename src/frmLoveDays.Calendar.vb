' Draws a month-style love-days calendar on pnlLoveDays from the birth details chosen on
' frmTaldeRa. It first turns the birth time and longitudes into GMT values and loads the natal
' positions. Then it steps one day at a time from dtDateFrom to dtDateTo and writes short aspect
' codes such as "VE*MA" into GraphArr, one column per day, beside a row of date labels. A second
' pass reads 63 day columns back out and, for each cell, counts Venus, Mercury, Uranus and Mars
' contacts to pick fill colours, stars and printed codes. Day numbers are drawn last. Most state
' lives in form-level fields shared with helper routines, so those helpers must run in the order
' shown.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Threading
Imports System.Globalization
Partial Public Class frmLoveDays
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every repaint and rebuilds everything from scratch, so the grid always follows the
    ''' current combo box values. Helper routines called here read and write shared fields such as
    ''' dtDateFrom, nDay, nLine, TodayArr and NatalArr.
    ''' </summary>
    Private Sub pnlLoveDays_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlLoveDays.Paint

        ' Forces en-US formatting on this thread, so the CDate, Val and date-to-string conversions
        ' below behave the same whatever the user's regional settings are.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US", False)

        Dim Font1 As Font
        Dim FontBold10 As Font
        Dim fontSmall As Font
        Dim strDayOfWeek As String
        Dim ArrAspect As Object
        Dim lngBadDayLine As Integer
        Dim StartBadDay As Integer
        Dim lngRows As Integer
        Dim r As Short
        Dim c As Short
        Dim i As Short
        Dim j As Short
        Dim shtCol As Short
        Dim intWeek As Integer
        Dim dblTransit As Double
        Dim dblNatal As Double
        Dim intPrevDay As Integer
        Dim intNewLine As Integer
        Dim TabValue As Integer
        Dim MidPt As Integer
        Dim lngVE_Planets As Integer
        Dim lngME_Planets As Integer
        Dim lngUR_DA_Planets As Integer
        Dim lngMA_OP_Planets As Integer
        Dim blnRecom As Boolean
        Dim workDate As DateTime
        Dim astrDayOfWeek As New CultureInfo("en-US", False)

        'This section deals with heading
        'Setting up headings
        astrDayOfWeek.DateTimeFormat.ShortDatePattern = "MM/dd/yy"
        ' Labels 1 and 3 show the selected month and year. Labels 2 and 4 show the month that
        ' NextMonth returns for the selected index.
        lblMonth1.Text = cboMonth.Text
        lblYear1.Text = cboYear.Text
        lblMonth2.Text = NextMonth(cboMonth.SelectedIndex)
        lblMonth4.Text = lblMonth2.Text

        ' When the next month is one of the listed first-month abbreviations, the year wraps. For
        ' example, selecting December 2023 shows the second month as the first month of 2024.
        If lblMonth2.Text = "Jan" Or lblMonth2.Text = "Gen" Or lblMonth2.Text = "Tam" Or lblMonth2.Text = "янв" Or lblMonth2.Text = "Ene" Or lblMonth2.Text = "जनव" _
                Or lblMonth2.Text = "一月" Or lblMonth2.Text = "1月" Or lblMonth2.Text = "Ιαν" Or lblMonth2.Text = "ينا" Or lblMonth2.Text = "جنو" _
                Or lblMonth2.Text = "Sty" Or lblMonth2.Text = "Ian" Or lblMonth2.Text = "яну" Or lblMonth2.Text = "1월" Or lblMonth2.Text = "জানুয়া" Then
            lblYear2.Text = Int(lblYear1.Text) + 1
            lblYear4.Text = lblYear2.Text
        Else
            lblYear2.Text = lblYear1.Text
            lblYear4.Text = lblYear2.Text
        End If
        lblMonth3.Text = cboMonth.Text
        lblYear3.Text = lblYear1.Text
        ' These sizes are for the filling pass: columns 0 to 92 and rows 0 to 68. The drawing pass
        ' later narrows them to 64 and 69.
        MaxDays = 93
        MaxRows = 68
        Try

            ' Nothing can be calculated without a birth day and year. A prompt is painted at the
            ' top left of the panel instead, and the paint stops there.
            If frmTaldeRa.cboBirthDay.Text = "" Or frmTaldeRa.cboBirthYear.Text = "" Then
                e.Graphics.DrawString("Please first select your birth details from the combo boxes!", Me.Font, Brushes.Black, 10, 10)
                Exit Sub
            End If
            intReportRows = 1
            ' ReDim without Preserve drops the previous paint's entries, so no aspect codes carry
            ' over between repaints.
            ReDim GraphArr(MaxRows + 1, MaxDays)
            If Simple = True Then ReDim SimpleArr(MaxDays)

            '******************** GET BIRTH AND TODAYS DATES ***********************************
            SignArr = "ArTaGeCnLeViLiScSgCpAqPi"
            strAspect = "  "
            ' The orb of 1 appears in the heading text only when mOrbSelection is "C".
            Orb = 1
            ' Accuracy choices 0 to 2 mark the birth time as exact. That flag later decides
            ' whether natal Moon contacts are tested.
            If frmTaldeRa.cboAccuracy.SelectedIndex < 3 Then
                AccurateTime1 = True
            Else
                AccurateTime1 = False
            End If
            GetstrBirthDates()
            ' Accuracy choices 4, 5 and 6 use fixed birth hours of 6, 18 and 12. Every other
            ' choice parses the hour and minute combos.
            If frmTaldeRa.cboAccuracy.SelectedIndex = 6 Then
                sngBirthTime = 12
            ElseIf frmTaldeRa.cboAccuracy.SelectedIndex = 4 Then
                sngBirthTime = 6
            ElseIf frmTaldeRa.cboAccuracy.SelectedIndex = 5 Then
                sngBirthTime = 18
            Else
                sngBirthTime = SingleTime(Trim(frmTaldeRa.cboBirthHours.Text) & ":" & Trim(frmTaldeRa.cboBirthMinutes.Text))
                ' Converts 12-hour input to a 0 to 24 value. PM adds 12 to hours 1 to 11, and 12
                ' AM subtracts 12, so 12:30 AM starts near 0 rather than near 12.
                If frmTaldeRa.cboBirthAMPM.Text = "PM" Then
                    If Int(CDbl(Trim(frmTaldeRa.cboBirthHours.Text))) < 12 Then
                        sngBirthTime = sngBirthTime + 12
                    End If
                ElseIf frmTaldeRa.cboBirthAMPM.Text = "AM" AndAlso Int(CDbl(Trim(frmTaldeRa.cboBirthHours.Text))) = 12 Then
                    sngBirthTime = sngBirthTime - 12
                End If
            End If
            ' Daylight-saving choice 1 takes off one hour and choice 2 takes off two, moving the
            ' time back to standard time.
            If frmTaldeRa.cboDaylightSavings.SelectedIndex = 1 Then
                sngBirthTime = sngBirthTime - 1
            ElseIf frmTaldeRa.cboDaylightSavings.SelectedIndex = 2 Then
                sngBirthTime = sngBirthTime - 2
            End If
            ' A time pushed below zero wraps into the previous day. For example, 0.5 hours minus 1
            ' gives -0.5, which becomes 23.5, and AdjustDate is called with "-" for the date.
            If sngBirthTime < 0 Then
                sngBirthTime = 24 + sngBirthTime
                AdjustDate("-")
            End If
        Catch ex As Exception
            ' Each step has its own Try block that shows a numbered message and carries on. Later
            ' steps then run with whatever values were set before the failure.
            MsgBox("*** Error 49  " & ErrorMessage & vbCrLf)
        End Try
        Try
            ' Turns degrees and minutes into decimal degrees through Option Strict Off
            ' text-to-number conversion. For example, 74 degrees 30 minutes gives 30*100/60/100 =
            ' 0.5, plus 74, which is 74.5.
            sngBirthLongitude = ((Trim(frmTaldeRa.cboBirthLongitudeMinutes.Text) * 100) / 60) / 100
            sngBirthLongitude = sngBirthLongitude + Trim(frmTaldeRa.cboBirthLongitudeDegrees.Text)
            sngCurrentLongitude = (Trim(frmTaldeRa.cboCurrentLongitudeMinutes.Text) * 100) / 60 / 100
            sngCurrentLongitude = sngCurrentLongitude + Trim(frmTaldeRa.cboCurrentLongitudeDegrees.Text)
        Catch ex As Exception
            MsgBox("*** Error 50  " & ErrorMessage & vbCrLf)
        End Try

        Try
            ' Index 0 of the east/west combo means East. Any other index is handled as West, both
            ' for the centre offset and for the GMT birth time.
            If frmTaldeRa.cboBirthEastWest.SelectedIndex = 0 Then
                SetPercentOffCentre("East")
                CalculateGMTBirthTime("East")
            Else
                SetPercentOffCentre("West")
                CalculateGMTBirthTime("West")
            End If
        Catch ex As Exception
            MsgBox("*** Error 51  " & VB.Err.Description)
        End Try

        Try
            ' Both percentages are worked out after the GMT birth time is known, because they
            ' follow CalculateGMTBirthTime in this sequence.
            CalculateGMTBirthPercent()
            CalculateGMTCurrentPercent()
        Catch ex As Exception
            MsgBox("*** Error 52  " & ErrorMessage & vbCrLf)
        End Try
        'Get the info from the ephemeris files
        Try
            ' Loads natal positions for the GMT birth date. The daily loop reads them from
            ' NatalArr.
            GetNatal(strGMTBirthDate, 1)
        Catch ex As Exception
            MsgBox("*** Error 53  " & VB.Err.Description)
        End Try

        ' The date combos are filled only when cboDay is still empty, which is normally the first
        ' paint.
        If cboDay.Items.Count = 0 Then LoadCombos()
        Try
            ' SetupDates must run before the grid is filled, because the heading row and the daily
            ' loop both start from dtDateFrom.
            SetupDates()
        Catch ex As Exception
            MsgBox("*** Error 54  " & ErrorMessage & vbCrLf)
        End Try

        'Display Column Headings
        For r = 0 To MaxRows Step 1
            ' Row 27 gets a label for each column's date. Every other cell gets the "....."
            ' placeholder, which later code reads as an empty slot.
            For c = 0 To MaxDays - 1 Step 1

                If r = 27 Then
                    ' In progression mode the label row holds years instead of dates: the birth
                    ' year plus the signed day offset of dtDateFrom from the birth date plus the
                    ' column number.
                    If mProgressionReport = True Then
                        Try
                            Dim strTestDate, strConvDate As String
                            Dim lngAddDate As Integer
                            ' Converts a known date to text and checks whether month or year comes
                            ' first, so the GMT birth date can be read in the same order.
                            strTestDate = CDate("1 Jul 1999")
                            If strTestDate.Substring(0, 1) = "7" Or strTestDate.Substring(0, 2) = "07" Then
                                strConvDate = String.Format("{0:MM/dd/yy}", CDate(strGMTBirthDate))
                            ElseIf strTestDate.Substring(0, 2) = "99" Or strTestDate.Substring(0, 4) = "1999" Then
                                ' In the year-first case, characters 7-8, 4-5 and 1-2 of
                                ' strGMTBirthDate are put in that order, separated by slashes,
                                ' before parsing.
                                strGMTBirthDate = Mid(strGMTBirthDate, 7, 2) & "/" & Mid(strGMTBirthDate, 4, 2) & "/" & Mid(strGMTBirthDate, 1, 2)
                                strConvDate = String.Format("{0:yy/MM/dd}", CDate(strGMTBirthDate))
                            Else : strConvDate = String.Format("{0:MM/dd/yy}", CDate(strGMTBirthDate))
                            End If
                            ' Both branches give the signed number of days from the birth date to
                            ' dtDateFrom. For example, a birth on 1 Jan 1980 and a start of 11 Jan
                            ' 1980 give 10, so column 0 shows "1990 " and column 3 shows "1993 ".
                            If dtDateFrom >= CDate(strConvDate) Then lngAddDate = (-1 * DateDiff(DateInterval.Day, dtDateFrom, CDate(strConvDate))) Else lngAddDate = (DateDiff(DateInterval.Day, CDate(strConvDate), dtDateFrom))
                            ' Writes the birth date back in MM/dd/yy form, so it has that shape
                            ' for any later column in this row.
                            strGMTBirthDate = String.Format("{0:MM/dd/yy}", CDate(strConvDate))
                            GraphArr(r, c) = (CInt(frmTaldeRa.cboBirthYear.Text) + lngAddDate + c) & " "
                        Catch ex As Exception : MsgBox("*** Error 55  " & ErrorMessage & vbCrLf)
                        End Try

                    Else
                        ' Labels are zero-padded to two digits. In MMDD mode 3 July becomes
                        ' "07/03"; otherwise it becomes "03/07". The drawing passes later split
                        ' these labels at the slash.
                        If MMDD = True Then
                            Try
                                ' Column c's date is dtDateFrom plus c days, worked out through
                                ' the OLE Automation day number.
                                workDate = Convert.ToDateTime(DateTime.FromOADate(dtDateFrom.ToOADate + c))
                                If workDate.Month < 10 Then
                                    If workDate.Day < 10 Then
                                        GraphArr(r, c) = "0" & workDate.Month & "/" & "0" & workDate.Day
                                    Else
                                        GraphArr(r, c) = "0" & workDate.Month & "/" & workDate.Day
                                    End If
                                Else
                                    If workDate.Day < 10 Then
                                        GraphArr(r, c) = workDate.Month & "/" & "0" & workDate.Day
                                    Else
                                        GraphArr(r, c) = workDate.Month & "/" & workDate.Day
                                    End If
                                End If
                            Catch
                                MsgBox("*** Error 56  " & ErrorMessage & vbCrLf)
                            End Try
                        Else
                            Try
                                workDate = Convert.ToDateTime(DateTime.FromOADate(dtDateFrom.ToOADate + c))
                                If workDate.Day < 10 Then
                                    If workDate.Month < 10 Then
                                        GraphArr(r, c) = "0" & workDate.Day & "/" & "0" & workDate.Month
                                    Else
                                        GraphArr(r, c) = "0" & workDate.Day & "/" & workDate.Month
                                    End If
                                Else
                                    If workDate.Month < 10 Then
                                        GraphArr(r, c) = workDate.Day & "/" & "0" & workDate.Month
                                    Else
                                        GraphArr(r, c) = workDate.Day & "/" & workDate.Month
                                    End If
                                End If
                            Catch
                                MsgBox("*** Error 57  " & ErrorMessage & vbCrLf)
                            End Try
                        End If
                        ' Swaps any dash for a slash, so the labels can be split on "/" further
                        ' down.
                        GraphArr(r, c) = Replace(GraphArr(r, c), "-", "/")
                    End If
                Else
                    GraphArr(r, c) = "....."
                End If
            Next c
        Next r

        '**************************************************************************************
        'This loop is starting from the chart start date
        StopRun = False
        ' nDay is the GraphArr column for the day being scanned. dtDateFrom itself moves forward
        ' in the loop, so when the loop ends it is one day past dtDateTo and nDay equals the
        ' number of days processed.
        nDay = 0
        Do While dtDateFrom <= dtDateTo
            ' StopRun is checked straight after GetToday, so a stop request ends the paint before
            ' that day's aspects are scanned.
            GetToday()
            If StopRun = True Then Exit Sub

            'Set up 9 aspects +IN day
            '*******************************************************************************
            'CHECK ASPECT PAIRS, GET FIRST PLANET
            For i = 20 To 182 Step 17
                ' Transit and natal positions are fixed-width records 17 characters apart, at
                ' offsets 20, 37 and so on up to 173, which is ten each. Each record holds a
                ' 6-character degree value here and a 3-character planet code 11 characters
                ' earlier.
                dblTransit = Val(Mid$(TodayArr, i, 6))
                For j = 20 To 186 Step 17
                    dblNatal = Val(Mid$(NatalArr, j, 6))
                    ' DegreeDiff is the absolute gap between the two positions, whichever of them
                    ' is larger.
                    If dblNatal > dblTransit Then : DegreeDiff = dblNatal - dblTransit
                    Else : DegreeDiff = dblTransit - dblNatal

                    End If

                    'GET SECOND PLANET, SIGN
                    strTPlanet = Mid$(TodayArr, i - 11, 3)
                    strNPlanet = Mid$(NatalArr, j - 11, 3)
                    ' An empty planet code ends the natal scan for this transit planet only. The
                    ' outer loop carries on with the next transit record.
                    If strTPlanet = "" Or strNPlanet = "" Then
                        Exit For
                    End If
                    ' Reset before each pair, so if strAspect is still blank after the test, the
                    ' pair writes nothing.
                    strAspect = "  "

                    'GET DIFFERENCE BETWEEN TRANSIT OR PROGRESSED AND NATA DEGREES SEARCHING FOR ASPECT
                    If strTPlanet <> "MOO" Then
                        If Not (strNPlanet = "MOO" And AccurateTime1 = False) Then GetAspect()
                    End If

                    'GET THE RIGHT GLYPH DEPENDING ON ASPECT AND FLAG WHETHER IT IS A BAD DAY

                    If strAspect <> "  " Then       '*** REMEMBER T and S IGNORE MOON
                        ' Maps each two-letter aspect code to the one-character glyph used in the
                        ' cell codes. Any code not listed shows as "?".
                        Select Case strAspect
                            Case "SX" : DisplayAspect = "*"
                            Case "TR" : DisplayAspect = "t"
                            Case "CO" : DisplayAspect = "c"
                            Case "SQ" : DisplayAspect = "s"
                            Case "OP" : DisplayAspect = "o"
                            Case "S+" : DisplayAspect = "+"
                            Case "S-" : DisplayAspect = "-"
                            Case "IN" : DisplayAspect = "i"
                            Case Else : DisplayAspect = "?"
                        End Select
                        ' FindLine picks nLine, the row for this pair. If that row is already
                        ' taken on this day, the next row down is used.
                        FindLine()
                        If GraphArr(nLine, nDay) <> "....." Then 'nDay has begun to increase by 1 each time strange
                            nLine += 1
                        End If

                        'Dont put the same info on different lines        
                        intPrevDay = nDay - 1
                        If intPrevDay > 0 Then
                            If GraphArr(nLine, intPrevDay) <> "....." Then
                                If UCase(GraphArr(nLine, intPrevDay)) <> (Strings.Left(strTPlanet, 2) & UCase(DisplayAspect) & Strings.Left(strNPlanet, 2)) Then nLine += 1
                            Else
                                intNewLine = nLine
                                If GraphArr(nLine, nDay - 1) = (Strings.Left(strTPlanet, 2) & DisplayAspect & Strings.Left(strNPlanet, 2)) Then
                                    intNewLine = nLine + 1
                                ElseIf GraphArr(nLine + 1, nDay - 1) = (Strings.Left(strTPlanet, 2) & DisplayAspect & Strings.Left(strNPlanet, 2)) Then
                                    intNewLine = nLine + 1
                                ElseIf GraphArr(nLine + 2, nDay - 1) = (Strings.Left(strTPlanet, 2) & DisplayAspect & Strings.Left(strNPlanet, 2)) Then
                                    intNewLine = nLine + 2
                                End If
                                nLine = intNewLine
                            End If
                        End If
                        ' Continue For skips to the next natal record, so nothing is written for
                        ' this pair.
                        If mProgressionReport = True And Strings.Left(strTPlanet, 2) = Strings.Left(strNPlanet, 2) Then Continue For 'ME V MC should not combine
                        ' Jupiter to Pluto transits within 0.1 degrees of exact are written in
                        ' lower case, for example "ju*ve" instead of "JU*VE". The counting pass
                        ' uppercases the code again, so both forms are counted alike.
                        If (OffExact < 0.1 Or OffExact > 359.9) And (strTPlanet = "JUP" Or strTPlanet = "SAT" Or strTPlanet = "URA" Or strTPlanet = "NEP" Or strTPlanet = "PLU") Then
                            GraphArr(nLine, nDay) = LCase(Strings.Left(strTPlanet, 2)) & DisplayAspect & LCase(Strings.Left(strNPlanet, 2))
                        Else
                            GraphArr(nLine, nDay) = Strings.Left(strTPlanet, 2) & DisplayAspect & Strings.Left(strNPlanet, 2)
                        End If
                    End If
                Next
            Next

            ' Moves to the next day; nDay keeps step with it as the column index.
            dtDateFrom = DateTime.FromOADate(dtDateFrom.ToOADate + 1)
            nDay += 1

        Loop

        ' Both headings start with a line holding a single space.
        txtHeading = Space(1) & VB.vbCrLf : txtGraphHeading = Space(1) & VB.vbCrLf   'sets first line of header to a space

        'Set headings for graph
        If mProgressionReport = True Then   'so it is written the same as above
            ' In progression mode the heading's end date is 18 days after strDateFrom. In simple
            ' non-graphics mode it is 62 days after.
            strDateTo = CStr(DateAdd(DateInterval.Day, 18, CDate(strDateFrom)))
        End If

        If Simple = True And mGraphics = False Then strDateTo = CStr(DateAdd(DateInterval.Day, 62, CDate(strDateFrom)))
        txtGraphHeading = txtGraphHeading & Space(30) & "LOVE DAYS FROM " & FullDate(strDateFrom) & " TO " & FullDate(strDateTo)

        ' TabValue is the trimmed heading length and MidPt is half of it plus 7. For example, a
        ' 60-character heading gives MidPt 37, which sets the gaps in the name line.
        TabValue = Len(Trim(txtGraphHeading)) : MidPt = (Len(Trim(txtGraphHeading)) / 2) + 7
        If mOrbSelection = "C" Then
            txtHeading &= "     (" & Orb & " degree orb)" & vbCrLf
            txtGraphHeading &= "     (" & Orb & " degree orb)" & vbCrLf
        Else : txtHeading &= vbCrLf : txtGraphHeading &= vbCrLf
        End If
        ' The birth-date text is padded to a fixed width, so the name lines up. MMDD mode pads to
        ' 13 characters, or adds four spaces at 14 or more; the other mode pads to 10.
        Dim strD As String = Trim(frmTaldeRa.cboBirthDay.Text) & " " & Trim(frmTaldeRa.cboBirthMonth.Text) & " " & Trim(frmTaldeRa.cboBirthYear.Text)
        If MMDD = True Then
            If strD.Length > 12 Then
                If strD.Length < 14 Then
                    strD &= Space(13 - strD.Length)
                Else : strD &= Space(4)
                End If
            Else : strD &= Space(13 - strD.Length)
            End If
        Else
            If strD.Length < 10 Then strD &= Space(10 - strD.Length)
        End If
        Dim strName As String = Trim(frmTaldeRa.cboName.Text)   'get name from name combobox (not necessarily in database)
        ' shtCol is reused here as the left indent of the name line: 25 characters for
        ' progressions and 30 otherwise.
        If mProgressionReport = True Then
            shtCol = 25
        Else : shtCol = 30
        End If
        If mFullOrLucky = "F" Then strName = " " & strName
        ' Right-aligns the birth time to 9 or 10 characters in MMDD mode and to 8 otherwise.
        Dim strTime As String = Trim(frmTaldeRa.cboBirthHours.Text) & ":" & Trim(frmTaldeRa.cboBirthMinutes.Text) & " " & frmTaldeRa.cboBirthAMPM.Text
        If MMDD = True Then
            If mFullOrLucky = "F" Then
                strTime = Space(9 - strTime.Length) & strTime
            Else
                strTime = Space(10 - strTime.Length) & strTime
            End If
        Else : strTime = Space(8 - strTime.Length) & strTime
        End If

        ' Only accuracy choices 0 to 2 put the birth time on the name line. Other choices show the
        ' date and name only.
        If frmTaldeRa.cboAccuracy.SelectedIndex < 3 Then
            If mFullOrLucky = "F" Then strName = " " & strName
            strTime = Trim(frmTaldeRa.cboBirthHours.Text) & ":" & Trim(frmTaldeRa.cboBirthMinutes.Text) & " " & frmTaldeRa.cboBirthAMPM.Text
            Try
                If MMDD = True Then
                    If mFullOrLucky = "F" Then
                        strTime = Space(9 - strTime.Length) & strTime
                    Else
                        strTime = Space(10 - strTime.Length) & strTime
                    End If
                Else
                    strTime = Space(8 - strTime.Length) & strTime
                End If
            Catch : End Try
            Try
                If MMDD = True Then
                    ' The spare width, MidPt minus the three text lengths, is split in half on
                    ' each side of the name. If that width is negative, Space throws, and the
                    ' Catch falls back to fixed four-space gaps.
                    txtBlock = Space(shtCol) & strD & Space((MidPt - (strD.Length + strName.Length + strTime.Length)) / 2) & strName
                    txtBlock = txtBlock & Space((MidPt - (strD.Length + strName.Length + strTime.Length)) / 2) & " " & strTime & vbCrLf
                Else

                    txtBlock = Space(shtCol) & strD & Space((MidPt - (strD.Length + strName.Length + strTime.Length)) / 2) & strName
                    txtBlock &= Space((MidPt - (strD.Length + strName.Length + strTime.Length)) / 2) & strTime & vbCrLf

                End If
            Catch
                txtBlock = Space(shtCol) & strD & Space(4) & strName
                txtBlock &= Space(4) & " " & strTime & vbCrLf
            End Try
        Else
            strTime = ""
            Try
                If MMDD = True Then
                    txtBlock = Space(shtCol) & strD & Space(MidPt - (strD.Length + strName.Length) + 2) & strName & vbCrLf
                Else
                    txtBlock = Space(shtCol) & strD & Space(MidPt - (strD.Length + strName.Length)) & strName & vbCrLf
                End If
            Catch
                txtBlock = Space(shtCol) & strD & Space(4) & strName & vbCrLf
            End Try
        End If

        ' Compares the name line with TabValue and either removes the character at index 43 or
        ' inserts four spaces there.
        If txtBlock.Length > TabValue Then txtBlock = txtBlock.Substring(0, 43) & txtBlock.Substring(44) 'remove extra space
        If txtBlock.Length < TabValue Then
            Try
                txtBlock = txtBlock.Substring(0, 43) & Space(4) & txtBlock.Substring(43)    'insert extra space
            Catch
            End Try
        End If
        'Do the graph for all days of the month
        Font1 = New Font("Arial", 8, FontStyle.Regular)
        FontBold10 = New Font("Arial", 9, FontStyle.Regular)
        fontSmall = New Font("Arial Condensed", 5, FontStyle.Regular)
        lngRows = 0

        strDayOfWeek = ""
        StartBadDay = 64
        r = 0
        ' The date-label row is the first row whose column-0 cell starts with 0 to 3. If none is
        ' found, r finishes at MaxRows, which is above 62, and error 58 is shown.
        For r = 0 To MaxRows - 1 Step 1
            If Strings.Left(GraphArr(r, 0), 1) = "0" Or Strings.Left(GraphArr(r, 0), 1) = "1" Or Strings.Left(GraphArr(r, 0), 1) = "2" Or Strings.Left(GraphArr(r, 0), 1) = "3" Then
                lngBadDayLine = r
                Exit For
            End If
        Next
        If r > 62 Then

            MsgBox("*** Error 58  " & ErrorMessage & vbCrLf)

        End If

        'Setup initial dates across the top
        c = 1 : shtCol = 2 : intWeek = 2

        Do While c < 8

            ' The label from row lngBadDayLine is split with the year of the column's date. For
            ' example, "07/03" plus "/2024" gives 3 July 2024 in MMDD mode. Columns 1 to 7 give the
            ' weekday headings at x = c*60+37.
            StoreAspect = GraphArr(lngBadDayLine, c) & "/" & dtDateFrom.AddDays(c - nDay).Year

            Dim strSplitArr() As String = StoreAspect.Split("/"c)
            Dim dtDay As DateTime
            ' Progression labels are years, so the weekday comes straight from the date. MMDD
            ' labels split as month/day/year, and the others split as day/month/year.
            If mProgressionReport Then
                dtDay = dtDateFrom.AddDays(c - nDay)
            ElseIf MMDD = True Then
                dtDay = New DateTime(CInt(strSplitArr(2)), CInt(strSplitArr(0)), CInt(strSplitArr(1)))
            Else
                dtDay = New DateTime(CInt(strSplitArr(2)), CInt(strSplitArr(1)), CInt(strSplitArr(0)))
            End If
            ' The English weekday enum name is passed to GetDayOfWeek, and its result is drawn as
            ' the column heading.
            strDayOfWeek = GetDayOfWeek(dtDay.DayOfWeek.ToString)

            e.Graphics.DrawString(strDayOfWeek, Font1, Brushes.Black, c * 60 + 37, 45)
            c += 1
            intWeek += 1
        Loop
        ' When Saturn is 1, the method calls Purchase, shows PlutoDays (at least 0) in
        ' lblSaturnOrb, and stops before any day cells are drawn.
        If Saturn = 1 Then  'This is Saturn's BadDaysArr
            Purchase()
            If PlutoDays < 0 Then
                lblSaturnOrb.Text = "0"
            Else
                lblSaturnOrb.Text = PlutoDays
            End If
            Font1.Dispose() : FontBold10.Dispose() : fontSmall.Dispose()
            Exit Sub
        End If
        Dim PastCount As Integer = 0
        Dim intBadCount As Integer = 0
        Dim strAstroView As String = ""
        Dim strFirstTwo As String = ""
        Dim strMiddle As String = ""
        Dim strLastTwo As String = ""
        Dim lngCount As Integer = 0
        Dim intAspect As Integer = 0
        ' ArrAspect collects the printable aspect codes for one day and is emptied again after
        ' each day.
        ReDim ArrAspect(0)
        ' The drawing pass covers columns 1 to 63 as nine weeks of seven days, reading rows up to
        ' 68.
        MaxDays = 64
        MaxRows = 69
        'r is for the strings to print from the rows, c for the day number

        r = 0
        c = 1
        shtCol = 1
        intWeek = 1
        For c = 1 To MaxDays - 1 Step 1
            lngVE_Planets = 0
            lngME_Planets = 0
            lngUR_DA_Planets = 0
            lngMA_OP_Planets = 0
            intBadCount = 0
            PastCount = 0
            lngCount = 0
            ' "For r = r" starts from whatever r holds. That is 0 for the first day and 1
            ' afterwards, because r is set back to 1 at the end of each day.
            For r = r To MaxRows - 1 Step 1
                blnRecom = False
                strAstroView = GraphArr(r, c)
                ' Each cell code is split into a 2-letter transit planet, a 1-character glyph and
                ' a 2-letter natal planet. Uppercasing makes the lower-case exact codes count the
                ' same as the others.
                strFirstTwo = UCase(Mid(strAstroView, 1, 2))
                strMiddle = UCase(Mid(strAstroView, 3, 1))
                strLastTwo = UCase(Mid(strAstroView, 4, 2))
                'for checking recommended planets note will arrangements of events, those that are recommended with PLUTO, JUPITER and TRANSIT
                'are not listed specifically as they fit into the aspect formation of those that are so this portion 
                'will capture them and bring them up for display
                If strFirstTwo = "ME" Then
                    ' The four tallies count sextiles, trines and conjunctions that involve
                    ' Mercury, Venus, Uranus or Mars. Conjunctions with SA, NE or PL are left out
                    ' of the Mercury and Venus counts.
                    If strMiddle = "*" Or strMiddle = "T" Then
                        lngME_Planets = lngME_Planets + 1
                        If strNPlanet = "UR" Then lngUR_DA_Planets = lngUR_DA_Planets + 1
                    End If
                    If strMiddle = "C" And (strLastTwo <> "SA" And strLastTwo <> "NE" And strLastTwo <> "PL") Then lngME_Planets = lngME_Planets + 1
                    If (strMiddle = "*" Or strMiddle = "T" Or strMiddle = "C") And strLastTwo = "UR" Then lngUR_DA_Planets = lngUR_DA_Planets + 1
                End If
                If strLastTwo = "ME" Then
                    If (strMiddle = "*" Or strMiddle = "T") And strFirstTwo <> "ME" Then lngME_Planets = lngME_Planets + 1
                    If strMiddle = "C" And (strFirstTwo <> "ME" And strFirstTwo <> "SA" And strFirstTwo <> "NE" And strFirstTwo <> "PL") Then lngME_Planets = lngME_Planets + 1
                    If (strMiddle = "*" Or strMiddle = "T" Or strMiddle = "C") And strFirstTwo = "UR" Then lngUR_DA_Planets = lngUR_DA_Planets + 1
                End If
                If strFirstTwo = "VE" Then
                    If strMiddle = "*" Or strMiddle = "T" Then lngVE_Planets = lngVE_Planets + 1
                    If strMiddle = "C" And (strLastTwo <> "SA" And strLastTwo <> "NE" And strLastTwo <> "PL") Then lngVE_Planets = lngVE_Planets + 1
                    If (strMiddle = "*" Or strMiddle = "T" Or strMiddle = "C") And strLastTwo = "MA" Then lngMA_OP_Planets = lngMA_OP_Planets + 1
                    If strMiddle = "C" And strLastTwo = "UR" Then lngUR_DA_Planets = lngUR_DA_Planets + 1
                End If
                If strLastTwo = "VE" Then
                    If (strMiddle = "*" Or strMiddle = "T") And strFirstTwo <> "VE" Then lngVE_Planets = lngVE_Planets + 1
                    If strMiddle = "C" And (strFirstTwo = "SU" Or strFirstTwo = "MO" Or strFirstTwo = "ME" Or strFirstTwo = "JU" Or strFirstTwo = "UR" Or strFirstTwo = "PL") Then lngVE_Planets = lngVE_Planets + 1
                    If (strMiddle = "C" Or strMiddle = "*" Or strMiddle = "T") And strFirstTwo = "UR" Then lngUR_DA_Planets = lngUR_DA_Planets + 1
                    If (strMiddle = "C" Or strMiddle = "*" Or strMiddle = "T") And strFirstTwo = "MA" Then lngMA_OP_Planets = lngMA_OP_Planets + 1
                End If
                If strFirstTwo = "MA" Then
                    If (strMiddle = "*" Or strMiddle = "T") And strLastTwo = "SU" Then lngMA_OP_Planets = lngMA_OP_Planets + 1
                    If (strMiddle = "*" Or strMiddle = "T") And strLastTwo = "VE" Then lngMA_OP_Planets = lngMA_OP_Planets + 1
                    If (strMiddle = "*" Or strMiddle = "T") And strLastTwo = "UR" Then lngUR_DA_Planets = lngUR_DA_Planets + 1
                End If
                ' GetBadCount scores each cell. Any positive total marks the day as bad, and bad
                ' days get no colour or stars when Recommended is on.
                PastCount = GetBadCount(GraphArr(r, c))
                If PastCount > 0 Then intBadCount += PastCount
                ' Placeholder cells start with ".." and are skipped, so only real aspect codes
                ' reach the printed list.
                If strFirstTwo <> ".." Then
                    If (strMiddle = "*") Or (UCase(strMiddle) = "T") Or (UCase(strMiddle) = "C") And (strFirstTwo <> "SA") And (strLastTwo <> "SA") Then
                        ReDim Preserve ArrAspect(lngCount)
                        ArrAspect(lngCount) = Mid(strFirstTwo, 1, 2) & LCase(strMiddle) & Mid(strLastTwo, 1, 2)
                        lngCount += 1
                    End If
                End If
            Next

            'This is one page per month for r=1 to 63 (adjusted start date)
            If Recommended = False Or (Recommended = True And intBadCount = 0) Then
                ' Cell background priority is Mars (Tomato), then Uranus (Violet), then Venus
                ' (LightPink), then Mercury (PaleTurquoise). Lower-priority tallies become
                ' 10-pixel-high bars, 10 pixels wide per count, stacked from the top. For example,
                ' Mars 1, Venus 2 and Mercury 1 give a tomato cell, a 20-pixel pink bar, and a
                ' 10-pixel turquoise bar below it.
                If lngMA_OP_Planets > 0 Then
                    ' A day cell starts at x = shtCol*60+22 and y = intWeek*40+32 and is 57 by 37
                    ' pixels.
                    e.Graphics.FillRectangle(Brushes.Tomato, shtCol * 60 + 22, intWeek * 40 + 32, 57, 37)
                    If lngUR_DA_Planets > 0 Then
                        e.Graphics.FillRectangle(Brushes.Violet, shtCol * 60 + 22, intWeek * 40 + 32, lngUR_DA_Planets * 10, 10)
                        If lngVE_Planets > 0 Then
                            e.Graphics.FillRectangle(Brushes.Pink, shtCol * 60 + 22, intWeek * 40 + 42, lngVE_Planets * 10, 10)
                            If lngME_Planets > 0 Then
                                e.Graphics.FillRectangle(Brushes.PaleTurquoise, shtCol * 60 + 22, intWeek * 40 + 52, lngME_Planets * 10, 10)
                            End If
                        End If
                    Else
                        If lngVE_Planets > 0 Then
                            e.Graphics.FillRectangle(Brushes.Pink, shtCol * 60 + 22, intWeek * 40 + 32, lngVE_Planets * 10, 10)
                            If lngME_Planets > 0 Then
                                e.Graphics.FillRectangle(Brushes.PaleTurquoise, shtCol * 60 + 22, intWeek * 40 + 42, lngME_Planets * 10, 10)
                            End If
                        Else
                            If lngME_Planets > 0 Then
                                e.Graphics.FillRectangle(Brushes.PaleTurquoise, shtCol * 60 + 22, intWeek * 40 + 32, lngME_Planets * 10, 10)
                            End If
                        End If
                    End If
                Else
                    If lngUR_DA_Planets > 0 Then
                        e.Graphics.FillRectangle(Brushes.Violet, shtCol * 60 + 22, intWeek * 40 + 32, 57, 37)
                        If lngVE_Planets > 0 Then
                            e.Graphics.FillRectangle(Brushes.Pink, shtCol * 60 + 22, intWeek * 40 + 32, lngVE_Planets * 10, 10)
                            If lngME_Planets > 0 Then
                                e.Graphics.FillRectangle(Brushes.PaleTurquoise, shtCol * 60 + 22, intWeek * 40 + 42, lngME_Planets * 10, 10)
                            End If
                        Else
                            If lngME_Planets > 0 Then
                                e.Graphics.FillRectangle(Brushes.PaleTurquoise, shtCol * 60 + 22, intWeek * 40 + 32, lngME_Planets * 10, 10)
                            End If
                        End If
                    Else
                        If lngVE_Planets > 0 Then
                            e.Graphics.FillRectangle(Brushes.LightPink, shtCol * 60 + 22, intWeek * 40 + 32, 57, 37)
                            If lngME_Planets > 0 Then
                                e.Graphics.FillRectangle(Brushes.PaleTurquoise, shtCol * 60 + 22, intWeek * 40 + 32, lngME_Planets * 10, 10)
                            End If
                        Else
                            If lngME_Planets > 0 Then
                                e.Graphics.FillRectangle(Brushes.PaleTurquoise, shtCol * 60 + 22, intWeek * 40 + 32, 57, 37)
                            End If
                        End If
                    End If
                End If
                ' Stars need Recommended, no bad score, and some tally above 1. Three stars are
                ' drawn when a tally is above 3 or the sum is above 6, two when a tally is above 2
                ' or the sum is above 5, and one otherwise. For example, Venus 3 and Mercury 2
                ' give two stars.
                If (lngMA_OP_Planets > 1 Or lngUR_DA_Planets > 1 Or lngVE_Planets > 1 Or lngME_Planets > 1) And (intBadCount = 0) And Recommended = True Then
                    blnRecom = True
                    If (lngVE_Planets > 3) Or (lngME_Planets > 3) Or (lngUR_DA_Planets > 3) Or (lngMA_OP_Planets > 3) Or (lngVE_Planets + lngME_Planets + lngUR_DA_Planets + lngMA_OP_Planets > 6) Then
                        e.Graphics.DrawImage(My.Resources.star0, shtCol * 60 + 28, intWeek * 40 + 45)
                        e.Graphics.DrawImage(My.Resources.star0, shtCol * 60 + 42, intWeek * 40 + 45)
                        e.Graphics.DrawImage(My.Resources.star0, shtCol * 60 + 56, intWeek * 40 + 45)
                    ElseIf (lngVE_Planets > 2) Or (lngME_Planets > 2) Or (lngUR_DA_Planets > 2) Or (lngMA_OP_Planets > 2) Or (lngVE_Planets + lngME_Planets + lngUR_DA_Planets + lngMA_OP_Planets > 5) Then
                        e.Graphics.DrawImage(My.Resources.star0, shtCol * 60 + 35, intWeek * 40 + 45)
                        e.Graphics.DrawImage(My.Resources.star0, shtCol * 60 + 49, intWeek * 40 + 45)
                    Else
                        e.Graphics.DrawImage(My.Resources.star0, shtCol * 60 + 42, intWeek * 40 + 45)
                    End If
                End If
            End If

            'PRINT ASPECT, ASPECTS  ORDER TO BE PARTIAL,EXACT
            If chkAspects.Checked = True Then
                ' Codes at indexes 0 to 5 are printed in the right half of the cell, each 6 pixels
                ' higher than the one before. Indexes above 5 go in the left half. For example,
                ' index 7 sits 38+61-42 = 57 pixels below the week row's top.
                intAspect = UBound(ArrAspect)
                If intAspect > 5 Then
                    For intAspect = intAspect To 0 Step -1
                        If intAspect > 5 Then
                            e.Graphics.DrawString(ArrAspect(intAspect), fontSmall, Brushes.Black, shtCol * 60 + 24, intWeek * 40 + 38 + (61 - intAspect * 6))
                        Else : e.Graphics.DrawString(ArrAspect(intAspect), fontSmall, Brushes.Black, shtCol * 60 + 55, intWeek * 40 + 38 + (25 - intAspect * 6))
                        End If
                    Next
                Else
                    For intAspect = intAspect To 0 Step -1
                        e.Graphics.DrawString(ArrAspect(intAspect), fontSmall, Brushes.Black, shtCol * 60 + 55, intWeek * 40 + 38 + (25 - intAspect * 6))
                    Next

                End If

            End If
            If Recommended = True Then
                ' Days with more than five listed aspects and no bad score get stars here only if
                ' the tally test above drew none. Two stars are drawn when more than seven aspects
                ' are listed.
                If UBound(ArrAspect) > 4 And intBadCount = 0 And blnRecom = False Then
                    If UBound(ArrAspect) > 6 Then
                        e.Graphics.DrawImage(My.Resources.star0, shtCol * 60 + 35, intWeek * 40 + 45)
                        e.Graphics.DrawImage(My.Resources.star0, shtCol * 60 + 49, intWeek * 40 + 45)
                    Else
                        e.Graphics.DrawImage(My.Resources.star0, shtCol * 60 + 42, intWeek * 40 + 45)
                    End If
                End If
            End If
            ReDim ArrAspect(0)

            ' Moves to the next column. When shtCol reaches 8, it goes back to 1 and the next week
            ' row starts.
            shtCol += 1
            If shtCol / 8 = Int(shtCol / 8) Then
                shtCol = 1
                intWeek += 1
            End If
            r = 1           'Restart data from line  to recreate all dates for the next month

        Next c 'c is the day number
        '***********************************************************************************
        r = MaxRows + 1         'got around MaxRows problem so as not to require different dimensions for Arr, StoreLine

        c = 1                   'setting day back to 1
        shtCol = 1
        intWeek = 1
        ' Draws the day number over each of the 63 cells. MMDD labels give characters 4-5 ("07/03"
        ' shows "03"), and the others give characters 1-2.
        Do While c < 64
            If MMDD = True Then
                e.Graphics.DrawString(Mid(GraphArr(lngBadDayLine, c), 4, 2), Font1, Brushes.Black, shtCol * 60 + 42, intWeek * 40 + 30)
            Else
                e.Graphics.DrawString(Mid(GraphArr(lngBadDayLine, c), 1, 2), Font1, Brushes.Black, shtCol * 60 + 42, intWeek * 40 + 30)
            End If
            c += 1
            shtCol += 1
            If shtCol / 8 = Int(shtCol / 8) Then
                shtCol = 1
                intWeek += 1
            End If
        Loop
        ' Disposes the fonts created for drawing, because they are made anew on every paint.
        Font1.Dispose() : FontBold10.Dispose() : fontSmall.Dispose()

    End Sub
End Class
