' Finds the line for dtDateFrom in a yearly ephemeris text file under the application's ephemeris
' folder. It pairs that line with the following day's line, moving to the next year's file when
' needed, and builds a fixed-layout summary string in TodayArr. For each body, degrees, minutes
' and a two-character sign code are read from fixed columns of both lines, passed to ConvertTo360
' and combined by GetTruePos, and GetSign and GetRemainder then derive the sign and remainder. The
' first four results fall back to STOREXDEGREE fields saved by an earlier call, so successive
' calls share that state. CharDate, Century, InputFile and, on one error, StopRun are left set on
' the form.
Partial Public Class frmTaldeRa
    Inherits System.Windows.Forms.Form

    Private Sub GetToday()
        ' The en-US culture with user overrides off makes CDbl parsing and the later
        ' ToString("000.00") calls use a period as the decimal separator, whatever the machine's
        ' regional settings are.
        System.Threading.Thread.CurrentThread.CurrentCulture = New _
        System.Globalization.CultureInfo("en-US", False)
        Dim sDate As String
        Dim dateFormat As New System.Globalization.CultureInfo("en-US", False)
        dateFormat.DateTimeFormat.ShortDatePattern = "MM/dd/yy"
        Dim strDate As String
        Dim startPos As Double
        Dim ephemerisReader As System.IO.StreamReader
        Dim endPos As Double
        Dim startSign As String
        Dim endSign As String
        Dim ephemerisPath As String
        Dim fileName As String
        Dim firstLine As String
        Dim nextLine As String
        Dim sunDeg As Double
        Dim pluDeg As Double
        Dim secondDeg As Double
        Dim merDeg As Double
        Dim venDeg As Double
        Dim marDeg As Double
        Dim jupDeg As Double
        Dim satDeg As Double
        Dim uraDeg As Double
        Dim nepDeg As Double
        Dim sunRem
        Dim pluRem
        Dim secondRem
        Dim merRem
        Dim venRem
        Dim marRem
        Dim jupRem
        Dim satRem
        Dim uraRem
        Dim nepRem
        Dim sunSign
        Dim pluSign
        Dim secondSign
        Dim merSign
        Dim venSign
        Dim marSign
        Dim jupSign
        Dim satSign
        Dim uraSign
        Dim nepSign
        Dim sunPos As Object
        Dim pluPos As Object
        Dim secondPos As Object
        Dim merPos As Object
        Dim venPos As Object
        Dim marPos As Object
        Dim jupPos As Object
        Dim satPos As Object
        Dim uraPos As Object
        Dim nepPos As Object

        sunPos = 0.0
        secondPos = 0.0
        merPos = 0.0
        venPos = 0.0
        marPos = 0.0
        jupPos = 0.0
        satPos = 0.0
        uraPos = 0.0
        nepPos = 0.0
        pluPos = 0.0
        ' Both lines start as 78 spaces, which is wide enough for the last column read (Pluto
        ' minutes at columns 77-78), so the Mid calls stay in range before any line is read.
        firstLine = Space(78)
        nextLine = Space(78)

        sDate = ""
        ' From here on, any runtime error jumps to errorhandler, which decides whether to close
        ' quietly, set StopRun, or end the application.
        On Error GoTo errorhandler
        ephemerisPath = My.Application.Info.DirectoryPath & "\ephemeris\"
        ' The four branches zero-pad month and day to build an MM/dd/yy key that matches the
        ' file's date column; for example, 5 March 2017 gives "03/05/17".
        If Month(dtDateFrom) < 10 Then
            If DateAndTime.Day(dtDateFrom) < 10 Then
                Me.CharDate = "0" & Month(dtDateFrom) & "/0" & _
                DateAndTime.Day(dtDateFrom) & "/" & Strings.Right(CStr(Year(dtDateFrom)), 2)
            Else
                Me.CharDate = "0" & Month(dtDateFrom) & "/" & _
                DateAndTime.Day(dtDateFrom) & "/" & Strings.Right(CStr(Year(dtDateFrom)), 2)
            End If
        Else
            If DateAndTime.Day(dtDateFrom) < 10 Then
                Me.CharDate = Month(dtDateFrom) & "/0" & _
                DateAndTime.Day(dtDateFrom) & "/" & Strings.Right(CStr(Year(dtDateFrom)), 2)
            Else
                Me.CharDate = Month(dtDateFrom) & "/" & _
                DateAndTime.Day(dtDateFrom) & "/" & Strings.Right(CStr(Year(dtDateFrom)), 2)
            End If
        End If
        Me.Century = Strings.Left(CStr(Year(dtDateFrom)), 2)
        ' Century holds the first two digits of the year and the key ends with the last two, so
        ' the file name is the four-digit year; for 2017 it becomes ...\ephemeris\2017.N.
        Me.InputFile = ephemerisPath & Me.Century & Strings.Right(Me.CharDate, 2) & ".N"
        ' If the file is missing, error 53 goes to closefile and TodayArr keeps its previous
        ' value.
        ephemerisReader = New System.IO.StreamReader(InputFile)
        Do Until ephemerisReader.EndOfStream()
            '***** reads line by line to see if file is empty
            firstLine = ephemerisReader.ReadLine
            ' The loop stops on the first line whose formatted date equals CharDate, and that line
            ' stays in firstLine as the start point. If nothing matches, firstLine holds the last
            ' line of the file.
            sDate = FormatCheckDate(Strings.Left(firstLine, 8))
            If sDate = Me.CharDate Then
                Exit Do
            End If
        Loop
        '***** if first record is December 31, then grab '12/31/99' date for today

        If sDate.Substring(0, 5) = "12/31" Then
            ' When the matched day is December 31, the next day's line is in the following year's
            ' file, so the name is advanced by one year before the file is reopened.
            ephemerisReader.Close()
            fileName = Me.InputFile
            ' The name's last year digit is "9", so the tens digit must carry.
            If fileName.Substring(fileName.Length - 3, 1) = "9" Then
                If fileName.Substring(fileName.Length - 4, 2) = "99" Then
                    ' For a year ending in 99 the whole four-digit year is replaced with the
                    ' literal 2000, e.g. 1999.N becomes 2000.N.
                    Me.InputFile = Strings.Left(fileName, fileName.Length - 6) & "2000" & ".N"
                Else
                    ' The last two digits are incremented and Trim removes the leading space that
                    ' Str adds, e.g. 2019.N becomes 2020.N, or 2009.N becomes 2010.N.
                    Me.InputFile = Strings.Left(fileName, fileName.Length - 4) & _
                    Trim(Str(Int(CDbl(Mid(fileName, fileName.Length - 3, 2))) + 1)) & ".N"
                End If
            Else
                ' Only the last digit is incremented, e.g. 2017.N becomes 2018.N.
                Me.InputFile = Strings.Left(fileName, fileName.Length - 3) & _
                Trim(Str(Int(CDbl(Mid(fileName, fileName.Length - 2, 1))) + 1)) & ".N"
            End If
            ephemerisReader = New System.IO.StreamReader(InputFile)

            '***** read in today's date
            nextLine = ephemerisReader.ReadLine
        End If
        '***** grab today's date

        '**** get to 2nd line if 1st line is the only one for this year
        nextLine = ephemerisReader.ReadLine

        '***** this is for the edge case where the 1st line in the file
        '***** contains "Date Long" which is different from the original coding
        '***** 03 NOV 2017
        Do While nextLine.Length < 9
            ' Lines shorter than 9 characters are skipped because they cannot hold a date and the
            ' first body's columns.
            nextLine = ephemerisReader.ReadLine
        Loop
        sDate = nextLine.Substring(0, 8)
        '***** skip over any blank line(s) to get to 3rd number
        '***** at beginning of line to be beyond 1 SEP 2500 date

        Do While Not IsNumeric(Mid(nextLine, 2, 1))

            ' Running out of lines means the next day is at the start of the next year's file. Mid
            ' takes the four year digits, so 2017.N becomes 2018.N, and the first line of the new
            ' file is skipped before its second line is used.
            If ephemerisReader.EndOfStream Then
                fileName = Me.InputFile
                ephemerisReader.Close()

                Me.InputFile = Strings.Left(fileName, fileName.Length - 6) & _
                 Trim(Str(Int(CDbl(Mid(fileName, fileName.Length - 5, 4))) + 1)) & ".N"
                ephemerisReader = New System.IO.StreamReader(InputFile)

                '***** read in first line of 2nd input file
                nextLine = ephemerisReader.ReadLine

                '***** grab today's date from 2nd input file
                nextLine = ephemerisReader.ReadLine
                sDate = nextLine.Substring(0, 8)
            Else
                ' Any other line whose second character is not a digit, such as a blank or heading
                ' line, is skipped.
                nextLine = ephemerisReader.ReadLine()
            End If
        Loop
        ' Each body uses a 7-column block of each line: degrees in the first two columns, sign
        ' code in the next two, then minutes. The Sun's block starts at column 10, and later
        ' bodies start 7 columns further on each time.
        startSign = Mid(firstLine, 12, 2) : endSign = Mid(nextLine, 12, 2)
        ' Minutes become a decimal fraction through *10/6/100, which equals dividing by 60. For
        ' example, 15 degrees and 30 minutes give 15 + 30*10/6/100 = 15.5, which is then passed
        ' with the sign code to ConvertTo360.
        startPos = ConvertTo360(startSign, Int(CDbl(Mid(firstLine, 10, 2))) + (Int(CDbl(Mid(firstLine, 14, 2))) * 10 / 6 / 100))
        endPos = ConvertTo360(endSign, Int(CDbl(Mid(nextLine, 10, 2))) + (Int(CDbl(Mid(nextLine, 14, 2))) * 10 / 6 / 100))

        '***** handle edge conditions where one date's position is 359 and the other is 0
        If startPos > 359 And endPos < 1 Then
            sunPos = 359.9
        Else
            sunPos = GetTruePos(startPos, endPos)
        End If

        ' A negative value from GetTruePos is replaced by the last good value kept in
        ' STOREXDEGREE1; a valid value refreshes it. STOREXDEGREE2 to STOREXDEGREE4 follow the
        ' same pattern for the next three bodies.
        If sunPos < 0 Then        '***** trapped error and this will complete the task
            sunPos = STOREXDEGREE1
        Else
            STOREXDEGREE1 = sunPos '***** storing sun's actual position
        End If

        ' Sign and remainder are derived from the final position, and sunDeg repeats the position
        ' so it can be printed a second time.
        sunSign = GetSign(sunPos)
        sunRem = GetRemainder(sunPos)
        sunDeg = sunPos

        startSign = Mid(firstLine, 19, 2) : endSign = Mid(nextLine, 19, 2)
        startPos = ConvertTo360(startSign, Int(CDbl(Mid(firstLine, 17, 2))) + (Int(CDbl(Mid(firstLine, 21, 2))) * 10 / 6 / 100))
        endPos = ConvertTo360(endSign, Int(CDbl(Mid(nextLine, 17, 2))) + (Int(CDbl(Mid(nextLine, 21, 2))) * 10 / 6 / 100))
        secondPos = GetTruePos(startPos, endPos)

        If secondPos < 0 Then        '***** trapped error and this will complete the task
            secondPos = STOREXDEGREE2
        Else
            STOREXDEGREE2 = secondPos
        End If

        secondSign = GetSign(secondPos) : secondDeg = secondPos : secondRem = GetRemainder(secondPos)

        '***** Get Mercury true node's references
        startSign = Mid(firstLine, 26, 2) : endSign = Mid(nextLine, 26, 2)
        startPos = ConvertTo360(startSign, Int(CDbl(Mid(firstLine, 24, 2))) + (Int(CDbl(Mid(firstLine, 28, 2))) * 10 / 6 / 100))
        endPos = ConvertTo360(endSign, Int(CDbl(Mid(nextLine, 24, 2))) + (Int(CDbl(Mid(nextLine, 28, 2))) * 10 / 6 / 100))
        merPos = GetTruePos(startPos, endPos)

        If merPos < 0 Then        '***** trapped error and this will complete the task
            merPos = STOREXDEGREE3
        Else
            STOREXDEGREE3 = merPos
        End If

        merSign = GetSign(merPos) : merRem = GetRemainder(merPos) : merDeg = merPos

        '***** Get Venus true node's references
        startSign = Mid(firstLine, 33, 2) : endSign = Mid(nextLine, 33, 2)
        startPos = ConvertTo360(startSign, Int(CDbl(Mid(firstLine, 31, 2))) + (Int(CDbl(Mid(firstLine, 35, 2))) * 10 / 6 / 100))
        endPos = ConvertTo360(endSign, Int(CDbl(Mid(nextLine, 31, 2))) + (Int(CDbl(Mid(nextLine, 35, 2))) * 10 / 6 / 100))
        venPos = GetTruePos(startPos, endPos)

        If venPos < 0 Then        '***** trapped error and this will complete the task
            venPos = STOREXDEGREE4
        Else
            STOREXDEGREE4 = venPos
        End If

        venSign = GetSign(venPos) : venRem = GetRemainder(venPos) : venDeg = venPos

        '***** Get Mars true node's references
        startSign = Mid(firstLine, 40, 2) : endSign = Mid(nextLine, 40, 2)
        startPos = ConvertTo360(startSign, Int(CDbl(Mid(firstLine, 38, 2))) + (Int(CDbl(Mid(firstLine, 42, 2))) * 10 / 6 / 100))
        endPos = ConvertTo360(endSign, Int(CDbl(Mid(nextLine, 38, 2))) + (Int(CDbl(Mid(nextLine, 42, 2))) * 10 / 6 / 100))

        '***** corrected below to the true mean 5/22/93
        marPos = GetTruePos(startPos, endPos)
        ' Mars, and every body after it, has no stored fallback, so a negative GetTruePos result
        ' passes straight into the output.
        marSign = GetSign(marPos) : marRem = GetRemainder(marPos) : marDeg = marPos

        If strTPlanet = "JUP" Then
            strNPlanet = strNPlanet
        End If

        '***** Get Jupiter true node's references
        startSign = Mid(firstLine, 47, 2) : endSign = Mid(nextLine, 47, 2)
        startPos = ConvertTo360(startSign, Int(CDbl(Mid(firstLine, 45, 2))) + (Int(CDbl(Mid(firstLine, 49, 2))) * 10 / 6 / 100))
        endPos = ConvertTo360(endSign, Int(CDbl(Mid(nextLine, 45, 2))) + (Int(CDbl(Mid(nextLine, 49, 2))) * 10 / 6 / 100))

        '***** corrected below to the true mean 5/22/93
        jupPos = GetTruePos(startPos, endPos)
        jupSign = GetSign(jupPos) : jupRem = GetRemainder(jupPos) : jupDeg = jupPos

        '***** Get Saturn true node's references
        startSign = Mid(firstLine, 54, 2) : endSign = Mid(nextLine, 54, 2)
        startPos = ConvertTo360(startSign, Int(CDbl(Mid(firstLine, 52, 2))) + (Int(CDbl(Mid(firstLine, 56, 2))) * 10 / 6 / 100))
        endPos = ConvertTo360(endSign, Int(CDbl(Mid(nextLine, 52, 2))) + (Int(CDbl(Mid(nextLine, 56, 2))) * 10 / 6 / 100))

        '***** corrected below to the true mean 5/22/93
        satPos = GetTruePos(startPos, endPos)
        satSign = GetSign(satPos) : satRem = GetRemainder(satPos) : satDeg = satPos

        '***** Get Uranus true node's references
        startSign = Mid(firstLine, 61, 2) : endSign = Mid(nextLine, 61, 2)
        startPos = ConvertTo360(startSign, Int(CDbl(Mid(firstLine, 59, 2))) + (Int(CDbl(Mid(firstLine, 63, 2))) * 10 / 6 / 100))
        endPos = ConvertTo360(endSign, Int(CDbl(Mid(nextLine, 59, 2))) + (Int(CDbl(Mid(nextLine, 63, 2))) * 10 / 6 / 100))

        '***** corrected below to the true mean 5/22/93
        uraPos = GetTruePos(startPos, endPos)
        uraSign = GetSign(uraPos) : uraRem = GetRemainder(uraPos) : uraDeg = uraPos

        '***** Get Neptune true node's references
        startSign = Mid(firstLine, 68, 2) : endSign = Mid(nextLine, 68, 2)
        startPos = ConvertTo360(startSign, Int(CDbl(Mid(firstLine, 66, 2))) + (Int(CDbl(Mid(firstLine, 70, 2))) * 10 / 6 / 100))
        endPos = ConvertTo360(endSign, Int(CDbl(Mid(nextLine, 66, 2))) + (Int(CDbl(Mid(nextLine, 70, 2))) * 10 / 6 / 100))

        '***** corrected below to the true mean 5/22/93
        nepPos = GetTruePos(startPos, endPos)
        nepSign = GetSign(nepPos) : nepRem = GetRemainder(nepPos) : nepDeg = nepPos

        '***** Get Pluto true node's references
        startSign = Mid(firstLine, 75, 2) : endSign = Mid(nextLine, 75, 2)
        startPos = ConvertTo360(startSign, Int(CDbl(Mid(firstLine, 73, 2))) + (Int(CDbl(Mid(firstLine, 77, 2))) * 10 / 6 / 100))
        endPos = ConvertTo360(endSign, Int(CDbl(Mid(nextLine, 73, 2))) + (Int(CDbl(Mid(nextLine, 77, 2))) * 10 / 6 / 100))

        '***** corrected below to the true mean 5/22/93
        pluPos = GetTruePos(startPos, endPos)
        pluSign = GetSign(pluPos) : pluRem = GetRemainder(pluPos) : pluDeg = pluPos

        ' The output starts with the first 8 characters of the requested day's line, its date, and
        ' is not taken from the following day's line.
        strDate = Strings.Left(firstLine, 8)
        '***** format the output to three-digits and two decimal places (XXX.XX)

        strDate = strDate & "SUN" & Convert.ToDouble(sunPos).ToString("000.00") & sunSign & _
            Convert.ToDouble(sunDeg).ToString("000.00")
        strDate = strDate & "MER" & Convert.ToDouble(merPos).ToString("000.00") & merSign & _
            Convert.ToDouble(merDeg).ToString("000.00")
        strDate = strDate & "VEN" & Convert.ToDouble(venPos).ToString("000.00") & venSign & _
            Convert.ToDouble(venDeg).ToString("000.00")
        strDate = strDate & "MAR" & Convert.ToDouble(marPos).ToString("000.00") & marSign & _
            Convert.ToDouble(marDeg).ToString("000.00")
        strDate = strDate & "JUP" & Convert.ToDouble(jupPos).ToString("000.00") & jupSign & _
            Convert.ToDouble(jupDeg).ToString("000.00")
        strDate = strDate & "SAT" & Convert.ToDouble(satPos).ToString("000.00") & satSign & _
            Convert.ToDouble(satDeg).ToString("000.00")
        strDate = strDate & "URA" & Convert.ToDouble(uraPos).ToString("000.00") & uraSign & _
            Convert.ToDouble(uraDeg).ToString("000.00")
        strDate = strDate & "NEP" & Convert.ToDouble(nepPos).ToString("000.00") & nepSign & _
            Convert.ToDouble(nepDeg).ToString("000.00")
        strDate = strDate & "PLU" & Convert.ToDouble(pluPos).ToString("000.00") & pluSign & _
            Convert.ToDouble(pluDeg).ToString("000.00")
        ' TodayArr is set only when every step before it has succeeded.
        TodayArr = strDate

        strDate = ""

closefile:
        ' Reached on normal completion and after a missing-file or null-reference error, so
        ' the reader is closed on each path.
        If ephemerisReader IsNot Nothing Then ephemerisReader.Close()
        Exit Sub
errorhandler:
        ' Error 53 (file not found) closes up without changing TodayArr or StopRun.
        If Err.Number = 53 Then
            Resume closefile
        End If
        ' Error 91 sets StopRun and leaves after closing the reader.
        If Err.Number = 91 Then
            Me.StopRun = True
            Resume closefile
        End If
        ' Any other error shows this message, and End then stops the whole application, not just
        ' this method.
        MsgBox("*** Error 16  Please will you change your system date format to " & _
        "a more standard one like MM/dd/yyyy to run this system." & vbCrLf & _
        vbCrLf & "To do this, go to Start, Control Panel, Clock, " & _
        "Language and Region, Regional and Language Options, " & _
        "Change the date format, Customize this format, Date, " & _
        "Short Date MM/dd/yyyy or dd/MM/yyyy." & "  Thanks!" & vbCrLf)
        End
    End Sub
End Class
