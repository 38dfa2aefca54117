' Classifies the angle between two planets into a two-letter aspect code, maps that code to a
' chart row, turns a two-letter sign code into its starting degree, pads or unpads date strings,
' and interpolates a planet's position between two tabulated values. GetAspect reads DegreeDiff,
' Orb, SettingsArr, strTPlanet, strNPlanet and mFullOrLucky, and it writes strAspect and OffExact.
' FindLine reads the strAspect that GetAspect leaves for the same planet pair and sets AboveLine
' and nLine. GMTvar, GMTvar2 and TodayVar share one shape but take their time fraction from
' different shared fields. The Load handler sets default modes, then runs OK once with FindBest
' set to "L" before the form is shown.
Option Strict Off
Option Explicit On
Partial Public Class frmTaldeRa
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each aspect is a band from the exact angle minus Orb to the exact angle plus Orb, and the
    ''' first band that matches in the ElseIf chain wins. With Orb 8 and DegreeDiff 52, the 30 band
    ''' (22 to 38) fails and the 45 band (37 to 53) matches, so the result is "S-" with OffExact 7
    ''' when SettingsArr(5) is 1. When a band matches but its SettingsArr flag is not 1, strAspect
    ''' and OffExact keep the values they already had.
    ''' </summary>
    Private Sub GetAspect()

        '   Input:  DegreeDiff: Degree Difference between 2 Planets
        '   Output: strAspect:      : String variables

        If DegreeDiff >= (30 - Orb) And _
           DegreeDiff <= (30 + Orb) Then
            ' SettingsArr holds one on/off flag per aspect: 6 for 30, 5 for 45, 0 for 60 and 300,
            ' 3 for 90 and 270, 1 for 120 and 240, 7 for 150 and 210, 4 for 180, and 2 for
            ' conjunction. OffExact is the distance from the exact angle, so a DegreeDiff of 27
            ' gives 3.
            If SettingsArr(6) = 1 Then
                If DegreeDiff < 30 Then
                    OffExact = 30 - DegreeDiff
                Else
                    OffExact = DegreeDiff - 30
                End If
                strAspect = "S+"
            End If
        ElseIf DegreeDiff >= (45 - Orb) And _
               DegreeDiff <= (45 + Orb) Then
            If SettingsArr(5) = 1 Then
                If DegreeDiff < 45 Then
                    OffExact = 45 - DegreeDiff
                Else
                    OffExact = DegreeDiff - 45
                End If
                strAspect = "S-"
            End If
        ElseIf DegreeDiff >= (60 - Orb) And _
               DegreeDiff <= (60 + Orb) Then
            If SettingsArr(0) = 1 Then
                If DegreeDiff < 60 Then
                    OffExact = 60 - DegreeDiff
                Else
                    OffExact = DegreeDiff - 60
                End If
                strAspect = "SX"
            End If
        ElseIf DegreeDiff >= (90 - Orb) And _
               DegreeDiff <= (90 + Orb) Then
            If SettingsArr(3) = 1 Then
                If DegreeDiff < 90 Then
                    OffExact = 90 - DegreeDiff
                Else
                    OffExact = DegreeDiff - 90
                End If
                ' When mFullOrLucky is not "F" and the transiting planet is Jupiter through Pluto,
                ' only Saturn to Sun, Moon, Mercury, Venus, Mars or Jupiter keeps the square.
                ' Every other pair in that group is blanked.
                If strTPlanet = "JUP" Or strTPlanet = "SAT" Or _
                    strTPlanet = "URA" Or strTPlanet = "NEP" Or _
                    strTPlanet = "PLU" Then
                    If mFullOrLucky = "F" Then
                        strAspect = "SQ"
                    Else
                        If (strTPlanet = "SAT" And (strNPlanet = "SUN" Or _
                                                    strNPlanet = "MOO" Or _
                                                    strNPlanet = "MER" Or _
                                                    strNPlanet = "VEN" Or _
                                                    strNPlanet = "MAR" Or _
                                                    strNPlanet = "JUP")) Then
                            strAspect = "SQ"
                        Else
                            strAspect = "  "
                        End If
                    End If
                Else
                    ' The empty Then branch means a Venus to Jupiter square assigns nothing, so
                    ' strAspect keeps its earlier value.
                    If (strTPlanet = "VEN" And strNPlanet = "JUP") Then
                    Else
                        strAspect = "SQ"
                    End If
                End If
                ' In "F" mode the square is forced here, so the planet filters above change the
                ' result only in other modes.
                If mFullOrLucky = "F" Then
                    strAspect = "SQ"
                End If
            End If
        ElseIf DegreeDiff >= (120 - Orb) And _
               DegreeDiff <= (120 + Orb) Then
            If SettingsArr(1) = 1 Then
                If DegreeDiff < 120 Then
                    OffExact = 120 - DegreeDiff
                Else
                    OffExact = DegreeDiff - 120
                End If
                strAspect = "TR"
            End If
        ElseIf DegreeDiff >= (150 - Orb) And _
               DegreeDiff <= (150 + Orb) Then
            If SettingsArr(7) = 1 Then
                If DegreeDiff < 150 Then
                    OffExact = 150 - DegreeDiff
                Else
                    OffExact = DegreeDiff - 150
                End If
                strAspect = "IN"
            End If
        ElseIf DegreeDiff >= (180 - Orb) And _
               DegreeDiff <= (180 + Orb) Then
            If SettingsArr(4) = 1 Then
                If DegreeDiff < 180 Then
                    OffExact = 180 - DegreeDiff
                Else
                    OffExact = DegreeDiff - 180
                End If
                If strTPlanet = "JUP" Or strTPlanet = "SAT" Or _
                    strTPlanet = "URA" Or strTPlanet = "NEP" Or _
                     strTPlanet = "PLU" Then
                    If mFullOrLucky = "F" Then
                        strAspect = "OP"
                    Else
                        If (strTPlanet = "SAT" And (strNPlanet = "SUN" Or _
                                                    strNPlanet = "MOO" Or _
                                                    strNPlanet = "MER" Or _
                                                    strNPlanet = "VEN" Or _
                                                    strNPlanet = "MAR" Or _
                                                    strNPlanet = "JUP")) Then
                            strAspect = "OP"
                        Else
                            strAspect = "  "
                        End If
                    End If
                Else
                    ' For oppositions, the Venus exception covers Jupiter, Sun, Moon and Mercury.
                    ' The 90 degree square checks Jupiter only, while the 270 degree square uses
                    ' this wider list.
                    If (strTPlanet = "VEN" And (strNPlanet = "JUP" Or _
                                                strNPlanet = "SUN" Or _
                                                strNPlanet = "MOO" Or _
                                                strNPlanet = "MER")) Then
                    Else
                        strAspect = "OP"
                    End If
                End If
                If mFullOrLucky = "F" Then
                    strAspect = "OP"
                End If
            End If
        ElseIf DegreeDiff >= (210 - Orb) And _
               DegreeDiff <= (210 + Orb) Then
            If SettingsArr(7) = 1 Then
                If DegreeDiff < 210 Then
                    OffExact = 210 - DegreeDiff
                Else
                    OffExact = DegreeDiff - 210
                End If
                strAspect = "IN"
            End If
        ElseIf DegreeDiff >= (240 - Orb) And _
               DegreeDiff <= (240 + Orb) Then
            If SettingsArr(1) = 1 Then
                If DegreeDiff < 240 Then
                    OffExact = 240 - DegreeDiff
                Else
                    OffExact = DegreeDiff - 240
                End If
                strAspect = "TR"
            End If
        ElseIf DegreeDiff >= (270 - Orb) And _
               DegreeDiff <= (270 + Orb) Then
            If SettingsArr(3) = 1 Then
                If DegreeDiff < 270 Then
                    OffExact = 270 - DegreeDiff
                Else
                    OffExact = DegreeDiff - 270
                End If
                If strTPlanet = "JUP" Or strTPlanet = "SAT" Or _
                    strTPlanet = "URA" Or strTPlanet = "NEP" Or _
                     strTPlanet = "PLU" Then
                    If mFullOrLucky = "F" Then
                        strAspect = "SQ"
                    Else
                        If (strTPlanet = "SAT" And (strNPlanet = "SUN" Or _
                                                    strNPlanet = "MOO" Or _
                                                    strNPlanet = "MER" Or _
                                                    strNPlanet = "VEN" Or _
                                                    strNPlanet = "MAR" Or _
                                                    strNPlanet = "JUP")) Then
                            strAspect = "SQ"
                        Else
                            strAspect = "  "
                        End If
                    End If
                Else
                    If (strTPlanet = "VEN" And (strNPlanet = "JUP" Or _
                                                strNPlanet = "SUN" Or _
                                                strNPlanet = "MOO" Or _
                                                strNPlanet = "MER")) Then
                    Else
                        strAspect = "SQ"
                    End If
                End If
                If mFullOrLucky = "F" Then
                    strAspect = "SQ"
                End If
            End If
        ElseIf DegreeDiff >= (300 - Orb) And _
               DegreeDiff <= (300 + Orb) Then
            If SettingsArr(0) = 1 Then
                If DegreeDiff < 300 Then
                    OffExact = 300 - DegreeDiff
                Else
                    OffExact = DegreeDiff - 300
                End If
                strAspect = "SX"
            End If
        ElseIf DegreeDiff >= (360 - Orb) Or DegreeDiff < Orb Then
            If SettingsArr(2) = 1 Then
                If DegreeDiff >= (360 - Orb) Then
                    OffExact = 360 - DegreeDiff
                Else
                    OffExact = DegreeDiff
                End If
                ' Outside "F" mode, a conjunction is kept for a Sun, Mercury, Venus, Mars or
                ' Jupiter transit, and for Saturn only with Sun or Venus. A Moon transit or one
                ' from the outer planets is blanked.
                If mFullOrLucky = "F" Or strTPlanet = "SUN" Or strTPlanet = "MER" Or strTPlanet = "VEN" Or strTPlanet = "MAR" Or strTPlanet = "JUP" Then
                    strAspect = "CO"
                Else
                    If (strTPlanet = "SAT" And (strNPlanet = "SUN" Or strNPlanet = "VEN")) Then
                        strAspect = "CO"
                    Else
                        strAspect = "  "
                    End If
                End If
            End If
        Else
            ' Two spaces mark "no aspect", and FindLine treats this value as below the line.
            strAspect = "  "
        End If

        ' This post-filter applies after every band: in "L" mode a Sun transit loses its
        ' oppositions and squares. The Venus or Jupiter conjunction test only skips the filter,
        ' because a conjunction is never "OP" or "SQ".
        If strTPlanet = "SUN" Then
            If strAspect = "CO" And (strNPlanet = "VEN" Or strNPlanet = "JUP") Then
            Else
                If strAspect = "OP" Or strAspect = "SQ" Then
                    If mFullOrLucky = "L" Then
                        strAspect = "  "
                    End If
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Walks SignArr two characters at a time and adds 30 for each pair passed until Sign matches.
    ''' The third pair gives 60. Sign must be exactly two characters to match. If nothing matches,
    ''' the result is 30 times the number of pairs scanned, which is 360 for a 24-character SignArr.
    ''' </summary>
    Private Function DegTot(ByRef Sign As String) As Single

        ' Input : Sign1: String Variable
        ' Output: DegTot: Degrees from 0 to 360

        Dim SPosInArr As Object
        Dim signpos As Object
        Dim strOne As Object
        strOne = ""

        signpos = 1
        SPosInArr = 1
        DegTot = 0
        Do While SPosInArr < SignArr.Length
            If Sign = Mid(SignArr, SPosInArr, 2) Then
                Exit Do
            End If
            SPosInArr = SPosInArr + 2
            DegTot = DegTot + 30
        Loop

    End Function

    ''' <summary>
    ''' Harmonious codes (SX, TR, CO, S+) go above the line, except conjunctions with a Saturn
    ''' transit, Venus to Saturn, and Neptune to Venus or Saturn. Rows above are 3*k, from 0 for
    ''' Pluto to 24 for the Sun. Rows below are 3*k+1, from 28 for the Sun to 55 for Pluto, so a
    ''' Mercury aspect lands on row 21 above or row 34 below.
    ''' </summary>
    Private Sub FindLine()
        ' An empty planet name leaves AboveLine and nLine as they were.
        If strTPlanet = "" Or strNPlanet = "" Then Exit Sub
        If strAspect = "SX" Or strAspect = "TR" Or strAspect = "CO" Or strAspect = "S+" Then
            AboveLine = True
            If strAspect = "CO" Then
                If strTPlanet = "VEN" And strNPlanet = "SAT" Then
                    AboveLine = False
                End If
                If strTPlanet = "SAT" Then
                    AboveLine = False
                End If
                If strTPlanet = "NEP" And (strNPlanet = "VEN" Or strNPlanet = "SAT") Then
                    AboveLine = False
                End If
            End If
        Else
            AboveLine = False

        End If

        If strTPlanet = "SUN" Then
            If AboveLine Then
                nLine = (8 * 3) + 0
            Else
                nLine = (9 * 3) + 1
            End If
        ElseIf strTPlanet = "MER" Then
            If AboveLine Then
                nLine = (7 * 3) + 0
            Else
                nLine = (11 * 3) + 1
            End If
        ElseIf strTPlanet = "VEN" Then
            If AboveLine Then
                nLine = (6 * 3) + 0
            Else
                nLine = (12 * 3) + 1
            End If
        ElseIf strTPlanet = "MAR" Then
            If AboveLine Then
                nLine = (5 * 3) + 0
            Else
                nLine = (13 * 3) + 1
            End If
        ElseIf strTPlanet = "JUP" Then
            If AboveLine Then
                nLine = (4 * 3) + 0
            Else
                nLine = (14 * 3) + 1
            End If
        ElseIf strTPlanet = "SAT" Then
            If AboveLine Then
                nLine = (3 * 3) + 0
            Else
                nLine = (15 * 3) + 1
            End If
        ElseIf strTPlanet = "URA" Then
            If AboveLine Then
                nLine = (2 * 3) + 0
            Else
                nLine = (16 * 3) + 1
            End If
        ElseIf strTPlanet = "NEP" Then
            If AboveLine Then
                nLine = (1 * 3) + 0
            Else
                nLine = (17 * 3) + 1
            End If
        ElseIf strTPlanet = "PLU" Then
            If AboveLine Then
                nLine = (0 * 3) + 0
            Else
                nLine = (18 * 3) + 1
            End If
        Else
            ' A transiting planet not listed here, such as the Moon, leaves nLine unchanged even
            ' though AboveLine has already been set.
            Exit Sub
        End If
        If nLine > 62 Then
            MsgBox("*** Error 9")
        End If

    End Sub
    ''' <summary>
    ''' Copies the first eight characters and replaces every space with "0", so " 7/ 8/97" becomes
    ''' "07/08/97". Mid returns an empty string past the end of the input, so a shorter input gives
    ''' a shorter result.
    ''' </summary>
    Private Function FormatCheckDate(ByRef strDate As String) As String


        '   Input:  String of date
        '   Output: Date String formatted eg; ' 7/8/97' converted to '07/08/97'

        On Error GoTo ErrorHandler


        Dim i As Short
        Dim strFormattedDate As String

        i = 1
        strFormattedDate = ""
        Do While i < 9
            If Mid(strDate, i, 1) = " " Then
                strFormattedDate = strFormattedDate & "0"
            Else
                strFormattedDate = strFormattedDate & Mid(strDate, i, 1)
            End If
            i = i + 1
        Loop
        FormatCheckDate = strFormattedDate
ExitHere:
        Exit Function
' On any error the message is shown and the function exits without assigning its result.
ErrorHandler:
        MsgBox("*** Error 10  " & Err.Description)
        Resume ExitHere

    End Function
    ''' <summary>
    ''' Turns a "0" into a space only at positions 1, 4 and 7, the first digit of each two-digit
    ''' field. Zeros elsewhere stay, so "10/20/00" becomes "10/20/ 0".
    ''' </summary>
    Private Function FormatBirthDate(ByRef strDate As String) As String

        '   Input:  String of date
        '   Output: Date String formatted eg; '07/08/97' converted to ' 7/ 8/97'

        Dim i As Short
        Dim strFormattedDate As String


        i = 1
        strFormattedDate = ""
        Do While i < 9
            If Mid(strDate, i, 1) = "0" Then
                If i = 1 Or i = 4 Or i = 7 Then
                    strFormattedDate = strFormattedDate & " "
                Else
                    strFormattedDate = strFormattedDate & Mid(strDate, i, 1)
                End If
            Else
                strFormattedDate = strFormattedDate & Mid(strDate, i, 1)
            End If
            i = i + 1
        Loop
        FormatBirthDate = strFormattedDate

    End Function

    ''' <summary>
    ''' Position1 is treated as the noon value. When both values fall in the same sign, the result
    ''' moves from Position1 by the birth hour's distance from noon, over 24, times the gap. With a
    ''' time of 18, Position1 of 10 and Position2 of 11, the result is 10 + 6/24 = 10.25; a time of
    ''' 6 gives 9.75.
    ''' </summary>
    Function GMTvar(ByRef SignOne As String, ByRef SignTwo As String, ByRef Position1 As Single, ByRef Position2 As Single, ByRef percentage As Single) As Single

        If SignOne = SignTwo Then
            If sngGMTBirthTime > 12 Then
                If Position1 > Position2 Then
                    GMTvar = Position1 - ((sngGMTBirthTime - 12) / 24 * (Position1 - Position2))
                Else
                    GMTvar = Position1 + ((sngGMTBirthTime - 12) / 24 * (Position2 - Position1))
                End If
            Else
                If Position1 > Position2 Then
                    GMTvar = Position1 + ((12 - sngGMTBirthTime) / 24 * (Position1 - Position2))
                Else
                    GMTvar = Position1 - ((12 - sngGMTBirthTime) / 24 * (Position2 - Position1))
                End If
            End If
        Else
            ' When the signs differ, the gap wraps the 30-degree sign boundary and only percentage
            ' is used. With Position1 28, Position2 1 and percentage 75, the result is 28 + (30 -
            ' 28 + 1) * 25 / 100 = 28.75.
            If Position1 > Position2 Then
                GMTvar = Position1 + (30 - Position1 + Position2) * (percentage - 50) / 100
            Else
                GMTvar = Position2 - (30 + Position2 - Position1) * (percentage - 50) / 100
            End If
        End If


    End Function
    ''' <summary>
    ''' Uses the same arithmetic as GMTvar but reads sngGMTBirthTime2, so any change to one formula
    ''' must be copied to the other.
    ''' </summary>
    Function GMTvar2(ByRef SignOne As String, ByRef SignTwo As String, ByRef Position1 As Single, ByRef Position2 As Single, ByRef percentage As Single) As Single


        If SignOne = SignTwo Then
            If sngGMTBirthTime2 > 12 Then
                If Position1 > Position2 Then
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
            If Position1 > Position2 Then
                GMTvar2 = Position1 + (30 - Position1 + Position2) * (percentage - 50) / 100
            Else
                GMTvar2 = Position2 - (30 + Position2 - Position1) * (percentage - 50) / 100
            End If
        End If

    End Function
    ''' <summary>
    ''' In the same sign, the result moves from Position1 toward Position2 by the distance of
    ''' sngGMTCurrentPercent from 50, over 50, times the gap. Percents of 25 and 75 therefore give
    ''' the same result: Position1 10 and Position2 12 yield 11 in both cases.
    ''' </summary>
    Private Function TodayVar(ByRef SignOne As String, ByRef SignTwo As String, ByRef Position1 As Single, ByRef Position2 As Single) As Single


        If SignOne = SignTwo Then
            If sngGMTCurrentPercent > 50 Then
                If Position1 > Position2 Then
                    TodayVar = Position1 - ((sngGMTCurrentPercent - 50) / 50 * (Position1 - Position2))
                Else
                    TodayVar = Position1 + ((sngGMTCurrentPercent - 50) / 50 * (Position2 - Position1))
                End If
            Else
                If Position1 > Position2 Then
                    TodayVar = Position1 - ((50 - sngGMTCurrentPercent) / 50 * (Position1 - Position2))
                Else
                    TodayVar = Position1 + ((50 - sngGMTCurrentPercent) / 50 * (Position2 - Position1))
                End If
            End If
        Else
            ' Across a sign boundary, half the wrapped gap is scaled by percent over 50. With
            ' Position1 29, Position2 1 and 50 percent, the result is 1 - (2 / 2) = 0.
            If Position1 > Position2 Then
                TodayVar = Position2 - ((30 - Position1 + Position2) / 2 * sngGMTCurrentPercent / 50)
            Else
                TodayVar = Position1 + ((30 + Position2 - Position1) / 2 * sngGMTCurrentPercent / 50)
            End If
        End If


    End Function
    Private Sub frmTaldeRa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim MyApp As New ThreadExceptionHandler()
        ' It takes the place of Main's handler, as an added handler does under .NET; Mono would
        ' run both, and Main's ends the program.
        RemoveHandler Application.ThreadException, AddressOf modMideVo.Application_ThreadException
        AddHandler Application.ThreadException, AddressOf MyApp.Application_ThreadException

        ' The form stays hidden and fully transparent during setup, and opacity is restored only
        ' at the end of this handler.
        Me.Refresh()
        Me.Hide()
        Me.Opacity = 0
        HelpIsVisible = False
        pnlEdit.Visible = False
        pnlEdit2.Visible = False
        pnlEdit.SendToBack()
        Me.CenterToScreen()

        ' On a first run with no saved language, frmStartup runs modally before any other setup.
        ' If the language is still empty afterwards, it falls back to "en" below.
        If My.Settings.Language = "" Then
            Dim v As New frmStartup
            v.ShowDialog()
        End If

        ' The images are placed at fixed pixel positions. Each warning image aligns with its angel
        ' image, and the second one is offset by 4 pixels.
        imgCross.Left = 483
        imgCross.Top = 128
        imgCross.Visible = False
        imgBurst.Left = 381
        imgBurst.Top = 105
        imgBurst.Visible = False
        imgAngel.Top = 116
        imgAngel2.Top = 116
        imgAngel.Left = 294
        imgAngel2.Left = 665
        imgAngel.Visible = False
        imgAngel2.Visible = False
        imgWarning.Top = 120
        imgWarning2.Top = 120
        imgWarning.Left = imgAngel.Left
        imgWarning2.Left = imgAngel2.Left + 4
        imgWarning.Visible = False
        imgWarning2.Visible = False
        imgJackpot.Top = 70
        imgJackpot.Left = 407

        HelpIsVisible = False
        strStoreChart11 = ""
        strStoreChart2 = ""
        strStoreChart22 = ""
        strStoreChart3 = ""
        strStoreChart33 = ""
        pnlDetails.Visible = False
        Advanced = False
        ForceProcess = False
        mBestOrPossible = "B"
        mShowLegend = False
        mPrintLegend = True
        mOrbSelection = "1"
        mGamblingTime = "E"
        ' Starting in "F" mode means GetAspect's slow-planet and Sun filters take no effect until
        ' another mode is chosen.
        mFullOrLucky = "F"
        mProgressionReport = False
        mGraphics = False
        AspectsVisible = False
        CustomOrb = 5
        strDateFrom = Today.Date
        ShowAspects = True
        Try
        Catch ex As Exception
        End Try

        Language = My.Settings.Language
        If Language = "" Then
            Language = "en"
            My.Settings.Language = "en"
            My.Settings.Save()
        End If
        Dim NewAssign As String = "1"
        ' SpareC "1" checks chkAdvanced. If reading it fails, the box is checked and "1" is saved.
        Try
            NewAssign = My.Settings.SpareC
            If NewAssign = "1" Then
                Me.chkAdvanced.Checked = True
            Else
                Me.chkAdvanced.Checked = False
            End If
        Catch ex As Exception
            Me.chkAdvanced.Checked = True
            My.Settings.SpareC = "1"
            My.Settings.Save()
        End Try
        ' Runs after the language fallback, so it is never passed an empty language.
        LoadDescriptions(Language)
        Try
            ' Errors from ReadSettings are ignored, which leaves the defaults set above in place.
            ReadSettings()
        Catch ex As Exception
        End Try
        Try
        Catch ex As Exception
            My.Settings.SettingsArr = "11111000000"
            My.Settings.Save()
        End Try
        Try
            LoadCombos()
            ' The index is the current year minus 1920, so the list's first entry must stand for
            ' 1920.
            cboProgressedYear.SelectedIndex = Now.Year - 1920

        Catch ex As Exception
            DisplayError(ex)
        End Try
        Try
            ' Index 0 is set only when a list has items, because setting it on an empty combo
            ' throws.
            If cboName.Items.Count > 0 Then cboName.SelectedIndex = 0
            If cboName2.Items.Count > 0 Then cboName2.SelectedIndex = 0


            ' FindBest is "L" only for the duration of this OK call and is cleared on both the
            ' normal path and the error path.
            FindBest = "L"
            OK()
            FindBest = ""
        Catch ex As Exception
            ' If OK throws, the error is shown and the form is still made visible below.
            FindBest = ""
            DisplayError(ex)
        End Try
        Me.Show()
        Me.Refresh()
        Me.Opacity = 1.0
    End Sub

End Class
