' Holds form helpers for degree positions measured in 30-degree bands of a 360-degree circle, plus
' date-picker setup. GMTvar, GMTvar2 and GetTruePos shift one position toward or away from a
' second one, using form-level values (the birth-time fields and sngGMTCurrentPercent) that must
' be set before the call. ConvertTo360 turns a two-letter sign code plus degrees within that sign
' into a 0–360 total, and GetSign and GetRemainder split such a total back into a code and an
' offset. LoadCombos fills the day, month and year dropdowns and picks a starting date from
' Language, MMDD, Saturn and PlutoDays. Option Strict Off lets the Object locals and the functions
' without an As clause do late-bound arithmetic.
Option Strict Off
Option Explicit On
Partial Public Class frmLoveDays
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Interpolates between Position1 and Position2 and reads sngGMTBirthTime. When both sign codes
    ''' match, hours from noon are scaled by 1/24 of the gap. After noon the result moves toward
    ''' Position2 and before noon it moves away. At exactly 12 the offset is zero and Position1
    ''' comes back. When the codes differ, percentage is used instead of the birth time. SignOne and
    ''' SignTwo are only compared for equality.
    ''' </summary>
    Function GMTvar(ByRef SignOne As String, ByRef SignTwo As String, ByRef Position1 As Double, ByRef Position2 As Double, ByRef percentage As Double) As Double
        ' Calculate time component
        If SignOne = SignTwo Then
            ' Example: birth time 18, Position1 10, Position2 12 gives 10 + 6/24 * 2 = 10.5. Birth
            ' time 6 with the same positions takes the outer Else and gives 10 - 6/24 * 2 = 9.5.
            If sngGMTBirthTime > 12 Then
                If Position1 > Position2 Then
                    GMTvar = Position1 - ((sngGMTBirthTime - 12) / 24 * (Position1 - Position2))
                Else
                    GMTvar = Position1 + ((sngGMTBirthTime - 12) / 24 * (Position2 - Position1))
                End If
            Else
                ' Times of 12 and below land here. (12 - time) is then zero or positive, so the
                ' offset grows the earlier the birth time.
                If Position1 > Position2 Then
                    GMTvar = Position1 + ((12 - sngGMTBirthTime) / 24 * (Position1 - Position2))
                Else
                    GMTvar = Position1 - ((12 - sngGMTBirthTime) / 24 * (Position2 - Position1))
                End If
            End If
        Else
            ' Different signs: the gap is measured across the 30-degree boundary, and (percentage
            ' - 50)/100 of it is applied. A percentage of 50 returns Position1 on this branch and
            ' Position2 on the Else branch. No wrapping back into 0–30 is done here.
            If Position1 > Position2 Then
                ' Example: Position1 28, Position2 2, percentage 80 gives a gap of 30 - 28 + 2 =
                ' 4, so 28 + 4 * 0.3 = 29.2.
                GMTvar = Position1 + ((30 - Position1 + Position2) * (percentage - 50) / 100)
            Else
                ' This branch starts from Position2, not Position1. Example: Position1 5,
                ' Position2 25, percentage 60 gives 30 + 25 - 5 = 50, so 25 - 50 * 0.1 = 20.
                GMTvar = Position2 - ((30 + Position2 - Position1) * (percentage - 50) / 100)
            End If
        End If
    End Function
    ''' <summary>
    ''' Same arithmetic as GMTvar, step for step, except that it reads sngGMTBirthTime2 in place of
    ''' sngGMTBirthTime. A change to either formula has to be made in both functions to keep them
    ''' matching.
    ''' </summary>
    Function GMTvar2(ByRef SignOne As String, ByRef SignTwo As String, ByRef Position1 As Double, ByRef Position2 As Double, ByRef percentage As Double) As Double
        ' Calculate time component
        If SignOne = SignTwo Then
            If sngGMTBirthTime2 > 12 Then
                If Position1 > Position2 Then
                    ' Example: sngGMTBirthTime2 15, Position1 20, Position2 14 gives 20 - 3/24 * 6
                    ' = 19.25.
                    GMTvar2 = Position1 - ((sngGMTBirthTime2 - 12) / 24 * (Position1 - Position2))
                Else
                    GMTvar2 = Position1 + ((sngGMTBirthTime2 - 12) / 24 * (Position2 - Position1))
                End If
            Else
                If Position1 > Position2 Then
                    GMTvar2 = Position1 + ((12 - sngGMTBirthTime2) / 24 * (Position1 - Position2))
                Else
                    GMTvar2 = Position1 - ((12 - sngGMTBirthTime2) / 24 * (Position2 - Position1))
                End If
            End If
        Else
            ' The percentage branch is identical to GMTvar's, so results differ from GMTvar only
            ' when both sign codes match.
            If Position1 > Position2 Then
                GMTvar2 = Position1 + ((30 - Position1 + Position2) * (percentage - 50) / 100)
            Else
                GMTvar2 = Position2 - ((30 + Position2 - Position1) * (percentage - 50) / 100)
            End If
        End If
    End Function
    ''' <summary>
    ''' Copies the first eight characters of strDate and turns each space into "0". Example: "1 1
    ''' 1990" becomes "10101990". Characters past the eighth are dropped. A shorter input gives a
    ''' shorter result, because Mid returns an empty string past the end.
    ''' </summary>
    Function FormatCheckDate(ByRef strDate As String) As String

        ''''''''''''''''''''''''''''''''''''''''''''
        ' Make sure that the users
        ' date of birth or if he leave birthdate 
        ' field in  the permanent midevo screen
        ' empty or is he filled in something incorrect 
        ''''''''''''''''''''''''''''''''''''''''''''

        On Error GoTo HandleError
        Dim N As Short
        Dim Datum As String
        Dim NewDate As String

        ' Mid is 1-based, so N runs from 1 to 8.
        N = 1
        NewDate = ""
        Do While N < 9
            Datum = Mid(strDate, N, 1)
            ' Only a single space is replaced. Other characters, including letters, are copied
            ' unchanged, so this pads gaps but does not check that the date is valid.
            If Datum = " " Then
                NewDate = NewDate & "0"
            Else
                NewDate = NewDate & Datum
            End If
            N = N + 1
        Loop
        FormatCheckDate = NewDate

ExitHere:
        Exit Function

HandleError:
        ' Resume ExitHere clears the error and leaves the function. If the failure came before the
        ' result was assigned, the caller gets the String default (Nothing).
        MsgBox("*** Error 27  " & Err.Description)
        Resume ExitHere

    End Function
    ''' <summary>
    ''' Adds 30 degrees for each two-character code in SignArr that comes before the matching one.
    ''' Example: a match at positions 5–6 (the third pair) with SignDegrees 15 gives 60 + 15 = 75.
    ''' If no pair matches, the loop runs to the end of SignArr and the total is 30 times the number
    ''' of pairs scanned.
    ''' </summary>
    Function ConvertTo360(ByRef Sign As String, ByVal SignDegrees As Double) As Double
        Dim TotalDegrees As Double
        ' Declared as Object, so the comparison and the += 2 step below are late bound under
        ' Option Strict Off.
        Dim SignNumber As Object
        TotalDegrees = 0 'Start in Aries

        'Determine Sign Number
        SignNumber = 1
        ' SignNumber steps by 2 through odd positions, so SignArr is read as back-to-back
        ' two-character codes. Leaving the loop by Exit Do skips the +30 for the matching pair.
        Do While SignNumber < SignArr.Length
            If Sign = Mid(SignArr, SignNumber, 2) Then
                Exit Do
            End If
            SignNumber = SignNumber + 2
            TotalDegrees = TotalDegrees + 30
        Loop

        ' SignDegrees is added without any range check, so a value of 30 or more carries the total
        ' into the next band.
        ConvertTo360 = TotalDegrees + SignDegrees
    End Function

    ''' <summary>
    ''' Shifts sngPos1 by a share of the gap to sngPos2, set by sngGMTCurrentPercent. Below 50 it
    ''' moves away from sngPos2 by (50 - percent)/100 of the gap. From 50 up it moves toward sngPos2 by
    ''' (percent - 50)/100 of the gap. Example: sngPos1 10 and sngPos2 12 give 10 - 2 * 0.3 = 9.4 at
    ''' percent 20, and 10 + 2 * 0.3 = 10.6 at percent 80.
    ''' </summary>
    Private Function GetTruePos(ByRef sngPos1 As Double, ByRef sngPos2 As Double) As Double

        ' 'GETS THE TRUE POSITION OF A PLANET.
        If sngGMTCurrentPercent < 50 Then

            ' When the two positions are equal the Else branch runs with a zero gap, so sngPos1
            ' comes back unchanged. The same happens at exactly 50 percent.
            If sngPos1 > sngPos2 Then
                GetTruePos = (sngPos1 + ((sngPos1 - sngPos2) * (50 - sngGMTCurrentPercent) / 100))
            Else
                GetTruePos = (sngPos1 - ((sngPos2 - sngPos1) * (50 - sngGMTCurrentPercent) / 100))
            End If
        Else
            ' At 100 percent the result lands on sngPos2. Example: 10 and 12 at 100 give 10 + 2 *
            ' 0.5 = 11? No: (100 - 50)/100 = 0.5, so 10 + 1 = 11. Below 50, percent 0 gives 10 - 2
            ' * 0.5 = 9.
            If sngPos1 > sngPos2 Then
                GetTruePos = (sngPos1 - ((sngPos1 - sngPos2) * (sngGMTCurrentPercent - 50) / 100))
            Else
                GetTruePos = (sngPos1 + ((sngPos2 - sngPos1) * (sngGMTCurrentPercent - 50) / 100))
            End If
        End If
    End Function
    ''' <summary>
    ''' Maps a 0–360 total to the two-letter code for its 30-degree band, checking from the top band
    ''' down. Example: 247.5 falls in 240–270 and gives "Sg". It has no As clause, so it returns
    ''' Object.
    ''' </summary>
    Private Function GetSign(ByRef TotDegrees As Double)
        Dim TheSign As Object

        ' "xx" is what callers get for a negative total or for 360 and above, since every band
        ' below is half-open.
        TheSign = "xx"
        ' Each band includes its lower bound and excludes its upper one, so 330 gives "Pi" and 30
        ' gives "Ta".
        If TotDegrees >= 330 And TotDegrees < 360 Then
            TheSign = "Pi"
        ElseIf TotDegrees >= 300 And TotDegrees < 330 Then
            TheSign = "Aq"
        ElseIf TotDegrees >= 270 And TotDegrees < 300 Then
            TheSign = "Cp"
        ElseIf TotDegrees >= 240 And TotDegrees < 270 Then
            TheSign = "Sg"
        ElseIf TotDegrees >= 210 And TotDegrees < 240 Then
            TheSign = "Sc"
        ElseIf TotDegrees >= 180 And TotDegrees < 210 Then
            TheSign = "Li"
        ElseIf TotDegrees >= 150 And TotDegrees < 180 Then
            TheSign = "Vi"
        ElseIf TotDegrees >= 120 And TotDegrees < 150 Then
            TheSign = "Le"
        ElseIf TotDegrees >= 90 And TotDegrees < 120 Then
            TheSign = "Cn"
        ElseIf TotDegrees >= 60 And TotDegrees < 90 Then
            TheSign = "Ge"
        ElseIf TotDegrees >= 30 And TotDegrees < 60 Then
            TheSign = "Ta"
        ElseIf TotDegrees >= 0 And TotDegrees < 30 Then
            TheSign = "Ar"
        End If
        GetSign = TheSign
    End Function
    ''' <summary>
    ''' Returns the offset inside the 30-degree band that GetSign chose. Example: 247.5 gives 7.5.
    ''' Together with GetSign it undoes ConvertTo360 for totals in 0–360.
    ''' </summary>
    Private Function GetRemainder(ByRef TotDegrees As Double)
        Dim theRemainder As Object

        ' Totals outside 0–360 keep this 0.0, while GetSign returns "xx" for them.
        theRemainder = 0.0
        If TotDegrees >= 330 And TotDegrees < 360 Then
            theRemainder = TotDegrees - 330
        ElseIf TotDegrees >= 300 And TotDegrees < 330 Then
            theRemainder = TotDegrees - 300
        ElseIf TotDegrees >= 270 And TotDegrees < 300 Then
            theRemainder = TotDegrees - 270
        ElseIf TotDegrees >= 240 And TotDegrees < 270 Then
            theRemainder = TotDegrees - 240
        ElseIf TotDegrees >= 210 And TotDegrees < 240 Then
            theRemainder = TotDegrees - 210
        ElseIf TotDegrees >= 180 And TotDegrees < 210 Then
            theRemainder = TotDegrees - 180
        ElseIf TotDegrees >= 150 And TotDegrees < 180 Then
            theRemainder = TotDegrees - 150
        ElseIf TotDegrees >= 120 And TotDegrees < 150 Then
            theRemainder = TotDegrees - 120
        ElseIf TotDegrees >= 90 And TotDegrees < 120 Then
            theRemainder = TotDegrees - 90
        ElseIf TotDegrees >= 60 And TotDegrees < 90 Then
            theRemainder = TotDegrees - 60
        ElseIf TotDegrees >= 30 And TotDegrees < 60 Then
            theRemainder = TotDegrees - 30
        ElseIf TotDegrees >= 0 And TotDegrees < 30 Then
            theRemainder = TotDegrees
        End If
        GetRemainder = theRemainder
    End Function
    ''' <summary>
    ''' Sets up the date dropdowns. It first places and fills them, then chooses a default day,
    ''' month and year from today's date, shifted back one or two months by PlutoDays and back a
    ''' year by Saturn.
    ''' </summary>
    Private Sub LoadCombos()

        ''''''''''''''''''''''''''''''''''''''''''' 
        ' Load dropdown controls for dates...
        ' Read in multilingual month names
        '''''''''''''''''''''''''''''''''''''''''''

        On Error GoTo HandleError

        ' Handle language
        If MMDD Then
            ' With MMDD set, the month box sits at 481, left of the day box at 529. Otherwise the
            ' day box comes first at 481 and the month box sits at 523.
            cboDay.Left = 529
            cboMonth.Left = 481
        Else
            cboDay.Left = 481
            cboMonth.Left = 523
        End If
        ' Clearing first keeps repeated calls from adding the names again.
        cboMonth.Items.Clear()
        ' Every Case, including Case Else, adds exactly twelve entries. Later code relies on this
        ' by setting the selected index to month minus one.
        Select Case Language
            Case "en"
                cboMonth.Items.Add(("Jan"))
                cboMonth.Items.Add(("Feb"))
                cboMonth.Items.Add(("Mar"))
                cboMonth.Items.Add(("Apr"))
                cboMonth.Items.Add(("May"))
                cboMonth.Items.Add(("Jun"))
                cboMonth.Items.Add(("Jul"))
                cboMonth.Items.Add(("Aug"))
                cboMonth.Items.Add(("Sep"))
                cboMonth.Items.Add(("Oct"))
                cboMonth.Items.Add(("Nov"))
                cboMonth.Items.Add(("Dec"))
            Case "de"
                cboMonth.Items.Add(("Jan"))
                cboMonth.Items.Add(("Feb"))
                cboMonth.Items.Add(("Mär"))
                cboMonth.Items.Add(("Apr"))
                cboMonth.Items.Add(("Mai"))
                cboMonth.Items.Add(("Jun"))
                cboMonth.Items.Add(("Jul"))
                cboMonth.Items.Add(("Aug"))
                cboMonth.Items.Add(("Sep"))
                cboMonth.Items.Add(("Okt"))
                cboMonth.Items.Add(("Nov"))
                cboMonth.Items.Add(("Dez"))
            Case "fr"
                cboMonth.Items.Add(("Jan"))
                cboMonth.Items.Add(("Fév"))
                cboMonth.Items.Add(("Mar"))
                cboMonth.Items.Add(("Avr"))
                cboMonth.Items.Add(("Mai"))
                cboMonth.Items.Add(("Jun"))
                cboMonth.Items.Add(("Jul"))
                cboMonth.Items.Add(("Aoû"))
                cboMonth.Items.Add(("Sep"))
                cboMonth.Items.Add(("Oct"))
                cboMonth.Items.Add(("Nov"))
                cboMonth.Items.Add(("Déc"))
            Case "it"
                cboMonth.Items.Add(("Gen"))
                cboMonth.Items.Add(("Feb"))
                cboMonth.Items.Add(("Mar"))
                cboMonth.Items.Add(("Apr"))
                cboMonth.Items.Add(("Mag"))
                cboMonth.Items.Add(("Giu"))
                cboMonth.Items.Add(("Lug"))
                cboMonth.Items.Add(("Ago"))
                cboMonth.Items.Add(("Set"))
                cboMonth.Items.Add(("Ott"))
                cboMonth.Items.Add(("Nov"))
                cboMonth.Items.Add(("Dic"))
            Case "no"
                cboMonth.Items.Add(("Jan"))
                cboMonth.Items.Add(("Feb"))
                cboMonth.Items.Add(("Mar"))
                cboMonth.Items.Add(("Apr"))
                cboMonth.Items.Add(("May"))
                cboMonth.Items.Add(("Jun"))
                cboMonth.Items.Add(("Jul"))
                cboMonth.Items.Add(("Aug"))
                cboMonth.Items.Add(("Sep"))
                cboMonth.Items.Add(("Okt"))
                cboMonth.Items.Add(("Nov"))
                cboMonth.Items.Add(("Des"))
            Case "se"
                cboMonth.Items.Add(("Jan"))
                cboMonth.Items.Add(("Feb"))
                cboMonth.Items.Add(("Mar"))
                cboMonth.Items.Add(("Apr"))
                cboMonth.Items.Add(("May"))
                cboMonth.Items.Add(("Jun"))
                cboMonth.Items.Add(("Jul"))
                cboMonth.Items.Add(("Aug"))
                cboMonth.Items.Add(("Sep"))
                cboMonth.Items.Add(("Okt"))
                cboMonth.Items.Add(("Nov"))
                cboMonth.Items.Add(("Dec"))
            Case "fi"
                cboMonth.Items.Add(("Tam"))
                cboMonth.Items.Add(("Hel"))
                cboMonth.Items.Add(("Maa"))
                cboMonth.Items.Add(("Huh"))
                cboMonth.Items.Add(("Tou"))
                cboMonth.Items.Add(("Kes"))
                cboMonth.Items.Add(("Hei"))
                cboMonth.Items.Add(("Elo"))
                cboMonth.Items.Add(("Syy"))
                cboMonth.Items.Add(("Lok"))
                cboMonth.Items.Add(("Mar"))
                cboMonth.Items.Add(("Jou"))
            Case "dk"
                cboMonth.Items.Add(("Jan"))
                cboMonth.Items.Add(("Feb"))
                cboMonth.Items.Add(("Mar"))
                cboMonth.Items.Add(("Apr"))
                cboMonth.Items.Add(("May"))
                cboMonth.Items.Add(("Jun"))
                cboMonth.Items.Add(("Jul"))
                cboMonth.Items.Add(("Aug"))
                cboMonth.Items.Add(("Sep"))
                cboMonth.Items.Add(("Oct"))
                cboMonth.Items.Add(("Nov"))
                cboMonth.Items.Add(("Dec"))
            Case "cz"
                cboMonth.Items.Add(("Jan"))
                cboMonth.Items.Add(("Feb"))
                cboMonth.Items.Add(("Mar"))
                cboMonth.Items.Add(("Apr"))
                cboMonth.Items.Add(("May"))
                cboMonth.Items.Add(("Jun"))
                cboMonth.Items.Add(("Jul"))
                cboMonth.Items.Add(("Aug"))
                cboMonth.Items.Add(("Sep"))
                cboMonth.Items.Add(("Oct"))
                cboMonth.Items.Add(("Nov"))
                cboMonth.Items.Add(("Dec"))
            Case "nl"
                cboMonth.Items.Add(("Jan"))
                cboMonth.Items.Add(("Feb"))
                cboMonth.Items.Add(("Maa"))
                cboMonth.Items.Add(("Apr"))
                cboMonth.Items.Add(("Kun"))
                cboMonth.Items.Add(("Jun"))
                cboMonth.Items.Add(("Jul"))
                cboMonth.Items.Add(("Aug"))
                cboMonth.Items.Add(("Sep"))
                cboMonth.Items.Add(("Okt"))
                cboMonth.Items.Add(("Nov"))
                cboMonth.Items.Add(("Dec"))
            Case "ru"
                cboMonth.Items.Add(("янв"))
                cboMonth.Items.Add(("фев"))
                cboMonth.Items.Add(("мар"))
                cboMonth.Items.Add(("Aпр"))
                cboMonth.Items.Add(("мож"))
                cboMonth.Items.Add(("июн"))
                cboMonth.Items.Add(("июл"))
                cboMonth.Items.Add(("авг"))
                cboMonth.Items.Add(("сен"))
                cboMonth.Items.Add(("окт"))
                cboMonth.Items.Add(("ноя"))
                cboMonth.Items.Add(("дек"))
            Case "pt"
                cboMonth.Items.Add(("Jan"))
                cboMonth.Items.Add(("Fev"))
                cboMonth.Items.Add(("Mar"))
                cboMonth.Items.Add(("Abr"))
                cboMonth.Items.Add(("Mai"))
                cboMonth.Items.Add(("Jun"))
                cboMonth.Items.Add(("Jul"))
                cboMonth.Items.Add(("Ago"))
                cboMonth.Items.Add(("Set"))
                cboMonth.Items.Add(("Out"))
                cboMonth.Items.Add(("Nov"))
                cboMonth.Items.Add(("Dez"))
            Case "es"
                cboMonth.Items.Add(("Ene"))
                cboMonth.Items.Add(("Feb"))
                cboMonth.Items.Add(("Mar"))
                cboMonth.Items.Add(("Abr"))
                cboMonth.Items.Add(("May"))
                cboMonth.Items.Add(("Jun"))
                cboMonth.Items.Add(("Jul"))
                cboMonth.Items.Add(("Ago"))
                cboMonth.Items.Add(("Sep"))
                cboMonth.Items.Add(("Oct"))
                cboMonth.Items.Add(("Nov"))
                cboMonth.Items.Add(("Dic"))
            Case "hi"
                cboMonth.Items.Add(("जनव"))
                cboMonth.Items.Add(("फरव"))
                cboMonth.Items.Add(("मार्च"))
                cboMonth.Items.Add(("अप्रैल"))
                cboMonth.Items.Add(("मई"))
                cboMonth.Items.Add(("जून"))
                cboMonth.Items.Add(("जुलाई"))
                cboMonth.Items.Add(("अगस्त"))
                cboMonth.Items.Add(("सितंब"))
                cboMonth.Items.Add(("अक्टूब"))
                cboMonth.Items.Add(("नवंब"))
                cboMonth.Items.Add(("दिसंब"))
            Case "ml"
                cboMonth.Items.Add(("Jan"))
                cboMonth.Items.Add(("Feb"))
                cboMonth.Items.Add(("Mac"))
                cboMonth.Items.Add(("Apr"))
                cboMonth.Items.Add(("Mei"))
                cboMonth.Items.Add(("Jun"))
                cboMonth.Items.Add(("Jul"))
                cboMonth.Items.Add(("Ogo"))
                cboMonth.Items.Add(("Sep"))
                cboMonth.Items.Add(("Okt"))
                cboMonth.Items.Add(("Nov"))
                cboMonth.Items.Add(("Dis"))
            Case "cn"
                cboMonth.Items.Add(("一月"))
                cboMonth.Items.Add(("二月"))
                cboMonth.Items.Add(("三月"))
                cboMonth.Items.Add(("四月"))
                cboMonth.Items.Add(("日"))
                cboMonth.Items.Add(("六月"))
                cboMonth.Items.Add(("七月"))
                cboMonth.Items.Add(("八月"))
                cboMonth.Items.Add(("九月"))
                cboMonth.Items.Add(("十月"))
                cboMonth.Items.Add(("十一月"))
                cboMonth.Items.Add(("十二月"))
            Case "jp"
                cboMonth.Items.Add(("1月"))
                cboMonth.Items.Add(("2月"))
                cboMonth.Items.Add(("3月"))
                cboMonth.Items.Add(("4月"))
                cboMonth.Items.Add(("5月"))
                cboMonth.Items.Add(("6月"))
                cboMonth.Items.Add(("7月"))
                cboMonth.Items.Add(("8月"))
                cboMonth.Items.Add(("9月"))
                cboMonth.Items.Add(("10月"))
                cboMonth.Items.Add(("11月"))
                cboMonth.Items.Add(("12月"))
            Case "gr"
                cboMonth.Items.Add(("Ιαν"))
                cboMonth.Items.Add(("Φεβ"))
                cboMonth.Items.Add(("Μάρ"))
                cboMonth.Items.Add(("Απρ"))
                cboMonth.Items.Add(("Μάι"))
                cboMonth.Items.Add(("Ιούν"))
                cboMonth.Items.Add(("Ιούλ"))
                cboMonth.Items.Add(("Αύγ"))
                cboMonth.Items.Add(("Σεπ"))
                cboMonth.Items.Add(("Οκτ"))
                cboMonth.Items.Add(("Νοέ"))
                cboMonth.Items.Add(("Δεκ"))
            Case "ar"
                cboMonth.Items.Add(("ينا"))
                cboMonth.Items.Add(("فبر"))
                cboMonth.Items.Add(("مسي"))
                cboMonth.Items.Add(("أبر"))
                cboMonth.Items.Add(("قد"))
                cboMonth.Items.Add(("حزي"))
                cboMonth.Items.Add(("يول"))
                cboMonth.Items.Add(("أغس"))
                cboMonth.Items.Add(("سبت"))
                cboMonth.Items.Add(("أكت"))
                cboMonth.Items.Add(("شري"))
                cboMonth.Items.Add(("ديس"))
            Case "ur"
                cboMonth.Items.Add(("جنو"))
                cboMonth.Items.Add(("فر"))
                cboMonth.Items.Add(("مار"))
                cboMonth.Items.Add(("اپر"))
                cboMonth.Items.Add(("مئی"))
                cboMonth.Items.Add(("جون"))
                cboMonth.Items.Add(("جول"))
                cboMonth.Items.Add(("اگس"))
                cboMonth.Items.Add(("ستم"))
                cboMonth.Items.Add(("اکت"))
                cboMonth.Items.Add(("نوم"))
                cboMonth.Items.Add(("دسم"))
            Case "pl"
                cboMonth.Items.Add(("Sty"))
                cboMonth.Items.Add(("Lut"))
                cboMonth.Items.Add(("Mar"))
                cboMonth.Items.Add(("Kwi"))
                cboMonth.Items.Add(("Maj"))
                cboMonth.Items.Add(("Cze"))
                cboMonth.Items.Add(("Lip"))
                cboMonth.Items.Add(("Sie"))
                cboMonth.Items.Add(("Wrz"))
                cboMonth.Items.Add(("Oct"))
                cboMonth.Items.Add(("Gru"))
                cboMonth.Items.Add(("Dec"))
            Case "hu"
                cboMonth.Items.Add(("Jan"))
                cboMonth.Items.Add(("Feb"))
                cboMonth.Items.Add(("Már"))
                cboMonth.Items.Add(("ápr"))
                cboMonth.Items.Add(("Máj"))
                cboMonth.Items.Add(("Jún"))
                cboMonth.Items.Add(("Júl"))
                cboMonth.Items.Add(("Aug"))
                cboMonth.Items.Add(("Sze"))
                cboMonth.Items.Add(("Okt"))
                cboMonth.Items.Add(("Nov"))
                cboMonth.Items.Add(("Dec"))
            Case "ro"
                cboMonth.Items.Add(("Ian"))
                cboMonth.Items.Add(("Feb"))
                cboMonth.Items.Add(("Mar"))
                cboMonth.Items.Add(("Apr"))
                cboMonth.Items.Add(("Mai"))
                cboMonth.Items.Add(("Iun"))
                cboMonth.Items.Add(("Iul"))
                cboMonth.Items.Add(("Aug"))
                cboMonth.Items.Add(("Sep"))
                cboMonth.Items.Add(("Oct"))
                cboMonth.Items.Add(("Noi"))
                cboMonth.Items.Add(("Dec"))
            Case "bg"
                cboMonth.Items.Add(("яну"))
                cboMonth.Items.Add(("фев"))
                cboMonth.Items.Add(("Mар"))
                cboMonth.Items.Add(("Aпр"))
                cboMonth.Items.Add(("Mай"))
                cboMonth.Items.Add(("юни"))
                cboMonth.Items.Add(("юли"))
                cboMonth.Items.Add(("Aвг"))
                cboMonth.Items.Add(("Cеп"))
                cboMonth.Items.Add(("Oct"))
                cboMonth.Items.Add(("Hое"))
                cboMonth.Items.Add(("дек"))
            Case "kr"
                cboMonth.Items.Add(("1월"))
                cboMonth.Items.Add(("2월"))
                cboMonth.Items.Add(("3월"))
                cboMonth.Items.Add(("4월"))
                cboMonth.Items.Add(("5월"))
                cboMonth.Items.Add(("6월"))
                cboMonth.Items.Add(("7월"))
                cboMonth.Items.Add(("8월"))
                cboMonth.Items.Add(("9월"))
                cboMonth.Items.Add(("10월"))
                cboMonth.Items.Add(("11월"))
                cboMonth.Items.Add(("12월"))
            Case "bn"
                cboMonth.Items.Add(("জানুয়া"))
                cboMonth.Items.Add(("ফেব্রুয়া"))
                cboMonth.Items.Add(("মার্চ"))
                cboMonth.Items.Add(("এপ্রিল"))
                cboMonth.Items.Add(("মে"))
                cboMonth.Items.Add(("জুন"))
                cboMonth.Items.Add(("জুলাই"))
                cboMonth.Items.Add(("আগষ্ট"))
                cboMonth.Items.Add(("সেপ্টেম্ব"))
                cboMonth.Items.Add(("অক্টোব"))
                cboMonth.Items.Add(("নভেম্ব"))
                cboMonth.Items.Add(("ডিসেম্ব"))
            ' Any Language code not listed above gets this list.
            Case Else
                cboMonth.Items.Add(("Jan"))
                cboMonth.Items.Add(("Feb"))
                cboMonth.Items.Add(("Mar"))
                cboMonth.Items.Add(("Apr"))
                cboMonth.Items.Add(("May"))
                cboMonth.Items.Add(("Jun"))
                cboMonth.Items.Add(("Jul"))
                cboMonth.Items.Add(("Aug"))
                cboMonth.Items.Add(("Sep"))
                cboMonth.Items.Add(("Oct"))
                cboMonth.Items.Add(("Nov"))
                cboMonth.Items.Add(("Dec"))
        End Select
        ' A valid first selection is set before the date-based choices below, which may fail
        ' silently and leave it in place.
        cboMonth.SelectedIndex = 0

        ' Load the days
        Dim counter As Short
        cboDay.Items.Clear()
        For counter = 1 To 31
            ' The items are numbers rather than strings, and index 0 is day 1.
            cboDay.Items.Add((counter))
        Next counter
        cboDay.SelectedIndex = 0

        ' Load the years
        cboYear.Items.Clear()
        For counter = 1 To 131
            ' Str puts a leading space before positive numbers, and Trim removes it. The list
            ' covers 1920 to 2050, so index i stands for year 1920 + i.
            cboYear.Items.Add((Trim(Str(1919 + counter))))
        Next counter


        If Year(Today) > 1970 And Year(Today) < 2000 Then
            ' From here on, a failing statement is skipped and the next one runs. HandleError no
            ' longer fires later in this method, and an out-of-range SelectedIndex leaves the
            ' previous selection in place.
            On Error Resume Next
            cboYear.SelectedIndex = Year(Today) - 21
        Else
            On Error Resume Next
            ' With Saturn equal to 1, the index Now.Year - 1921 selects last year. Otherwise Year
            ' - 2000 + 80 selects the current year. Example: in 2024 the indexes are 103 ("2023")
            ' and 104 ("2024").
            If Saturn = 1 Then
                cboYear.SelectedIndex = Now.Year - 1921
            Else
                cboYear.SelectedIndex = Year(Today) - 2000 + 80
            End If

        End If

        Dim CurYear As Integer
        ' The year index is saved so the branches below can step back one item when the month
        ' moves into the previous year.
        CurYear = cboYear.SelectedIndex

        On Error Resume Next
        ' Below -61, the month goes back two; below -31, it goes back one; otherwise the current
        ' month is used.
        If PlutoDays < -61 Then
            If Month(Today) > 2 Then
                On Error Resume Next
                ' Month index Month - 1 would be the current month, so Month - 3 is two months
                ' earlier. Example: May (5) gives index 2.
                cboMonth.SelectedIndex = Month(Today) - 3
            ElseIf Month(Today) = 2 Then
                ' Two months before February is December of the previous year, so both the year
                ' and the month are set.
                cboYear.SelectedIndex = CurYear - 1
                On Error Resume Next
                cboMonth.SelectedIndex = 11
            Else
                On Error Resume Next
                ' Two months before January is November (index 10) of the previous year.
                cboYear.SelectedIndex = CurYear - 1
                cboMonth.SelectedIndex = 10
            End If
        ElseIf PlutoDays < -31 Then
            ' The ElseIf below catches only January, since Month is never below 1.
            If Month(Today) > 1 Then
                On Error Resume Next
                cboMonth.SelectedIndex = Month(Today) - 2
            ElseIf Month(Today) = 1 Then
                ' If it is January then the month we end up on may actually be December
                ' of the year before!!! Make sure we set the years index back by 1
                On Error Resume Next
                cboYear.SelectedIndex = CurYear - 1
                cboMonth.SelectedIndex = 11
            End If
        Else
            On Error Resume Next
            ' Index Month - 1 is the current month, because every list holds twelve entries.
            cboMonth.SelectedIndex = Month(Today) - 1
        End If
ExitHere:
        Exit Sub

HandleError:
        ' No Resume follows, so after the message control falls through to the end of the Sub.
        MsgBox("*** Error 28  " & Err.Description)

    End Sub


    ''' <summary>
    ''' Closes the form. Form.Close raises FormClosing, where closing can be cancelled, and then
    ''' FormClosed.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.Close()

    End Sub


End Class
