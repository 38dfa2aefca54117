' Reads the planet positions for dtDateFrom from a yearly ephemeris text file and packs them into
' the TodayArr string. GetToday builds a MM/DD/YY key, opens the file named after dtDateFrom's
' four-digit year, finds the line with that date and then the next data line, and switches to the
' next year's file when the match is on 12/31 or the file runs out. For each of ten bodies it
' reads degrees, a two-character code and minutes from fixed columns of both lines, passes them
' through ConvertTo360 and GetTruePos, then GetSign and GetRemainder. It reads dtDateFrom and
' writes CharDate, Century, InputFile, TodayArr and STOREXDEGREE1 to STOREXDEGREE4, which hold the
' last good value for four of the bodies between calls. A missing file shows a message and
' returns; any other error shows a message and ends the program.
Partial Public Class frmLoveDays
    Inherits System.Windows.Forms.Form

#Region "Get the current planet positions"

''' <summary>
''' Works on two ephemeris lines: TodayTime, the line for dtDateFrom, and TodayTime2, the next data
''' line after it. Each body's position is computed from both lines together.
''' </summary>
Private Sub GetToday()

    Dim STORESTARTDATE As String
    Dim STAR_FILE As String
    Dim TruePos1 As Double

    ' These Object variables hold boxed Double values, so the later comparisons and CDbl calls
    ' work on them late-bound. The Double variables on the next lines are copies of them used when
    ' the output record is built.
    Dim SHADOW6, SHADOW2, SHADOW3, SHADOW4, SHADOW5 As Object
    Dim SHADOW13, SHADOW14, SHADOW15, SHADOW16, SHADOW17 As Object
    Dim SHADOW1, SHADOW7, SHADOW8, SHADOW9, SHADOW10 As Double
    Dim SHADOW11, SHADOW12, SHADOW18, SHADOW19, SHADOW20 As Double
    Dim SHADOW21 As String

    Dim ObjsSun, ObjsMoon, ObjsMerc, ObjsVenu, ObjsMars As Object
    Dim ObjsJup, ObjsSatu, ObjsUran, ObjsNept, ObjsPlut As Object
    Dim StorePosSun, StorePosMoon, StorePosMerc, StorePosVenu, StorePosMars As Object
    Dim StorePosJup, StorePosSatu, StorePosUran, StorePosNept, StorePosPlut As Object
    Dim TodayTime, TodayTime2 As String
    Dim Todaystr As String                                  'change for circum.. 25/9/07 **
    Dim TodayDegrees As Double
    Dim PLT, PLT1, PMN, PMN1, PMER, PMER1 As String
    Dim PVEN, PVEN1, PMAR, PMAR1, PJP, PJP1 As String

    SHADOW6 = 0.0                                           'double
    SHADOW2 = 0.0                                           'double
    SHADOW3 = 0.0                                           'double
    SHADOW4 = 0.0                                           'double

    SHADOW5 = 0.0                                           'double
    SHADOW13 = 0.0                                          'double
    SHADOW14 = 0.0                                          'double
    SHADOW15 = 0.0                                          'double

    SHADOW16 = 0.0                                          'double
    SHADOW17 = 0.0                                          'double

    ' 78 characters is the width of the last field read: Pluto's minutes sit in columns 77 to 78.
    TodayTime = Space(78)                                   'change for circum.. 25/9/07 **
    TodayTime2 = Space(78)                                  'same as above ..  '* 25/9/07 **

    PMN = Space(2)                                          'same as above ..  '* 25/9/07 **
    PMN1 = Space(2)
    PMER = Space(2)
    PMER1 = Space(2)

    PVEN = Space(2)
    PVEN1 = Space(2)
    PMAR = Space(2)
    PMAR1 = Space(2)

    PJP = Space(2)
    PJP1 = Space(2)

    Todaystr = ""
    ' From here on, any failure, including a missing file, goes to Err1.
    On Error GoTo Err1

    STAR_FILE = My.Application.Info.DirectoryPath & "\ephemeris\"

    ' Zero-pads the month and day so the key matches the file's date column. For example, 5 March
    ' 2015 gives "03/05/15".
    If Month(dtDateFrom) < 10 Then
        If DateAndTime.Day(dtDateFrom) < 10 Then
            CharDate = "0" & Month(dtDateFrom) & "/0" & DateAndTime.Day(dtDateFrom) & "/" & Strings.Right(CStr(Year(dtDateFrom)), 2)
        Else
            CharDate = "0" & Month(dtDateFrom) & "/" & DateAndTime.Day(dtDateFrom) & "/" & Strings.Right(CStr(Year(dtDateFrom)), 2)
        End If
    Else
        If DateAndTime.Day(dtDateFrom) < 10 Then
            CharDate = Month(dtDateFrom) & "/0" & DateAndTime.Day(dtDateFrom) & "/" & Strings.Right(CStr(Year(dtDateFrom)), 2)
        Else
            CharDate = Month(dtDateFrom) & "/" & DateAndTime.Day(dtDateFrom) & "/" & Strings.Right(CStr(Year(dtDateFrom)), 2)
        End If
    End If

    ' Century plus the last two characters of CharDate give the full year. For 2015 that is "20" &
    ' "15", so the file read is ephemeris\2015.N.
    Century = Strings.Left(CStr(Year(dtDateFrom)), 2)
    InputFile = STAR_FILE & Century & Strings.Right(CharDate, 2) & ".N"

    'open files
    Dim readglob As IO.StreamReader
    readglob = New IO.StreamReader(InputFile)

    'change for circum.. 25/9/07 **

    Do While Not readglob.EndOfStream
        ' Scans for today's line. If no line matches, Todaystr keeps the date of the last line
        ' read.
        TodayTime = readglob.ReadLine
        Todaystr = FormatCheckDate(Strings.Left(TodayTime, 8))
        If Todaystr = CharDate Then Exit Do
    Loop
    ' On 12/31 the following day is in the next year's file, so that file must be opened before
    ' the second line is read.
    If Todaystr.Substring(0, 5) = "12/31" Then
        'line was at end of file, so load next year
        readglob.Close()
        STORESTARTDATE = InputFile
        ' Checks the last digit of the year in the file name, for example the "9" in "2019.N".
        If STORESTARTDATE.Substring(STORESTARTDATE.Length - 3, 1) = "9" Then
            'year ends or starts with 99
            'lets check if millennia change at end of next year
            If STORESTARTDATE.Substring(STORESTARTDATE.Length - 4, 2) = "99" Then
                ' Both of the last two digits are 9 (1999), so the whole four-digit year is
                ' replaced and the file becomes 2000.N.
                InputFile = Strings.Left(STORESTARTDATE, STORESTARTDATE.Length - 6) & "2000" & ".N"
            Else
                'add 1 to number
                InputFile = Strings.Left(STORESTARTDATE, STORESTARTDATE.Length - 4) & Trim(Str(Int(CDbl(Mid(STORESTARTDATE, STORESTARTDATE.Length - 3, 2))) + 1)) & ".N"
            End If
        Else
            ' The last digit is not 9, so only that digit is incremented. For example, "2015.N"
            ' becomes "...\201" & "6" & ".N".
            InputFile = Strings.Left(STORESTARTDATE, STORESTARTDATE.Length - 3) & Trim(Str(Int(CDbl(Mid(STORESTARTDATE, STORESTARTDATE.Length - 2, 1))) + 1)) & ".N"
        End If
        readglob = New IO.StreamReader(InputFile)

        ' The first line of the new file is discarded before the next read.
        TodayTime2 = readglob.ReadLine
    End If

    ' Reads the line after today's, or the second line of the next year's file. At end of stream
    ' ReadLine returns Nothing, so .Length fails and the error reaches Err1.
    TodayTime2 = readglob.ReadLine
    ' Lines shorter than 9 characters cannot hold a date and are skipped.
    Do While TodayTime2.Length < 9
        TodayTime2 = readglob.ReadLine
    Loop

    Todaystr = TodayTime2.Substring(0, 8)

    ' Only lines whose second character is a digit are data lines. Any other line is skipped until
    ' one is found.
    Do Until IsNumeric(Mid(TodayTime2, 2, 1)) = True
        If readglob.EndOfStream = True Then
            STORESTARTDATE = InputFile
            readglob.Close()

            ' Takes the four-digit year before ".N" and adds 1. For example, "...\2015.N" becomes
            ' "...\2016.N". This differs from the 12/31 branch, which handles the year by digit.
            InputFile = Strings.Left(STORESTARTDATE, STORESTARTDATE.Length - 6) & CStr(CInt(Mid(STORESTARTDATE, STORESTARTDATE.Length - 5, 4)) + 1) & ".N"
            readglob = New IO.StreamReader(InputFile)

            TodayTime2 = readglob.ReadLine
            ' As in the 12/31 branch, the new file's first line is skipped and the second is kept.
            TodayTime2 = readglob.ReadLine
            Todaystr = TodayTime2.Substring(0, 8)
        Else
            TodayTime2 = readglob.ReadLine
        End If
    Loop

    'load planets start
    'main planets
    PLT = Mid(TodayTime, 12, 2)                             'change for circum.. 25/9/07 **
    PLT1 = Mid(TodayTime2, 12, 2)                           'same as above ..  '* 25/9/07 **
    ' Columns 10-11 hold whole degrees, 12-13 the code passed as PLT, and 14-15 the minutes.
    ' Minutes * 10 / 6 / 100 equals minutes / 60, so 15 degrees 30 minutes gives 15 + 30 * 10 / 6
    ' / 100 = 15.5. A non-numeric field makes CDbl fail, and the error goes to Err1.
    TodayDegrees = ConvertTo360(PLT, Int(CDbl(Mid(TodayTime, 10, 2))) + Int(CDbl(Mid(TodayTime, 14, 2))) * 10 / 6 / 100)
    '                                                       'change for circum.. 25/9/07 **
    TruePos1 = ConvertTo360(PLT1, Int(CDbl(Mid(TodayTime2, 10, 2))) + Int(CDbl(Mid(TodayTime2, 14, 2))) * 10 / 6 / 100)
    '                                                       'change for circum.. 25/9/07 **
    If TodayDegrees > 359 And TruePos1 < 1 Then
        ' When today's value is above 359 and the next line's is below 1, the pair straddles the
        ' top of the range. It is fixed at 359.9 instead of being passed to GetTruePos.
        SHADOW6 = 359.9                                     'change for circum.. 25/9/07 **
    Else
        SHADOW6 = GetTruePos(TodayDegrees, TruePos1)        'change for circum.. 25/9/07 **
    End If

    ' A negative result is replaced by the value kept from the previous call. Otherwise the new
    ' value is kept for the next call.
    If SHADOW6 < 0 Then
        SHADOW6 = STOREXDEGREE1
    Else
        STOREXDEGREE1 = SHADOW6
    End If
    ObjsSun = GetSign(SHADOW6)

    StorePosSun = GetRemainder(SHADOW6)
    ' The same value appears twice in the output record: once formatted from SHADOW6 and once from
    ' this Double copy.
    SHADOW1 = CDbl(SHADOW6)

    ' Each body's field is 7 columns further on than the one before: degrees at 17, code at 19 and
    ' minutes at 21 for this one.
    PLT = Mid(TodayTime, 19, 2)
    PLT1 = Mid(TodayTime2, 19, 2)                           'same as above ..  '* 25/9/07 **
    TodayDegrees = ConvertTo360(PLT, Int(CDbl(Mid(TodayTime, 17, 2))) + Int(CDbl(Mid(TodayTime, 21, 2))) * 10 / 6 / 100)
    '                                                       'change for circum.. 25/9/07 **
    TruePos1 = ConvertTo360(PLT1, Int(CDbl(Mid(TodayTime2, 17, 2))) + Int(CDbl(Mid(TodayTime2, 21, 2))) * 10 / 6 / 100)
    '                                                       'change for circum.. 25/9/07 **
    If TodayDegrees > 359 And TruePos1 < 1 Then
        SHADOW2 = 359.9                                     'change for circum.. 25/9/07 **
    Else
        SHADOW2 = GetTruePos(TodayDegrees, TruePos1)        'change for circum.. 25/9/07 **
    End If

    If SHADOW2 < 0 Then
        SHADOW2 = STOREXDEGREE2
    Else
        STOREXDEGREE2 = SHADOW2
    End If
    ObjsMoon = GetSign(SHADOW2)
    SHADOW7 = CDbl(SHADOW2)
    StorePosMoon = GetRemainder(SHADOW2)

    PLT = Mid(TodayTime, 26, 2)
    PLT1 = Mid(TodayTime2, 26, 2)                           'same as above ..  '* 25/9/07 **
    TodayDegrees = ConvertTo360(PLT, Int(CDbl(Mid(TodayTime, 24, 2))) + Int(CDbl(Mid(TodayTime, 28, 2))) * 10 / 6 / 100)
    '                                                       'change for circum.. 25/9/07 **
    TruePos1 = ConvertTo360(PLT1, Int(CDbl(Mid(TodayTime2, 24, 2))) + Int(CDbl(Mid(TodayTime2, 28, 2))) * 10 / 6 / 100)
    '                                                       'change for circum.. 25/9/07 **
    If TodayDegrees > 359 And TruePos1 < 1 Then
        SHADOW3 = 359.9                                     'change for circum.. 25/9/07 **
    Else
        SHADOW3 = GetTruePos(TodayDegrees, TruePos1)        'change for circum.. 25/9/07 **
    End If

    If SHADOW3 < 0 Then
        SHADOW3 = STOREXDEGREE3
    Else
        STOREXDEGREE3 = SHADOW3
    End If
    ObjsMerc = GetSign(SHADOW3)
    StorePosMerc = GetRemainder(SHADOW3)
    SHADOW8 = CDbl(SHADOW3)

    PLT = Mid(TodayTime, 33, 2)
    PLT1 = Mid(TodayTime2, 33, 2)                           'same as above ..  '* 25/9/07 **
    TodayDegrees = ConvertTo360(PLT, Int(CDbl(Mid(TodayTime, 31, 2))) + Int(CDbl(Mid(TodayTime, 35, 2))) * 10 / 6 / 100)
    '                                                       'change for circum.. 25/9/07 **
    TruePos1 = ConvertTo360(PLT1, Int(CDbl(Mid(TodayTime2, 31, 2))) + Int(CDbl(Mid(TodayTime2, 35, 2))) * 10 / 6 / 100)
    '                                                       'change for circum.. 25/9/07 **
    If TodayDegrees > 359 And TruePos1 < 1 Then
        SHADOW4 = 359.9                                     'change for circum.. 25/9/07 **
    Else
        SHADOW4 = GetTruePos(TodayDegrees, TruePos1)        'change for circum.. 25/9/07 **
    End If

    If SHADOW4 < 0 Then
        SHADOW4 = STOREXDEGREE4
    Else
        STOREXDEGREE4 = SHADOW4
    End If

    ObjsVenu = GetSign(SHADOW4)
    StorePosVenu = GetRemainder(SHADOW4)
    SHADOW9 = CDbl(SHADOW4)

    'planets Mars to Pluto
    'here same as above but different pos.
    PLT = Mid(TodayTime, 40, 2)
    ' Mars has the top-of-range check but no fallback to a stored value, so a negative result from
    ' GetTruePos is used as it is.
    PLT1 = Mid(TodayTime2, 40, 2)                           'same as above ..  '* 25/9/07 **
    TodayDegrees = ConvertTo360(PLT, Int(CDbl(Mid(TodayTime, 38, 2))) + Int(CDbl(Mid(TodayTime, 42, 2))) * 10 / 6 / 100)
    '                                                       'change for circum.. 25/9/07 **
    TruePos1 = ConvertTo360(PLT1, Int(CDbl(Mid(TodayTime2, 38, 2))) + Int(CDbl(Mid(TodayTime2, 42, 2))) * 10 / 6 / 100)
    '                                                       'change for circum.. 25/9/07 **
    If TodayDegrees > 359 And TruePos1 < 1 Then
        SHADOW5 = 359.9                                     'change for circum.. 25/9/07 **
    Else
        SHADOW5 = GetTruePos(TodayDegrees, TruePos1)        'change for circum.. 25/9/07 **
    End If

    ObjsMars = GetSign(SHADOW5)
    StorePosMars = GetRemainder(SHADOW5)
    SHADOW10 = CDbl(SHADOW5)

    PLT = Mid(TodayTime, 47, 2)
    PLT1 = Mid(TodayTime2, 47, 2)                           'same as above ..  '* 25/9/07 **
    ' From Jupiter to Pluto there is neither the top-of-range check nor a stored-value fallback.
    ' The GetTruePos result is used directly.
    TodayDegrees = ConvertTo360(PLT, Int(CDbl(Mid(TodayTime, 45, 2))) + Int(CDbl(Mid(TodayTime, 49, 2))) * 10 / 6 / 100)
    '                                                       'change for circum.. 25/9/07 **

    TruePos1 = ConvertTo360(PLT1, Int(CDbl(Mid(TodayTime2, 45, 2))) + Int(CDbl(Mid(TodayTime2, 49, 2))) * 10 / 6 / 100)
    '                                                       'change for circum.. 25/9/07 **
    SHADOW13 = GetTruePos(TodayDegrees, TruePos1)           'change for circum.. 25/9/07 **

    ObjsJup = GetSign(SHADOW13)
    StorePosJup = GetRemainder(SHADOW13)
    SHADOW11 = CDbl(SHADOW13)

    PLT = Mid(TodayTime, 54, 2)
    PLT1 = Mid(TodayTime2, 54, 2)                           'same as above ..  '* 25/9/07 **
    TodayDegrees = ConvertTo360(PLT, Int(CDbl(Mid(TodayTime, 52, 2))) + Int(CDbl(Mid(TodayTime, 56, 2))) * 10 / 6 / 100)
    TruePos1 = ConvertTo360(PLT1, Int(CDbl(Mid(TodayTime2, 52, 2))) + Int(CDbl(Mid(TodayTime2, 56, 2))) * 10 / 6 / 100)
    '                                                       'change for circum.. 25/9/07 **
    SHADOW14 = GetTruePos(TodayDegrees, TruePos1)           'change for circum.. 25/9/07 **

    ObjsSatu = GetSign(SHADOW14)
    StorePosSatu = GetRemainder(SHADOW14)
    SHADOW12 = CDbl(SHADOW14)

    PLT = Mid(TodayTime, 61, 2)
    PLT1 = Mid(TodayTime2, 61, 2)                           'same as above ..  '* 25/9/07 **
    TodayDegrees = ConvertTo360(PLT, Int(CDbl(Mid(TodayTime, 59, 2))) + Int(CDbl(Mid(TodayTime, 63, 2))) * 10 / 6 / 100)
    TruePos1 = ConvertTo360(PLT1, Int(CDbl(Mid(TodayTime2, 59, 2))) + Int(CDbl(Mid(TodayTime2, 63, 2))) * 10 / 6 / 100)
    '                                                       'change for circum.. 25/9/07 **
    SHADOW15 = GetTruePos(TodayDegrees, TruePos1)

    ObjsUran = GetSign(SHADOW15)
    StorePosUran = GetRemainder(SHADOW15)
    SHADOW18 = CDbl(SHADOW15)

    PLT = Mid(TodayTime, 68, 2)
    PLT1 = Mid(TodayTime2, 68, 2)                           'same as above ..  '* 25/9/07 **
    TodayDegrees = ConvertTo360(PLT, Int(CDbl(Mid(TodayTime, 66, 2))) + Int(CDbl(Mid(TodayTime, 70, 2))) * 10 / 6 / 100)
    TruePos1 = ConvertTo360(PLT1, Int(CDbl(Mid(TodayTime2, 66, 2))) + Int(CDbl(Mid(TodayTime2, 70, 2))) * 10 / 6 / 100)
    '                                                       'change for circum.. 25/9/07 **
    SHADOW16 = GetTruePos(TodayDegrees, TruePos1)           'change for circum.. 25/9/07 **

    ObjsNept = GetSign(SHADOW16)
    StorePosNept = GetRemainder(SHADOW16)
    SHADOW19 = CDbl(SHADOW16)

    PLT = Mid(TodayTime, 75, 2)
    PLT1 = Mid(TodayTime2, 75, 2)                           'same as above ..  '* 25/9/07 **
    TodayDegrees = ConvertTo360(PLT, Int(CDbl(Mid(TodayTime, 73, 2))) + Int(CDbl(Mid(TodayTime, 77, 2))) * 10 / 6 / 100)
    TruePos1 = ConvertTo360(PLT1, Int(CDbl(Mid(TodayTime2, 73, 2))) + Int(CDbl(Mid(TodayTime2, 77, 2))) * 10 / 6 / 100)
    '                                                       'change for circum.. 25/9/07 **
    SHADOW17 = GetTruePos(TodayDegrees, TruePos1)           'change for circum.. 25/9/07 **

    ObjsPlut = GetSign(SHADOW17)
    StorePosPlut = GetRemainder(SHADOW17)
    SHADOW20 = CDbl(SHADOW17)
    ' array
    SHADOW21 = Strings.Left(TodayTime, 8)

    ' Each body adds a 3-letter tag, the value in "000.00" form, the GetSign result, and the value
    ' again. For example, 15.5 is written as "015.50". The record starts with the 8-character date
    ' from today's line.
    SHADOW21 = SHADOW21 & "SUN" & Convert.ToDouble(SHADOW6).ToString("000.00") & ObjsSun & Convert.ToDouble(SHADOW1).ToString("000.00")
    SHADOW21 = SHADOW21 & "MOO" & Convert.ToDouble(SHADOW2).ToString("000.00") & ObjsMoon & Convert.ToDouble(SHADOW7).ToString("000.00")
    SHADOW21 = SHADOW21 & "MER" & Convert.ToDouble(SHADOW3).ToString("000.00") & ObjsMerc & Convert.ToDouble(SHADOW8).ToString("000.00")
    SHADOW21 = SHADOW21 & "VEN" & Convert.ToDouble(SHADOW4).ToString("000.00") & ObjsVenu & Convert.ToDouble(SHADOW9).ToString("000.00")
    SHADOW21 = SHADOW21 & "MAR" & Convert.ToDouble(SHADOW5).ToString("000.00") & ObjsMars & Convert.ToDouble(SHADOW10).ToString("000.00")
    SHADOW21 = SHADOW21 & "JUP" & Convert.ToDouble(SHADOW13).ToString("000.00") & ObjsJup & Convert.ToDouble(SHADOW11).ToString("000.00")
    SHADOW21 = SHADOW21 & "SAT" & Convert.ToDouble(SHADOW14).ToString("000.00") & ObjsSatu & Convert.ToDouble(SHADOW12).ToString("000.00")
    SHADOW21 = SHADOW21 & "URA" & Convert.ToDouble(SHADOW15).ToString("000.00") & ObjsUran & Convert.ToDouble(SHADOW18).ToString("000.00")
    SHADOW21 = SHADOW21 & "NEP" & Convert.ToDouble(SHADOW16).ToString("000.00") & ObjsNept & Convert.ToDouble(SHADOW19).ToString("000.00")
    SHADOW21 = SHADOW21 & "PLU" & Convert.ToDouble(SHADOW17).ToString("000.00") & ObjsPlut & Convert.ToDouble(SHADOW20).ToString("000.00")
    ' TodayArr is replaced only when every body has parsed. After an error it keeps its previous
    ' value.
    TodayArr = SHADOW21
    SHADOW21 = ""

    'close file at end
ToEmd:
    ' Reached both after normal completion and from the missing-file branch of Err1, so the reader
    ' is closed on both paths.
    If readglob IsNot Nothing Then readglob.Close()
    Exit Sub

Err1:

    ' Error 53 is the Visual Basic "file not found" error. It is raised when the year's ephemeris
    ' file is missing from the ephemeris folder.
    If Err.Number = 53 Then
        MsgBox(" Please go to www.ephemeris-download.example/ephemeris.html to download  " & vbNewLine &
               " the additional planet position (ephemeris) files. " & vbNewLine & vbNewLine &
               "When you have downloaded them, please unzip them and copy them to the Program Files/MideVo/ephemeris folder." & vbNewLine & vbNewLine &
               "This will enable you to run reports up to the year 2050.")
        ' Resets the month selection and returns through ToEmd, so the form stays open and
        ' TodayArr is left unchanged.
        cboMonth.SelectedIndex = 9
        Resume ToEmd
    ElseIf Err.Number = 91 Then
        ' Error 91, for example a ReadLine that returned Nothing, and every other error show a
        ' message and stop the application with End.
        MsgBox("*** Error 25  " & ErrorMessage & vbNewLine)
        End
    Else
        MsgBox("*** Error 25  " & ErrorMessage & vbNewLine)
        End
    End If

End Sub

#End Region

End Class
