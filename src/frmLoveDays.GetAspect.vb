' Classifies the angle between a transiting and a natal planet into an aspect code, picks a chart
' row for that aspect, and reformats date strings for display. GetAspect reads the shared form
' fields strTPlanet, strNPlanet, DegreeDiff and the orb options, and writes Orb, OffExact and
' strAspect. FindLine then reads strAspect and the planet codes to set AboveLine and nLine, so
' GetAspect must run before it for each planet pair. FullDate stands apart: it normalises
' separators, decides which field is the day and which the month by checking the string form of a
' known date, and builds a display string.
Imports System.Globalization

Partial Public Class frmLoveDays
    Inherits Form

    Private Sub GetAspect()

        ' In progression reports, Orb keeps whatever value it already holds, and the selection
        ' below is skipped.
        If mProgressionReport Then GoTo skipOrb

        ' A custom orb ("C") takes priority over bias. Any selection other than "C", "1" or "2"
        ' without bias also falls back to CustomOrb.
        If mOrbSelection = "C" Then
            Orb = CustomOrb
        ElseIf mIncludeBias Then
            ' Under bias, a transiting Venus uses the orbs listed here for those natal planets, and
            ' 1 for any other natal planet.
            If strTPlanet = "VEN" Then
                If strNPlanet = "JUP" Or strNPlanet = "SAT" Then
                    Orb = 2.5
                ElseIf strNPlanet = "URA" Or strNPlanet = "NEP" Or strNPlanet = "PLU" Then
                    Orb = 1.2
                Else
                    Orb = 1
                End If
            Else
                Orb = 1
            End If
        ElseIf mOrbSelection = "1" Then
            Orb = 1
        ElseIf mOrbSelection = "2" Then
            Orb = 2
        Else
            Orb = CustomOrb
        End If

        ' This Mars override runs after the main selection. Under bias with selection "1", a
        ' transiting Mars gets 1.2 instead of the 1 set above; under bias with any other selection
        ' it keeps 1. Without bias, Orb is left unchanged.
        If strTPlanet = "MAR" Then
            If mOrbSelection = "C" Then
                Orb = CustomOrb
            ElseIf mIncludeBias Then
                If mOrbSelection = "1" Then Orb = 1.2
            End If
        End If

' Bands are tested in ascending order and the first band that matches wins, even when that aspect
' is disabled. With a wide orb such as 8, the 30 and 45 bands overlap at 37 to 38, and 30 takes
' them. Example: DegreeDiff 61.4 with Orb 2 falls in 58..62, so if sextile is enabled OffExact
' becomes 1.4 and strAspect "SX". When the matched aspect is disabled, strAspect and OffExact keep
' their previous values.
skipOrb:
        ' Aspects
        If DegreeDiff >= 30 - Orb And DegreeDiff <= 30 + Orb Then
            ' SettingsArr flags enable each aspect: 6 for 30, 5 for 45, 0 for 60/300, 3 for
            ' 90/270, 1 for 120/240, 7 for 150/210, 4 for 180 and 2 for the conjunction.
            If SettingsArr(6) = 1 Then
                ' OffExact is the unsigned distance from the exact angle, so it lies between 0 and
                ' Orb.
                If DegreeDiff < 30 Then
                    OffExact = 30 - DegreeDiff
                Else
                    OffExact = DegreeDiff - 30
                End If
                strAspect = "S+"
            End If
        ElseIf DegreeDiff >= 45 - Orb And DegreeDiff <= 45 + Orb Then
            If SettingsArr(5) = 1 Then
                If DegreeDiff < 45 Then
                    OffExact = 45 - DegreeDiff
                Else
                    OffExact = DegreeDiff - 45
                End If
                strAspect = "S-"
            End If
        ElseIf DegreeDiff >= 60 - Orb And DegreeDiff <= 60 + Orb Then
            If SettingsArr(0) = 1 Then
                If DegreeDiff < 60 Then
                    OffExact = 60 - DegreeDiff
                Else
                    OffExact = DegreeDiff - 60
                End If
                strAspect = "SX"
            End If
        ElseIf DegreeDiff >= 90 - Orb And DegreeDiff <= 90 + Orb Then
            If SettingsArr(3) = 1 Then
                If DegreeDiff < 90 Then
                    OffExact = 90 - DegreeDiff
                Else
                    OffExact = DegreeDiff - 90
                End If
                strAspect = "SQ"
            End If
        ElseIf DegreeDiff >= 120 - Orb And DegreeDiff <= 120 + Orb Then
            If SettingsArr(1) = 1 Then
                If DegreeDiff < 120 Then
                    OffExact = 120 - DegreeDiff
                Else
                    OffExact = DegreeDiff - 120
                End If
                strAspect = "TR"
            End If
        ElseIf DegreeDiff >= 150 - Orb And DegreeDiff <= 150 + Orb Then
            If SettingsArr(7) = 1 Then
                If DegreeDiff < 150 Then
                    OffExact = 150 - DegreeDiff
                Else
                    OffExact = DegreeDiff - 150
                End If
                strAspect = "IN"
            End If
        ElseIf DegreeDiff >= 180 - Orb And DegreeDiff <= 180 + Orb Then
            If SettingsArr(4) = 1 Then
                If DegreeDiff < 180 Then
                    OffExact = 180 - DegreeDiff
                Else
                    OffExact = DegreeDiff - 180
                End If
                strAspect = "OP"
            End If
        ElseIf DegreeDiff >= 210 - Orb And DegreeDiff <= 210 + Orb Then
            If SettingsArr(7) = 1 Then
                If DegreeDiff < 210 Then
                    OffExact = 210 - DegreeDiff
                Else
                    OffExact = DegreeDiff - 210
                End If
                strAspect = "IN"
            End If
        ElseIf DegreeDiff >= 240 - Orb And DegreeDiff <= 240 + Orb Then
            If SettingsArr(1) = 1 Then
                If DegreeDiff < 240 Then
                    OffExact = 240 - DegreeDiff
                Else
                    OffExact = DegreeDiff - 240
                End If
                strAspect = "TR"
            End If
        ElseIf DegreeDiff >= 270 - Orb And DegreeDiff <= 270 + Orb Then
            ' When square is disabled, this band still yields "SQ" for every pair except a
            ' transiting Venus to JUP, SUN, MOO or MER, and OffExact keeps its previous value.
            If SettingsArr(3) = 1 Then
                If DegreeDiff < 270 Then
                    OffExact = 270 - DegreeDiff
                Else
                    OffExact = DegreeDiff - 270
                End If
                strAspect = "SQ"
            ElseIf strTPlanet = "VEN" And (strNPlanet = "JUP" Or strNPlanet = "SUN" Or strNPlanet = "MOO" Or strNPlanet = "MER") Then
            Else
                strAspect = "SQ"
            End If
        ElseIf DegreeDiff >= 300 - Orb And DegreeDiff <= 300 + Orb Then
            If SettingsArr(0) = 1 Then
                If DegreeDiff < 300 Then
                    OffExact = 300 - DegreeDiff
                Else
                    OffExact = DegreeDiff - 300
                End If
                strAspect = "SX"
            End If
        ElseIf DegreeDiff >= 360 - Orb Or DegreeDiff < Orb Then
            If SettingsArr(2) = 1 Then
                If DegreeDiff < Orb Then
                    OffExact = DegreeDiff
                ElseIf DegreeDiff < 360 Then
                    OffExact = 360 - DegreeDiff
                Else ' in case rounds calculation to 360 or more
                    OffExact = DegreeDiff
                End If
                strAspect = "CO"
            End If
        Else
            ' Outside every band, strAspect becomes two spaces.
            strAspect = "  "
        End If
    End Sub

    Private Sub FindLine()

        ' Lines 0 to 3 - Pluto
        ' Lines 3 to 6 - Neptune
        ' Lines 6 to 9 - Uranus
        ' Lines 9 to 12 - Saturn
        ' Lines 12 to 15 - Jupiter
        ' Lines 15 to 18 - Mars
        ' Lines 18 to 21 - Venus
        ' Lines 21 to 24 - Mercury
        ' Lines 24 to 28 - Sun

        If strAspect = "SX" Or strAspect = "TR" Or strAspect = "CO" Or strAspect = "S+" Then
            ' Sextiles, trines, conjunctions and "S+" go above the line. Conjunctions of a
            ' transiting Saturn, of Venus to Saturn, and of Neptune to Venus or Saturn go below
            ' it.
            AboveLine = True
            If strAspect = "CO" Then
                If strTPlanet = "VEN" And strNPlanet = "SAT" Then AboveLine = False
                If strTPlanet = "SAT" Then AboveLine = False
                If strTPlanet = "NEP" And (strNPlanet = "VEN" Or strNPlanet = "SAT") Then AboveLine = False
            End If
        Else
            AboveLine = False
        End If


        ' Rows above the line run from 24 for the Sun down to 0 for Pluto. Rows below the line are
        ' 28 for the Sun, then 34 up to 55 in steps of 3. Example: a transiting Mars trine gives
        ' row 15, and a Mars square gives row 40.
        If strTPlanet = "SUN" Then
            If AboveLine Then
                nLine = 24
            Else
                nLine = 28
            End If
        ElseIf strTPlanet = "MER" Then
            If AboveLine Then
                nLine = 21
            Else
                nLine = 34
            End If
        ElseIf strTPlanet = "VEN" Then
            If AboveLine Then
                nLine = 18
            Else
                nLine = 37
            End If
        ElseIf strTPlanet = "MAR" Then
            If AboveLine Then
                nLine = 15
            Else
                nLine = 40
            End If
        ElseIf strTPlanet = "JUP" Then
            If AboveLine Then
                nLine = 12
            Else
                nLine = 43
            End If
        ElseIf strTPlanet = "SAT" Then
            If AboveLine Then
                nLine = 9
            Else
                nLine = 46
            End If
        ElseIf strTPlanet = "URA" Then
            If AboveLine Then
                nLine = 6
            Else
                nLine = 49
            End If
        ElseIf strTPlanet = "NEP" Then
            If AboveLine Then
                nLine = 3
            Else
                nLine = 52
            End If
        ElseIf strTPlanet = "PLU" Then
            If AboveLine Then
                nLine = 0
            Else
                nLine = 55
            End If
        ElseIf strTPlanet = "MOO" Then
        Else
            ' The Moon branch above leaves nLine unchanged. Any other unlisted transiting code
            ' shows this message and ends the application.
            MsgBox("*** Error 26  Please will you change your system date format to a more standard one like mm-dd-yyyyto run this system." & vbCrLf & vbCrLf & "To do this, go to Start, Control Panel | Clock, Language and Region | Customize this Format | Date | Short date format" & vbCrLf & "and enter either mm/dd/yyyy, m/d/yy or dd/mm/yyyy. Thanks!" & vbCrLf)
            End
        End If
        ' The highest value set above is 55, so this can fire only if nLine held a larger value on
        ' entry, as when the Moon branch leaves it unchanged.
        If nLine > 62 Then
            MsgBox("!!!!!!! nLine is > 62")
        End If

    End Sub

    Private Function FullDate(ByRef DisplayDate As String) As String

        ' Sets the thread culture to en-US for the rest of the thread, which affects the CDate
        ' parsing and date-to-string conversions below.
        System.Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US", False)

        'This is the default culture.
        Dim myCIintl As New System.Globalization.CultureInfo("en-US", False)

        'Change the date format (short date pattern) of this culture
        myCIintl.DateTimeFormat.ShortDatePattern = "MM/dd/yy"
        ' Any exception, such as an input with fewer than three fields or a date CDate cannot
        ' parse, drops to the Catch.
        Try
            ' Dashes and dots become slashes, so "12-25-2023" becomes "12/25/2023". DisplayDate is
            ' ByRef, so the caller's variable changes too.
            If InStr(DisplayDate, "-") Then
                DisplayDate = Replace(DisplayDate, "-", "/")
            End If
            If InStr(DisplayDate, ".") Then
                DisplayDate = Replace(DisplayDate, ".", "/")
            End If
            Dim strMonth As String, strDay As String
            Dim X() As String, d As String, m As String, SC As String
            Dim lDate As String
            ' Input with no separator is returned unchanged through Done.
            If InStr(DisplayDate, "/") Then
                X = DisplayDate.Split("/"c)
            Else
                lDate = DisplayDate
                GoTo Done
            End If
            ' SC is the string form of a known date. If it begins with month 7, input fields are
            ' read month first.
            SC = CDate("1 Jul 1999")
            If (SC.Substring(0, 1) = "7" Or SC.Substring(0, 2) = "07") Then
                strDay = X(1)
                strMonth = X(0)
            ElseIf DisplayDate.Substring(0, 2) = "99" Or DisplayDate.Substring(0, 4) = "1999" Then
                strDay = X(2)
                strMonth = X(1)
            Else
                strDay = X(0)
                strMonth = X(1)
            End If


            ' Maps the month number to a three-letter abbreviation. Anything unmatched, such as
            ' "13" or " 7", gives "ERR" rather than failing.
            Select Case strMonth
                Case "1", "01"
                    m = "JAN"
                Case "2", "02"
                    m = "FEB"
                Case "3", "03"
                    m = "MAR"
                Case "4", "04"
                    m = "APR"
                Case "5", "05"
                    m = "MAY"
                Case "6", "06"
                    m = "JUN"
                Case "7", "07"
                    m = "JUL"
                Case "8", "08"
                    m = "AUG"
                Case "9", "09"
                    m = "SEP"
                Case "10"
                    m = "OCT"
                Case "11"
                    m = "NOV"
                Case "12"
                    m = "DEC"
                Case Else
                    m = "ERR"
            End Select
            SC = CDate("1 Jul 1999")
            ' In month-first form, "12/25/2023" with MMDD gives "DEC 25, 2023". Without MMDD it
            ' gives "25 DEC 23", because "2023".Substring(2, 2) is "23".
            If SC.Substring(0, 1) = "7" Or SC.Substring(0, 2) = "07" Then
                If MMDD Then
                    m = m & " " & strDay & ", " & CDate(DisplayDate).Year.ToString
                Else
                    m = strDay & " " & m & " " & CDate(DisplayDate).Year.ToString.Substring(2, 2)
                End If
            Else
                If MMDD Then
                    ' Year-first output joins the two-digit year with the raw month and day
                    ' fields, so month 12 and day 25 of 2023 give "231225".
                    If SC.Substring(0, 2) = "99" Or SC.Substring(0, 4) = "1999" Then
                        m = CDate(DisplayDate).Year.ToString.Substring(2, 2) & strMonth & strDay
                    Else
                        ' The year here is the last two characters of the input, so "25/12/2023"
                        ' gives "DEC, 25 23".
                        m = m & ", " & strDay & " " & Strings.Right(DisplayDate, 2)
                    End If
                Else
                    If SC.Substring(0, 2) = "99" Or SC.Substring(0, 4) = "1999" Then
                        m = CDate(DisplayDate).Year.ToString.Substring(2, 2) & strMonth & strDay
                    Else
                        m = strDay & " " & m & " " & Strings.Right(DisplayDate, 2)
                    End If
                End If
            End If
            lDate = m
' Reached directly when the input had no separator, so lDate holds the input unchanged.
Done:
            FullDate = lDate

        Catch
            ' On error, the result is DisplayDate with whatever separator replacement was already
            ' done.
            FullDate = DisplayDate
        End Try
    End Function


End Class
