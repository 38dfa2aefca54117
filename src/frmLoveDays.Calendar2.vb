' Paints a calendar of favourable days for the second person's birth details onto pnlLoveDays2.
' The handler reads birth time, accuracy, daylight saving and longitudes from frmTaldeRa and
' passes them through shared routines such as CalculateGMTBirthTime2 and GetNatal. It then walks
' each day from dtDateFrom to dtDateTo, compares TodayArr with NatalArr2 and writes aspect codes
' into GraphArr2, one column per day. A second pass reads GraphArr2 column by column, counts
' Mercury, Venus, Mars and Uranus patterns, and draws a seven-column grid of shaded cells, stars,
' optional aspect text and day numbers. The first pass advances dtDateFrom and nDay, and the
' drawing code uses both to recover each column's date.
Partial Public Class frmLoveDays
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Private Sub pnlLoveDays2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlLoveDays2.Paint

        ' The thread culture is set to en-US before any CDate, Format or Val call, so the date
        ' strings built and parsed below use month-first US rules. This setting stays on the UI
        ' thread after the paint ends.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US", False)

        Dim nfor3 As Integer
        Dim bold As Font
        Dim nSort As Integer
        Dim GoodLinesArr As Object
        Dim n9 As Integer
        Dim nMercury As Integer
        Dim nTempLine As Integer
        Dim culture As New System.Globalization.CultureInfo("en-US", False)
        culture.DateTimeFormat.ShortDatePattern = "MM/dd/yy"
        ' These sizes apply to the first pass only: GraphArr2 gets rows 0 to 69 and columns 0 to
        ' 93. The drawing pass later resets both.
        MaxDays = 93
        MaxRows = 68
        Dim strDayOfWeek As String
        Dim dteTempDate As Date
        Dim fntGraph As System.Drawing.Font
        Dim n6 As Short
        Dim nGraph As Integer
        Dim nColumn As Integer
        Dim n3 As Integer
        Dim z1 As Short
        Dim s9 As Short
        Dim n9a As Integer
        Dim intDayRow As Integer
        Dim value2 As Short
        Dim decNatalDegree As Double
        Dim nVenus As Integer
        Dim nUranus As Integer
        Dim nMars As Integer
        Dim fntArialCondensed As System.Drawing.Font
        Dim c3 As Boolean
        Dim strAspectChar As String
        Dim srtNewDate1 As String
        Dim strPlanet2 As String
        Dim strDate2 As String
        Dim strPlanet1 As String
        Dim value As Short
        Dim Todaydegree As Double
        Dim n0a As Integer
        Dim strFullName As String
        Dim strName1 As String
        Dim strBirthMonthYear As String
        Dim z1a As Integer
        Dim nDiff As Integer
        Dim strConvertedDate As String
        Dim nfor As Integer
        Dim dteDate As DateTime


        Try
            ' Without a birth day and year nothing can be computed, so a prompt is drawn in place
            ' of the grid and painting stops.
            If My.Forms.frmTaldeRa.cboBirthDay2.Text = "" _
                    Or My.Forms.frmTaldeRa.cboBirthYear2.Text = "" Then
                e.Graphics.DrawString("Please first select your birth details from the combo boxes!", Me.Font, Brushes.Black, 10, 10)
                Exit Sub
            End If

            'Temporarily set text flag.
            intReportRows = 1

            'Initialise array.
            GraphArr2 = New Object(MaxRows + 1, MaxDays) {}
            ' SimpleArr is allocated only in Simple mode, so other modes keep whatever SimpleArr
            ' held before.
            If Simple Then
                SimpleArr = New Object(MaxDays) {}
            End If

            ' Holds the twelve zodiac signs as two-letter codes packed back to back, 24 characters
            ' in all.
            SignArr = "ArTaGeCnLeViLiScSgCpAqPi"
            strAspect = "  "

            Orb = 1

            'Accurate time flag.
            If My.Forms.frmTaldeRa.cboAccuracy2.SelectedIndex < 3 Then
                ' Accuracy choices 0 to 2 count as an exact birth time. That allows natal Moon
                ' aspects later and puts the birth time in the heading block.
                AccurateTime2 = True
            Else
                AccurateTime2 = False
            End If

            My.Forms.frmTaldeRa.GetstrBirthDates(2)

            'Set Birth time flags.
            If My.Forms.frmTaldeRa.cboAccuracy2.SelectedIndex = 6 Then
                ' Accuracy choices 4, 5 and 6 replace the typed time with a fixed hour of 6, 18 or
                ' 12. Every other choice uses the typed hours and minutes.
                sngBirthTime2 = 12
            ElseIf My.Forms.frmTaldeRa.cboAccuracy2.SelectedIndex = 4 Then
                sngBirthTime2 = 6
            ElseIf My.Forms.frmTaldeRa.cboAccuracy2.SelectedIndex = 5 Then
                sngBirthTime2 = 18
            Else
                sngBirthTime2 = SingleTime(Trim(My.Forms.frmTaldeRa.cboBirthHours2.Text) & ":" & Trim(My.Forms.frmTaldeRa.cboBirthMinutes2.Text))
                'Convert 1 (PM) to Military.
                If My.Forms.frmTaldeRa.cboBirthAMPM2.Text = "PM" Then
                    ' Converts 12-hour input to 24-hour time. For example, 3 PM becomes 15 and 12
                    ' AM becomes 0, while 12 PM stays 12.
                    If Int(CDbl(Trim(My.Forms.frmTaldeRa.cboBirthHours2.Text))) < 12 Then
                        sngBirthTime2 = sngBirthTime2 + 12
                    End If
                ElseIf My.Forms.frmTaldeRa.cboBirthAMPM2.Text = "AM" AndAlso Int(CDbl(Trim(My.Forms.frmTaldeRa.cboBirthHours2.Text))) = 12 Then
                    sngBirthTime2 = sngBirthTime2 - 12
                End If
            End If

            'Adjustment for Daylight Savings
            If My.Forms.frmTaldeRa.cboDaylightSavings2.SelectedIndex = 1 Then
                ' Daylight-saving choice 1 or 2 takes that many hours off the birth time.
                sngBirthTime2 = sngBirthTime2 - 1
            ElseIf My.Forms.frmTaldeRa.cboDaylightSavings2.SelectedIndex = 2 Then
                sngBirthTime2 = sngBirthTime2 - 2
            End If

            ' A time pushed below zero wraps into the previous day's clock. For example, 0:30 with
            ' one hour of daylight saving gives -0.5, which becomes 23.5, and AdjustDate2 is
            ' called with "-".
            If sngBirthTime2 < 0 Then
                sngBirthTime2 = 24 + sngBirthTime2
                AdjustDate2("-")
            End If

        Catch ex As Exception
            ' Each stage has its own Try, so a failure shows a numbered message and painting
            ' continues with whatever shared state already exists.
            MsgBox("*** Error 39  " & ErrorMessage & vbCrLf)
        End Try


        Try
            ' minutes * 100 / 60 / 100 is minutes / 60, which turns the longitude into decimal
            ' degrees. For example, 74 degrees 30 minutes gives 74.5. VB converts the trimmed
            ' combo text implicitly.
            sngBirthLongitude2 = Trim(My.Forms.frmTaldeRa.cboBirthLongitudeMinutes2.Text) * 100 / 60 / 100
            sngBirthLongitude2 = sngBirthLongitude2 + Trim(My.Forms.frmTaldeRa.cboBirthLongitudeDegrees2.Text)
            sngCurrentLongitude2 = Trim(My.Forms.frmTaldeRa.cboCurrentLongitudeMinutes2.Text) * 100 / 60 / 100
            sngCurrentLongitude2 = sngCurrentLongitude2 + Trim(My.Forms.frmTaldeRa.cboCurrentLongitudeDegrees2.Text)

        Catch ex As Exception
            MsgBox("*** Error 40  " & ErrorMessage & vbCrLf)
        End Try

        Try
            ' The first East/West entry means East. The same direction is passed to both the
            ' offset routine and the GMT birth-time routine.
            If My.Forms.frmTaldeRa.cboBirthEastWest2.SelectedIndex = 0 Then
                SetPercentOffCentre2("East")
                CalculateGMTBirthTime2("East")
            Else
                SetPercentOffCentre2("West")
                CalculateGMTBirthTime2("West")
            End If

        Catch ex2 As Exception
            MsgBox("*** Error 41  " & Err.Description)

        End Try

        Try
            'Calculate GMT Birth Percentage.
            CalculateGMTBirthPercent2()
            'Calculate GMT Current Percentage.
            CalculateGMTCurrentPercent2()

        Catch ex As Exception
            MsgBox("*** Error 42  " & ErrorMessage & vbCrLf)
        End Try

        Try
            ' Builds the natal data for person 2 from the GMT birth date. NatalArr2 is read in the
            ' day loop below.
            GetNatal(strGMTBirthDate2, 2)

        Catch ex2 As Exception
            MsgBox("*** Error 43  " & Err.Description)
        End Try

        ' The date combos are filled only the first time, when cboDay is still empty.
        If cboDay.Items.Count = 0 Then LoadCombos()

        'Now add dates to graph array.
        Try
            SetupDates()

        Catch ex As Exception
            MsgBox("*** Error 44  " & ErrorMessage & vbCrLf)
        End Try

        'Prefill array with blanks.
        For n6 = 0 To MaxRows

            ' Every cell starts as "....", the marker that later tests use to tell an empty cell
            ' from an aspect code. Row 27 is the exception and gets a date label for each column
            ' instead.
            For z1 = 0 To MaxDays - 1

                'Add dates to array.
                If n6 = 27 Then

                    If mProgressionReport = True Then

                        Try
                            ' Turns a known date into text with the current short-date format. The
                            ' first characters then show whether that format begins with the month
                            ' or with the year, and that decides how the GMT birth date is
                            ' reformatted.
                            strDate2 = CDate("1 Jul 1999")
                            If strDate2.Substring(0, 1) = "7" Or strDate2.Substring(0, 2) = "07" Then
                                strConvertedDate = String.Format("{0:MM/dd/yy}", _
                                CType(strGMTBirthDate2, DateTime))
                            ElseIf strDate2.Substring(0, 2) = "99" Or strDate2.Substring(0, 4) = "1999" Then
                                strGMTBirthDate = Mid(strGMTBirthDate2, 7, 2) & "/" & Mid(strGMTBirthDate2, 4, 2) & "/" & Mid(strGMTBirthDate2, 1, 2)
                                strConvertedDate = String.Format("{0:yy/MM/dd}", _
                                CType(strGMTBirthDate, DateTime))
                            Else
                                strConvertedDate = String.Format("{0:MM/dd/yy}", _
                                CType(strGMTBirthDate, DateTime))
                            End If

                            ' Both branches give the signed number of days from the birth date to
                            ' dtDateFrom: positive when the start is later, negative when it is
                            ' earlier.
                            If dtDateFrom >= CDate(strConvertedDate) Then
                                nDiff = (-1) * DateDiff(DateInterval.Day, dtDateFrom, CDate(strConvertedDate))
                            Else
                                nDiff = DateDiff(DateInterval.Day, CDate(strConvertedDate), dtDateFrom)
                            End If

                            strGMTBirthDate = String.Format("{0:MM/dd/yy}", _
                            CType(strConvertedDate, DateTime))
                            ' In progression reports, row 27 holds a year label instead of a date.
                            ' For example, with nDiff = 5, column 2 shows the birth year plus 7,
                            ' followed by a space.
                            GraphArr2(n6, z1) = CStr(CInt(My.Forms.frmTaldeRa.cboBirthYear2.Text) + nDiff + z1) & " "

                        Catch ex2 As Exception
                            MsgBox("*** Error 45  " & ErrorMessage & vbCrLf)
                        End Try

                    Else

                        If MMDD = True Then
                            Try
                                ' Each column's date is the start date plus the column index. It
                                ' is written as zero-padded month/day here, or as day/month in the
                                ' other branch, so every label is five characters long.
                                dteTempDate = System.Convert.ToDateTime(Date.FromOADate(dtDateFrom.ToOADate + z1))
                                If dteTempDate.Month < 10 Then
                                    If dteTempDate.Day < 10 Then
                                        GraphArr2(n6, z1) = "0" & dteTempDate.Month & "/0" & dteTempDate.Day
                                    Else
                                        GraphArr2(n6, z1) = "0" & dteTempDate.Month & "/" & dteTempDate.Day
                                    End If
                                Else
                                    If dteTempDate.Day < 10 Then
                                        GraphArr2(n6, z1) = dteTempDate.Month & "/0" & dteTempDate.Day
                                    Else
                                        GraphArr2(n6, z1) = dteTempDate.Month & "/" & dteTempDate.Day
                                    End If
                                End If
                            Catch
                                MsgBox("*** Error 46  " & ErrorMessage & vbCrLf)
                            End Try

                        Else

                            Try
                                'Convert from MMDD to DDMM.
                                dteTempDate = System.Convert.ToDateTime(Date.FromOADate(dtDateFrom.ToOADate + z1))
                                If dteTempDate.Day < 10 Then
                                    If dteTempDate.Month < 10 Then
                                        GraphArr2(n6, z1) = "0" & dteTempDate.Day & "/0" & dteTempDate.Month
                                    Else
                                        GraphArr2(n6, z1) = "0" & dteTempDate.Day & "/" & dteTempDate.Month
                                    End If
                                Else
                                    If dteTempDate.Month < 10 Then
                                        GraphArr2(n6, z1) = dteTempDate.Day & "/0" & dteTempDate.Month
                                    Else
                                        GraphArr2(n6, z1) = dteTempDate.Day & "/" & dteTempDate.Month
                                    End If
                                End If
                            Catch
                                MsgBox("*** Error 48  " & ErrorMessage & vbCrLf)
                            End Try

                        End If
                        ' Turns any dash in the label into a slash, so the later Split on "/"
                        ' always finds its parts.
                        GraphArr2(n6, z1) = Replace(GraphArr2(n6, z1), "-", "/", 1)

                    End If

                Else

                    GraphArr2(n6, z1) = "....."

                End If

            Next

        Next

        ' StopRun is cleared here and checked after each GetToday call, so the day loop can be
        ' stopped partway. nDay is the GraphArr2 column for the current day.
        StopRun = False
        nDay = 0

        ' This loop advances dtDateFrom itself. When it ends, dtDateFrom is one day past dtDateTo
        ' and nDay is the number of days processed.
        Do While dtDateFrom <= dtDateTo

            'Set up Today data.
            GetToday()

            If StopRun Then Exit Sub

            ' TodayArr and NatalArr2 are read as fixed-width records 17 characters apart, with ten
            ' record starts from 20 to 173. The degree sits at the start of each record and the
            ' three-letter planet code 11 characters before it.
            For value = 20 To 182 Step 17
                Todaydegree = Val(Mid(TodayArr, value, 6))

                For value2 = 20 To 182 Step 17

                    ' DegreeDiff is the absolute gap between the natal and current degrees.
                    ' GetAspect runs after it is set.
                    decNatalDegree = Val(Mid(NatalArr2, value2, 6))
                    If decNatalDegree > Todaydegree Then
                        DegreeDiff = decNatalDegree - Todaydegree
                    Else
                        DegreeDiff = Todaydegree - decNatalDegree
                    End If

                    strTPlanet = Mid(TodayArr, value - 11, 3)
                    strNPlanet = Mid(NatalArr2, value2 - 11, 3)
                    ' An empty planet code means one of the strings has run out of records, so the
                    ' inner loop stops for this outer position.
                    If strTPlanet = "" Or strNPlanet = "" Then Exit For

                    strAspect = "  "
                    ' A current Moon never gets an aspect. A natal Moon gets one only when the
                    ' birth time is exact, because its position shifts too much over a day
                    ' otherwise.
                    If strTPlanet <> "MOO" Then
                        If strNPlanet = "MOO" And Not AccurateTime2 Then
                        Else
                            GetAspect()
                        End If
                    End If

                    If strAspect <> "  " Then

                        ' Each two-letter aspect code becomes one display character. A cell is
                        ' then written as two planet letters, the character and two planet
                        ' letters, for example "VE*MA".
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

                        ' nLine is read as the target row from here on, after FindLine runs.
                        FindLine()

                        'First check to see if Graph is already full on current day. If so, go to next line.
                        If GraphArr2(nLine, nDay) <> "....." Then
                            nLine = nLine + 1
                        End If

                        nfor = nDay - 1
                        ' Only from the third day on, the previous day's cell in the chosen row is
                        ' checked. If it holds a different pair or aspect, the entry moves down a
                        ' row, so each row tends to show one running aspect.
                        If nfor > 0 Then
                            If GraphArr2(nLine, nfor) <> "....." Then

                                'Check if same planets already appear on previous line with reverse aspect.
                                If UCase(GraphArr2(nLine, nfor)) <> Strings.Left(strTPlanet, 2) & UCase(DisplayAspect) & Strings.Left(strNPlanet, 2) Then
                                    nLine = nLine + 1
                                End If
                            Else

                                'See if reverse aspect exists on previous lines.
                                nTempLine = nLine
                                ' When the previous day's cell is empty, rows nLine to nLine+2 of
                                ' the previous day are searched for the same entry. A match on
                                ' nLine+1 or nLine+2 moves this entry to that row, so it continues
                                ' the earlier run.
                                If GraphArr2(nLine, nDay - 1) = Strings.Left(strTPlanet, 2) & DisplayAspect & Strings.Left(strNPlanet, 2) Then
                                    nTempLine = nLine + 1
                                ElseIf GraphArr2(nLine + 1, nDay - 1) = Strings.Left(strTPlanet, 2) & DisplayAspect & Strings.Left(strNPlanet, 2) Then
                                    nTempLine = nLine + 1
                                ElseIf GraphArr2(nLine + 2, nDay - 1) = Strings.Left(strTPlanet, 2) & DisplayAspect & Strings.Left(strNPlanet, 2) Then
                                    nTempLine = nLine + 2
                                End If
                                nLine = nTempLine
                            End If
                        End If

                        ' In progression reports, a planet aspecting its own natal position is
                        ' skipped. The row moves above may already have happened.
                        If mProgressionReport = True And Strings.Left(strTPlanet, 2) = Strings.Left(strNPlanet, 2) Then
                            Continue For
                        End If

                        ' OffExact within 0.1 degree of exact (or of 360) marks an exact aspect.
                        ' In that case, a slow current planet from Jupiter to Pluto is written in
                        ' lower case, for example "ju*ve", while other planets stay upper case.
                        If (OffExact < 0.1) Or (OffExact > 359.9) Then
                            If strTPlanet = "JUP" Or strTPlanet = "SAT" Or strTPlanet = "URA" _
                            Or strTPlanet = "NEP" Or strTPlanet = "PLU" Then
                                GraphArr2(nLine, nDay) = LCase(Strings.Left(strTPlanet, 2)) & DisplayAspect & LCase(Strings.Left(strNPlanet, 2))
                            Else
                                GraphArr2(nLine, nDay) = Strings.Left(strTPlanet, 2) & DisplayAspect & Strings.Left(strNPlanet, 2)
                            End If
                        Else
                            GraphArr2(nLine, nDay) = Strings.Left(strTPlanet, 2) & DisplayAspect & Strings.Left(strNPlanet, 2)
                        End If

                    End If

                Next value2

            Next value

            ' Steps forward one calendar day through OLE date numbers and moves to the next
            ' column.
            dtDateFrom = Date.FromOADate(dtDateFrom.ToOADate + 1)
            nDay = nDay + 1

        Loop

        txtHeading = Space(1) & vbCrLf
        txtGraphHeading = Space(1) & vbCrLf

        ' The heading end date is fixed at 18 days after the start for progression reports. It is
        ' fixed at 62 days after the start in Simple mode without graphics.
        If mProgressionReport Then strDateTo = DateAdd(DateInterval.Day, 18, CType(strDateFrom, Date))

        If Simple Then
            If Not mGraphics Then strDateTo = DateAdd(DateInterval.Day, 62, CType(strDateFrom, Date))
        End If
        txtGraphHeading = txtGraphHeading & Space(30) & "LOVE DAYS FROM " & FullDate(strDateFrom) & " TO " & FullDate(strDateTo)
        ' n3 is the trimmed heading width and nColumn is half of it plus 7. For example, a width
        ' of 60 gives 37. nColumn is used to space the name block below.
        n3 = Len(Trim(txtGraphHeading))
        nColumn = Len(Trim(txtGraphHeading)) / 2 + 7

        If mOrbSelection = "C" Then
            ' The orb value is shown in the heading only when the orb selection is "C".
            txtHeading = txtHeading & "     (" & Orb & " degree orb)" & vbCrLf
            txtGraphHeading = txtGraphHeading & "     (" & Orb & " degree orb)" & vbCrLf
        Else
            txtHeading = txtHeading & vbCrLf
            txtGraphHeading = txtGraphHeading & vbCrLf
        End If

        ' The date text is padded on the right to 13 characters in MMDD mode, or to 10 otherwise,
        ' so the fields after it line up.
        strFullName = Trim(My.Forms.frmTaldeRa.cboBirthDay.Text) & " " & Trim(My.Forms.frmTaldeRa.cboBirthMonth.Text) & " " & Trim(My.Forms.frmTaldeRa.cboBirthYear.Text)

        If MMDD Then
            If strFullName.Length < 14 Then strFullName = strFullName & Space(13 - strFullName.Length)
        ElseIf strFullName.Length < 10 Then
            strFullName = strFullName & Space(10 - strFullName.Length)
        End If

        strName1 = Trim(My.Forms.frmTaldeRa.cboName.Text)
        If mProgressionReport Then
            ' s9 is the left margin of the text block here: 25 spaces for progression reports and
            ' 30 otherwise. It is reused later as a grid column counter.
            s9 = 25
        Else
            s9 = 30
        End If

        If mFullOrLucky = "F" Then
            strName1 = " " & strName1
        End If

        ' The birth time is right-aligned in a field of 9 or 10 characters in MMDD mode and 8
        ' otherwise. For example, "9:05 AM" gets one or two leading spaces.
        strBirthMonthYear = Trim(My.Forms.frmTaldeRa.cboBirthHours2.Text) & ":" & Trim(My.Forms.frmTaldeRa.cboBirthMinutes2.Text) & " " & My.Forms.frmTaldeRa.cboBirthAMPM2.Text
        If MMDD Then
            If mFullOrLucky = "F" Then
                strBirthMonthYear = Space(9 - strBirthMonthYear.Length) & strBirthMonthYear
            Else
                strBirthMonthYear = Space(10 - strBirthMonthYear.Length) & strBirthMonthYear
            End If
        Else
            strBirthMonthYear = Space(8 - strBirthMonthYear.Length) & strBirthMonthYear
        End If

        ' The birth time appears in the block only when the time is exact. Otherwise the time is
        ' cleared and only the date and name are laid out.
        If My.Forms.frmTaldeRa.cboAccuracy2.SelectedIndex < 3 Then
            If mFullOrLucky = "F" Then
                strName1 = " " & strName1
            End If
            strBirthMonthYear = Trim(My.Forms.frmTaldeRa.cboBirthHours2.Text) & ":" & Trim(My.Forms.frmTaldeRa.cboBirthMinutes2.Text) & " " & My.Forms.frmTaldeRa.cboBirthAMPM2.Text

            ' If the time text is already wider than its field, Space gets a negative count and
            ' throws. The Try then keeps the unpadded time.
            Try
                If MMDD Then
                    If mFullOrLucky = "F" Then
                        strBirthMonthYear = Space(9 - strBirthMonthYear.Length) & strBirthMonthYear
                    Else
                        strBirthMonthYear = Space(10 - strBirthMonthYear.Length) & strBirthMonthYear
                    End If
                Else
                    strBirthMonthYear = Space(8 - strBirthMonthYear.Length) & strBirthMonthYear
                End If
            Catch
            End Try

            Try
                If MMDD Then
                    ' In MMDD mode, the space nColumn leaves after the three fields is split
                    ' evenly before the name and before the time. The Catch falls back to four
                    ' spaces when the gap is negative.
                    txtBlock = Space(CInt(s9)) & strFullName & Space((nColumn - (strFullName.Length + strName1.Length + strBirthMonthYear.Length)) / 2) & strName1
                    txtBlock = txtBlock & Space((nColumn - (strFullName.Length + strName1.Length + strBirthMonthYear.Length)) / 2) & " " & strBirthMonthYear & vbCrLf
                Else
                    txtBlock = Space(CInt(s9)) & strFullName & strName1
                    txtBlock = txtBlock & strBirthMonthYear & vbCrLf
                End If
            Catch
                txtBlock = Space(CInt(s9)) & strFullName & Space(4) & strName1
                txtBlock = txtBlock & Space(4) & " " & strBirthMonthYear & vbCrLf
            End Try

        Else

            strBirthMonthYear = ""
            Try
                If MMDD Then
                    txtBlock = Space(CInt(s9)) & strFullName & Space(nColumn - (strFullName.Length + strName1.Length) + 2) & strName1 & vbCrLf
                Else
                    txtBlock = Space(CInt(s9)) & strFullName & Space(nColumn - (strFullName.Length + strName1.Length)) & strName1 & vbCrLf
                End If
            Catch
                txtBlock = Space(CInt(s9)) & strFullName & Space(4) & strName1 & vbCrLf
            End Try

        End If

        ' Brings the block toward the heading width n3. A longer block loses the character at
        ' index 43, and a shorter block gets spaces inserted at index 43 to match n3, or four
        ' spaces if that fails.
        If txtBlock.Length > n3 Then
            txtBlock = txtBlock.Substring(0, 43) & txtBlock.Substring(44)
        End If

        If txtBlock.Length < n3 Then
            Try
                txtBlock = txtBlock.Substring(0, 43) & Space(n3 - txtBlock.Length) & txtBlock.Substring(43)
            Catch
                txtBlock = txtBlock.Substring(0, 43) & Space(4) & txtBlock.Substring(43)
            End Try
        End If

        ' These fonts are created on each paint and disposed on both exit paths below.
        bold = New System.Drawing.Font("Arial", 8, FontStyle.Regular)
        fntGraph = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
        fntArialCondensed = New System.Drawing.Font("Arial Condensed", 5, FontStyle.Regular)
        nSort = 0
        strDayOfWeek = ""

        n9a = 64

        'Find the first date row.

        For n6 = 0 To MaxRows - 1

            ' Finds the first row whose first cell starts with 0 to 3. That is the date-label row,
            ' because aspect cells start with letters and empty cells with dots.
            If (Strings.Left(GraphArr2(n6, 0), 1) = "0" Or Strings.Left(GraphArr2(n6, 0), 1) = "1" Or Strings.Left(GraphArr2(n6, 0), 1) = "2" Or Strings.Left(GraphArr2(n6, 0), 1) = "3") Then
                intDayRow = n6
                Exit For
            End If

        Next


        'Print Day of week
        z1 = 1
        s9 = 2
        z1a = 2

        ' Draws the names of the first seven days across the top, one every 60 pixels, matching
        ' the grid columns drawn below.
        Do While z1 < 8
            ' The year comes from the column's date, not from the cell. Splitting gives month, day, year for
            ' MMDD, or day, month, year otherwise.
            StoreAspect = GraphArr2(intDayRow, z1) & "/" & dtDateFrom.AddDays(z1 - nDay).Year

            Dim arr2() As String = StoreAspect.Split("/"c)

            If mProgressionReport Then
                dteDate = dtDateFrom.AddDays(z1 - nDay)
            ElseIf MMDD Then
                ' After the split, MMDD labels give month, day and year, and other labels give
                ' day, month and year. Progression labels are not parsed; the computed date is
                ' used directly.
                dteDate = New DateTime(CInt(arr2(2)), CInt(arr2(0)), CInt(arr2(1)))
            Else
                dteDate = New DateTime(CInt(arr2(2)), CInt(arr2(1)), CInt(arr2(0)))
            End If

            strDayOfWeek = GetDayOfWeek(dteDate.DayOfWeek.ToString())
            e.Graphics.DrawString(strDayOfWeek, bold, Brushes.Black, z1 * 60 + 37, 45)

            z1 = z1 + 1
            z1a = z1a + 1
        Loop

        ' When Saturn is 1, painting stops after the weekday names, with the fonts freed first.
        If Saturn = 1 Then
            bold.Dispose()
            fntGraph.Dispose()
            fntArialCondensed.Dispose()
            Exit Sub
        End If

        n9 = 0
        n0a = 0
        srtNewDate1 = ""
        strPlanet1 = ""
        strAspectChar = ""
        strPlanet2 = ""
        nGraph = 0
        nfor3 = 0
        ReDim GoodLinesArr(0)

        ' The drawing pass uses its own bounds. Columns 1 to 63 give nine weeks of seven cells,
        ' and rows 0 to 68 are scanned in each column.
        MaxDays = 64
        MaxRows = 69

        n6 = 0
        z1 = 1
        s9 = 1
        z1a = 1

        ' s9 is the grid column (1 to 7) and z1a the grid row. Each cell's top left is (s9 * 60 +
        ' 22, z1a * 40 + 32) and the cell is 57 by 37 pixels.
        Do While z1 < MaxDays
            nVenus = 0
            nMercury = 0
            nUranus = 0
            nMars = 0
            n0a = 0
            n9 = 0
            nGraph = 0

            c3 = False
            ' Scans one day's column of GraphArr2. Each cell is split into first planet, aspect
            ' character and second planet, and favourable patterns are tallied into the four
            ' counters.
            Do While n6 < MaxRows
                srtNewDate1 = GraphArr2(n6, z1)
                strPlanet1 = UCase(Mid(srtNewDate1, 1, 2))
                strAspectChar = UCase(Mid(srtNewDate1, 3, 1))
                strPlanet2 = UCase(Mid(srtNewDate1, 4, 2))

                If (strPlanet1 = "ME") Then
                    If strAspectChar = "*" Or strAspectChar = "T" Then
                        nMercury = nMercury + 1
                        ' This test reads strNPlanet, which still holds the last natal planet from
                        ' the day loop, not this cell's second planet.
                        If strNPlanet = "UR" Then
                            nUranus = nUranus + 1
                        End If
                    End If
                    If strAspectChar = "C" And (strPlanet2 <> "SA" And strPlanet2 <> "NE" And strPlanet2 <> "PL") Then
                        nMercury = nMercury + 1
                    End If
                    If (strAspectChar = "*" Or strAspectChar = "T" Or strAspectChar = "C") And strPlanet2 = "UR" Then
                        nUranus = nUranus + 1
                    End If
                End If


                If strPlanet2 = "ME" Then
                    If (strAspectChar = "*" Or strAspectChar = "T") And (strPlanet1 <> "ME") Then
                        nMercury = nMercury + 1
                    End If
                    If strAspectChar = "C" And (strPlanet1 <> "ME" And strPlanet1 <> "SA" And strPlanet1 <> "NE" And strPlanet1 <> "PL") Then
                        nMercury = nMercury + 1
                    End If
                    If (strAspectChar = "*" Or strAspectChar = "T" Or strAspectChar = "C") And strPlanet1 = "UR" Then
                        nUranus = nUranus + 1
                    End If
                End If

                If strPlanet1 = "VE" Then
                    If strAspectChar = "*" Or strAspectChar = "T" Then
                        nVenus = nVenus + 1
                    End If
                    If strAspectChar = "C" And (strPlanet2 <> "SA" And strPlanet2 <> "NE" And strPlanet2 <> "PL") Then
                        nVenus = nVenus + 1
                    End If
                    If (strAspectChar = "*" Or strAspectChar = "T" Or strAspectChar = "C") And strPlanet2 = "MA" Then
                        nMars = nMars + 1
                    End If
                    If strAspectChar = "C" And strPlanet2 = "UR" Then
                        nUranus = nUranus + 1
                    End If
                End If

                If strPlanet2 = "VE" Then
                    If (strAspectChar = "*" Or strAspectChar = "T") And (strPlanet1 <> "VE") Then
                        nVenus = nVenus + 1
                    End If
                    If strAspectChar = "C" And (strPlanet1 = "SU" Or strPlanet1 = "MO" Or strPlanet1 = "ME" Or strPlanet1 = "JU" Or strPlanet1 = "UR" Or strPlanet1 = "PL") Then
                        nVenus = nVenus + 1
                    End If
                    If (strAspectChar = "C" Or strAspectChar = "*" Or strAspectChar = "T") And strPlanet1 = "UR" Then
                        nUranus = nUranus + 1
                    End If
                    If (strAspectChar = "C" Or strAspectChar = "*" Or strAspectChar = "T") And strPlanet1 = "MA" Then
                        nMars = nMars + 1
                    End If
                End If

                If strPlanet1 = "MA" Then
                    If (strAspectChar = "*" Or strAspectChar = "T") And strPlanet2 = "SU" Then
                        nMars = nMars + 1
                    End If
                    If (strAspectChar = "*" Or strAspectChar = "T") And strPlanet2 = "VE" Then
                        nMars = nMars + 1
                    End If
                    If (strAspectChar = "*" Or strAspectChar = "T") And strPlanet2 = "UR" Then
                        nUranus = nUranus + 1
                    End If
                End If

                ' n0a adds up GetBadCount for every cell in the column. In Recommended mode, any
                ' nonzero total suppresses shading and stars for the day.
                n9 = GetBadCount(GraphArr2(n6, z1))
                If n9 > 0 Then

                    n0a = n0a + n9

                End If


                If strPlanet1 <> ".." Then
                    ' And binds tighter than Or here. Sextiles and trines are kept for any pair,
                    ' but conjunctions only when neither planet is Saturn.
                    If strAspectChar = "*" Or UCase(strAspectChar) = "T" Or UCase(strAspectChar) = "C" And (strPlanet1 <> "SA") And (strPlanet2 <> "SA") Then
                        ' GoodLinesArr grows one slot per kept entry. With one entry or none,
                        ' UBound is 0.
                        ReDim Preserve GoodLinesArr(nGraph)
                        GoodLinesArr(nGraph) = Mid(strPlanet1, 1, 2) & LCase(strAspectChar) & Mid(strPlanet2, 1, 2)
                        nGraph = nGraph + 1

                    End If
                End If

                n6 = n6 + 1

            Loop


            ' Reads as Not Recommended Or (Recommended And n0a = 0), so shading is skipped only in
            ' Recommended mode when bad aspects were found.
            If Not Recommended Or Recommended And n0a = 0 Then
                ' The highest-priority planet with a count fills the whole cell, in the order
                ' Mars, Uranus, Venus, Mercury. Lower-priority counts are drawn as 10-pixel
                ' strips, 10 pixels wide per count, stacked from the top. For example, Mars 1,
                ' Uranus 2 and Venus 1 give a tomato cell with a 20-pixel violet strip and a
                ' 10-pixel pink strip below it.
                If nMars > 0 Then

                    e.Graphics.FillRectangle(System.Drawing.Brushes.Tomato, s9 * 60 + 22, z1a * 40 + 32, 57, 37)
                    If nUranus > 0 Then
                        e.Graphics.FillRectangle(System.Drawing.Brushes.Violet, s9 * 60 + 22, z1a * 40 + 32, nUranus * 10, 10)
                        If nVenus > 0 Then
                            e.Graphics.FillRectangle(System.Drawing.Brushes.Pink, s9 * 60 + 22, z1a * 40 + 42, nVenus * 10, 10)
                            If nMercury > 0 Then
                                e.Graphics.FillRectangle(System.Drawing.Brushes.PaleTurquoise, s9 * 60 + 22, z1a * 40 + 52, nMercury * 10, 10)
                            End If
                        End If
                    ElseIf nVenus > 0 Then
                        e.Graphics.FillRectangle(System.Drawing.Brushes.Pink, s9 * 60 + 22, z1a * 40 + 32, nVenus * 10, 10)
                        If nMercury > 0 Then
                            e.Graphics.FillRectangle(System.Drawing.Brushes.PaleTurquoise, s9 * 60 + 22, z1a * 40 + 42, nMercury * 10, 10)
                        End If
                    ElseIf nMercury > 0 Then
                        e.Graphics.FillRectangle(System.Drawing.Brushes.PaleTurquoise, s9 * 60 + 22, z1a * 40 + 32, nMercury * 10, 10)
                    End If
                ElseIf nUranus > 0 Then
                    e.Graphics.FillRectangle(System.Drawing.Brushes.Violet, s9 * 60 + 22, z1a * 40 + 32, 57, 37)
                    If nVenus > 0 Then
                        e.Graphics.FillRectangle(System.Drawing.Brushes.Pink, s9 * 60 + 22, z1a * 40 + 32, nVenus * 10, 10)
                        If nMercury > 0 Then
                            e.Graphics.FillRectangle(System.Drawing.Brushes.PaleTurquoise, s9 * 60 + 22, z1a * 40 + 42, nMercury * 10, 10)
                        End If
                    ElseIf nMercury > 0 Then
                        e.Graphics.FillRectangle(System.Drawing.Brushes.PaleTurquoise, s9 * 60 + 22, z1a * 40 + 32, nMercury * 10, 10)
                    End If
                ElseIf nVenus > 0 Then
                    e.Graphics.FillRectangle(System.Drawing.Brushes.LightPink, s9 * 60 + 22, z1a * 40 + 32, 57, 37)
                    If nMercury > 0 Then
                        e.Graphics.FillRectangle(System.Drawing.Brushes.PaleTurquoise, s9 * 60 + 22, z1a * 40 + 32, nMercury * 10, 10)
                    End If
                ElseIf nMercury > 0 Then
                    e.Graphics.FillRectangle(System.Drawing.Brushes.PaleTurquoise, s9 * 60 + 22, z1a * 40 + 32, 57, 37)
                End If

                ' Stars appear only in Recommended mode with no bad aspects and some counter above
                ' 1. There are three stars when a counter exceeds 3 or the total exceeds 6, two
                ' when a counter exceeds 2 or the total exceeds 5, and one otherwise. c3 records
                ' that stars were drawn.
                If (nMars > 1 Or nUranus > 1 Or nVenus > 1 Or nMercury > 1) And n0a = 0 And Recommended Then
                    c3 = True
                    If nVenus > 3 Or nMercury > 3 Or nUranus > 3 Or nMars > 3 Or (nVenus + nMercury + nUranus + nMars > 6) Then
                        e.Graphics.DrawImage(CType(My.Resources.Resources.star0, System.Drawing.Image), s9 * 60 + 28, z1a * 40 + 45)
                        e.Graphics.DrawImage(CType(My.Resources.Resources.star0, System.Drawing.Image), s9 * 60 + 42, z1a * 40 + 45)
                        e.Graphics.DrawImage(CType(My.Resources.Resources.star0, System.Drawing.Image), s9 * 60 + 56, z1a * 40 + 45)
                    ElseIf nVenus > 2 Or nMercury > 2 Or nUranus > 2 Or nMars > 2 Or (nVenus + nMercury + nUranus + nMars > 5) Then
                        e.Graphics.DrawImage(CType(My.Resources.Resources.star0, System.Drawing.Image), s9 * 60 + 35, z1a * 40 + 45)
                        e.Graphics.DrawImage(CType(My.Resources.Resources.star0, System.Drawing.Image), s9 * 60 + 49, z1a * 40 + 45)
                    Else
                        e.Graphics.DrawImage(CType(My.Resources.Resources.star0, System.Drawing.Image), s9 * 60 + 42, z1a * 40 + 45)
                    End If
                End If
            End If

            If chkAspects.Checked = True Then
                ' Entries are drawn from last to first in 5-point text. Indexes 0 to 5 go in the
                ' right half of the cell, with index 0 lowest at y + 63. Index 6 and above go in
                ' the left half, with index 6 also at y + 63 and each higher index 6 pixels up.
                nfor3 = UBound(GoodLinesArr)

                Do While nfor3 >= 0


                    If nfor3 > 5 Then
                        e.Graphics.DrawString(CStr(GoodLinesArr(nfor3)), fntArialCondensed, Brushes.Black, s9 * 60 + 24, z1a * 40 + 38 + (61 - (nfor3 * 6)))
                    Else
                        e.Graphics.DrawString(CStr(GoodLinesArr(nfor3)), fntArialCondensed, Brushes.Black, s9 * 60 + 55, z1a * 40 + 38 + (25 - (nfor3 * 6)))
                    End If

                    nfor3 = nfor3 - 1

                Loop
            End If

            If Recommended Then

                ' When the counter rule drew no stars, a Recommended day with no bad aspects still
                ' gets one star for more than five kept entries, or two stars for more than seven.
                If UBound(GoodLinesArr) > 4 And n0a = 0 And Not c3 Then
                    If UBound(GoodLinesArr) > 6 Then
                        e.Graphics.DrawImage(CType(My.Resources.Resources.star0, System.Drawing.Image), s9 * 60 + 35, z1a * 40 + 45)
                        e.Graphics.DrawImage(CType(My.Resources.Resources.star0, System.Drawing.Image), s9 * 60 + 49, z1a * 40 + 45)
                    Else
                        e.Graphics.DrawImage(CType(My.Resources.Resources.star0, System.Drawing.Image), s9 * 60 + 42, z1a * 40 + 45)
                    End If

                End If

            End If
            ' The list is cleared so the next column starts empty.
            ReDim GoodLinesArr(0)

            s9 = s9 + 1
            ' s9 reaching 8 wraps it back to column 1 and starts the next grid row. For example,
            ' the seventh day is followed by the eighth at s9 = 1, z1a = 2.
            If s9 / 8 = Int(s9 / 8) Then
                s9 = 1
                z1a = z1a + 1
            End If

            ' Later columns start their scan at row 1, so row 0 is scanned only for the first
            ' column.
            n6 = 1

            z1 = z1 + 1
        Loop

        n6 = MaxRows + 1
        z1 = 1
        s9 = 1
        z1a = 1

        ' Writes each day number just above its cell, using the same column and row stepping as
        ' the shading loop. The number is taken from characters 4 and 5 of an MMDD label, or
        ' characters 1 and 2 of a day-first label.
        Do While z1 < 64

            If MMDD Then
                e.Graphics.DrawString(Mid(GraphArr2(intDayRow, z1), 4, 2), bold, Brushes.Black, s9 * 60 + 42, z1a * 40 + 30)
            Else
                e.Graphics.DrawString(Mid(GraphArr2(intDayRow, z1), 1, 2), bold, Brushes.Black, s9 * 60 + 42, z1a * 40 + 30)
            End If

            z1 = z1 + 1
            s9 = s9 + 1
            If s9 / 8 = Int(s9 / 8) Then
                s9 = 1
                z1a = z1a + 1
            End If

        Loop

        bold.Dispose()
        fntGraph.Dispose()
        fntArialCondensed.Dispose()

    End Sub


#End Region

End Class
