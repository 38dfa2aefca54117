' This form shows one of two reports, chosen by the shared ReportType. The first is a Venus
' compatibility summary built from BestPlanet1, BestPlanet2 and StoreNatalSun. The second is a
' daily transit report with a month/day picker that opens a per-day interpretation. For "L", Load
' builds the match sentence with GetVenusMatches and GetSignMatches and hides the date controls.
' Otherwise Load shows txtHeading and txtBody in txtResults and fills the combos through
' LoadCombos and LoadDays. btnInterpret_Click maps the chosen date to a grid column, expands each
' cell with GetFullTransit, collects the matching passages from transits.txt into strComment and
' shows them in a frmComment.
Imports System.IO
Public Class frmLoveProgressions

    Public Sub New()
        ' The thread culture is set to US English before the controls are created, so later
        ' culture-sensitive conversions on this thread use US rules; the IsDate check in
        ' btnInterpret_Click reads its "2-29-year" string as month-day-year.
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US", False)
        Dim Info As New System.Globalization.CultureInfo("en-US", False)
        ' The short date pattern is changed only on the local Info object; Info is not assigned to
        ' the thread, so the thread keeps the default en-US pattern.
        Info.DateTimeFormat.ShortDatePattern = "MM/dd/yy"
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Clears the report strings that Load copies into txtResults, so a later opening of a report
    ''' does not show this one's text.
    ''' </summary>
    Private Sub frmLoveProgressions_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        txtHeading = ""
        txtBlock = ""
        txtBody = ""
    End Sub

    Private Sub frmLoveProgressions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        With Threading.Thread.CurrentThread()
            ' Repeats the culture setting from the constructor when the form loads, so the thread
            ' is en-US again before any date or number handling.
            .CurrentCulture = New System.Globalization.CultureInfo("en-US", False)
            Dim Info As New System.Globalization.CultureInfo("en-US", False)
            Info.DateTimeFormat.ShortDatePattern = "MM/dd/yy"
        End With


        ' Sets a floor of 13 rows for the height formula used in the transit branch: 120 + 13 * 20
        ' gives a 380-pixel results box.
        If intReportRows < 13 Then intReportRows = 13
        CenterToParent()


        ' Captions are chosen by the two-letter language code. An unknown code takes Case Else,
        ' which sets only the title and the Explain button, so Print and Cancel keep their
        ' designer text.
        Select Case Language
            Case "en"
                Me.Text = "Daily Transits"
                btnExplain.Text = "Explain"
                btnPrint.Text = "Print"
                btnCancel.Text = "Cancel"
            Case "de"
                Me.Text = "Tägliche Transite"
                btnExplain.Text = "Erklären"
                btnPrint.Text = "Drucken"
                btnCancel.Text = "Nähe"
            Case "nl"
                Me.Text = "Dagelijks Transits"
                btnExplain.Text = "Verklaren"
                btnPrint.Text = "Afdrukken"
                btnCancel.Text = "Dicht"
            Case "fr"
                Me.Text = "Transits Quotidiens"
                btnExplain.Text = "Expliquez"
                btnPrint.Text = "Imprimer"
                btnCancel.Text = "Fermer"
            Case "it"
                Me.Text = "Transiti Giornalieri"
                btnExplain.Text = "Spiegare"
                btnPrint.Text = "Stampa"
                btnCancel.Text = "Chiudere"
            Case "no"
                Me.Text = "Daglik Transits"
                btnExplain.Text = "Forklar"
                btnPrint.Text = "Skriv ut"
                btnCancel.Text = "Avbryt"
            Case "se"
                Me.Text = "Dagliga Transit"
                btnExplain.Text = "Förklara"
                btnPrint.Text = "Skriv ut"
                btnCancel.Text = "Avbryt"
            Case "fi"
                Me.Text = "Daily Kauttakulku"
                btnExplain.Text = "Selitä"
                btnPrint.Text = "Tulosta"
                btnCancel.Text = "Peruuta"
            Case "dk"
                Me.Text = "Daglige Transitter"
                btnExplain.Text = "Forklar"
                btnPrint.Text = "Udskriv"
                btnCancel.Text = "Cancel"
            Case "cz"
                Me.Text = "Denní Transity"
                btnExplain.Text = "Vysvětlení"
                btnPrint.Text = "Tisk"
                btnCancel.Text = "Zrušit"
            Case "ru"
                Me.Text = "Ежедневно Транзиты"
                btnExplain.Text = "объяснять"
                btnPrint.Text = "печать"
                btnCancel.Text = "близко"
            Case "pt"
                Me.Text = "Trânsitos Diários"
                btnExplain.Text = "Explicar"
                btnPrint.Text = "Imprimir"
                btnCancel.Text = "Fechar"
            Case "es"
                Me.Text = "Tránsitos Diarios"
                btnExplain.Text = "Explicar"
                btnPrint.Text = "Imprimir"
                btnCancel.Text = "Cerca"
            Case "hi"
                Me.Text = "दैनिक पारगमन"
                btnExplain.Text = "समझाना"
                btnPrint.Text = "प्रिंट"
                btnCancel.Text = "पास"
            Case "ml"
                Me.Text = "Transit Harian"
                btnExplain.Text = "Terangkan"
                btnPrint.Text = "Cetak"
                btnCancel.Text = "Tutup"
            Case "cn"
                Me.Text = "每天过境"
                btnExplain.Text = "解释"
                btnPrint.Text = "打印"
                btnCancel.Text = "关闭"
            Case "jp"
                Me.Text = "毎日の遷移"
                btnExplain.Text = "説明"
                btnPrint.Text = "印刷"
                btnCancel.Text = "閉じる"
            Case "gr"
                Me.Text = "Kαθημερινά Διελεύσεις"
                btnExplain.Text = "Εξηγήστε"
                btnPrint.Text = "Εκτύπωση"
                btnCancel.Text = "Ακύρωση"
            Case "ar"
                Me.Text = "العبور يوميا"
                btnExplain.Text = "شرح"
                btnPrint.Text = "طباعة"
                btnCancel.Text = "إلغاء"
            Case "ur"
                Me.Text = "Transits"
                btnExplain.Text = "کی وضاحت"
                btnPrint.Text = "رنٹ کریں"
                btnCancel.Text = "منسوخ کریں"
            Case "bn"
                Me.Text = "দৈনিক Transits"
                btnExplain.Text = "ব্যাখ্যা করা"
                btnPrint.Text = "ছাপা"
                btnCancel.Text = "বাতিল"
            Case "pl"
                Me.Text = "Dzienne Tranzyty"
                btnExplain.Text = "Wytłumaczyć"
                btnPrint.Text = "Wydrukować"
                btnCancel.Text = "Anulować"
            Case "hu"
                Me.Text = "Napi Transitokból"
                btnExplain.Text = "Magyarázza"
                btnPrint.Text = "Nyomtatás"
                btnCancel.Text = "Mégse"
            Case "ro"
                Me.Text = "Tranzite"
                btnExplain.Text = "Explica"
                btnPrint.Text = "Imprimare"
                btnCancel.Text = "Anula"
            Case "bg"
                Me.Text = "Ежедневни Транзити"
                btnExplain.Text = "Oбяснете"
                btnPrint.Text = "печат"
                btnCancel.Text = "Отказ"
            Case "kr"
                Me.Text = "매일 이동로"
                btnExplain.Text = "설명"
                btnPrint.Text = "인쇄"
                btnCancel.Text = "취소"
            Case Else
                Me.Text = "Daily Transits"
                btnExplain.Text = "Explain"
        End Select

        ' "L" selects the Venus compatibility view, which has no date picker; every other value
        ' gets the transit report layout in the Else branch.
        If ReportType = "L" Then
            lblBestMatch.Text = "Your Venus is well love-matched with "
            If BestPlanet2 = "" Then
                If BestPlanet1 <> "" Then
                    lblBestMatch.Text = lblBestMatch.Text & GetVenusMatches(BestPlanet1) & ".  "
                Else
                    lblBestMatch.Text = ""
                End If
            Else
                ' The same planet in both slots is named once, so the sign names are not repeated.
                If BestPlanet1 = BestPlanet2 Then
                    lblBestMatch.Text = lblBestMatch.Text & GetVenusMatches(BestPlanet1) & ".  "
                Else
                    lblBestMatch.Text = lblBestMatch.Text & GetVenusMatches(BestPlanet1) & ", " & GetVenusMatches(BestPlanet2) & ".  "
                End If
            End If
            ' The sign list depends only on the natal Sun sign code and is appended after the
            ' planet sentence. It ends with its own full stop.
            lblBestMatch.Text = (lblBestMatch.Text & "Compatible signs include ") & GetSignMatches()

            ' Fixed layout for this view: the results box is 900 - 330 = 570 wide and 390 high,
            ' the form is 425 high, Explain sits at x = 700 and Cancel at 780. Print and the date
            ' controls are hidden because this view has nothing to print or pick.
            Me.Width = 900
            txtResults.Height = 390
            txtResults.Width = Me.Width - 330
            cboDay.Visible = False
            cboMonth.Visible = False
            btnInterpret.Visible = False
            btnPrint.Visible = False
            btnExplain.Left = (Me.Width) - 200
            btnCancel.Left = btnExplain.Left + 80
            Me.Height = txtResults.Height + 35
            Me.Top = Me.Top - 115

            ' This title overrides the "Daily Transits" caption set above. The button captions
            ' from the first Select are kept.
            Select Case Language
                Case "en"
                    Me.Text = "Progressions Involving Venus"
                Case "de"
                    Me.Text = "Progressions mit Venus"
                Case "nl"
                    Me.Text = "Progressies met Venus"
                Case "fr"
                    Me.Text = "Progressions impliquant Venus"
                Case "it"
                    Me.Text = "Progressioni coinvolgono Venere"
                Case "no"
                    Me.Text = "Progressions Involvering Venus"
                Case "se"
                    Me.Text = "Tongångar Engagera Venus"
                Case "fi"
                    Me.Text = "Progressions Osallistuminen Venus"
                Case "dk"
                    Me.Text = "Progressions Inddragelse af Venus"
                Case "cz"
                    Me.Text = "Průběhy Zapojení Venuše"
                Case "ru"
                    Me.Text = "Прогрессий с участием Венеры"
                Case "pt"
                    Me.Text = "Progressões envolvendo Venus"
                Case "es"
                    Me.Text = "Progresiones participación Venus"
                Case "hi"
                    Me.Text = "वीनस शामिल Progressions"
                Case "ml"
                    Me.Text = "Progressions melibatkan Venus"
                Case "cn"
                    Me.Text = "级数涉及金星"
                Case "jp"
                    Me.Text = "金星を含む進行"
                Case "gr"
                    Me.Text = "Η συμμετοχή των προόδων Αφροδίτη"
                Case "ar"
                    Me.Text = "لتعاقب إشراك فينوس"
                Case "ur"
                    Me.Text = "وینس شامل میں ترقی"
                Case "bn"
                    Me.Text = "শুক্র যুক্ত প্রগতি"
                Case "pl"
                    Me.Text = "Progresje Zaangażowanie Venus"
                Case "hu"
                    Me.Text = "Progresszió bevonása Venus"
                Case "ro"
                    Me.Text = "Progresii Implicarea Venus"
                Case "bg"
                    Me.Text = "Прогресии Включването на Венера"
                Case "kr"
                    Me.Text = "비너스와 관련된 진행"
                Case Else
                    Me.Text = "Progressions Involving Venus"
            End Select

            ' The link labels appear only in this view; the transit branch hides them.
            lblUrlText.Visible = True
            lblUrl.Visible = True

            CenterToParent()

        Else
            ' The combos are filled before layout, so the day list and the current-month selection
            ' exist before the user can press Interpret.
            LoadCombos()
            lblBestMatch.Text = ""
            txtResults.Text = vbCrLf & txtHeading & vbCrLf & vbCrLf & txtBody
            ' The results box grows 20 pixels per report row on a 120-pixel base, with a 340-pixel
            ' minimum. For example, 20 rows give 120 + 400 = 520.
            txtResults.Height = 120 + (intReportRows * 20)
            If txtResults.Height < 340 Then txtResults.Height = 340
            txtResults.Width = Me.Width - 330
            ' MMDD sets the picker order: month then day, or day then month, each 58 pixels apart.
            ' The same flag sets the date order in the heading built by btnInterpret_Click.
            If MMDD Then
                cboMonth.Left = txtResults.Left + 20
                cboDay.Left = cboMonth.Left + 58
                btnInterpret.Left = cboDay.Left + 58
            Else
                cboDay.Left = txtResults.Left + 20
                cboMonth.Left = cboDay.Left + 58
                btnInterpret.Left = cboMonth.Left + 58
            End If
            ' The buttons are placed from the right edge of the form. Cancel follows Print with an
            ' 8-pixel gap, so it moves if Print's width changes.
            btnExplain.Left = (Me.Width) - 280
            btnPrint.Left = (Me.Width) - 200

            btnCancel.Left = btnPrint.Left + btnPrint.Width + 8
            ' The form gets a fixed height, is centred on its parent, and is then moved 7 pixels
            ' down.
            Me.Height = 615
            CenterToParent()
            Me.Top = Me.Top + 7
            lblUrlText.Visible = False
            lblUrl.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The results box fills the client width and leaves 70 pixels below it for the buttons. Any
    ''' error from setting the size jumps to L0, and the handler returns without changing anything
    ''' else.
    ''' </summary>
    Private Sub frmLoveProgressions_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        On Error GoTo L0
        txtResults.Width = Me.ClientRectangle.Width
        txtResults.Height = Me.ClientRectangle.Height - 70
        Exit Sub
L0:
    End Sub

    Private Sub btnExplain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExplain.Click
        'Help
        If ReportType = "L" Then
            Dim Info As New frmInfluences
            Info.Show()
        Else
            If Language = "en" Then
                frmHelp.lblUrl.Visible = False
                frmHelp.lblUrl1.Visible = False
                frmHelp.lblUrl2.Visible = False
                frmHelp.lblUrl3.Visible = False
                frmHelp.lblDaylightSavings.Visible = False
                ' The help lines are appended to whatever frmHelp.lblMsg already holds on the
                ' default frmHelp instance; the label is not cleared first.
                frmHelp.lblHeading.Text = "How To Read The Transit Report"

                frmHelp.lblMsg.Text = frmHelp.lblMsg.Text & "Transits are the daily planetary movements around the Sun.  As they move they form aspects to planets" & vbCrLf
                frmHelp.lblMsg.Text = frmHelp.lblMsg.Text & "in your birthchart. These aspects generally influence us in so-called 'good' and 'bad' ways." & vbCrLf & vbCrLf
                frmHelp.lblMsg.Text = frmHelp.lblMsg.Text & "Trines (120 degrees) and Sextiles (60 degrees) are considered to be good influences." & vbCrLf & vbCrLf
                frmHelp.lblMsg.Text = frmHelp.lblMsg.Text & "Squares (90 degrees) and Oppositions (180) degrees are considered to be bad influences." & vbCrLf & vbCrLf
                frmHelp.lblMsg.Text = frmHelp.lblMsg.Text & "Conjunctions (0 degrees) intensify the effects and are either good or bad depending on the planets involved." & vbCrLf & vbCrLf
                frmHelp.lblMsg.Text = frmHelp.lblMsg.Text & "The Transit report displays the good aspects above the date line and the bad ones below it." & vbCrLf & vbCrLf
                frmHelp.lblMsg.Text = frmHelp.lblMsg.Text & "The Sun, Moon, Mercury, Venus and Jupiter are benevolent (good) planets whilst the others are said to be malevolent." & vbCrLf & vbCrLf
                frmHelp.lblMsg.Text = frmHelp.lblMsg.Text & "However, this is a very simplistic interpretation as all planets can bring good or bad influences depending on" & vbCrLf
                frmHelp.lblMsg.Text = frmHelp.lblMsg.Text & "many factors like the aspect involved and the nature and qualities of the signs and houses they are in." & vbCrLf & vbCrLf
                frmHelp.lblMsg.Text = frmHelp.lblMsg.Text & "The Love Days calendar focuses mainly on the good aspects where Mercury, Venus and Mars are involved." & vbCrLf & vbCrLf
                frmHelp.lblMsg.Text = frmHelp.lblMsg.Text & "It is possible that a day is displayed as being good whilst there are some bad influences at the same time." & vbCrLf & vbCrLf
                frmHelp.lblMsg.Text = frmHelp.lblMsg.Text & "You should therefore check the transit report when planning important meetings and events to see if there " & vbCrLf
                frmHelp.lblMsg.Text = frmHelp.lblMsg.Text & "are not a bunch of bad aspects below the date line that might deny some of the good that is showing." & vbCrLf
                frmHelp.lblMsg.Text = frmHelp.lblMsg.Text & vbCrLf
                frmHelp.Show()
            Else
                ' Opens the web help page through the shell, so it appears in the user's default
                ' browser.
                Process.Start("http://www.vendor.example/talderahelp.html")
            End If
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    ''' <summary>
    ''' Whenever the results box would take focus, focus is sent to Cancel, so tabbing or clicking
    ''' into the text never leaves the box focused.
    ''' </summary>
    Private Sub txtResults_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtResults.Enter
        btnCancel.Focus()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Printing is handed to a new frmOutput window; this form passes nothing to it directly.
        Dim DailyHoroscope As New frmOutput
        DailyHoroscope.Show()
    End Sub


    Private Sub lblUrl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblUrl.Click
        Process.Start("http://www.vendor.example")
    End Sub

    ''' <summary>
    ''' Maps a two-letter planet code to the sign names used in the Venus match sentence. Codes are
    ''' compared exactly, so lower-case or unknown codes give an empty string.
    ''' </summary>
    Private Function GetVenusMatches(ByVal Planet As String)
        Dim strMatch As String = ""
        If Planet = "SU" Then
            strMatch = "Leo"
        ElseIf Planet = "MO" Then
            strMatch = "Cancer"
        ElseIf Planet = "ME" Then
            strMatch = "Gemini and Virgo"
        ElseIf Planet = "VE" Then
            strMatch = "Taurean and Libran"
        ElseIf Planet = "MA" Then
            strMatch = "Aries and Scorpio"
        ElseIf Planet = "JU" Then
            strMatch = "Sagittarius"
        ElseIf Planet = "SA" Then
            strMatch = "Capricorn"
        ElseIf Planet = "UR" Then
            strMatch = "Aquarius"
        ElseIf Planet = "NE" Then
            strMatch = "Pisces"
        ElseIf Planet = "PL" Then
            strMatch = "Scorpio"
        End If
        Return strMatch
    End Function
    ''' <summary>
    ''' Maps the natal Sun sign code in StoreNatalSun to four compatible signs, formatted as "A, B,
    ''' C and D.". For example, "Ar" gives "Aquarius, Gemini, Leo and Sagittarius.". Any other value
    ''' leaves all four empty, so only the separators and the full stop are returned.
    ''' </summary>
    Private Function GetSignMatches()
        Dim Match1 As String = ""
        Dim Match2 As String = ""
        Dim Match3 As String = ""
        Dim Match4 As String = ""

        If StoreNatalSun = "Ar" Then
            Match1 = "Aquarius"
            Match2 = "Gemini"
            Match3 = "Leo"
            Match4 = "Sagittarius"
        ElseIf StoreNatalSun = "Ta" Then
            Match1 = "Pisces"
            Match2 = "Cancer"
            Match3 = "Virgo"
            Match4 = "Capricorn"
        ElseIf StoreNatalSun = "Ge" Then
            Match1 = "Aries"
            Match2 = "Leo"
            Match3 = "Libra"
            Match4 = "Aquarius"
        ElseIf StoreNatalSun = "Cn" Then
            Match1 = "Taurus"
            Match2 = "Virgo"
            Match3 = "Scorpio"
            Match4 = "Pisces"
        ElseIf StoreNatalSun = "Le" Then
            Match1 = "Gemini"
            Match2 = "Libra"
            Match3 = "Sagittarius"
            Match4 = "Aries"
        ElseIf StoreNatalSun = "Vi" Then
            Match1 = "Cancer"
            Match2 = "Scorpio"
            Match3 = "Capricorn"
            Match4 = "Taurus"
        ElseIf StoreNatalSun = "Li" Then
            Match1 = "Leo"
            Match2 = "Sagittarius"
            Match3 = "Gemini"
            Match4 = "Aquarius"
        ElseIf StoreNatalSun = "Sc" Then
            Match1 = "Virgo"
            Match2 = "Capricorn"
            Match3 = "Cancer"
            Match4 = "Pisces"
        ElseIf StoreNatalSun = "Sg" Then
            Match1 = "Libra"
            Match2 = "Aquarius"
            Match3 = "Aries"
            Match4 = "Leo"
        ElseIf StoreNatalSun = "Cp" Then
            Match1 = "Scorpio"
            Match2 = "Pisces"
            Match3 = "Taurus"
            Match4 = "Virgo"
        ElseIf StoreNatalSun = "Aq" Then
            Match1 = "Sagittarius"
            Match2 = "Aries"
            Match3 = "Libra"
            Match4 = "Gemini"
        ElseIf StoreNatalSun = "Pi" Then
            Match1 = "Capricorn"
            Match2 = "Taurus"
            Match3 = "Cancer"
            Match4 = "Scorpio"
        End If

        Return (Match1 & ", " & Match2 & ", " & Match3 & " and " & Match4 & ".")
    End Function
    Private Sub btnInterpret_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInterpret.Click
        Dim sfrStream As StreamReader, strFile As String, strTransit As String, strTripped As String
        Dim intCtr As Integer, intDay As Integer
        Dim strLookFor As String, strLineChar As String
        Dim Firstaspect As Boolean, LoveDay As frmComment

        strTripped = ""
        strTransit = ""
        ' transits.txt is read from the application's own folder. The reader opened here is closed
        ' and reopened after each matched grid cell, so every lookup starts at the top of the
        ' file.
        strFile = My.Application.Info.DirectoryPath & "\transits.txt"
        sfrStream = New StreamReader(strFile)
        intCtr = 0
        intDay = 0
        strLookFor = ""
        strTripped = ""
        Firstaspect = False
        ' strComment collects the whole interpretation shown at the end, so it is reset for each
        ' click.
        strComment = ""

        intDay = 0
        ' The combo holds the current month at index 0 and the next month at index 1. Picking the
        ' first month leaves the offset at 0. Picking the second adds the length of the month
        ' before it. For example, with Feb/Mar on offer, 5 Mar in a leap year gives column 29 + 5
        ' = 34.
        If cboMonth.SelectedIndex > 0 Then
            Select Case cboMonth.Text
                Case "Jan"
                    intDay = intDay + 31
                Case "Feb"
                    intDay = intDay + 31
                Case "Mar"
                    ' The length of February comes from whether "2-29-" plus the year from
                    ' frmLoveDays parses as a date under the thread's en-US culture.
                    If IsDate("2-29-" & frmLoveDays.cboYear.Text) = True Then
                        intDay = intDay + 29
                    Else
                        intDay = intDay + 28
                    End If
                Case "Apr"
                    intDay = intDay + 31
                Case "May"
                    intDay = intDay + 30
                Case "Jun"
                    intDay = intDay + 31
                Case "Jul"
                    intDay = intDay + 30
                Case "Aug"
                    intDay = intDay + 31
                Case "Sep"
                    intDay = intDay + 31
                Case "Oct"
                    intDay = intDay + 30
                Case "Nov"
                    intDay = intDay + 31
                Case "Dec"
                    intDay = intDay + 30
            End Select
        End If
        ' The day number is added as 1-based, so the first day of the current month maps to column
        ' 1.
        intDay = intDay + CInt(cboDay.SelectedItem)

        ' Every row of the chosen grid is checked for the selected day. Who = 1 reads GraphArr and
        ' any other value reads GraphArr2.
        For intCtr = 0 To MaxRows
            If Who = 1 Then
                strTransit = GraphArr(intCtr, intDay)
            Else
                strTransit = GraphArr2(intCtr, intDay)
            End If

            'Find the lookfor aspect
            strLineChar = Mid(strTransit, 3, 1)
            ' Cells that read "....." or start with a digit are not aspects and are skipped. For
            ' the rest, the third character is the aspect letter, kept in strLineChar to detect
            ' squares and oppositions.
            If strTransit = "....." Or IsNumeric(Mid(strTransit, 1, 1)) Then
                'do nothing with either a day marker or if first character of first item is a digit
            Else
                'find full transit name and ignore >opposite
                strLookFor = GetFullTransit(UCase(strTransit))
                ' The file starts with one line that is skipped. After it come three-line entries:
                ' a heading such as "Venus trine Mars:", the text for that heading, and one more
                ' line that the loop below reads past.
                strTripped = sfrStream.ReadLine() 'skip
                strTripped = sfrStream.ReadLine() 'get transit

                'Put in the day's events
                Do While sfrStream.EndOfStream = False
                    ' Headings must match the text built by GetFullTransit exactly, including the
                    ' trailing colon.
                    If strTripped = strLookFor Then
                        'since we have found the lookfor we want to highlight the next line
                        If (UCase(strLineChar) = "S" Or UCase(strLineChar) = "O") _
                        And Len(strComment) > 100 And Firstaspect = False Then
                            strComment = strComment & vbCrLf & _
                                "------------------------------------------------------------------------------------------------" & vbCrLf
                            Firstaspect = True
                        End If

                        If strTripped <> "" Then
                            ' The heading loses its last character, the colon, and is centred by
                            ' padding. For "Venus trine Mars:" (17 characters), 38 + (12 - 8.5) =
                            ' 41.5 rounds to 42 spaces.
                            strComment = strComment & vbCrLf & Space(38 + ((12 - (Len(strTripped) / 2)))) & Mid(strTripped, 1, Len(strTripped) - 1) & vbCrLf
                        End If
                        strTripped = sfrStream.ReadLine()
                        If sfrStream.EndOfStream = True Then Exit Do
                        ' A square or opposition whose text runs past 100 characters also sets
                        ' Firstaspect, so no divider is added after it.
                        If UCase(strLineChar) = "S" Or UCase(strLineChar) = "O" Then
                            If Len(strTripped) > 100 Then
                                Firstaspect = True
                            End If
                        End If
                        strComment = strComment & vbCrLf & strTripped & vbCrLf
                    Else
                        'skip over two lines
                        strTripped = sfrStream.ReadLine()
                    End If
                    If sfrStream.EndOfStream = True Then
                        Exit Do
                    End If
                    strTripped = sfrStream.ReadLine()
                    If sfrStream.EndOfStream = True Then
                        Exit Do
                    End If
                    strTripped = sfrStream.ReadLine()
                Loop

                ' The reader is reopened because a later grid cell may match an entry earlier in
                ' the file.
                sfrStream.Close()
                sfrStream = New StreamReader(strFile)

            End If
        Next intCtr
        LoveDay = New frmComment
        ' The heading line follows the MMDD order used for the pickers and uses intThisYear for
        ' the year.
        If MMDD Then
            LoveDay.txtComment.Text = Space(35) & "Your Stars for " & cboMonth.Text _
                & " " & cboDay.Text & ", " & intThisYear & vbCrLf & strComment
        Else
            LoveDay.txtComment.Text = Space(36) & " Your Stars for " & cboDay.Text _
                & " " & cboMonth.Text & " " & intThisYear & vbCrLf & strComment
        End If
        LoveDay.Show()
    End Sub

    ''' <summary>
    ''' Expands a five-character code into the heading form used in transits.txt. Characters 1-2 are
    ''' the transiting planet, 3 is the aspect ("*" sextile, T, S, O, C) and 4-5 are the natal
    ''' planet. For example, "VETMA" becomes "Venus trine Mars:". An unrecognised part adds nothing,
    ''' and such a heading will not match any entry.
    ''' </summary>
    Private Function GetFullTransit(ByVal strShort As String)
        Dim strFullTransit As String = ""

        If Mid(strShort, 1, 2) = "SU" Then
            strFullTransit = "Sun "
        ElseIf Mid(strShort, 1, 2) = "MO" Then
            strFullTransit = "Moon "
        ElseIf Mid(strShort, 1, 2) = "ME" Then
            strFullTransit = "Mercury "
        ElseIf Mid(strShort, 1, 2) = "VE" Then
            strFullTransit = "Venus "
        ElseIf Mid(strShort, 1, 2) = "MA" Then
            strFullTransit = "Mars "
        ElseIf Mid(strShort, 1, 2) = "JU" Then
            strFullTransit = "Jupiter "
        ElseIf Mid(strShort, 1, 2) = "SA" Then
            strFullTransit = "Saturn "
        ElseIf Mid(strShort, 1, 2) = "UR" Then
            strFullTransit = "Uranus "
        ElseIf Mid(strShort, 1, 2) = "NE" Then
            strFullTransit = "Neptune "
        ElseIf Mid(strShort, 1, 2) = "PL" Then
            strFullTransit = "Pluto "
        End If

        If UCase(Mid(strShort, 3, 1)) = "*" Then
            strFullTransit = strFullTransit & "sextile "
        ElseIf UCase(Mid(strShort, 3, 1)) = "T" Then
            strFullTransit = strFullTransit & "trine "
        ElseIf UCase(Mid(strShort, 3, 1)) = "S" Then
            strFullTransit = strFullTransit & "square "
        ElseIf UCase(Mid(strShort, 3, 1)) = "O" Then
            strFullTransit = strFullTransit & "opposite "
        ElseIf UCase(Mid(strShort, 3, 1)) = "C" Then
            strFullTransit = strFullTransit & "conjunct "
        End If
        If Mid(strShort, 4, 2) = "SU" Then
            strFullTransit = strFullTransit & "Sun:"
        ElseIf Mid(strShort, 4, 2) = "MO" Then
            strFullTransit = strFullTransit & "Moon:"
        ElseIf Mid(strShort, 4, 2) = "ME" Then
            strFullTransit = strFullTransit & "Mercury:"
        ElseIf Mid(strShort, 4, 2) = "VE" Then
            strFullTransit = strFullTransit & "Venus:"
        ElseIf Mid(strShort, 4, 2) = "MA" Then
            strFullTransit = strFullTransit & "Mars:"
        ElseIf Mid(strShort, 4, 2) = "JU" Then
            strFullTransit = strFullTransit & "Jupiter:"
        ElseIf Mid(strShort, 4, 2) = "SA" Then
            strFullTransit = strFullTransit & "Saturn:"
        ElseIf Mid(strShort, 4, 2) = "UR" Then
            strFullTransit = strFullTransit & "Uranus:"
        ElseIf Mid(strShort, 4, 2) = "NE" Then
            strFullTransit = strFullTransit & "Neptune:"
        ElseIf Mid(strShort, 4, 2) = "PL" Then
            strFullTransit = strFullTransit & "Pluto:"
        End If
        Return strFullTransit

    End Function
    ''' <summary>
    ''' Offers only two months, the current one (intThisMonth) and the next, with December wrapping
    ''' to January. The first is selected, and the day list is sized for that month.
    ''' </summary>
    Private Sub LoadCombos()
        'This loads the months combo according to the current month of the real-time clock
        cboMonth.Items.Clear()
        Dim intMonth As Integer
        Dim intYear As Integer
        Dim intNumDays As Integer
        intMonth = intThisMonth
        intYear = intThisYear

        Select Case intMonth
            Case 1
                cboMonth.Items.Add("Jan")
                cboMonth.Items.Add("Feb")
            Case 2
                cboMonth.Items.Add("Feb")
                cboMonth.Items.Add("Mar")
            Case 3
                cboMonth.Items.Add("Mar")
                cboMonth.Items.Add("Apr")
            Case 4
                cboMonth.Items.Add("Apr")
                cboMonth.Items.Add("May")
            Case 5
                cboMonth.Items.Add("May")
                cboMonth.Items.Add("Jun")
            Case 6
                cboMonth.Items.Add("Jun")
                cboMonth.Items.Add("Jul")
            Case 7
                cboMonth.Items.Add("Jul")
                cboMonth.Items.Add("Aug")
            Case 8
                cboMonth.Items.Add("Aug")
                cboMonth.Items.Add("Sep")
            Case 9
                cboMonth.Items.Add("Sep")
                cboMonth.Items.Add("Oct")
            Case 10
                cboMonth.Items.Add("Oct")
                cboMonth.Items.Add("Nov")
            Case 11
                cboMonth.Items.Add("Nov")
                cboMonth.Items.Add("Dec")
            Case 12
                cboMonth.Items.Add("Dec")
                cboMonth.Items.Add("Jan")
        End Select
        cboMonth.SelectedIndex = 0

        If cboMonth.SelectedItem = "Feb" Then
            ' Floating division and integer division agree only when the year is a multiple of 4,
            ' so that test decides the 29-day February.
            If intYear / 4 = intYear \ 4 Then  'checks for leap year
                intNumDays = 29 'leap year
            Else
                intNumDays = 28
            End If
        ElseIf cboMonth.SelectedItem = "Jan" _
        Or cboMonth.SelectedItem = "Mar" _
        Or cboMonth.SelectedItem = "May" _
        Or cboMonth.SelectedItem = "Jul" _
        Or cboMonth.SelectedItem = "Aug" _
        Or cboMonth.SelectedItem = "Oct" _
        Or cboMonth.SelectedItem = "Dec" Then
            intNumDays = 31
        Else
            intNumDays = 30
        End If

        ' Any error raised while filling the day list is ignored, and the form still loads.
        On Error Resume Next
        LoadDays(intNumDays)

    End Sub

    ''' <summary>
    ''' Fills the day combo with 1 to TotDays and preselects today's day of the month. If today's
    ''' day falls outside the list, the index is out of range and the Catch selects day 1.
    ''' </summary>
    Private Sub LoadDays(ByVal TotDays As Integer)
        Dim i As Integer, intNext As Integer
        intNext = TotDays + 1
        i = 1
        cboDay.Items.Clear()
        Do While i < intNext
            cboDay.Items.Add(i)
            i = i + 1
        Loop
        Try
            cboDay.SelectedIndex = Today.Day - 1
        Catch
            cboDay.SelectedIndex = 0
        End Try

    End Sub
End Class
