' Builds the text of a transit report for one of two people and leaves it in form-level fields
' instead of returning it: txtHeading holds the period heading and birth line, txtBody holds one
' line per used graph row, and intReportRows counts those lines. The heading in the current
' Language is built first. Its trimmed length sets HeadingLength and StartCenter, which then place
' and pad the birth line. The birth line takes its date, name and optional time from the
' frmTaldeRa controls. Who picks the first or second set of controls and GraphArr or GraphArr2.
' When a computed gap would be negative, a fixed four-space gap is used instead.
Partial Public Class frmLoveDays
    Inherits System.Windows.Forms.Form

#Region "Transits Graphs"

    ''' <summary>
    ''' Overwrites txtHeading, txtBlock, txtBody and txtKey on every call, but only adds to
    ''' intReportRows and never resets it here, so that count keeps growing across calls.
    ''' </summary>
    Private Sub AnalyzeGraphArr(ByVal Who As Integer)

        ' WHO =1 FOR FIRST BIRTH INFO;  WHO =2 FOR 2ND BIRTH INFO

        Dim x As Short
        Dim strOutGraph As String
        ' Width the birth line is spread across, taken from the heading so both lines line up; it
        ' is reused unchanged as the target in every layout branch below.
        Dim StartCenter As Integer
        ' x is first the left indent of the birth line and is later reused as the column counter
        ' in the graph loops, so the indent must be used before those loops start.
        Dim y, TheRows As Short
        ' Total width the birth line is padded up to, by inserting spaces at column 43.
        Dim HeadingLength As Integer
        Dim strDateOfBirth As String
        Dim strNameHeading As String
        Dim strBirthAPM As String
        Dim strBirthFrom As String
        Dim strBirthTo As String

        strDateOfBirth = ""
        strNameHeading = ""
        strBirthAPM = ""
        TheRows = 0

        '****************** Date Heading Line ******************
        strBirthFrom = ""
        strBirthTo = ""
        ' With MMDD the stored range strings are used as they are. Otherwise CDate parses them
        ' using the current culture and they are rewritten as dd/MM/yyyy. Only languages that use
        ' strBirthFrom/strBirthTo show this; the rest format through FullDate.
        If MMDD = True Then
            strBirthFrom = strDateFrom
            strBirthTo = strDateTo
        Else
            strBirthFrom = String.Format("{0:dd/MM/yyyy}", CDate(strDateFrom))
            strBirthTo = String.Format("{0:dd/MM/yyyy}", CDate(strDateTo))
        End If

        ' Every heading starts with 30 spaces, and these count in the trimmed length. StartCenter
        ' is half that length plus an offset, stored in an Integer, so halves round to even: a
        ' trimmed length of 85 gives 42.5 + 9 = 51.5, stored as 52, while 83 gives 50.5, stored as
        ' 50.
        Select Case Language
            Case "en"
                ' This case and the nl, no, se, fi, dk, pl, hu, ro, bg and kr cases end the range
                ' with FullDate(strGraphicDateTo). The other cases end it with strDateTo in the
                ' MMDD-dependent format.
                txtHeading = Space(30) & "TRANSITS FOR THE PERIOD " & FullDate(strDateFrom) & " TO " & FullDate(strGraphicDateTo)
                HeadingLength = Len(RTrim(txtHeading))
                StartCenter = Len(RTrim(txtHeading)) / 2 + 9

            ' Some cases shift HeadingLength by a fixed amount from the trimmed length. This
            ' changes only how many spaces are later inserted at column 43, not the heading text
            ' itself.
            Case "de"
                txtHeading = Space(30) & "TRANSITS FÜR DIE ZEIT VOM " & strBirthFrom & " TO " & strBirthTo
                HeadingLength = Len(RTrim(txtHeading)) + 1
                StartCenter = Len(RTrim(txtHeading)) / 2 + 9

            Case "fr"
                txtHeading = Space(30) & "PASSAGES POUR LA PÉRIODE DU " & strBirthFrom & " À " & strBirthTo
                HeadingLength = Len(RTrim(txtHeading)) + 2
                StartCenter = Len(RTrim(txtHeading)) / 2 + 9

            Case "it"
                txtHeading = Space(30) & "TRANSITI PER IL PERIODO " & strBirthFrom & " A " & strBirthTo
                HeadingLength = Len(RTrim(txtHeading))
                StartCenter = Len(RTrim(txtHeading)) / 2 + 9

            Case "nl"
                txtHeading = Space(30) & "TRANSITS VOOR DE PERIODE " & FullDate(strDateFrom) & " TOT " & FullDate(strGraphicDateTo)
                HeadingLength = Len(RTrim(txtHeading))
                StartCenter = Len(RTrim(txtHeading)) / 2 + 9

            Case "no"
                txtHeading = Space(30) & "TRANSPORTER FOR PERIODEN " & FullDate(strDateFrom) & " TIL " & FullDate(strGraphicDateTo)
                HeadingLength = Len(RTrim(txtHeading))
                StartCenter = Len(RTrim(txtHeading)) / 2 + 9

            Case "se"
                txtHeading = Space(30) & "TRANSITER FöR DEN PERIOD " & FullDate(strDateFrom) & " TILL " & FullDate(strGraphicDateTo)
                HeadingLength = Len(RTrim(txtHeading))
                StartCenter = Len(RTrim(txtHeading)) / 2 + 9

            Case "fi"
                txtHeading = Space(30) & "PASSITUSTOIMIIN KAUDEN " & FullDate(strDateFrom) & " TO " & FullDate(strGraphicDateTo)
                HeadingLength = Len(RTrim(txtHeading))
                StartCenter = Len(RTrim(txtHeading)) / 2 + 9

            Case "dk"
                txtHeading = Space(30) & "TRANSITTER FOR PERIODEN " & FullDate(strDateFrom) & " TIL " & FullDate(strGraphicDateTo)
                HeadingLength = Len(RTrim(txtHeading))
                StartCenter = Len(RTrim(txtHeading)) / 2 + 9

            Case "cz"
                txtHeading = Space(30) & "PŘECHODY PRO OBDOBÍ " & strBirthFrom & " K " & strBirthTo
                HeadingLength = Len(RTrim(txtHeading)) + 2
                StartCenter = Len(RTrim(txtHeading)) / 2 + 9

            Case "ru"
                txtHeading = Space(30) & "Транзиты ЗА ПЕРИОД С " & strBirthFrom & " K " & strBirthTo
                HeadingLength = Len(RTrim(txtHeading)) - 3
                StartCenter = Len(RTrim(txtHeading)) / 2 + 7

            Case "pt"
                txtHeading = Space(30) & "TRANSITS PARA O PERÍODO DE " & strBirthFrom & " TO " & strBirthTo
                HeadingLength = Len(RTrim(txtHeading)) + 2
                StartCenter = Len(RTrim(txtHeading)) / 2 + 9

            Case "es"
                txtHeading = Space(30) & "TRÁNSITOS PARA EL PERÍODO DE " & strBirthFrom & " A " & strBirthTo
                HeadingLength = Len(RTrim(txtHeading)) + 2
                StartCenter = Len(RTrim(txtHeading)) / 2 + 9

            Case "hi"
                txtHeading = Space(30) & "से की अवधि के लिए पारगमन " & strBirthFrom & " - " & strBirthTo
                HeadingLength = Len(RTrim(txtHeading))
                StartCenter = Len(RTrim(txtHeading)) / 2 + 7

            Case "ml"
                txtHeading = Space(30) & "TRANSIT UNTUK TEMPOH DARI " & strBirthFrom & " KEPADA " & strBirthTo
                HeadingLength = Len(RTrim(txtHeading)) + 2
                StartCenter = Len(RTrim(txtHeading)) / 2 + 9

            Case "cn"
                txtHeading = Space(30) & "从一个时期的过渡为 " & strBirthFrom & " 于 " & strBirthTo
                HeadingLength = Len(RTrim(txtHeading)) - 4
                StartCenter = Len(RTrim(txtHeading)) / 2 + 9

            Case "jp"
                txtHeading = Space(30) & "対象期間トランジット " & strBirthFrom & " へ " & strBirthTo
                HeadingLength = Len(RTrim(txtHeading)) - 4
                StartCenter = Len(RTrim(txtHeading)) / 2 + 9

            Case "gr"
                txtHeading = Space(30) & "Διελεύσεις ΓΙΑ ΤΗΝ ΠΕΡΙΟΔΟ " & strBirthFrom & " ΝΑ " & strBirthTo
                HeadingLength = Len(RTrim(txtHeading))
                StartCenter = Len(RTrim(txtHeading)) / 2 + 9

            Case "ar"
                txtHeading = Space(30) & "العبور للفترة " & strBirthFrom & " TO " & strBirthTo
                HeadingLength = Len(RTrim(txtHeading))
                StartCenter = Len(RTrim(txtHeading)) / 2 + 9

            Case "ur"
                txtHeading = Space(30) & "کی مدت کے لئے TRANSITS " & strBirthFrom & " کو " & strBirthTo
                HeadingLength = Len(RTrim(txtHeading))
                StartCenter = Len(RTrim(txtHeading)) / 2 + 9

            Case "pl"
                txtHeading = Space(30) & "Tranzytów za okres " & FullDate(strDateFrom) & " do " & FullDate(strGraphicDateTo)
                HeadingLength = Len(RTrim(txtHeading))
                StartCenter = Len(RTrim(txtHeading)) / 2 + 9

            Case "hu"
                txtHeading = Space(30) & " Áthaladási az idő " & FullDate(strDateFrom) & " a " & FullDate(strGraphicDateTo)
                HeadingLength = Len(RTrim(txtHeading))
                StartCenter = Len(RTrim(txtHeading)) / 2 + 9

            Case "ro"
                txtHeading = Space(30) & "TRANZITLOR PENTRU PERIOADA " & FullDate(strDateFrom) & " LA " & FullDate(strGraphicDateTo)
                HeadingLength = Len(RTrim(txtHeading))
                StartCenter = Len(RTrim(txtHeading)) / 2 + 9

            Case "bg"
                txtHeading = Space(30) & "Транзита ЗА ПЕРИОДА " & FullDate(strDateFrom) & " ДА " & FullDate(strGraphicDateTo)
                HeadingLength = Len(RTrim(txtHeading))
                StartCenter = Len(RTrim(txtHeading)) / 2 + 9

            Case "kr"
                txtHeading = Space(30) & "기간 이동로 " & FullDate(strDateFrom) & " 에 " & FullDate(strGraphicDateTo)
                HeadingLength = Len(RTrim(txtHeading))
                StartCenter = Len(RTrim(txtHeading)) / 2 + 9

            Case "bn"
                txtHeading = Space(30) & "সময়ের জন্য TRANSITS " & strBirthFrom & " করতে " & strBirthTo
                HeadingLength = Len(RTrim(txtHeading))
                StartCenter = Len(RTrim(txtHeading)) / 2 + 9

            ' Any Language code not listed falls back to the English wording but uses the
            ' MMDD-dependent dates.
            Case Else
                txtHeading = Space(30) & "TRANSITS FOR THE PERIOD " & strBirthFrom & " TO " & strBirthTo
                HeadingLength = Len(RTrim(txtHeading))
                StartCenter = Len(RTrim(txtHeading)) / 2 + 9
        End Select

        '*********************** Date Forecast Heading with AM PM *************
        If MMDD = True Then  'use month month dd formate
            ' Builds "Month Day, Year" from the first or second person's combo boxes, trimming
            ' each part.
            If Who = 1 Then
                strDateOfBirth = Trim(frmTaldeRa.cboBirthMonth.Text) & " " & Trim(frmTaldeRa.cboBirthDay.Text) & ", " & Trim(frmTaldeRa.cboBirthYear.Text)
            Else
                strDateOfBirth = Trim(frmTaldeRa.cboBirthMonth2.Text) & " " & Trim(frmTaldeRa.cboBirthDay2.Text) & ", " & Trim(frmTaldeRa.cboBirthYear2.Text)
            End If
            Try
                ' Dates longer than 12 characters are padded to 15. "March 5, 1980" (13) gets 2
                ' spaces. "September 30, 1975" (18) would need Space(-3), which throws, so the
                ' Catch appends 4 spaces instead. Dates of 12 or fewer characters stay unchanged.
                If strDateOfBirth.Length > 12 Then strDateOfBirth &= Space(15 - strDateOfBirth.Length)
            Catch
                strDateOfBirth &= Space(4)
            End Try

        Else   'use dd month yy format
            If Who = 1 Then
                strDateOfBirth = Trim(frmTaldeRa.cboBirthDay.Text) & " " & Trim(frmTaldeRa.cboBirthMonth.Text) & " " & Trim(frmTaldeRa.cboBirthYear.Text)
            Else
                strDateOfBirth = Trim(frmTaldeRa.cboBirthDay2.Text) & " " & Trim(frmTaldeRa.cboBirthMonth2.Text) & " " & Trim(frmTaldeRa.cboBirthYear2.Text)
            End If

            Try
                ' Pads a "Day Month Year" date to at least 10 characters; longer dates are left as
                ' they are.
                If strDateOfBirth.Length < 10 Then strDateOfBirth &= Space(10 - strDateOfBirth.Length)
            Catch
                strDateOfBirth &= Space(4)
            End Try
        End If

        If Who = 1 Then
            strNameHeading = Trim(frmTaldeRa.cboName.Text)
        Else
            strNameHeading = Trim(frmTaldeRa.cboName2.Text)
        End If

        If mProgressionReport = True Then
            x = 25
        Else
            x = 30
        End If

        If Who = 1 Then
            ' A SelectedIndex below 3, including -1 when nothing is selected, adds the birth time
            ' to the line. Any other index leaves the time out and uses a single gap.
            If frmTaldeRa.cboAccuracy.SelectedIndex < 3 Then
                ' In "F" mode the name gets one leading space, which also counts in the gap
                ' calculation below.
                If mFullOrLucky = "F" Then strNameHeading = " " & strNameHeading
                ' Time is "hours:minutes AMPM" with hours and minutes trimmed but the AM/PM text
                ' used as it is.
                strBirthAPM = Trim(frmTaldeRa.cboBirthHours.Text) & ":" & Trim(frmTaldeRa.cboBirthMinutes.Text) & " " & frmTaldeRa.cboBirthAMPM.Text
                Try
                    If MMDD = True Then   'use month month dd format
                        If mFullOrLucky = "F" Then
                            ' Right-aligns the time to 9 characters ("F", MMDD), 10 (other modes,
                            ' MMDD) or 8 (day-first). "10:30 PM" (8) gets 1 leading space here. A
                            ' time longer than the width makes Space negative and throws, and the
                            ' Catch prefixes 4 spaces.
                            strBirthAPM = Space(9 - strBirthAPM.Length) & strBirthAPM
                        Else
                            strBirthAPM = Space(10 - strBirthAPM.Length) & strBirthAPM
                        End If
                    Else
                        strBirthAPM = Space(8 - strBirthAPM.Length) & strBirthAPM
                    End If
                Catch
                    strBirthAPM = Space(4) & strBirthAPM
                End Try
                ' An odd StartCenter is lowered by one so that it becomes even.
                If StartCenter Mod 2 <> 0 Then
                    StartCenter = StartCenter - 1
                End If
                Try
                    If MMDD = True Then   'use month month dd format
                        ' The same gap, (StartCenter − date − name − time) / 2 rounded by CInt,
                        ' goes both between the date and the name and between the name and the
                        ' time. With StartCenter 52, date 15, name 10 and time 9, the gap is 9 on
                        ' each side. When the parts are wider than StartCenter the gap is
                        ' negative, Space throws, and the Catch uses 4-space gaps.
                        txtBlock = Space(x) & strDateOfBirth & Space(CInt(((StartCenter) - (strDateOfBirth.Length + strNameHeading.Length + strBirthAPM.Length)) / 2)) & strNameHeading
                        txtBlock &= Space(CInt(((StartCenter) - (strDateOfBirth.Length + strNameHeading.Length + strBirthAPM.Length)) / 2)) & " " & strBirthAPM & vbCrLf
                    Else
                        txtBlock = Space(x) & strDateOfBirth & Space(CInt(((StartCenter) - (strDateOfBirth.Length + strNameHeading.Length + strBirthAPM.Length)) / 2)) & strNameHeading
                        txtBlock &= Space(CInt(((StartCenter) - (strDateOfBirth.Length + strNameHeading.Length + strBirthAPM.Length)) / 2)) & " " & strBirthAPM & vbCrLf
                    End If
                Catch
                    txtBlock = Space(x) & strDateOfBirth & Space(4) & strNameHeading
                    txtBlock &= Space(4) & " " & strBirthAPM & vbCrLf
                End Try
            Else
                strBirthAPM = ""
                Try
                    If MMDD = True Then   'use month month dd format
                        ' With no time there is one gap, StartCenter minus date and name, plus 2
                        ' in MMDD mode. StartCenter 52, date 15 and name 10 give 29 spaces.
                        txtBlock = Space(x) & strDateOfBirth & Space(((StartCenter) - (strDateOfBirth.Length + strNameHeading.Length)) + 2) & strNameHeading & vbCrLf
                    Else
                        txtBlock = Space(x) & strDateOfBirth & Space((StartCenter) - (strDateOfBirth.Length + strNameHeading.Length)) & strNameHeading & vbCrLf
                    End If
                Catch
                    txtBlock = Space(x) & strDateOfBirth & Space(4) & strNameHeading & vbCrLf
                End Try
            End If
        Else
            ' This second-person branch uses StartCenter as computed from the heading, without the
            ' odd-to-even step the first-person branch applies.
            If frmTaldeRa.cboAccuracy2.SelectedIndex < 3 Then
                If mFullOrLucky = "F" Then strNameHeading = " " & strNameHeading
                strBirthAPM = Trim(frmTaldeRa.cboBirthHours2.Text) & ":" & Trim(frmTaldeRa.cboBirthMinutes2.Text) & " " & frmTaldeRa.cboBirthAMPM2.Text

                Try
                    If MMDD = True Then   'use month month dd format
                        If mFullOrLucky = "F" Then
                            strBirthAPM = Space(9 - strBirthAPM.Length) & strBirthAPM
                        Else
                            strBirthAPM = Space(10 - strBirthAPM.Length) & strBirthAPM
                        End If
                    Else
                        strBirthAPM = Space(8 - strBirthAPM.Length) & strBirthAPM
                    End If
                Catch
                    strBirthAPM = Space(4) & strBirthAPM
                End Try
                Try
                    If MMDD = True Then   'use month month dd format
                        txtBlock = Space(x) & strDateOfBirth & Space(CInt(((StartCenter) - (strDateOfBirth.Length + strNameHeading.Length + strBirthAPM.Length)) / 2)) & strNameHeading
                        txtBlock &= Space(CInt(((StartCenter) - (strDateOfBirth.Length + strNameHeading.Length + strBirthAPM.Length)) / 2)) & " " & strBirthAPM & vbCrLf
                    Else
                        txtBlock = Space(x) & strDateOfBirth & Space(CInt(((StartCenter) - (strDateOfBirth.Length + strNameHeading.Length + strBirthAPM.Length)) / 2)) & strNameHeading
                        txtBlock &= Space(CInt(((StartCenter) - (strDateOfBirth.Length + strNameHeading.Length + strBirthAPM.Length)) / 2)) & strBirthAPM & vbCrLf
                    End If
                Catch
                    txtBlock = Space(x) & strDateOfBirth & Space(4) & strNameHeading
                    txtBlock &= Space(4) & " " & strBirthAPM & vbCrLf
                End Try
            Else
                strBirthAPM = ""
                Try
                    If MMDD = True Then   'use month month dd format
                        ' The untimed MMDD gap here adds 1 where the first-person branch adds 2.
                        txtBlock = Space(x) & strDateOfBirth & Space(((StartCenter) - (strDateOfBirth.Length + strNameHeading.Length)) + 1) & strNameHeading & vbCrLf
                    Else
                        txtBlock = Space(x) & strDateOfBirth & Space(((StartCenter) - (strDateOfBirth.Length + strNameHeading.Length))) & strNameHeading & vbCrLf
                    End If

                Catch   'incase of parameters saved before program update
                    txtBlock = Space(x) & strDateOfBirth & Space(4) & strNameHeading & vbCrLf
                End Try
            End If
        End If
        If txtBlock.Length > HeadingLength Then
            txtBlock = txtBlock.Substring(0, 43) & txtBlock.Substring(43)
        End If
        ' A birth line shorter than HeadingLength, counting its trailing CrLf, gets the missing
        ' spaces inserted at index 43, inside the gap after the indent and date. For example, a
        ' 70-character line with HeadingLength 80 gets 10 spaces and ends up 80 long.
        If txtBlock.Length < HeadingLength Then
            Try
                txtBlock = txtBlock.Substring(0, 43) & Space(HeadingLength - txtBlock.Length) & txtBlock.Substring(43)
            Catch
                txtBlock = txtBlock.Substring(0, 43) & Space(4) & txtBlock.Substring(43)
            End Try
        End If
        '**********************************************************************
        txtBody = ""

        ' Each graph row appears at most once. The day loop looks for the first cell that is
        ' neither "....." nor empty, renders the whole row, and then leaves with Exit For. Rows
        ' holding only "....." or empty cells produce no line. Rows run 0 to MaxRows inclusive and
        ' days run 0 to MaxDays − 1.
        If Who = 1 Then
            For TheRows = 0 To MaxRows

                For y = 0 To MaxDays - 1
                    strOutGraph = ""
                    If GraphArr(TheRows, y) <> "....." And GraphArr(TheRows, y) <> "" Then
                        For x = 0 To MaxDays - 1
                            ' A cell whose first character code lies in 106–122 (ASCII "j" to "z")
                            ' is uppercased and followed by "|". Any other cell is followed by a
                            ' space.
                            If (Asc(Strings.Left(GraphArr(TheRows, x), 1)) > 105) And (Asc(Strings.Left(GraphArr(TheRows, x), 1)) < 123) Then
                                strOutGraph = strOutGraph & UCase(GraphArr(TheRows, x)) & "|"
                            Else
                                strOutGraph = strOutGraph & GraphArr(TheRows, x) & " "
                            End If
                        Next
                        ' Counts one report line for each row written to txtBody.
                        intReportRows += 1
                        ' Mid from position 7 drops the first six characters of the rendered row.
                        ' For a five-character cell such as "....." that is the first day's cell
                        ' and its separator.
                        txtBody = txtBody & Mid(strOutGraph, 7) & vbCrLf
                        Exit For
                    End If
                Next
            Next
        Else
            For TheRows = 0 To MaxRows
                For y = 0 To MaxDays - 1
                    strOutGraph = ""
                    ' An empty GraphArr2 leaves each row's day loop at once, so the second person
                    ' gets a heading and birth line but no body lines.
                    If GraphArr2.Length = 0 Then Exit For

                    Try
                        If GraphArr2(TheRows, y) <> "....." And GraphArr2(TheRows, y) <> "" Then
                            For x = 0 To MaxDays - 1
                                If (Asc(Strings.Left(GraphArr2(TheRows, x), 1)) > 105) And (Asc(Strings.Left(GraphArr2(TheRows, x), 1)) < 123) Then
                                    strOutGraph = strOutGraph & UCase(GraphArr2(TheRows, x)) & "|"
                                Else
                                    strOutGraph = strOutGraph & GraphArr2(TheRows, x) & " "
                                End If
                            Next
                            intReportRows += 1
                            txtBody = txtBody & Mid(strOutGraph, 7) & vbCrLf
                            Exit For
                        End If
                    Catch
                        ' Any error skips the rest of this row, so the heading, birth line and
                        ' footer are still built.
                        Exit For
                    End Try
                Next
            Next
        End If  'for who

        ' The birth line is attached under the heading only after all padding is done, so later
        ' changes to txtBlock do not reach txtHeading.
        txtHeading = txtHeading & vbCrLf & txtBlock
        txtKey = ""
        ' With the legend off, the empty txtKey is appended and the body is unchanged. Otherwise
        ' MakeFooter runs last, after txtHeading and txtBody are complete.
        If mShowLegend = False Then
            txtBody &= txtKey
        Else    'show transits key
            MakeFooter()
        End If
    End Sub

#End Region

End Class
