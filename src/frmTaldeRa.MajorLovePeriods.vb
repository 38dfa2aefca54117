' Builds a day-for-a-year love progressions report for the person on this form and shows it in a
' new frmLoveProgressions window. The one handler reads birth date, time, daylight saving and
' longitude from the combo boxes into shared form fields and converts them to GMT. It then loads
' the natal chart and walks one day at a time from dtDateFrom to dtDateTo, calling GetToday for
' each day's positions and GetAspect for pairs that involve Venus. Each hit is written into the
' shared GraphArr grid, with one column per day and one row per running pair. The grid is then
' flattened into txtBody under a centred heading and name block. mProgressionReport stays True for
' the whole run and is cleared at the end, together with the text buffers.
Imports System.Globalization
Imports System.Threading

Partial Public Class frmTaldeRa
    Inherits System.Windows.Forms.Form

#Region "Declarations and Constructors"
    Public Sub btnMajor1_Click()
        ' Sets US culture on the current thread, so the CDate calls, String.Format calls and
        ' implicit date-to-string conversions below all read and print dates month first.
        Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US", False)
        Dim dtfi As CultureInfo = New System.Globalization.CultureInfo("en-US", False)
        dtfi.DateTimeFormat.ShortDatePattern = "MM/dd/yy"

        ' let the whole world know we are doing a Progressions Report in the local routines
        mProgressionReport = True

        ' just in case GetMajorAspects() does not find a planet/planet date and called a new one
        ' refer to a different MaxDays setting; want a new one to find the old one.
        MaxDays = 93
        MaxRows = 68

        'MideVo Tracker starts looking at day dtDateFrom
        Dim lngLength As Integer, lngCenter As Integer
        Dim Col As Short, Row As Short, Ln As frmLoveProgressions
        Dim OutPut As String, SignPortion As String, SignPortion2 As String, Aspect As Short
        Dim TodayDegrees As Double, NatalDegrees As Double, Pos As Integer

        ' second indication in frmTaldeRa that we really want the boy and the girl names
        ' otherwise it is the action button Click coming from the Browse form.
        If cboName.Text = cboName2.Text Then ReadDefaults("")

        ' Errors in this block are reported, and later steps still run on whatever values were
        ' already set.
        Try

            ' 02/20/16
            intReportRows = 1

            ' With MaxRows at 68 and MaxDays at 93, the grid gets indices 0 to 69 by 0 to 93. The
            ' loops use rows 0 to 68 and columns 0 to 92, one column per day counted by nDay.
            ReDim GraphArr(MaxRows + 1, MaxDays)
            ' Twelve two-letter codes packed into one 24-character string and kept in the shared
            ' SignArr.
            SignArr = "ArTaGeCnLeViLiScSgCpAqPi"
            strAspect = "  "
            ' mProgressionReport was set True just above, so the first test always passes here and
            ' Orb is 1 for this report.
            If mOrbSelection = "1" Or mProgressionReport Then Orb = 1 Else If mOrbSelection = "2" Then Orb = 2 Else Orb = CustomOrb
            ' Only the first three accuracy choices count as a known birth time. The same test
            ' later decides whether the time is printed in the name block.
            If cboAccuracy.SelectedIndex < 3 Then AccurateTime1 = True Else AccurateTime1 = False
            ThisPerson = 1

            ' added 09/01/06
            GetstrBirthDates(1)

            ' Accuracy choice 6 uses noon, so the typed hour and minute are ignored.
            If cboAccuracy.SelectedIndex = 6 Then
                sngBirthTime = 12
            Else
                sngBirthTime = SingleTime(Trim(cboBirthHours.Text) & ":" & Trim(cboBirthMinutes.Text))
            End If
            ' Converts to a 24-hour value: a PM hour below 12 gets 12 added. A 12 AM time gets 12
            ' taken off, so 12:15 AM lands just after midnight, unless the noon default is in use.
            If cboBirthAMPM.Text = "PM" Then If Int(CDbl(Trim(cboBirthHours.Text))) < 12 Then sngBirthTime = sngBirthTime + 12
            If cboBirthAMPM.Text = "AM" And cboAccuracy.SelectedIndex <> 6 Then If Int(CDbl(Trim(cboBirthHours.Text))) = 12 Then sngBirthTime = sngBirthTime - 12

            ' Daylight choice 1 takes one hour off and choice 2 takes two.
            If cboDaylightSavings.SelectedIndex = 1 Then
                ' 06/22/13
                sngBirthTime = sngBirthTime - 1   ' 06/22/13

            Else
                ' 06/22/13
                If cboDaylightSavings.SelectedIndex = 2 Then
                    ' 06/22/13
                    sngBirthTime = sngBirthTime - 2   ' 06/22/13
                End If
            End If
            ' Wraps a negative time into the previous day: -1.5 becomes 22.5, and AdjustDate("-")
            ' moves the date back to match.
            If sngBirthTime < 0 Then sngBirthTime = 24 + sngBirthTime : AdjustDate("-")
        Catch ex As Exception
            DisplayError(ex)
        End Try
        Try
            ' 02/20/16
            sngBirthLongitude = Trim(cboBirthLongitudeMinutes.Text) * 100 / 60 / 100
            sngBirthLongitude = sngBirthLongitude + Trim(cboBirthLongitudeDegrees.Text)  ' was text1(1)

            sngCurrentLongitude = Trim(cboCurrentLongitudeMinutes.Text) * 100 / 60 / 100
            sngCurrentLongitude = sngCurrentLongitude + Trim(cboCurrentLongitudeDegrees.Text)
        Catch ex As Exception
            DisplayError(ex)
        End Try
        Try
            ' East is list index 0. Any other choice is treated as West for both the offset and
            ' the GMT birth time.
            If cboBirthEastWest.SelectedIndex = 0 Then SetPercentOffCentre("East") : CalculateGMTBirthTime("East") Else SetPercentOffCentre("West") : CalculateGMTBirthTime("West")
        Catch ex As Exception
            DisplayError(ex)
        End Try
        Try
            ' Unlike the other blocks, any exception here is swallowed without a message.
            CalculateGMTBirthPercent()
            CalculateGMTCurrentPercent()
        Catch ex As Exception
        End Try
        Try
            GetNatal(strGMTBirthDate)
        Catch ex As Exception
            DisplayError(ex)
        End Try
        Try
            SetupBirthDates() ' 02/20/16
        Catch ex As Exception
            ' A SetupBirthDates failure is reported as a system date-format problem.
            MsgBox("*** Error 12  Please will you change your system date format to a more standard one like MM/dd/yyyy to run this system." & vbCrLf & vbCrLf & "To do this, go to Start, Control Panel, Clock, Language and Region, Regional and Language Options, Change the date format, Customize this format, Date, Short Date MM/dd/yyyy or dd/MM/yyyy.  Thanks!" & vbCrLf)
        End Try

        ' initialize graph
        For Row = 0 To MaxRows
            For Col = 0 To MaxDays - 1
                ' Row 27 holds the year label for each day column. It is filled only in
                ' progression mode, and every other cell starts as the "....." empty marker.
                If Row = 27 Then

                    ' so if we have just read graph.txt then GraphArr(Row, 3) = "31 /96 07 008 010 ro" no dots

                    If mProgressionReport Then
                        Try
                            ' The string form of a fixed date shows the culture's date order.
                            ' Under the US culture set above it starts with the month, which
                            ' selects the first branch.
                            Dim Stest As String = CDate("1 Jul 1999")
                            Dim octader As String
                            If Stest.Substring(0, 1) = "7" Or Stest.Substring(0, 2) = "07" Then
                                octader = String.Format("{0:MM/dd/yy}", CDate(strGMTBirthDate))
                            ElseIf Stest.Substring(0, 2) = "99" Or Stest.Substring(0, 4) = "1999" Then
                                ' 12/07/11 reversed the day and year
                                strGMTBirthDate = Mid(strGMTBirthDate, 7, 2) & "/" & Mid(strGMTBirthDate, 4, 2) & "/" & Mid(strGMTBirthDate, 1, 2)
                                octader = String.Format("{0:yy/MM/dd}", CDate(strGMTBirthDate))
                            Else
                                octader = String.Format("{0:MM/dd/yy}", CDate(strGMTBirthDate))
                            End If


                            If dtDateFrom >= CDate(octader) Then
                                ' Both branches give the days from the birth date to dtDateFrom.
                                ' If the birth date is 30 days before dtDateFrom, Pos is 30, and
                                ' it goes negative when dtDateFrom is earlier.
                                Pos = -1 * DateDiff(DateInterval.Day, dtDateFrom, CDate(octader))

                            Else
                                Pos = DateDiff(DateInterval.Day, CDate(octader), dtDateFrom)
                            End If
                            ' Normalises strGMTBirthDate to MM/dd/yy. This runs again for every
                            ' column, so later passes parse the value that was already normalised.
                            strGMTBirthDate = String.Format("{0:MM/dd/yy}", CDate(octader))
                            ' One day after birth stands for one year of life. With a birth year
                            ' of 1990 and Pos of 30, column 0 shows "2020 " and column 5 shows
                            ' "2025 ".
                            GraphArr(Row, Col) = CInt(cboBirthYear.Text) + Pos + Col & " "   ' 12/07/11

                        Catch ex As Exception
                            MsgBox("*** Error 13  Please will you change your system date format to a more standard one like MM/dd/yyyy to run this system." & vbCrLf & vbCrLf & "To do this, go to Start, Control Panel, Clock, Language and Region, Regional and Language Options, Change the date format, Customize this format, Date, Short Date MM/dd/yyyy or dd/MM/yyyy.  Thanks!" & vbCrLf)
                        End Try
                    End If

                Else
                    ' "....." is the sentinel that the placement logic and the report loop test to
                    ' mean a free cell.
                    GraphArr(Row, Col) = "....."
                End If
            Next
        Next
        StopRun = False

        ' nDay is the GraphArr column for the current date. It goes up by one each pass alongside
        ' dtDateFrom.
        nDay = 0
        ' 02/20/16
        While dtDateFrom <= dtDateTo

            ' 02/20/16
            GetToday()
            ' The position strings hold 17-character records: a 3-letter planet code 11 characters
            ' before the degree field, and a 6-character degree value. Today positions 20 to 156
            ' give nine planets and natal positions 20 to 173 give ten, so each day checks 90
            ' pairs.
            For TodayPos As Short = 20 To 159 Step 17
                TodayDegrees = Val(Mid(TodayArr, TodayPos, 6))
                For NatalPos As Short = 20 To 186 Step 17

                    ' start getting the aspect between the planets
                    strTPlanet = Mid(TodayArr, TodayPos - 11, 3)
                    strNPlanet = Mid(NatalArr, NatalPos - 11, 3)
                    If strTPlanet = "" Or strTPlanet = "" Then nLine = nLine

                    ' if we get to Cha or Cer with this date, we do not display the day, just note it in the Graph array
                    NatalDegrees = Val(Mid(NatalArr, NatalPos, 6))
                    ' DegreeDiff is always the non-negative gap between the two longitudes.
                    If NatalDegrees > TodayDegrees Then
                        ' 09/02/08
                        DegreeDiff = NatalDegrees - TodayDegrees
                    Else
                        DegreeDiff = TodayDegrees - NatalDegrees
                    End If

                    ' Reset for each pair, so pairs that skip GetAspect below stay blank and are
                    ' not drawn.
                    strAspect = "  "
                    ' Pairs led by the moon are never checked. Otherwise GetAspect runs only when
                    ' Venus is on either side.
                    If strTPlanet = "MOO" Then
                        ' so we ignore stuff around the moon, it's too quick

                    Else
                        If UCase(strTPlanet) = "VEN" Or UCase(strNPlanet) = "VEN" Then
                            GetAspect()
                        End If

                    End If

                    If strAspect <> "  " Then

                        ' graph about the progressed planets of the girl
                        Select Case strAspect
                            ' Each aspect code becomes one display character. The cell is then
                            ' built as two letters, the character and two letters, for example
                            ' "VE*JU", and any unknown code shows as "?".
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

                        ' now set the progression as found row
                        FindLine()

                        ' we need to find the line number where this is going to fit in and then write it

                        ' if GraphArr(nLine, nDay) isn't "....." we just add one
                        ' due to vb6 nLine is never greater than 30 and therefore never writes to line 31 to 36
                        ' this condition made a bigger nLine (34 trans and 35 progr) possible from 151517 to 902

                        If GraphArr(nLine, nDay) <> "....." Then nLine = nLine + 1

                        ' Only from the third day (nDay 2) on, the previous column is checked so
                        ' that a pair's run of days stays on one row.
                        If nDay - 1 > 0 Then
                            ' 09/28/10
                            If GraphArr(nLine, nDay - 1) <> "....." Then
                                ' The previous day on this row belongs to a different pair, so
                                ' this hit moves down one row. The upper-case compare matches a
                                ' lower-case exact cell of the same pair too.
                                If UCase(GraphArr(nLine, nDay - 1)) <> Strings.Left(strTPlanet, 2) & UCase(DisplayAspect) & Strings.Left(strNPlanet, 2) Then
                                    ' start new transit line when one or more squares etc. between 2 planets coming or happening together
                                    nLine = nLine + 1
                                End If
                            Else
                                ' The previous day on this row is empty, so the code looks one and
                                ' two rows lower for yesterday's cell of the same pair and
                                ' continues that row.
                                With Me
                                    If UCase(GraphArr(nLine, nDay - 1)) = Strings.Left(strTPlanet, 2) & UCase(DisplayAspect) & Strings.Left(strNPlanet, 2) Then
                                        nLine = nLine + 1
                                    Else
                                        ' 09/28/10 13,31
                                        If UCase(GraphArr(nLine + 1, nDay - 1)) = Strings.Left(strTPlanet, 2) & UCase(DisplayAspect) & Strings.Left(strNPlanet, 2) Then
                                            ' same line +1 (continue the transit aspect line 2 lines lower) and no need to move to the next line

                                            nLine = nLine + 1

                                        Else
                                            ' 10/05/10 13,32
                                            If UCase(GraphArr(nLine + 2, nDay - 1)) = Strings.Left(strTPlanet, 2) & UCase(DisplayAspect) & Strings.Left(strNPlanet, 2) Then
                                                ' same line +2 (continue the transit aspect line 3 lines lower) and no need to move to the next line

                                                nLine = nLine + 2
                                            End If
                                        End If
                                    End If
                                End With

                            End If
                        End If

                        ' In progression mode, a planet aspecting its own natal position (same
                        ' first two letters) is never written.
                        If mProgressionReport And Strings.Left(strTPlanet, 2) = Strings.Left(strNPlanet, 2) Then
                        Else
                            ' An outer planet within 0.1 degree of exact, on either side of 0/360,
                            ' is written in lower case. The report loop later shows it upper case
                            ' followed by "|".
                            If (OffExact < 0.1 Or OffExact > 359.9) And (strTPlanet = "JUP" Or strTPlanet = "SAT" Or strTPlanet = "URA" Or strTPlanet = "NEP" Or strTPlanet = "PLU") Then
                                GraphArr(nLine, nDay) = LCase(Strings.Left(strTPlanet, 2)) & DisplayAspect & LCase(Strings.Left(strNPlanet, 2))

                            Else
                                GraphArr(nLine, nDay) = Strings.Left(strTPlanet, 2) & DisplayAspect & Strings.Left(strNPlanet, 2)
                            End If

                        End If

                    End If
                Next NatalPos

            Next TodayPos
            ' Adds exactly one day through the OLE date value, keeping the time of day.
            dtDateFrom = dtDateFrom.FromOADate(dtDateFrom.ToOADate + 1)
            nDay = nDay + 1

        End While
        ' Both headings start with a blank line. txtGraphHeading gets only the orb note and is not
        ' shown in this report.
        txtHeading = Space(1) & vbCrLf
        txtGraphHeading = Space(1) & vbCrLf
        ' Sets the printed end date to 91 days after the start date.
        If mProgressionReport Then strDateTo = CDate(DateAdd(DateInterval.Day, 91, CDate(strDateFrom)))
        txtHeading = txtHeading & Space(30) & "DAY-FOR-A-YEAR LOVE PROGRESSIONS FROM " & FullDate(strDateFrom) & " TO " & FullDate(strDateTo)
        lngLength = Len(Trim(txtHeading))
        ' lngCenter is half the trimmed heading length plus 7, rounded when stored: a
        ' 100-character heading gives 57, and 101 gives 57.5, stored as 58.
        lngCenter = Len(Trim(txtHeading)) / 2 + 7

        ' Only a custom orb choice adds the orb note to the heading.
        If mOrbSelection = "C" Then
            txtHeading = txtHeading & "     (" & Orb & " degree orb)" & vbCrLf
            txtGraphHeading = txtGraphHeading & "     (" & Orb & " degree orb)" & vbCrLf
        Else
            txtHeading = txtHeading & vbCrLf : txtGraphHeading = txtGraphHeading & vbCrLf
        End If

        ' The birth date is padded to 13 characters in MMDD mode and to 10 otherwise. If the text
        ' is already longer it is left as it is.
        SignPortion = Trim(cboBirthDay.Text) + " " + Trim(cboBirthMonth.Text) + " " + Trim(cboBirthYear.Text)
        Try
            If MMDD Then
                If SignPortion.Length < 13 Then
                    SignPortion = SignPortion + Space(13 - SignPortion.Length)
                End If
            Else
                If SignPortion.Length < 10 Then
                    SignPortion = SignPortion & Space(10 - SignPortion.Length)
                End If
            End If
        Catch
            SignPortion = SignPortion & Space(4)
        End Try

        OutPut = Trim(cboName.Text)

        ' Aspect is reused here as a 30-space left margin. The report loop later uses it again as
        ' a column index.
        Aspect = 30
        If cboAccuracy.SelectedIndex < 3 Then
            If mFullOrLucky = "F" Then OutPut = " " & OutPut

            SignPortion2 = Trim(cboBirthHours.Text) & ":" & Trim(cboBirthMinutes.Text) & " " & cboBirthAMPM.Text
            ' Right-aligns the time to 9, 10 or 8 characters. A longer time makes Space get a
            ' negative count and throw, so the Catch just puts two spaces in front.
            Try
                If MMDD Then
                    If mFullOrLucky = "F" Then
                        SignPortion2 = Space(9 - SignPortion2.Length) & SignPortion2  ' 02/26/09

                    Else
                        SignPortion2 = Space(10 - SignPortion2.Length) & SignPortion2  ' 02/26/09
                    End If

                Else
                    SignPortion2 = Space(8 - SignPortion2.Length) & SignPortion2
                End If
            Catch
                SignPortion2 = Space(2) & SignPortion2
            End Try
            Try
                If MMDD Then
                    ' Splits the space left in lngCenter evenly on both sides of the name. If the
                    ' parts are too long the count goes negative, Space throws, and the Catch uses
                    ' a fixed four spaces.
                    txtBlock = Space(Aspect) + SignPortion + Space(((lngCenter - (SignPortion.Length + OutPut.Length + SignPortion2.Length)) / 2)) & OutPut
                    txtBlock = txtBlock & Space(((lngCenter - (SignPortion.Length + OutPut.Length + SignPortion2.Length)) / 2)) & " " & SignPortion2 & vbCrLf
                Else
                    txtBlock = Space(Aspect) + SignPortion + Space(((lngCenter - (SignPortion.Length + OutPut.Length + SignPortion2.Length)) / 2)) & OutPut
                    txtBlock = txtBlock & Space(((lngCenter - (SignPortion.Length + OutPut.Length + SignPortion2.Length)) / 2)) & SignPortion2 & vbCrLf
                End If
            Catch
                txtBlock = Space(Aspect) + SignPortion + Space(4) & OutPut
                txtBlock = txtBlock & Space(4) & " " & SignPortion2 & vbCrLf
            End Try
        Else
            SignPortion2 = ""
            Try
                If MMDD Then
                    ' With no birth time, all the spare width goes between the date and the name.
                    ' MMDD mode adds two more spaces.
                    txtBlock = Space(Aspect) + SignPortion + Space(((lngCenter - (SignPortion.Length + OutPut.Length)) + 2)) & OutPut & vbCrLf
                Else
                    txtBlock = Space(Aspect) + SignPortion + Space(((lngCenter - (SignPortion.Length + OutPut.Length)))) & OutPut & vbCrLf
                End If
            Catch
                txtBlock = Space(Aspect) + SignPortion + Space(4) & OutPut & vbCrLf
            End Try
        End If

        ' If the block is longer than the heading, the character at index 43 is removed. If it is
        ' shorter, spaces are inserted there to match the heading length. A block shorter than 44
        ' characters throws, and the Catch inserts four spaces instead.
        If txtBlock.Length > lngLength Then
            txtBlock = txtBlock.Substring(0, 43) + txtBlock.Substring(44)
        End If
        Try
            If txtBlock.Length < lngLength Then
                txtBlock = txtBlock.Substring(0, 43) + Space(lngLength - txtBlock.Length) + txtBlock.Substring(43)
            End If
        Catch
            txtBlock = txtBlock.Substring(0, 43) + Space(4) + txtBlock.Substring(43)
        End Try

        For Row = 0 To MaxRows
            For Col = 0 To MaxDays - 1
                OutPut = ""
                If GraphArr(Row, Col) <> "....." And GraphArr(Row, Col) <> "" Then
                    ' get a row with something in it
                    For Aspect = 0 To MaxDays - 1
                        ' Character codes 106 to 122 are the lower-case letters j to z, which
                        ' covers the exact outer-planet cells. They are upper-cased and marked
                        ' with "|", while other cells, including the digit year labels, are
                        ' followed by a space.
                        If Asc(Strings.Left(GraphArr(Row, Aspect), 1)) > 105 And Asc(Strings.Left(GraphArr(Row, Aspect), 1)) < 123 Then
                            ' lovely lower case letter
                            OutPut = OutPut & UCase(GraphArr(Row, Aspect)) & "|"
                        Else
                            ' show the aspect
                            OutPut = OutPut & GraphArr(Row, Aspect) & " "
                        End If
                    Next
                    ' 02/20/16
                    intReportRows = intReportRows + 1

                    ' start with Transit 2 char 3 char then p 2 char by skipping over the Natal 2 or 3 char and up to the p 1 and 2 char. plus a little more that goes down with transits
                    txtBody = txtBody + (Mid(OutPut, 7)) + vbCrLf
                    ' Once a row has any filled cell, the whole row is emitted once and the scan
                    ' moves to the next row. Mid from 7 drops the first 6-character column.
                    Exit For
                End If
            Next
        Next

        ' The report text is handed to a new window. The progression flag and the three text
        ' buffers are then reset, because txtBody is only ever appended to.
        ReportType = "L"
        Ln = New frmLoveProgressions
        Ln.txtResults.Text = txtHeading & txtBlock & vbCrLf + vbCrLf & txtBody
        Ln.Show()
        mProgressionReport = False
        txtHeading = ""
        txtBlock = ""
        txtBody = ""

    End Sub

#End Region  ' one procedure here

End Class
