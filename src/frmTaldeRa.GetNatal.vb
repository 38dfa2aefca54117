' Looks up one birth date in a yearly ephemeris text file and reads that day's line and the line
' for the day after. It converts ten fixed-width planet columns from each line into a position
' within a 30-degree sign and a total degree, combining each pair through GMTvar or GMTvar2 with a
' birth-time percentage. It writes two results: a packed fixed-width record to NatalArr or
' NatalArr2, and readable tab-separated chart text to strNatalChart or strNatalChart2. ThisPerson
' and OuterLoop, both form state, decide which slots receive the data, so set them and the
' matching sngGMTBirthPercent value before calling. If the file cannot be found or a date has no
' match, a message box is shown and the whole application ends.
Option Explicit On

Imports System.IO

Partial Public Class frmTaldeRa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects a birth date with two-digit month, day and year fields starting at positions 1, 4
    ''' and 7, such as "03/05/07", because every later step reads those fixed positions.
    ''' </summary>
    Private Sub GetNatal(ByVal strThisBirthDate As Object)
        ' Switches the thread culture to en-US, and it stays that way after the sub returns. CDate
        ' then reads month/day order, and the numeric ToString formats use "." as the decimal
        ' separator, which the packed record and the minute extraction below depend on.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US", False)
        Dim strYear As String
        Dim strGMTDec As String
        Dim strDay As String
        Dim structEastern As Globalization.CultureInfo = New Globalization.CultureInfo("en-US", False)
        structEastern.DateTimeFormat.ShortDatePattern = "MM/dd/yy"

        Dim strDate As String
        Dim strDegree As String
        Dim strFilePath As String
        Dim strFirstLine As String

        Dim objReader As IO.StreamReader

        Dim strHold0 As String
        Dim strHold11 As String
        Dim strHold3 As String
        Dim strHold4 As String
        Dim strHold5 As String
        Dim strHold6 As String
        Dim strHold7 As String
        Dim strHold8 As String
        Dim strHold9 As String
        Dim strHold10 As String
        Dim strHold1 As String
        Dim strHold2 As String
        Dim strPosition As String
        Dim strTextLine1 As String
        Dim strTextLine2 As String

        Dim sngP As Single
        Dim sngPl As Single
        Dim sngD As Single
        Dim sngM As Single
        Dim sngL As Single
        Dim sngH As Single
        Dim sngJ As Single
        Dim sngS As Single
        Dim sngU As Single
        Dim sngN As Single

        Dim sngPlanet1 As Object
        Dim sngPlanet10 As Object
        Dim sngPlanet2 As Object
        Dim sngPlanet3 As Object
        Dim sngPlanet4 As Object
        Dim sngPlanet5 As Object
        Dim sngPlanet6 As Object
        Dim sngPlanet7 As Object
        Dim sngPlanet8 As Object
        Dim sngPlanet9 As Object
        sngPlanet1 = 0.0
        sngPlanet2 = 0.0
        sngPlanet3 = 0.0
        sngPlanet4 = 0.0
        sngPlanet5 = 0.0
        sngPlanet6 = 0.0
        sngPlanet7 = 0.0
        sngPlanet8 = 0.0
        sngPlanet9 = 0.0
        sngPlanet10 = 0.0

        strTextLine1 = Space(78)
        strTextLine2 = Space(78)

        strHold0 = Space(2)
        strHold3 = Space(2)
        strHold4 = Space(2)
        strHold5 = Space(2)
        strHold6 = Space(2)
        strHold7 = Space(2)
        strHold8 = Space(2)
        strHold9 = Space(2)
        strHold10 = Space(2)
        strHold11 = Space(2)

        On Error GoTo Error_Handler

        strDay = strThisBirthDate

        ' Turns a leading zero in each field into a space so the string matches the first eight
        ' characters of ephemeris lines: "03/05/07" becomes " 3/ 5/ 7". Only the first digit of a
        ' field changes, so "10/20/00" becomes "10/20/ 0".
        If Mid(strDay, 1, 1) = "0" Then strDay = " " & Mid(strDay, 2)
        If Mid(strDay, 4, 1) = "0" Then strDay = Mid(strDay, 1, 3) & " " & Mid(strDay, 5)
        If Mid(strDay, 7, 1) = "0" Then strDay = Mid(strDay, 1, 6) & " " & Mid(strDay, 8)

        ' Picks the century from the first year character: year fields 00–19 map to 20, and 20–99
        ' map to 19. For example, " 7" gives "20" and "85" gives "19".
        If Mid(strDay, 7, 1) = " " Or Mid(strDay, 7, 1) = "0" Or Mid(strDay, 7, 1) = "1" Then
            strYear = "20"
        Else
            strYear = "19"
        End If

        ' A space-padded year gets its zero back for the file name, so " 3/ 5/ 7" opens
        ' ephemeris\2007.N and "85" opens 1985.N. The folder sits under the application's own
        ' directory.
        If Mid(strDay, 7, 1) = " " Then
            strFilePath = My.Application.Info.DirectoryPath & "\ephemeris\" & strYear & "0" & Mid(strDay, 8, 1) & ".N"
        Else
            strFilePath = My.Application.Info.DirectoryPath & "\ephemeris\" & strYear & Mid(strDay, 7, 2) & ".N"
        End If

        ' If the ephemeris folder is missing, the error surfaces as number 76 at Error_Handler.
        objReader = New StreamReader(strFilePath)
        ' Stops at the first line whose first eight characters equal strDay. If no line matches,
        ' the loop ends with strTextLine1 holding the file's last line.
        Do Until objReader.EndOfStream
            strTextLine1 = objReader.ReadLine
            If strDay = Microsoft.VisualBasic.Left(strTextLine1, 8) Then
                Exit Do
            End If
        Loop

        ' EndOfStream is true here either when no line matched or when the matched line was the
        ' last one. Only 31 December is accepted in that state, because the following day lives in
        ' the next year's file; that same line then serves as both days.
        If objReader.EndOfStream Then
            If DateAndTime.Day(CDate(strDay)) = 31 And Month(CDate(strDay)) = 12 Then
                strTextLine2 = strTextLine1
            Else
                MsgBox("*** Error 5  Please temporarily change your system date format to run this system." & vbCrLf & vbCrLf & "To do this, go to Settings, Control Panel | Regional Options | Date | Short date format" & vbCrLf & "and enter either mm/dd/yyyy, m/d/yy or dd/mm/yyyy. Thanks!" & vbCrLf)
                End
            End If
        Else
            ' Reads the following day's line. One blank line is skipped, then reading continues
            ' until the second character is a digit, which passes over lines that do not start
            ' with a date. Reaching the end of the file during this search ends the application.
            strTextLine2 = objReader.ReadLine
            If strTextLine2 = "" Then
                strTextLine2 = objReader.ReadLine
            End If
            Do Until IsNumeric(strTextLine2.Substring(1, 1))
                strTextLine2 = objReader.ReadLine
                If objReader.EndOfStream Then
                    MsgBox("*** Error 6  Please temporarily change your system date format to run this system." & vbCrLf & vbCrLf & "To do this, go to Settings, Control Panel | Regional Options | Date | Short date format" & vbCrLf & "and enter either mm/dd/yyyy, m/d/yy or dd/mm/yyyy. Thanks!" & vbCrLf)
                    End
                End If
            Loop
        End If

        ' Each planet takes a seven-column block. For the Sun, the degree is at 10–11, the sign
        ' code at 12–13 and the minutes at 14–15, and each later planet starts seven columns
        ' further on, up to Pluto at 73, 75 and 77. The expression degree + minutes*10/6/100
        ' equals degree + minutes/60, so 15 degrees 30 minutes gives 15 + 30*10/6/100 = 15.5.
        strHold1 = Mid(strTextLine1, 12, 2)
        strHold2 = Mid(strTextLine2, 12, 2)
        ' Person 1 uses GMTvar with sngGMTBirthPercent, and any other person uses GMTvar2 with
        ' sngGMTBirthPercent2. Both get the two days' sign codes, the two decimal positions, then
        ' the percentage.
        If ThisPerson = 1 Then
            sngPlanet1 = GMTvar(strHold1, strHold2, Int(Mid(strTextLine1, 10, 2)) + Int(Mid(strTextLine1, 14, 2)) * 10 / 6 / 100, Int(Mid(strTextLine2, 10, 2)) + Int(Mid(strTextLine2, 14, 2)) * 10 / 6 / 100, sngGMTBirthPercent)
        Else
            sngPlanet1 = GMTvar2(strHold1, strHold2, Int(Mid(strTextLine1, 10, 2)) + Int(Mid(strTextLine1, 14, 2)) * 10 / 6 / 100, Int(Mid(strTextLine2, 10, 2)) + Int(Mid(strTextLine2, 14, 2)) * 10 / 6 / 100, sngGMTBirthPercent2)
        End If
        ' A negative result is brought back into range by adding 30, and its sign code comes from
        ' ReduceSign of the following day's sign, so -2.5 becomes 27.5. Otherwise, for the Sun
        ' only, the shared sign is used when both days agree and the following day's sign when
        ' they differ. The total is DegTot of the chosen sign plus the in-sign value.
        If sngPlanet1 < 0 Then
            sngPlanet1 = 30 + sngPlanet1
            strHold0 = ReduceSign(strHold2)
            sngP = DegTot(strHold0) + sngPlanet1
        ElseIf strHold1 = strHold2 Then
            strHold0 = strHold1
            sngP = DegTot(strHold0) + sngPlanet1
        Else
            strHold0 = strHold2
            sngP = DegTot(strHold0) + sngPlanet1
        End If
        ' The Sun's sign label written to both outputs is the first day's sign code, not strHold0,
        ' which feeds only sngP.
        strPosition = strHold1

        ' From the Moon onward, a non-negative result keeps the first day's sign even when the
        ' following day's sign differs. strFirstLine carries the Moon's sign label to both
        ' outputs.
        strHold1 = Mid(strTextLine1, 19, 2)
        strHold2 = Mid(strTextLine2, 19, 2)
        If ThisPerson = 1 Then
            sngPlanet2 = GMTvar(strHold1, strHold2, Int(Mid(strTextLine1, 17, 2)) + Int(Mid(strTextLine1, 21, 2)) * 10 / 6 / 100, Int(Mid(strTextLine2, 17, 2)) + Int(Mid(strTextLine2, 21, 2)) * 10 / 6 / 100, sngGMTBirthPercent)
        Else
            sngPlanet2 = GMTvar2(strHold1, strHold2, Int(Mid(strTextLine1, 17, 2)) + Int(Mid(strTextLine1, 21, 2)) * 10 / 6 / 100, Int(Mid(strTextLine2, 17, 2)) + Int(Mid(strTextLine2, 21, 2)) * 10 / 6 / 100, sngGMTBirthPercent2)
        End If
        If sngPlanet2 < 0 Then
            sngPlanet2 = 30 + sngPlanet2
            strHold3 = ReduceSign(strHold2)
            strFirstLine = strHold3
        Else
            strHold3 = strHold1
            strFirstLine = strHold1
        End If
        sngD = DegTot(strHold3) + sngPlanet2

        ' Mercury through Pluto repeat the Moon's pattern, each keeping its sign code in its own
        ' strHold variable (strHold4 to strHold11) and its total in its own Single.
        strHold1 = Mid(strTextLine1, 26, 2)
        strHold2 = Mid(strTextLine2, 26, 2)
        If ThisPerson = 1 Then
            sngPlanet3 = GMTvar(strHold1, strHold2, Int(Mid(strTextLine1, 24, 2)) + Int(Mid(strTextLine1, 28, 2)) * 10 / 6 / 100, Int(Mid(strTextLine2, 24, 2)) + Int(Mid(strTextLine2, 28, 2)) * 10 / 6 / 100, sngGMTBirthPercent)
        Else
            sngPlanet3 = GMTvar2(strHold1, strHold2, Int(Mid(strTextLine1, 24, 2)) + Int(Mid(strTextLine1, 28, 2)) * 10 / 6 / 100, Int(Mid(strTextLine2, 24, 2)) + Int(Mid(strTextLine2, 28, 2)) * 10 / 6 / 100, sngGMTBirthPercent2)
        End If
        If sngPlanet3 < 0 Then
            sngPlanet3 = 30 + sngPlanet3
            strHold4 = ReduceSign(strHold2)
        Else
            strHold4 = strHold1
        End If
        sngM = DegTot(strHold4) + sngPlanet3

        strHold1 = Mid(strTextLine1, 33, 2)
        strHold2 = Mid(strTextLine2, 33, 2)
        If ThisPerson = 1 Then
            sngPlanet4 = GMTvar(strHold1, strHold2, Int(Mid(strTextLine1, 31, 2)) + Int(Mid(strTextLine1, 35, 2)) * 10 / 6 / 100, Int(Mid(strTextLine2, 31, 2)) + Int(Mid(strTextLine2, 35, 2)) * 10 / 6 / 100, sngGMTBirthPercent)
        Else
            sngPlanet4 = GMTvar2(strHold1, strHold2, Int(Mid(strTextLine1, 31, 2)) + Int(Mid(strTextLine1, 35, 2)) * 10 / 6 / 100, Int(Mid(strTextLine2, 31, 2)) + Int(Mid(strTextLine2, 35, 2)) * 10 / 6 / 100, sngGMTBirthPercent2)
        End If
        If sngPlanet4 < 0 Then
            sngPlanet4 = 30 + sngPlanet4
            strHold5 = ReduceSign(strHold2)
        Else
            strHold5 = strHold1
        End If
        sngL = DegTot(strHold5) + sngPlanet4

        strHold1 = Mid(strTextLine1, 40, 2)
        strHold2 = Mid(strTextLine2, 40, 2)
        If ThisPerson = 1 Then
            sngPlanet5 = GMTvar(strHold1, strHold2, Int(Mid(strTextLine1, 38, 2)) + Int(Mid(strTextLine1, 42, 2)) * 10 / 6 / 100, Int(Mid(strTextLine2, 38, 2)) + Int(Mid(strTextLine2, 42, 2)) * 10 / 6 / 100, sngGMTBirthPercent)
        Else
            sngPlanet5 = GMTvar2(strHold1, strHold2, Int(Mid(strTextLine1, 38, 2)) + Int(Mid(strTextLine1, 42, 2)) * 10 / 6 / 100, Int(Mid(strTextLine2, 38, 2)) + Int(Mid(strTextLine2, 42, 2)) * 10 / 6 / 100, sngGMTBirthPercent2)
        End If
        If sngPlanet5 < 0 Then
            sngPlanet5 = 30 + sngPlanet5
            strHold6 = ReduceSign(strHold2)
        Else
            strHold6 = strHold1
        End If
        sngH = DegTot(strHold6) + sngPlanet5

        strHold1 = Mid(strTextLine1, 47, 2)
        strHold2 = Mid(strTextLine2, 47, 2)
        If ThisPerson = 1 Then
            sngPlanet6 = GMTvar(strHold1, strHold2, Int(Mid(strTextLine1, 45, 2)) + Int(Mid(strTextLine1, 49, 2)) * 10 / 6 / 100, Int(Mid(strTextLine2, 45, 2)) + Int(Mid(strTextLine2, 49, 2)) * 10 / 6 / 100, sngGMTBirthPercent)
        Else
            sngPlanet6 = GMTvar2(strHold1, strHold2, Int(Mid(strTextLine1, 45, 2)) + Int(Mid(strTextLine1, 49, 2)) * 10 / 6 / 100, Int(Mid(strTextLine2, 45, 2)) + Int(Mid(strTextLine2, 49, 2)) * 10 / 6 / 100, sngGMTBirthPercent2)
        End If
        If sngPlanet6 < 0 Then
            sngPlanet6 = 30 + sngPlanet6
            strHold7 = ReduceSign(strHold2)
        Else
            strHold7 = strHold1
        End If
        sngJ = DegTot(strHold7) + sngPlanet6

        strHold1 = Mid(strTextLine1, 54, 2)
        strHold2 = Mid(strTextLine2, 54, 2)
        If ThisPerson = 1 Then
            sngPlanet7 = GMTvar(strHold1, strHold2, Int(Mid(strTextLine1, 52, 2)) + Int(Mid(strTextLine1, 56, 2)) * 10 / 6 / 100, Int(Mid(strTextLine2, 52, 2)) + Int(Mid(strTextLine2, 56, 2)) * 10 / 6 / 100, sngGMTBirthPercent)
        Else
            sngPlanet7 = GMTvar2(strHold1, strHold2, Int(Mid(strTextLine1, 52, 2)) + Int(Mid(strTextLine1, 56, 2)) * 10 / 6 / 100, Int(Mid(strTextLine2, 52, 2)) + Int(Mid(strTextLine2, 56, 2)) * 10 / 6 / 100, sngGMTBirthPercent2)
        End If
        If sngPlanet7 < 0 Then
            sngPlanet7 = 30 + sngPlanet7
            strHold8 = ReduceSign(strHold2)
        Else
            strHold8 = strHold1
        End If
        sngS = DegTot(strHold8) + sngPlanet7

        strHold1 = Mid(strTextLine1, 61, 2)
        strHold2 = Mid(strTextLine2, 61, 2)
        If ThisPerson = 1 Then
            sngPlanet8 = GMTvar(strHold1, strHold2, Int(Mid(strTextLine1, 59, 2)) + Int(Mid(strTextLine1, 63, 2)) * 10 / 6 / 100, Int(Mid(strTextLine2, 59, 2)) + Int(Mid(strTextLine2, 63, 2)) * 10 / 6 / 100, sngGMTBirthPercent)
        Else
            sngPlanet8 = GMTvar2(strHold1, strHold2, Int(Mid(strTextLine1, 59, 2)) + Int(Mid(strTextLine1, 63, 2)) * 10 / 6 / 100, Int(Mid(strTextLine2, 59, 2)) + Int(Mid(strTextLine2, 63, 2)) * 10 / 6 / 100, sngGMTBirthPercent2)
        End If
        If sngPlanet8 < 0 Then
            sngPlanet8 = 30 + sngPlanet8
            strHold9 = ReduceSign(strHold2)
        Else
            strHold9 = strHold1
        End If
        sngU = DegTot(strHold9) + sngPlanet8

        strHold1 = Mid(strTextLine1, 68, 2)
        strHold2 = Mid(strTextLine2, 68, 2)
        If ThisPerson = 1 Then
            sngPlanet9 = GMTvar(strHold1, strHold2, Int(Mid(strTextLine1, 66, 2)) + Int(Mid(strTextLine1, 70, 2)) * 10 / 6 / 100, Int(Mid(strTextLine2, 66, 2)) + Int(Mid(strTextLine2, 70, 2)) * 10 / 6 / 100, sngGMTBirthPercent)
        Else
            sngPlanet9 = GMTvar2(strHold1, strHold2, Int(Mid(strTextLine1, 66, 2)) + Int(Mid(strTextLine1, 70, 2)) * 10 / 6 / 100, Int(Mid(strTextLine2, 66, 2)) + Int(Mid(strTextLine2, 70, 2)) * 10 / 6 / 100, sngGMTBirthPercent2)
        End If
        If sngPlanet9 < 0 Then
            sngPlanet9 = 30 + sngPlanet9
            strHold10 = ReduceSign(strHold2)
        Else
            strHold10 = strHold1
        End If
        sngN = DegTot(strHold10) + sngPlanet9

        strHold1 = Mid(strTextLine1, 75, 2)
        strHold2 = Mid(strTextLine2, 75, 2)
        If ThisPerson = 1 Then
            sngPlanet10 = GMTvar(strHold1, strHold2, Int(Mid(strTextLine1, 73, 2)) + Int(Mid(strTextLine1, 77, 2)) * 10 / 6 / 100, Int(Mid(strTextLine2, 73, 2)) + Int(Mid(strTextLine2, 77, 2)) * 10 / 6 / 100, sngGMTBirthPercent)
        Else
            sngPlanet10 = GMTvar2(strHold1, strHold2, Int(Mid(strTextLine1, 73, 2)) + Int(Mid(strTextLine1, 77, 2)) * 10 / 6 / 100, Int(Mid(strTextLine2, 73, 2)) + Int(Mid(strTextLine2, 77, 2)) * 10 / 6 / 100, sngGMTBirthPercent2)
        End If
        If sngPlanet10 < 0 Then
            sngPlanet10 = 30 + sngPlanet10
            strHold11 = ReduceSign(strHold2)
        Else
            strHold11 = strHold1
        End If
        sngPl = DegTot(strHold11) + sngPlanet10

        ' The packed record is the eight-character date followed, per planet, by a three-letter
        ' tag, the in-sign value as "000.00", the two-character sign code and the total as
        ' "000.00". That is 17 characters per planet and 178 in all, so a Sun at 15.5 starts
        ' "SUN015.50" followed by its sign code.
        strDate = Microsoft.VisualBasic.Left(strTextLine1, 8)
        strDate = strDate & "SUN" & Convert.ToDouble(sngPlanet1).ToString("000.00") & strPosition & Convert.ToDouble(sngP).ToString("000.00")
        strDate = strDate & "MOO" & Convert.ToDouble(sngPlanet2).ToString("000.00") & strFirstLine & Convert.ToDouble(sngD).ToString("000.00")
        strDate = strDate & "MER" & Convert.ToDouble(sngPlanet3).ToString("000.00") & strHold4 & Convert.ToDouble(sngM).ToString("000.00")
        strDate = strDate & "VEN" & Convert.ToDouble(sngPlanet4).ToString("000.00") & strHold5 & Convert.ToDouble(sngL).ToString("000.00")
        strDate = strDate & "MAR" & Convert.ToDouble(sngPlanet5).ToString("000.00") & strHold6 & Convert.ToDouble(sngH).ToString("000.00")
        strDate = strDate & "JUP" & Convert.ToDouble(sngPlanet6).ToString("000.00") & strHold7 & Convert.ToDouble(sngJ).ToString("000.00")
        strDate = strDate & "SAT" & Convert.ToDouble(sngPlanet7).ToString("000.00") & strHold8 & Convert.ToDouble(sngS).ToString("000.00")
        strDate = strDate & "URA" & Convert.ToDouble(sngPlanet8).ToString("000.00") & strHold9 & Convert.ToDouble(sngU).ToString("000.00")
        strDate = strDate & "NEP" & Convert.ToDouble(sngPlanet9).ToString("000.00") & strHold10 & Convert.ToDouble(sngN).ToString("000.00")
        strDate = strDate & "PLU" & Convert.ToDouble(sngPlanet10).ToString("000.00") & strHold11 & Convert.ToDouble(sngPl).ToString("000.00")
        objReader.Close()

        ' NatalArr and NatalArr2 are chosen by ThisPerson alone, unlike the chart text below,
        ' which also depends on OuterLoop.
        If ThisPerson = 1 Then
            NatalArr = strDate
        Else
            NatalArr2 = strDate
        End If

        ' The readable chart is the date, a blank line, then one line per planet in the form
        ' "Name<tab>degrees<tab>full sign name" from GetFullSign.
        strGMTDec = Microsoft.VisualBasic.Left(strTextLine1, 8) & vbCrLf & vbCrLf
        ' Minutes come from the fractional part times 60, divided by 100 and formatted "00.00", so
        ' characters 4–5 hold the minutes. For example, 15.5 gives 0.5*60/100 = 0.30, which
        ' formats as "00.30", and the line reads "15deg30".
        strDegree = CStr(Int(sngPlanet1)) & "deg" & Mid(Convert.ToDouble((sngPlanet1 - Int(sngPlanet1)) * 60 / 100).ToString("00.00"), 4, 2)
        strGMTDec = strGMTDec & "Sun " & vbTab & strDegree & vbTab & GetFullSign(strPosition) & vbCrLf
        strDegree = CStr(Int(sngPlanet2)) & "deg" & Mid(Convert.ToDouble((sngPlanet2 - Int(sngPlanet2)) * 60 / 100).ToString("00.00"), 4, 2)
        strGMTDec = strGMTDec & "Moon " & vbTab & strDegree & vbTab & GetFullSign(strFirstLine) & vbCrLf
        strDegree = CStr(Int(sngPlanet3)) & "deg" & Mid(Convert.ToDouble((sngPlanet3 - Int(sngPlanet3)) * 60 / 100).ToString("00.00"), 4, 2)
        strGMTDec = strGMTDec & "Mercury " & vbTab & strDegree & vbTab & GetFullSign(strHold4) & vbCrLf
        strDegree = CStr(Int(sngPlanet4)) & "deg" & Mid(Convert.ToDouble((sngPlanet4 - Int(sngPlanet4)) * 60 / 100).ToString("00.00"), 4, 2)
        strGMTDec = strGMTDec & "Venus " & vbTab & strDegree & vbTab & GetFullSign(strHold5) & vbCrLf
        strDegree = CStr(Int(sngPlanet5)) & "deg" & Mid(Convert.ToDouble((sngPlanet5 - Int(sngPlanet5)) * 60 / 100).ToString("00.00"), 4, 2)
        strGMTDec = strGMTDec & "Mars " & vbTab & strDegree & vbTab & GetFullSign(strHold6) & vbCrLf
        strDegree = CStr(Int(sngPlanet6)) & "deg" & Mid(Convert.ToDouble((sngPlanet6 - Int(sngPlanet6)) * 60 / 100).ToString("00.00"), 4, 2)
        strGMTDec = strGMTDec & "Jupiter " & vbTab & strDegree & vbTab & GetFullSign(strHold7) & vbCrLf
        strDegree = CStr(Int(sngPlanet7)) & "deg" & Mid(Convert.ToDouble((sngPlanet7 - Int(sngPlanet7)) * 60 / 100).ToString("00.00"), 4, 2)
        strGMTDec = strGMTDec & "Saturn " & vbTab & strDegree & vbTab & GetFullSign(strHold8) & vbCrLf
        strDegree = CStr(Int(sngPlanet8)) & "deg" & Mid(Convert.ToDouble((sngPlanet8 - Int(sngPlanet8)) * 60 / 100).ToString("00.00"), 4, 2)
        strGMTDec = strGMTDec & "Uranus " & vbTab & strDegree & vbTab & GetFullSign(strHold9) & vbCrLf
        strDegree = CStr(Int(sngPlanet9)) & "deg" & Mid(Convert.ToDouble((sngPlanet9 - Int(sngPlanet9)) * 60 / 100).ToString("00.00"), 4, 2)
        strGMTDec = strGMTDec & "Neptune " & vbTab & strDegree & vbTab & GetFullSign(strHold10) & vbCrLf
        strDegree = CStr(Int(sngPlanet10)) & "deg" & Mid(Convert.ToDouble((sngPlanet10 - Int(sngPlanet10)) * 60 / 100).ToString("00.00"), 4, 2)
        strGMTDec = strGMTDec & "Pluto " & vbTab & strDegree & vbTab & GetFullSign(strHold11) & vbCrLf
        ' When OuterLoop is below 3, the chart goes to the slot matching ThisPerson. At 3 or more
        ' the slots swap, so person 1's chart lands in strNatalChart2 and person 2's in
        ' strNatalChart.
        If OuterLoop < 3 Then
            If ThisPerson = 1 Then
                strNatalChart = strGMTDec
            Else
                strNatalChart2 = strGMTDec
            End If
        Else
            If ThisPerson = 1 Then
                strNatalChart2 = strGMTDec
            Else
                strNatalChart = strGMTDec
            End If
        End If
        strDate = ""

        Exit Sub

' Error 76 shows the installation message and ends the program. Any other error leaves the sub
' without a message, and whichever outputs had not yet been assigned keep their earlier values;
' for example, NatalArr can already be set while the chart text is not.
Error_Handler:
        If Err.Number = 76 Then
            MsgBox("*** Error 7  Sorry, the TaldeRa Days program has not been installed correctly.  " & vbCrLf & vbCrLf & "To install the program, double-click on the 'Setup.exe' application.  " & vbCrLf & vbCrLf & "The program won't run if you just copy it to another computer, you must first run the Setup application.  ")
            End
        End If
    End Sub

End Class
