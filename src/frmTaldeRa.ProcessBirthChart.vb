' Works out a two-person compatibility result from the birth data entered on the form and shows it
' as bars, percentages, ratings and images. It first turns each person's longitude into decimal
' degrees, then makes three passes over the same steps: load that pass's dates, turn each person's
' local birth time into GMT, build the natal data with GetNatal, and call ProcessThisPerson. After
' each call the code reads the shared category fields (Intellectual, Love and the rest, plus their
' "2" forms). Pass 1 yields the natal score and pass 2 stores scaled values that pass 3 averages
' into its bars and percentage. When the loop ends, shared flags, sums and panel widths decide
' which text and images are shown.
Option Explicit On

Imports System.Drawing.Printing
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.ControlChars
Imports System.Threading
Imports System.Globalization


Partial Public Class frmTaldeRa
    Inherits System.Windows.Forms.Form

#Region "Code"


    ''' <summary>
    ''' Works entirely through form fields and controls and returns nothing. Each calculation step
    ''' has its own Try, so a failed step is reported through DisplayError and the method goes on
    ''' with whatever values the shared fields still hold.
    ''' </summary>
    Private Sub ProcessBirthChart()

        ' Average of the natal score and the pass-2/pass-3 percentage; declared Double, so the
        ' "int" prefix does not reflect its type.
        Dim intB1 As Double
        ' Good and bad sums build up within one pass and are set back to 0 at the end of each
        ' pass; as locals they start at 0 on pass 1.
        Dim intGoodSum As Integer
        ' Pass-2 category values for person 2, scaled by 10 and clamped at 0, kept so pass 3 can
        ' average its bars with them.
        Dim intintellectual2 As Integer = 0
        Dim intLove2 As Integer = 0
        Dim intsex2 As Integer = 0
        Dim intExcitement2 As Integer = 0
        Dim Intsport2 As Integer = 0
        Dim Intinterests2 As Integer = 0
        Dim Intaesthetics2 As Integer = 0
        Dim intcareer2 As Integer = 0
        Dim intfinances2 As Integer = 0
        Dim intSpirituality2 As Integer = 0
        ' Pass-2 category values for person 1, scaled and clamped the same way. VB names are
        ' case-insensitive, so intsports, intinterests and the like below are these same
        ' variables.
        Dim intintellectual As Integer
        Dim intlove As Integer
        Dim intsex As Integer
        Dim intExcitement As Integer
        Dim intSports As Integer
        Dim intInterests As Integer
        Dim intAesthetics As Integer
        Dim intCareer As Integer
        Dim intFinances As Integer
        Dim intSpirituality As Integer
        Dim intBadSum As Integer
        ' Pass-2/pass-3 good-to-bad ratio as a percentage, rounded to one decimal of the ratio and
        ' capped at 100 once shown.
        Dim DaysDiff As Double = 0
        Dim DaysDiffExact As Double
        ' intCurrentGood/Bad hold the pass-2 sums, intAverageDaysGood/Bad the pass-3 sums, and
        ' intCurrentGoodTotal/BadTotal the pass-1 sums; the final image rules combine all three.
        Dim intCurrentBad As Integer
        Dim intCurrentGood As Integer
        Dim intAverageDaysGood As Integer
        Dim intAverageDaysBad As Integer
        Dim intCurrentBadTotal As Integer
        Dim intCurrentGoodTotal As Integer
        ' Natal score from pass 1, kept as Double so the ratio keeps its fraction until it is
        ' formatted with "0".
        Dim intScore As Double = 0

        ' Fixing the thread culture means the implicit string-to-number conversions below, and the
        ' later round trip of DaysDiff through ToString("0.0"), all use a period as the decimal
        ' separator whatever the machine's regional settings are.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US", False)

        Dim MyCI As New CultureInfo("en-US", False)
        MyCI.DateTimeFormat.ShortDatePattern = "MM/dd/yy"

        'set store charts to empty
        strStoreChart11 = ""
        strStoreChart2 = ""
        strStoreChart22 = ""
        strStoreChart3 = ""
        strStoreChart33 = ""

        'set images to invisible
        imgAngel.Visible = False
        imgAngel2.Visible = False
        imgWarning.Visible = False
        imgWarning2.Visible = False

        'setup longitude for two people
        Try
            'adjust degrees and minutes to decimal degrees
            'so we can calculate the area on the chart
            '360 degrees / 24hours =15 degrees per hour
            '15 degrees / 60 minutes = .25 degrees per minute
            '15 degrees / 3600 seconds = .00416 degrees per second

            sngBirthLongitude = (Trim(cboBirthLongitudeMinutes.Text) * 100 / 60) / 100
            sngBirthLongitude2 = (Trim(cboBirthLongitudeMinutes2.Text) * 100 / 60) / 100

            sngBirthLongitude = sngBirthLongitude + Trim(cboBirthLongitudeDegrees.Text)
            sngBirthLongitude2 = sngBirthLongitude2 + Trim(cboBirthLongitudeDegrees2.Text)

            sngCurrentLongitude = (Trim(cboCurrentLongitudeMinutes.Text) * 100 / 60) / 100
            sngCurrentLongitude2 = (Trim(cboCurrentLongitudeMinutes2.Text) * 100 / 60) / 100

            sngCurrentLongitude = sngCurrentLongitude + Trim(cboCurrentLongitudeDegrees.Text)
            sngCurrentLongitude2 = sngCurrentLongitude2 + Trim(cboCurrentLongitudeDegrees2.Text)

        Catch except As System.Exception
            DisplayError(except)
        End Try


        'Initialise variables
        Try

            ' ReDim without Preserve throws away the previous GraphArr contents, so every run
            ' starts from an empty array sized 0..MaxRows by 0..MaxDays.
            intReportRows = 1

            ReDim GraphArr(MaxRows, MaxDays)


            ' A fixed 24-character code string stored in a shared field; this method sets it but
            ' does not read it.
            SignArr = "ArTaGeCnLeViLiScSgCpAqPi"

            strAspect = "  "

        Catch except As System.Exception
            DisplayError(except)
        End Try

        ' Running totals that the final image rules compare across passes; they are zeroed here
        ' before the loop starts.
        intCurrentGoodTotal = 0
        intCurrentBadTotal = 0
        intCurrentGood = 0
        intCurrentBad = 0
        intAverageDaysGood = 0
        intAverageDaysBad = 0

        ' Passes 1, 2 and 3 repeat the same time conversion and chart building and differ only in
        ' how the resulting category values are scored and shown.
        For OuterLoop = 1 To 3
            ' Called first on each pass with the pass number, before any birth time is adjusted,
            ' because AdjustDate below may shift the date it works on.
            GetstrBirthDates(OuterLoop)
            'adjust birth time depending on accuracy <96
            If cboAccuracy.SelectedIndex = 6 Then
                sngBirthTime = 12
            ElseIf cboAccuracy.SelectedIndex = 4 Then
                sngBirthTime = 6
            ElseIf cboAccuracy.SelectedIndex = 5 Then
                sngBirthTime = 18
            Else
                sngBirthTime = SingleTime(Trim(cboBirthHours.Text) & ":" & Trim(cboBirthMinutes.Text))
                If cboBirthAMPM.Text = "PM" AndAlso Int(CDbl(Trim(cboBirthHours.Text))) < 12 Then
                    sngBirthTime = sngBirthTime + 12
                ElseIf cboBirthAMPM.Text = "AM" AndAlso Int(CDbl(Trim(cboBirthHours.Text))) = 12 Then
                    sngBirthTime = sngBirthTime - 12
                End If
            End If

            'adjust birthtime if daylight savings active
            If cboDaylightSavings.SelectedIndex = 1 Then
                sngBirthTime = sngBirthTime - 1
            ElseIf cboDaylightSavings.SelectedIndex = 2 Then
                sngBirthTime = sngBirthTime - 2
            End If

            'adjust date if time is less than zero
            If sngBirthTime < 0 Then
                sngBirthTime = 24 + sngBirthTime
                AdjustDate("-")
            End If

            Try
                ' East/west index 0 means east and any other index means west. The off-centre
                ' percentage is set before the GMT birth time is worked out, and the GMT
                ' percentages in the next Try come after both.
                If cboBirthEastWest.SelectedIndex = 0 Then

                    SetPercentOffCentre("East")
                    CalculateGMTBirthTime("East")
                Else

                    SetPercentOffCentre("West")
                    CalculateGMTBirthTime("West")
                End If
            Catch except As System.Exception
                DisplayError(except)
            End Try


            Try

                CalculateGMTBirthPercent()
                CalculateGMTCurrentPercent()

            Catch except As System.Exception
                DisplayError(except)
            End Try

            '****************************************************************
            ' Convert and print natal birthcharts
            '****************************************************************
            Try
                ' ThisPerson is set before GetNatal, so the shared state that GetNatal and later
                ' steps read refers to person 1.
                ThisPerson = 1

                GetNatal(strGMTBirthDate)

                ' Only pass 1 records person 1's sun code: the two characters at positions 18 and
                ' 19 of NatalArr (Mid is 1-based).
                If OuterLoop = 1 Then
                    StoreNatalSun = VB.Mid(NatalArr, 18, 2)
                End If

            Catch except As System.Exception
                DisplayError(except)
            End Try

            ' Cleared on every pass before person 2 is processed.
            MaxLove = 0

            ' The second half of the pass repeats the person-1 steps with the "2" controls and
            ' helpers; the accuracy indices are tested in a different order but give the same
            ' mapping (4 gives 6, 5 gives 18, 6 gives 12).
            ThisPerson = 2

            'adjust birth time depending on accuracy <96
            If cboAccuracy2.SelectedIndex = 6 Then
                sngBirthTime2 = 12
            ElseIf cboAccuracy2.SelectedIndex = 5 Then
                sngBirthTime2 = 18
            ElseIf cboAccuracy2.SelectedIndex = 4 Then
                sngBirthTime2 = 6
            Else
                sngBirthTime2 = SingleTime(Trim(cboBirthHours2.Text) & ":" & Trim(cboBirthMinutes2.Text))
                If cboBirthAMPM2.Text = "PM" AndAlso Int(CDbl(Trim(cboBirthHours2.Text))) < 12 Then
                    sngBirthTime2 = sngBirthTime2 + 12
                ElseIf cboBirthAMPM2.Text = "AM" AndAlso Int(CDbl(Trim(cboBirthHours2.Text))) = 12 Then
                    sngBirthTime2 = sngBirthTime2 - 12
                End If
            End If

            'adjust birthtime if daylight savings active
            If cboDaylightSavings2.SelectedIndex = 1 Then
                sngBirthTime2 = sngBirthTime2 - 1
            ElseIf cboDaylightSavings2.SelectedIndex = 2 Then
                sngBirthTime2 = sngBirthTime2 - 2
            End If

            'adjust date if time is less than zero
            If sngBirthTime2 < 0 Then
                sngBirthTime2 = 24 + sngBirthTime2
                AdjustDate2("-")
            End If

            Try
                If cboBirthEastWest2.SelectedIndex = 0 Then

                    SetPercentOffCentre2("East")
                    CalculateGMTBirthTime2("East")
                Else

                    SetPercentOffCentre2("West")
                    CalculateGMTBirthTime2("West")
                End If
            Catch except As System.Exception
                DisplayError(except)
            End Try


            Try

                CalculateGMTBirthPercent2()
                CalculateGMTCurrentPercent2()

            Catch except As System.Exception
                DisplayError(except)
            End Try

            ' With ThisPerson at 2, the result is read from NatalArr2. StoreNatalSun2 is
            ' reassigned on every pass, so after the loop it holds the value from pass 3, unlike
            ' StoreNatalSun.
            GetNatal(strGMTBirthDate2)
            StoreNatalSun2 = VB.Mid(NatalArr2, 18, 2)

            'print the natal charts
            ProcessThisPerson()

            ' The chart caption is the first word of the name followed by " - ": "Ann Lee" gives
            ' InStr 4, Left gives "Ann ", and Trim leaves "Ann - ". The second name is shortened
            ' this way only when the first name contains a space; otherwise it is used whole.
            If InStr(cboName.Text, " ") <> 0 Then
                ChartDesc = Trim(VB.Left(cboName.Text, InStr(cboName.Text, " "))) & " - "
                If InStr(cboName2.Text, " ") <> 0 Then
                    ChartDesc2 = Trim(VB.Left(cboName2.Text, InStr(cboName2.Text, " "))) & " - "
                Else
                    ChartDesc2 = Trim(cboName2.Text) & " - "
                End If
            Else
                ChartDesc = Trim(cboName.Text) & " - "
                ChartDesc2 = Trim(cboName2.Text) & " - "
            End If


            ' Pass 1 scores the natal charts: bars are drawn straight from the category values and
            ' a natal percentage is worked out.
            If OuterLoop = 1 Then

                ' Each category point is 10 pixels of bar width; person 2's bars below are 5
                ' pixels narrower for the same value.
                pnlIntellectual.Width = (Intellectual * 10)
                pnlLove.Width = (Love * 10)
                pnlSex.Width = (Sex * 10)
                pnlExcitement.Width = (Excitement * 10)
                pnlSports.Width = (Sport * 10)
                pnlInterests.Width = (Interests * 10)
                pnlAesthetics.Width = (Aesthetics * 10)
                pnlCareer.Width = (Career * 10)
                pnlFinances.Width = (Finances * 10)
                pnlSpirituality.Width = (Spirituality * 10)

                ' Good sum weighting: SignMatch and YearMatch as they are, Intellectual times 5,
                ' Love and Sex times 10, and the remaining seven categories once each.
                intGoodSum = intGoodSum + SignMatch
                intGoodSum = intGoodSum + YearMatch
                intGoodSum = intGoodSum + (Intellectual * 5)
                intGoodSum = intGoodSum + (Love * 10)
                intGoodSum = intGoodSum + (Sex * 10)
                intGoodSum = intGoodSum + Excitement
                intGoodSum = intGoodSum + Sport
                intGoodSum = intGoodSum + Interests
                intGoodSum = intGoodSum + Aesthetics
                intGoodSum = intGoodSum + Career
                intGoodSum = intGoodSum + Finances
                intGoodSum = intGoodSum + Spirituality

                ' Love gets a bonus of twice its value when it is above the mean of the other nine
                ' categories: Love 8 with the other nine summing to 27 (mean 3) adds 16.
                If Love > (Intellectual + Sex + Excitement + Sport + Interests + Aesthetics + Career + Finances + Spirituality) / 9 Then
                    intGoodSum = intGoodSum + (Love * 2)
                End If

                pnlIntellectual2.Width = (Intellectual2 * 10) - 5
                pnlLove2.Width = (Love2 * 10) - 5
                pnlSex2.Width = (Sex2 * 10) - 5
                pnlExcitement2.Width = (Excitement2 * 10) - 5
                pnlSports2.Width = (Sport2 * 10) - 5
                pnlInterests2.Width = (Interests2 * 10) - 5
                pnlAesthetics2.Width = (Aesthetics2 * 10) - 5
                pnlCareer2.Width = (Career2 * 10) - 5
                pnlFinances2.Width = (Finances2 * 10) - 5
                pnlSpirituality2.Width = (Spirituality2 * 10) - 5

                ' The bad sum is the plain total of person 2's ten category values, with no
                ' weighting.
                intBadSum = intBadSum + Intellectual2
                intBadSum = intBadSum + Love2
                intBadSum = intBadSum + Sex2
                intBadSum = intBadSum + Excitement2
                intBadSum = intBadSum + Sport2
                intBadSum = intBadSum + Interests2
                intBadSum = intBadSum + Aesthetics2
                intBadSum = intBadSum + Career2
                intBadSum = intBadSum + Finances2
                intBadSum = intBadSum + Spirituality2

                intCurrentGoodTotal = intGoodSum
                intCurrentBadTotal = intBadSum

                ' Score is good/bad times 10, scaled by SignRating as a percentage, then capped at
                ' 100. Good 120 and bad 15 give 80, and SignRating 110 turns that into 88. Since
                ' "/" divides as Double, a bad sum of 0 gives Infinity rather than an exception,
                ' and the cap then makes it 100.
                intScore = (intCurrentGoodTotal / intCurrentBadTotal) * 10

                intScore = intScore * SignRating / 100

                If intScore > 100 Then
                    intScore = 100
                End If

                ' When both name boxes hold the same text only the comment is cleared here; the
                ' percentage label is cleared after the loop.
                If cboName.Text = cboName2.Text Then

                    lblComment1.Text = ""

                Else

                    lblNatalToNatal.Text = intScore.ToString("0") & "%"
                    lblNatalToNatal.Text = intScore.ToString("0") & "%"

                    ' The label moves 7 pixels left when the text reaches three digits ("100%").
                    If intScore < 100 Then
                        lblNatalToNatal.Left = 202
                    Else
                        lblNatalToNatal.Left = 195
                    End If

                    lblComment1.Text = GetRating(intGoodSum, intBadSum)

                End If

                ' Only the label words are translated; the numbers are appended unformatted, and
                ' any unlisted language code falls back to English.
                Select Case Language
                    Case "en"
                        lblGood1.Text = "Good: " & intGoodSum
                        lblBad1.Text = "Bad: " & intBadSum
                    Case "de"
                        lblGood1.Text = "Gut: " & intGoodSum
                        lblBad1.Text = "Schlecht: " & intBadSum
                    Case "nl"
                        lblGood1.Text = "Goed: " & intGoodSum
                        lblBad1.Text = "Slecht: " & intBadSum
                    Case "fr"
                        lblGood1.Text = "Bon: " & intGoodSum
                        lblBad1.Text = "Mauvais: " & intBadSum
                    Case "it"
                        lblGood1.Text = "Bene: " & intGoodSum
                        lblBad1.Text = "Male: " & intBadSum
                    Case "no"
                        lblGood1.Text = "God: " & intGoodSum
                        lblBad1.Text = "Bad: " & intBadSum
                    Case "se"
                        lblGood1.Text = "God: " & intGoodSum
                        lblBad1.Text = "Dålig:" & intBadSum
                    Case "fi"
                        lblGood1.Text = "Hyvä: " & intGoodSum
                        lblBad1.Text = "Huono: " & intBadSum
                    Case "dk"
                        lblGood1.Text = "God: " & intGoodSum
                        lblBad1.Text = "Bad: " & intBadSum
                    Case "cz"
                        lblGood1.Text = "Dobrý: " & intGoodSum
                        lblBad1.Text = "Špatný: " & intBadSum
                    Case "ru"
                        lblGood1.Text = "Xорошо: " & intGoodSum
                        lblBad1.Text = "Плохой:" & intBadSum
                    Case "pt"
                        lblGood1.Text = "Bom: " & intGoodSum
                        lblBad1.Text = "Ruim: " & intBadSum
                    Case "es"
                        lblGood1.Text = "Bien: " & intGoodSum
                        lblBad1.Text = "Malo: " & intBadSum
                    Case "hi"
                        lblGood1.Text = "अच्छा: " & intGoodSum
                        lblBad1.Text = "बुरा: " & intBadSum
                    Case "ml"
                        lblGood1.Text = "Baik: " & intGoodSum
                        lblBad1.Text = "Buruk: " & intBadSum
                    Case "cn"
                        lblGood1.Text = "好: " & intGoodSum
                        lblBad1.Text = "差: " & intBadSum
                    Case "jp"
                        lblGood1.Text = "良好な: " & intGoodSum
                        lblBad1.Text = "悪い: " & intBadSum
                    Case "gr"
                        lblGood1.Text = "Καλό: " & intGoodSum
                        lblBad1.Text = "κακός: " & intBadSum
                    Case "ar"
                        lblGood1.Text = "جيد: " & intGoodSum
                        lblBad1.Text = "سيئة: " & intBadSum
                    Case "ur"
                        lblGood1.Text = "اچھا: " & intGoodSum
                        lblBad1.Text = "برا: " & intBadSum
                    Case "bn"
                        lblGood1.Text = "ভাল: " & intGoodSum
                        lblBad1.Text = "খারাপ: " & intBadSum
                    Case "pl"
                        lblGood1.Text = "Dobry: " & intGoodSum
                        lblBad1.Text = "Zły: " & intBadSum
                    Case "hu"
                        lblGood1.Text = "Jó: " & intGoodSum
                        lblBad1.Text = "Rossz: " & intBadSum
                    Case "ro"
                        lblGood1.Text = "Bine: " & intGoodSum
                        lblBad1.Text = "Rău: " & intBadSum
                    Case "bg"
                        lblGood1.Text = "добро: " & intGoodSum
                        lblBad1.Text = "лошо: " & intBadSum
                    Case "kr"
                        lblGood1.Text = "좋은: " & intGoodSum
                        lblBad1.Text = "나쁜: " & intBadSum
                    Case Else
                        lblGood1.Text = "Good: " & intGoodSum
                        lblBad1.Text = "Bad: " & intBadSum
                End Select

                ' Cleared because passes 2 and 3 add into the same two variables.
                intGoodSum = 0
                intBadSum = 0

                ' Each pass saves its chart text only when it matches the selected view: pass 1
                ' for natal-to-natal, pass 2 for natal-to-progressed, pass 3 for
                ' progressed-to-natal.
                If optNatalToNatal.Checked = True Then
                    strStoreChart1 = strNatalChart
                    strStoreChart11 = strNatalChart2
                End If

                ' Sign-match text is only built for English. Each side calls SunMatch with the two
                ' sun codes in opposite order, and identical codes on the second line get a fixed
                ' text instead.
                If Language = "en" Then
                    If cboName.Text = cboname2.Text Then
                        SunMatch1.Text = ""
                        SunMatch2.Text = ""
                    Else
                        SunMatch1.Text = "Sign match: " & SunMatch(StoreNatalSun2, StoreNatalSun)
                        If StoreNatalSun = StoreNatalSun2 Then
                            SunMatch2.Text = "Sign match: Mutual understanding"
                        Else
                            SunMatch2.Text = "Sign match: " & SunMatch(StoreNatalSun, StoreNatalSun2)
                        End If
                    End If

                    ' The first jackpot flag needs a capped score of 100 plus a SignRating of
                    ' exactly 110 or 120; the final image rules then also need the pass-3 flag.
                    If intScore >= 100 And (SignRating = 110 Or SignRating = 120) Then
                        ShowJackpot1 = True
                    End If
                Else
                    SunMatch1.Text = ""
                    SunMatch2.Text = ""
                End If

            ElseIf OuterLoop = 2 Then

                ' Pass 2 keeps scaled copies of the category values so that pass 3 can average its
                ' own values with them.
                intintellectual = Intellectual * 10
                intlove = Love * 10
                intsex = Sex * 10
                intExcitement = Excitement * 10
                intsports = Sport * 10
                intinterests = Interests * 10
                intAesthetics = Aesthetics * 10
                intcareer = Career * 10
                intfinances = Finances * 10
                intspirituality = Spirituality * 10

                ' Negative scaled values are clamped to 0 so they cannot shrink the averaged
                ' pass-3 bars; the sums below still use the raw, unclamped fields.
                If intintellectual < 0 Then
                    intintellectual = 0
                End If

                If intlove < 0 Then
                    intlove = 0
                End If

                If intsex < 0 Then
                    intsex = 0
                End If

                If intexcitement < 0 Then
                    intexcitement = 0
                End If

                If intsports < 0 Then
                    intsports = 0
                End If

                If intinterests < 0 Then
                    intinterests = 0
                End If

                If intAesthetics < 0 Then
                    intAesthetics = 0
                End If

                If intcareer < 0 Then
                    intcareer = 0
                End If

                If intfinances < 0 Then
                    intfinances = 0
                End If

                If intspirituality < 0 Then
                    intspirituality = 0
                End If

                ' Same weighting as pass 1. The lowercase names are the same shared fields as
                ' Intellectual, Love and so on, because VB does not tell names apart by case.
                intGoodSum = intGoodSum + SignMatch
                intGoodSum = intGoodSum + YearMatch
                intGoodSum = intGoodSum + (intellectual * 5)
                intGoodSum = intGoodSum + (love * 10)
                intGoodSum = intGoodSum + (sex * 10)
                intGoodSum = intGoodSum + excitement
                intGoodSum = intGoodSum + Sport
                intGoodSum = intGoodSum + interests
                intGoodSum = intGoodSum + aesthetics
                intGoodSum = intGoodSum + career
                intGoodSum = intGoodSum + finances
                intGoodSum = intGoodSum + spirituality

                If Love > (intellectual + sex + excitement + sport + interests + aesthetics + career + finances + spirituality) / 9 Then
                    intGoodSum = intGoodSum + (love * 2)
                End If

                ' Person 2's pass-2 values are scaled and clamped the same way for the pass-3
                ' bars.
                intintellectual2 = Intellectual2 * 10
                intlove2 = Love2 * 10
                intsex2 = Sex2 * 10
                intexcitement2 = Excitement2 * 10
                Intsport2 = Sport2 * 10
                Intinterests2 = Interests2 * 10
                Intaesthetics2 = Aesthetics2 * 10
                intcareer2 = Career2 * 10
                intfinances2 = Finances2 * 10
                intSpirituality2 = Spirituality2 * 10

                If intintellectual2 < 0 Then
                    intintellectual2 = 0
                End If

                If intlove2 < 0 Then
                    intlove2 = 0
                End If

                If intsex2 < 0 Then
                    intsex2 = 0
                End If

                If intexcitement2 < 0 Then
                    intexcitement2 = 0
                End If

                If Intsport2 < 0 Then
                    Intsport2 = 0
                End If

                If Intinterests2 < 0 Then
                    Intinterests2 = 0
                End If

                If Intaesthetics2 < 0 Then
                    Intaesthetics2 = 0
                End If

                If intcareer2 < 0 Then
                    intcareer2 = 0
                End If

                If intfinances2 < 0 Then
                    intfinances2 = 0
                End If

                If intspirituality2 < 0 Then
                    intspirituality2 = 0
                End If

                intBadSum = intBadSum + Intellectual2
                intBadSum = intBadSum + Love2
                intBadSum = intBadSum + Sex2
                intBadSum = intBadSum + Excitement2
                intBadSum = intBadSum + Sport2
                intBadSum = intBadSum + Interests2
                intBadSum = intBadSum + Aesthetics2
                intBadSum = intBadSum + Career2
                intBadSum = intBadSum + Finances2
                intBadSum = intBadSum + Spirituality2

                'store the current days good and bad ratings
                intCurrentGood = intGoodSum
                intCurrentBad = intBadSum

                If intBadSum = 0 Then
                    intBadSum = intGoodSum / 10
                End If

                intGoodSum = 0
                intBadSum = 0

                If optNatalToProgressed.Checked = True Then
                    strStoreChart2 = strNatalChart
                    strStoreChart22 = strNatalChart2
                End If

            Else

                If AspectsVisible = False Then
                    ' Each bar is the mean of the clamped pass-2 value and the pass-3 value, both
                    ' scaled by 10: Love 6 in pass 2 (60) and 4 in pass 3 (40) gives a width of
                    ' 50. The bars are only redrawn while AspectsVisible is False.
                    pnlIntellectual3.Width = (intintellectual + (Intellectual * 10)) / 2
                    pnlLove3.Width = (intlove + (Love * 10)) / 2
                    pnlSex3.Width = (intsex + (sex * 10)) / 2
                    pnlExcitement3.Width = (intexcitement + (excitement * 10)) / 2
                    pnlSports3.Width = (intsports + (sport * 10)) / 2
                    pnlInterests3.Width = (intinterests + (interests * 10)) / 2
                    pnlAesthetics3.Width = (intAesthetics + (aesthetics * 10)) / 2
                    pnlCareer3.Width = (intcareer + (career * 10)) / 2
                    pnlFinances3.Width = (intfinances + (finances * 10)) / 2
                    pnlSpirituality3.Width = (intSpirituality + (spirituality * 10)) / 2
                End If

                ' Same good-sum weighting and Love bonus as the earlier passes, now applied to the
                ' pass-3 values.
                intGoodSum = intGoodSum + SignMatch
                intGoodSum = intGoodSum + YearMatch
                intGoodSum = intGoodSum + (intellectual * 5)
                intGoodSum = intGoodSum + (love * 10)
                intGoodSum = intGoodSum + (sex * 10)
                intGoodSum = intGoodSum + excitement
                intGoodSum = intGoodSum + Sport
                intGoodSum = intGoodSum + interests
                intGoodSum = intGoodSum + aesthetics
                intGoodSum = intGoodSum + career
                intGoodSum = intGoodSum + finances
                intGoodSum = intGoodSum + spirituality

                If Love > (intellectual + sex + excitement + sport + interests + aesthetics + career + finances + spirituality) / 9 Then
                    intGoodSum = intGoodSum + (love * 2)
                End If

                If AspectsVisible = False Then
                    ' Person 2's averaged bars are drawn 7 pixels narrower than the mean.
                    pnlIntellectual4.Width = ((intintellectual2 + intellectual2 * 10) / 2) - 7
                    pnlLove4.Width = ((intlove2 + love2 * 10) / 2) - 7
                    pnlSex4.Width = ((intsex2 + sex2 * 10) / 2) - 7
                    pnlExcitement4.Width = ((intexcitement2 + excitement2 * 10) / 2) - 7
                    pnlSports4.Width = ((Intsport2 + sport2 * 10) / 2) - 7
                    pnlInterests4.Width = ((Intinterests2 + interests2 * 10) / 2) - 7
                    pnlAesthetics4.Width = ((Intaesthetics2 + aesthetics2 * 10) / 2) - 7
                    pnlCareer4.Width = ((intcareer2 + career2 * 10) / 2) - 7
                    pnlFinances4.Width = ((intfinances2 + finances2 * 10) / 2) - 7
                    pnlSpirituality4.Width = ((intSpirituality2 + spirituality2 * 10) / 2) - 7
                End If

                intBadSum = intBadSum + Intellectual2
                intBadSum = intBadSum + Love2
                intBadSum = intBadSum + Sex2
                intBadSum = intBadSum + Excitement2
                intBadSum = intBadSum + Sport2
                intBadSum = intBadSum + Interests2
                intBadSum = intBadSum + Aesthetics2
                intBadSum = intBadSum + Career2
                intBadSum = intBadSum + Finances2
                intBadSum = intBadSum + Spirituality2

                'store the original days good and bad ratings
                intAverageDaysGood = intGoodSum
                intAverageDaysBad = intBadSum

                ' Ratio of combined good to combined bad for passes 2 and 3: (150 + 130) / (20 +
                ' 15) = 8.0.
                DaysDiffExact = Convert.ToDouble((intCurrentGood + intAverageDaysGood) / (intCurrentBad + intAverageDaysBad))

                ' Formatting with "0.0" rounds the ratio to one decimal, and the string is
                ' converted back to Double using the en-US culture set at the start; multiplying
                ' by 10 then gives a percentage, so 280/36 = 7.78 gives "7.8" and then 78.
                DaysDiff = DaysDiffExact.ToString("0.0")

                DaysDiff = DaysDiff * 10

                ' Labels and ratings for this part are only updated while AspectsVisible is False;
                ' otherwise they keep their earlier text.
                If AspectsVisible = False Then

                    ' With the same name in both boxes every result label for this part is
                    ' cleared.
                    If cboName.Text = cboName2.Text Then

                        lblNatalToProgressed.Text = ""
                        lblComment2.Text = ""
                        lblAverage.Text = ""
                        lblCommentSimple.Text = ""

                    Else

                        lblNatalToProgressed.Text = ""
                        If DaysDiff < 100 Then
                            lblNatalToProgressed.Left = 751
                        Else
                            lblNatalToProgressed.Left = 744
                        End If

                        ' The rating uses the pass-2 and pass-3 sums added together, not their
                        ' mean.
                        lblComment2.Text = GetRating(intCurrentGood + intAverageDaysGood, intCurrentBad + intAverageDaysBad)

                        ' A combined bad sum above 45 sets the flag that shows the cross image
                        ' after the loop.
                        If intCurrentBad + intAverageDaysBad > 45 Then
                            ShowCross = True
                        End If

                        ' The value is capped at 100 before the average below, so that average
                        ' cannot go above 100 either.
                        If DaysDiff >= 100 Then
                            DaysDiff = 100
                            lblNatalToProgressed.Text = "100%"
                        Else
                            lblNatalToProgressed.Text = DaysDiff.ToString("0") & "%"
                        End If

                        ' Average of the rounded natal score and this percentage: 88 and 78 give
                        ' 83. CInt rounds halves to even, so 88.5 becomes 88.
                        intB1 = (CInt(intScore) + DaysDiff) / 2

                        ' Second jackpot flag: same rule as the first, applied to the averaged
                        ' score.
                        If intB1 >= 100 And (SignRating = 110 Or SignRating = 120) Then
                            ShowJackpot2 = True
                        End If

                        lblAverage.Text = ""

                        ' Moves the label 7 pixels left for three-digit text, as with the other
                        ' percentage labels.
                        If intB1 < 100 Then
                            lblAverage.Left = 349
                        Else
                            lblAverage.Left = 342
                        End If

                        If intB1 >= 100 Then
                            lblAverage.Text = "100%"
                        Else
                            lblAverage.Text = intB1.ToString("0") & "%"
                        End If

                        ' The simple rating covers all three passes: pass-1 sums plus the pass-2
                        ' and pass-3 sums.
                        lblCommentSimple.Text = GetRating(intCurrentGoodTotal + intCurrentGood + intAverageDaysGood, intCurrentBadTotal + intCurrentBad + intAverageDaysBad)

                    End If

                End If

                'trim customer names for large display
                Dim Name1 As String = ""
                Dim Name2 As String = ""

                Name1 = cboName.Text
                Name2 = cboName2.Text


                'change only first names 
                If InStr(Name1, " ") <> 0 Then
                    Name1 = VB.Mid(Name1, 1, InStr(Name1, " "))
                End If

                If InStr(Name2, " ") <> 0 Then
                    Name2 = VB.Mid(Name2, 1, InStr(Name2, " "))
                End If

                ' Only these Latin-script languages get first-letter capitals with the rest
                ' lowercase, so "anna " becomes "Anna ".
                If Language = "en" Or Language = "de" Or Language = "nl" Or Language = "fr" Or Language = "it" Or Language = "es" Or Language = "pt" Then
                    Name1 = VB.UCase(VB.Mid(Name1, 1, 1)) & VB.LCase(VB.Mid(Name1, 2))
                    Name2 = VB.UCase(VB.Mid(Name2, 1, 1)) & VB.LCase(VB.Mid(Name2, 2))
                End If

                Try
                    ' Long names are cut and shifted left to fit: 9 or 10 characters are cut to 9
                    ' at left 222, and more than 10 are cut to 10 at left 212. The trailing space
                    ' counts toward the length, so "Christopher " (12) shows as "Christophe".
                    If VB.Len(Name1) > 8 Then
                        If VB.Len(Name1) > 10 Then
                            lblName1Simple.Text = ""
                            lblName1Simple.Left = 212
                            Name1 = VB.Mid(Name1, 1, 10)
                        Else
                            lblName1Simple.Text = ""
                            lblName1Simple.Left = 222
                            Name1 = VB.Mid(Name1, 1, 9)
                        End If
                    Else
                        lblName1Simple.Left = 242
                    End If

                    lblName1Simple.Text = Name1
                    lblName2Simple.Text = Name2

                    lblName1Simple.TextAlign = System.Drawing.ContentAlignment.TopLeft
                Catch
                    lblName1Simple.Text = Name1
                    lblName2Simple.Text = Name2
                End Try


                ' The shown good and bad values are the means of the pass-2 and pass-3 sums, and
                ' CInt rounds halves to even: (131 + 130) / 2 = 130.5 shows as 130.
                Select Case Language
                    Case "en"
                        lblGood2.Text = "Good: " & CInt((intCurrentGood + intAverageDaysGood) / 2)
                        lblBad2.Text = "Bad: " & CInt((intCurrentBad + intAverageDaysBad) / 2)
                    Case "de"
                        lblGood2.Text = "Gut: " & CInt((intCurrentGood + intAverageDaysGood) / 2)
                        lblBad2.Text = "Schlecht: " & CInt((intCurrentBad + intAverageDaysBad) / 2)
                    Case "nl"
                        lblGood2.Text = "Goed: " & CInt((intCurrentGood + intAverageDaysGood) / 2)
                        lblBad2.Text = "Slecht: " & CInt((intCurrentBad + intAverageDaysBad) / 2)
                    Case "fr"
                        lblGood2.Text = "Bon: " & CInt((intCurrentGood + intAverageDaysGood) / 2)
                        lblBad2.Text = "Mauvais: " & CInt((intCurrentBad + intAverageDaysBad) / 2)
                    Case "it"
                        lblGood2.Text = "Bene: " & CInt((intCurrentGood + intAverageDaysGood) / 2)
                        lblBad2.Text = "Male: " & CInt((intCurrentBad + intAverageDaysBad) / 2)
                    Case "no"
                        lblGood2.Text = "God: " & CInt((intCurrentGood + intAverageDaysGood) / 2)
                        lblBad2.Text = "Bad: " & CInt((intCurrentBad + intAverageDaysBad) / 2)
                    Case "se"
                        lblGood2.Text = "God: " & CInt((intCurrentGood + intAverageDaysGood) / 2)
                        lblBad2.Text = "Dålig:" & CInt((intCurrentBad + intAverageDaysBad) / 2)
                    Case "fi"
                        lblGood2.Text = "Hyvä: " & CInt((intCurrentGood + intAverageDaysGood) / 2)
                        lblBad2.Text = "Huono: " & CInt((intCurrentBad + intAverageDaysBad) / 2)
                    Case "dk"
                        lblGood2.Text = "God: " & CInt((intCurrentGood + intAverageDaysGood) / 2)
                        lblBad2.Text = "Bad: " & CInt((intCurrentBad + intAverageDaysBad) / 2)
                    Case "cz"
                        lblGood2.Text = "Dobrý: " & CInt((intCurrentGood + intAverageDaysGood) / 2)
                        lblBad2.Text = "Špatný: " & CInt((intCurrentBad + intAverageDaysBad) / 2)
                    Case "ru"
                        lblGood2.Text = "Xорошо: " & CInt((intCurrentGood + intAverageDaysGood) / 2)
                        lblBad2.Text = "Плохой:" & CInt((intCurrentBad + intAverageDaysBad) / 2)
                    Case "pt"
                        lblGood2.Text = "Bom: " & CInt((intCurrentGood + intAverageDaysGood) / 2)
                        lblBad2.Text = "Ruim: " & CInt((intCurrentBad + intAverageDaysBad) / 2)
                    Case "es"
                        lblGood2.Text = "Bien: " & CInt((intCurrentGood + intAverageDaysGood) / 2)
                        lblBad2.Text = "Malo: " & CInt((intCurrentBad + intAverageDaysBad) / 2)
                    Case "hi"
                        lblGood2.Text = "अच्छा: " & CInt((intCurrentGood + intAverageDaysGood) / 2)
                        lblBad2.Text = "बुरा: " & CInt((intCurrentBad + intAverageDaysBad) / 2)
                    Case "ml"
                        lblGood2.Text = "Baik: " & CInt((intCurrentGood + intAverageDaysGood) / 2)
                        lblBad2.Text = "Buruk: " & CInt((intCurrentBad + intAverageDaysBad) / 2)
                    Case "cn"
                        lblGood2.Text = "好: " & CInt((intCurrentGood + intAverageDaysGood) / 2)
                        lblBad2.Text = "差: " & CInt((intCurrentBad + intAverageDaysBad) / 2)
                    Case "jp"
                        lblGood2.Text = "良好な: " & CInt((intCurrentGood + intAverageDaysGood) / 2)
                        lblBad2.Text = "悪い: " & CInt((intCurrentBad + intAverageDaysBad) / 2)
                    Case "gr"
                        lblGood2.Text = "Καλό: " & CInt((intCurrentGood + intAverageDaysGood) / 2)
                        lblBad2.Text = "κακός: " & CInt((intCurrentBad + intAverageDaysBad) / 2)
                    Case "ar"
                        lblGood2.Text = "جيد: " & CInt((intCurrentGood + intAverageDaysGood) / 2)
                        lblBad2.Text = "سيئة: " & CInt((intCurrentBad + intAverageDaysBad) / 2)
                    Case "ur"
                        lblGood2.Text = "اچھا: " & CInt((intCurrentGood + intAverageDaysGood) / 2)
                        lblBad2.Text = "برا: " & CInt((intCurrentBad + intAverageDaysBad) / 2)
                    Case "bn"
                        lblGood2.Text = "ভাল: " & CInt((intCurrentGood + intAverageDaysGood) / 2)
                        lblBad2.Text = "খারাপ: " & CInt((intCurrentBad + intAverageDaysBad) / 2)
                    Case "pl"
                        lblGood2.Text = "Dobry: " & CInt((intCurrentGood + intAverageDaysGood) / 2)
                        lblBad2.Text = "Zły: " & CInt((intCurrentBad + intAverageDaysBad) / 2)
                    Case "hu"
                        lblGood2.Text = "Jó: " & CInt((intCurrentGood + intAverageDaysGood) / 2)
                        lblBad2.Text = "Rossz: " & CInt((intCurrentBad + intAverageDaysBad) / 2)
                    Case "ro"
                        lblGood2.Text = "Bine: " & CInt((intCurrentGood + intAverageDaysGood) / 2)
                        lblBad2.Text = "Rău: " & CInt((intCurrentBad + intAverageDaysBad) / 2)
                    Case "bg"
                        lblGood2.Text = "добро: " & CInt((intCurrentGood + intAverageDaysGood) / 2)
                        lblBad2.Text = "лошо: " & CInt((intCurrentBad + intAverageDaysBad) / 2)
                    Case "kr"
                        lblGood2.Text = "좋은: " & CInt((intCurrentGood + intAverageDaysGood) / 2)
                        lblBad2.Text = "나쁜: " & CInt((intCurrentBad + intAverageDaysBad) / 2)
                    Case Else
                        lblGood2.Text = "Good: " & CInt((intCurrentGood + intAverageDaysGood) / 2)
                        lblBad2.Text = "Bad: " & CInt((intCurrentBad + intAverageDaysBad) / 2)
                End Select

                If intBadSum = 0 Then
                    intBadSum = intGoodSum / 10
                End If

                intGoodSum = 0
                intBadSum = 0


                ' Pass 3 saves its chart text only when the progressed-to-natal view is selected.
                If optProgressedToNatal.Checked = True Then
                    strStoreChart3 = strNatalChart
                    strStoreChart33 = strNatalChart2
                End If

            End If


            ThisPerson = ThisPerson + 1

        Next

        ' After the loop, the aspect box shows whichever aspect text matches the selected view
        ' under a fixed header and three line breaks; only the natal-to-natal view also fills the
        ' second chart box.
        If optNatalToNatal.Checked = True Then
            txtChart2.Text = ChartDesc2 & "Natal chart: " & Chr(13) & Chr(10) & strStoreChart11
            txtAspects.Text = " Aspect           Degrees" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & Chr(13) & Chr(10) & gAspects1
        ElseIf optNatalToProgressed.Checked = True Then
            txtAspects.Text = " Aspect           Degrees" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & Chr(13) & Chr(10) & gAspects2
        Else
            txtAspects.Text = " Aspect           Degrees" & Chr(13) & Chr(10) & Chr(13) & Chr(10) & Chr(13) & Chr(10) & gAspects3
        End If

        ' With the same name in both boxes the aspect text and both percentage labels are cleared.
        ' The image rules below test these labels for empty text, so this also turns off the
        ' angel, burst and warning images that depend on them.
        If cboName.Text = cboName2.Text Then
            txtAspects.Text = ""
            lblNatalToNatal.Text = ""
            lblNatalToProgressed.Text = ""
        End If

        ' The small warning shows when person 1's averaged love bar is under 45% of person 2's
        ' (30/80 = 0.375) or when person 2's averaged love bar is wider than 60. The widths are
        ' divided as Double, so a zero-width second bar does not throw.
        If (pnlLove3.Width / pnlLove4.Width < 0.45) Or pnlLove4.Width > 60 Then
            imgWarningSmall.Visible = True
        Else
            imgWarningSmall.Visible = False
        End If

        ' The celebration images are hidden first; the two rules below can then turn them back on.
        imgAngel2.Visible = False
        imgBurst.Visible = False
        imgAngel.Visible = False

        ' Burst/angel rule: the averaged love bar must be wide (over 110, or person 1 strong with
        ' both of person 2's love bars under 25), both percentage labels must hold text, the bar
        ' must be over 70 unless both scores reached 100, and it must always be over 65. Within
        ' that, both scores at 100 give angels plus either the jackpot (both flags set) or the
        ' burst; otherwise only the burst shows.
        If (pnlLove3.Width > 110 Or (pnlLove.Width > 50 And pnlLove3.Width > 50 And pnlLove2.Width < 25 And pnlLove4.Width < 25)) AndAlso (lblNatalToNatal.Text <> "" And lblNatalToProgressed.Text <> "") AndAlso (pnlLove3.Width > 70 Or (intScore >= 100 And DaysDiff >= 100)) AndAlso pnlLove3.Width > 65 Then

            If intScore >= 100 And DaysDiff >= 100 Then

                imgAngel2.Visible = True
                imgAngel.Visible = True
                If ShowJackpot1 And ShowJackpot2 Then
                    imgJackpot.Visible = True
                Else
                    imgBurst.Visible = True
                End If
            Else
                imgAngel2.Visible = False
                imgAngel.Visible = False
                imgBurst.Visible = True
                imgJackpot.Visible = False
            End If

        End If

        ' Second way to show the angels: pass-1 good plus the mean of the pass-2 and pass-3 good
        ' above 300, the matching bad measure under 30, combined pass-2 and pass-3 bad under 25,
        ' both labels filled and both scores at 100.
        If (intCurrentGoodTotal + (intCurrentGood + intAverageDaysGood) / 2) > 300 And (intCurrentBadTotal + (intCurrentBad + intAverageDaysBad) / 2) < 30 And intCurrentBad + intAverageDaysBad < 25 And lblNatalToNatal.Text <> "" And lblNatalToProgressed.Text <> "" And intScore >= 100 And DaysDiff >= 100 Then
            imgAngel.Visible = True
            imgAngel2.Visible = True
            If ShowJackpot1 And ShowJackpot2 Then
                imgJackpot.Visible = True
            Else
                imgBurst.Visible = True
            End If
        End If

        ' Warning images need person 2's love bars to be wider than person 1's in both pass 1 and
        ' the averaged pass, a natal score under 40, a pass-3 percentage under 35, and two
        ' different names.
        If pnlLove.Width < pnlLove2.Width And pnlLove3.Width < pnlLove4.Width And lblNatalToNatal.Text <> "" And lblNatalToProgressed.Text <> "" And intScore < 40 And DaysDiff < 35 And cboName.Text <> cboName2.Text Then
            imgWarning.Visible = True
            imgWarning2.Visible = True
        End If

        ' The cross follows the flag set when the combined pass-2 and pass-3 bad sum went above
        ' 45; this method sets that flag only to True.
        If ShowCross = True Then
            imgCross.Visible = True
        Else
            imgCross.Visible = False
        End If

    End Sub

#End Region

End Class
