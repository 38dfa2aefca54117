' Converts between sign-relative and 0 to 360 degree positions, interpolates a position by the
' shared GMT percentage, and sorts the angle between a checked planet and a natal planet into a
' two-letter aspect code. ConvertTo360 walks the two-character codes in SignArr to build an
' absolute degree. GetSign and GetRemainder split an absolute degree back into a sign code and the
' degrees within that sign. GetNatalAspects takes no arguments: callers must first set DegreeDiff,
' CustomOrb, SettingsArr, strChkPlanet, strNPlanet and mFullOrLucky, then read the results from
' strAspect and OffExact.
Imports RichTextBoxPrintCtrl
Partial Public Class frmTaldeRa
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Each two-character step through SignArr adds 30 degrees until Sign matches, so a match at
    ''' the third pair (I = 5) gives a base of 60 plus SignDegrees. If no pair matches, the loop
    ''' runs to the end of SignArr and the base becomes 30 times the number of pairs checked.
    ''' </summary>
    Private Function ConvertTo360(ByRef Sign As String, ByVal SignDegrees As Single) As Single
        Dim sngTo360 As Single = 0
        Dim I As Object = 1

        Do While I < SignArr.Length

            If Sign = Mid(SignArr, I, 2) Then
                Exit Do
            End If

            I += 2
            sngTo360 += 30
        Loop
        ConvertTo360 = sngTo360 + SignDegrees
    End Function

    ''' <summary>
    ''' Shifts sngPos1 by a share of the gap to sngPos2, using the shared sngGMTCurrentPercent.
    ''' Below 50 the result moves away from sngPos2 by that percent of the gap. From 50 up it moves
    ''' toward sngPos2 by (percent minus 50) percent. With sngPos1 = 10 and sngPos2 = 20, a percent
    ''' of 30 gives 10 - 3 = 7, a percent of 70 gives 10 + 2 = 12, and exactly 50 returns sngPos1
    ''' unchanged.
    ''' </summary>
    Private Function GetTruePos(ByRef sngPos1 As Single, ByRef sngPos2 As Single) As Single

        If sngGMTCurrentPercent < 50 Then
            If sngPos1 > sngPos2 Then
                GetTruePos = sngPos1 + ((sngPos1 - sngPos2) * sngGMTCurrentPercent / 100)
            Else
                GetTruePos = sngPos1 - ((sngPos2 - sngPos1) * sngGMTCurrentPercent / 100)
            End If
        Else 'PERCENT GT 50
            If sngPos1 > sngPos2 Then
                GetTruePos = sngPos1 - ((sngPos1 - sngPos2) * (sngGMTCurrentPercent - 50) / 100)
            Else
                GetTruePos = sngPos1 + ((sngPos2 - sngPos1) * (sngGMTCurrentPercent - 50) / 100)
            End If
        End If
    End Function
    'GET SIGN
    Private Function GetSign(ByRef TotDegrees As Single)
        ' Each 30-degree band from 0 maps to one two-letter code, with the lower bound inclusive
        ' and the upper bound exclusive, so 247.5 falls in 240 to 270 and returns "Sg". A value
        ' below 0, or at 360 and above, matches no band and keeps "xx". No return type is
        ' declared, so callers receive an Object.
        Dim strSign As Object = "xx"

        If TotDegrees >= 330 And TotDegrees < 360 Then
            'PI
            strSign = "Pi"
        ElseIf TotDegrees >= 300 And TotDegrees < 330 Then
            'AQ
            strSign = "Aq"
        ElseIf TotDegrees >= 270 And TotDegrees < 300 Then
            'CP
            strSign = "Cp"
        ElseIf TotDegrees >= 240 And TotDegrees < 270 Then
            'SG
            strSign = "Sg"
        ElseIf TotDegrees >= 210 And TotDegrees < 240 Then
            'SC
            strSign = "Sc"
        ElseIf TotDegrees >= 180 And TotDegrees < 210 Then
            'LI
            strSign = "Li"
        ElseIf TotDegrees >= 150 And TotDegrees < 180 Then
            'VI
            strSign = "Vi"
        ElseIf TotDegrees >= 120 And TotDegrees < 150 Then
            'LE
            strSign = "Le"
        ElseIf TotDegrees >= 90 And TotDegrees < 120 Then
            'CN
            strSign = "Cn"
        ElseIf TotDegrees >= 60 And TotDegrees < 90 Then
            'GE
            strSign = "Ge"
        ElseIf TotDegrees >= 30 And TotDegrees < 60 Then
            'TA
            strSign = "Ta"
        ElseIf TotDegrees >= 0 And TotDegrees < 30 Then
            'AR
            strSign = "Ar"
        End If

        GetSign = strSign
    End Function
    'GET DEGREES
    Private Function GetRemainder(ByRef TotDegrees As Single)
        ' Uses the same bands as GetSign and subtracts the band's lower bound, so 247.5 gives 7.5.
        ' Out-of-range input returns 0.0, which looks the same as a position exactly at a sign's
        ' start; GetSign's "xx" tells the two apart.
        Dim sngRemainder As Object = 0.0

        If TotDegrees >= 330 And TotDegrees < 360 Then
            'PI
            sngRemainder = TotDegrees - 330
        ElseIf TotDegrees >= 300 And TotDegrees < 330 Then
            'Aq
            sngRemainder = TotDegrees - 300
        ElseIf TotDegrees >= 270 And TotDegrees < 300 Then
            'Cp
            sngRemainder = TotDegrees - 270
        ElseIf TotDegrees >= 240 And TotDegrees < 270 Then
            'Sg
            sngRemainder = TotDegrees - 240
        ElseIf TotDegrees >= 210 And TotDegrees < 240 Then
            'Sc
            sngRemainder = TotDegrees - 210
        ElseIf TotDegrees >= 180 And TotDegrees < 210 Then
            'Li
            sngRemainder = TotDegrees - 180
        ElseIf TotDegrees >= 150 And TotDegrees < 180 Then
            'Vi
            sngRemainder = TotDegrees - 150
        ElseIf TotDegrees >= 120 And TotDegrees < 150 Then
            'Le
            sngRemainder = TotDegrees - 120
        ElseIf TotDegrees >= 90 And TotDegrees < 120 Then
            'Cn
            sngRemainder = TotDegrees - 90
        ElseIf TotDegrees >= 60 And TotDegrees < 90 Then
            'Ge
            sngRemainder = TotDegrees - 60
        ElseIf TotDegrees >= 30 And TotDegrees < 60 Then
            'Ta
            sngRemainder = TotDegrees - 30
        ElseIf TotDegrees >= 0 And TotDegrees < 30 Then
            'Ar
            sngRemainder = TotDegrees
        End If

        GetRemainder = sngRemainder
    End Function
    ''' <summary>
    ''' Tests DegreeDiff against each aspect window in the order written and acts only on the first
    ''' window that contains it, even if that aspect is switched off in SettingsArr. Semisextile,
    ''' semisquare and inconjunct windows use half the orb; the other aspects use the full orb. From
    ''' the inconjunct at 210 onward, each window is 360 minus an earlier one, so a difference
    ''' measured either way round gives the same aspect.
    ''' </summary>
    Private Sub GetNatalAspects()
        Orb = CustomOrb 'START OFF AT BROADEST POINT FIRST
        ' Because the first match wins, a wide orb lets an earlier window take overlaps. With Orb
        ' 10 the semisquare window is 40 to 50 and the sextile window is 50 to 70, so a DegreeDiff
        ' of 50 is reported as a semisquare.
        If DegreeDiff >= 30 - Orb / 2 And DegreeDiff <= 30 + Orb / 2 Then
            '************* SEMISEXTILE********************************
            If SettingsArr(5) = 1 Then

                ' OffExact is the distance from the exact angle, for example 2 for a DegreeDiff of
                ' 28. When an aspect's SettingsArr flag is not 1, neither strAspect nor OffExact
                ' is assigned, so both keep their values from an earlier call. The final no-aspect
                ' branch likewise blanks only strAspect.
                If DegreeDiff < 30 Then
                    OffExact = 30 - DegreeDiff
                Else
                    OffExact = DegreeDiff - 30
                End If
                strAspect = "S+"

            End If
            '************* SEMISEXTILE*******************************

        ElseIf DegreeDiff >= 45 - Orb / 2 And DegreeDiff <= 45 + Orb / 2 Then
            '************* SEMISQUARE********************************
            If SettingsArr(6) = 1 Then

                If DegreeDiff < 45 Then
                    OffExact = 45 - DegreeDiff
                Else
                    OffExact = DegreeDiff - 45
                End If
                strAspect = "S-"

            End If
            '************* SEMISQUARE*******************************

        ElseIf DegreeDiff >= 60 - Orb And DegreeDiff <= 60 + Orb Then
            '************* SEXTILE **********************************
            If SettingsArr(0) = 1 Then

                If DegreeDiff < 60 Then
                    OffExact = 60 - DegreeDiff
                Else
                    OffExact = DegreeDiff - 60
                End If
                strAspect = "SX"
                
            End If
            '************* SEXTILE **********************************

        ElseIf DegreeDiff >= 90 - Orb And DegreeDiff <= 90 + Orb Then
            '************* SQUARE ***********************************
            If SettingsArr(3) = 1 Then

                If DegreeDiff < 90 Then
                    OffExact = 90 - DegreeDiff
                Else
                    OffExact = DegreeDiff - 90
                End If

                ' A checked JUP, SAT, URA, NEP or PLU reports the square only in "F" mode, or when
                ' SAT squares natal SUN, MOO, MER, VEN, MAR or JUP. Otherwise the code is blanked
                ' to two spaces.
                If strChkPlanet = "JUP" Or strChkPlanet = "SAT" Or strChkPlanet = "URA" Or strChkPlanet = "NEP" Or strChkPlanet = "PLU" Then

                    If mFullOrLucky = "F" Then
                        strAspect = "SQ"

                    ElseIf strChkPlanet = "SAT" And (strNPlanet = "SUN" Or strNPlanet = "MOO" Or strNPlanet = "MER" Or strNPlanet = "VEN" Or strNPlanet = "MAR" Or strNPlanet = "JUP") Then
                        strAspect = "SQ"

                    Else
                        strAspect = "  "
                    End If

                Else

                    ' For any other checked planet, VEN to natal JUP is skipped. In that case
                    ' strAspect is left unassigned rather than blanked.
                    If Not (strChkPlanet = "VEN" And strNPlanet = "JUP") Then
                        strAspect = "SQ"
                    End If
                End If

                ' "F" mode overrides every filter above, so in that mode any enabled square is
                ' reported.
                If mFullOrLucky = "F" Then
                    strAspect = "SQ"
                End If

            End If
            '************* SQUARE ***********************************

        ElseIf DegreeDiff >= 120 - Orb And DegreeDiff <= 120 + Orb Then
            '************* TRINE ***********************************
            If SettingsArr(1) = 1 Then

                If DegreeDiff < 120 Then
                    OffExact = 120 - DegreeDiff
                Else
                    OffExact = DegreeDiff - 120
                End If

                strAspect = "TR"

            End If
            '************* TRINE ***********************************

        ElseIf DegreeDiff >= 150 - Orb / 2 And DegreeDiff <= 150 + Orb / 2 Then
            '************* INCONJUNCT *******************************
            If SettingsArr(7) = 1 Then

                If DegreeDiff < 150 Then
                    OffExact = 150 - DegreeDiff
                Else
                    OffExact = DegreeDiff - 150
                End If

                strAspect = "IN"

            End If
            '************* INCONJUNCT *******************************

        ElseIf DegreeDiff >= 180 - Orb And DegreeDiff <= 180 + Orb Then
            '************* OPPOSITION *******************************
            If SettingsArr(4) = 1 Then

                If DegreeDiff < 180 Then
                    OffExact = 180 - DegreeDiff
                Else
                    OffExact = DegreeDiff - 180
                End If

                ' Opposition follows the same rules as the square at 90. The difference is the VEN
                ' exclusion, which also covers natal SUN, MOO and MER besides JUP.
                If strChkPlanet = "JUP" Or strChkPlanet = "SAT" Or strChkPlanet = "URA" Or strChkPlanet = "NEP" Or strChkPlanet = "PLU" Then
                    If mFullOrLucky = "F" Then
                        strAspect = "OP"

                    ElseIf strChkPlanet = "SAT" And (strNPlanet = "SUN" Or strNPlanet = "MOO" Or strNPlanet = "MER" Or strNPlanet = "VEN" Or strNPlanet = "MAR" Or strNPlanet = "JUP") Then
                        strAspect = "OP"
                    Else
                        strAspect = "  "
                    End If

                Else 'For Others

                    ' An excluded VEN pair leaves strAspect untouched, as with the square.
                    If Not (strChkPlanet = "VEN" And (strNPlanet = "JUP" Or strNPlanet = "SUN" Or strNPlanet = "MOO" Or strNPlanet = "MER")) Then
                        strAspect = "OP"
                    End If
                End If

                If mFullOrLucky = "F" Then
                    strAspect = "OP"
                End If
            End If
            '************* OPPOSITION *******************************

        ElseIf DegreeDiff >= 210 - Orb / 2 And DegreeDiff <= 210 + Orb / 2 Then
            '************* INCONJUNCT *******************************
            If SettingsArr(7) = 1 Then

                ' The second inconjunct window uses half the orb and the same SettingsArr flag as
                ' the one at 150.
                If DegreeDiff < 210 Then
                    OffExact = 210 - DegreeDiff
                Else
                    OffExact = DegreeDiff - 210
                End If

                strAspect = "IN"

            End If
            '************* INCONJUNCT *******************************

        ElseIf DegreeDiff >= 240 - Orb And DegreeDiff <= 240 + Orb Then
            '************* TRINE ***********************************
            If SettingsArr(1) = 1 Then

                If DegreeDiff < 240 Then
                    OffExact = 240 - DegreeDiff
                Else
                    OffExact = DegreeDiff - 240
                End If

                strAspect = "TR"

            End If
            '************* TRINE ***********************************

        ElseIf DegreeDiff >= 270 - Orb And DegreeDiff <= 270 + Orb Then
            '************* SQUARE ***********************************
            If SettingsArr(3) = 1 Then

                If DegreeDiff < 270 Then
                    OffExact = 270 - DegreeDiff
                Else
                    OffExact = DegreeDiff - 270
                End If

                ' The square at 270 uses the wider VEN exclusion that the opposition uses. The
                ' square at 90 excludes only VEN to JUP, so the two square windows can give
                ' different results for the same planets.
                If strChkPlanet = "JUP" Or strChkPlanet = "SAT" Or strChkPlanet = "URA" Or strChkPlanet = "NEP" Or strChkPlanet = "PLU" Then
                    If mFullOrLucky = "F" Then
                        strAspect = "SQ"

                    ElseIf strChkPlanet = "SAT" And (strNPlanet = "SUN" Or strNPlanet = "MOO" Or strNPlanet = "MER" Or strNPlanet = "VEN" Or strNPlanet = "MAR" Or strNPlanet = "JUP") Then
                        strAspect = "SQ"

                    Else
                        strAspect = "  "
                    End If

                Else
                    If Not (strChkPlanet = "VEN" And (strNPlanet = "JUP" Or strNPlanet = "SUN" Or strNPlanet = "MOO" Or strNPlanet = "MER")) Then
                        strAspect = "SQ"
                    End If
                End If

                If mFullOrLucky = "F" Then
                    strAspect = "SQ"
                End If

            End If
            '************* SQUARE ***********************************

        ElseIf DegreeDiff >= 300 - Orb And DegreeDiff <= 300 + Orb Then
            '************* SEXTILE **********************************
            If SettingsArr(0) = 1 Then

                If DegreeDiff < 300 Then
                    OffExact = 300 - DegreeDiff
                Else
                    OffExact = DegreeDiff - 300
                End If

                strAspect = "SX"

            End If
            '************* SEXTILE **********************************

        ElseIf DegreeDiff >= 330 - Orb / 2 And DegreeDiff <= 330 + Orb / 2 Then
            '************* SEMISEXTILE******************************
            If SettingsArr(5) = 1 Then

                If DegreeDiff < 330 Then
                    OffExact = 330 - DegreeDiff
                Else
                    OffExact = DegreeDiff - 330
                End If

                strAspect = "S+"

            End If
            '************* SEMISEXTILE*******************************

        ElseIf DegreeDiff >= 360 - Orb Or DegreeDiff < Orb Then
            '************************************************************************
            '************** CONJUNCTION**********************************************
            '************************************************************************
            If SettingsArr(2) = 1 Then

                ' The window wraps through 0. With Orb 8, a DegreeDiff of 355 matches because 355
                ' >= 352, and OffExact becomes 360 - 355 = 5; a DegreeDiff of 3 gives OffExact 3.
                If DegreeDiff <= Orb Then
                    OffExact = DegreeDiff
                Else
                    OffExact = 360 - DegreeDiff
                End If

                ' Conjunctions pass in "F" mode, or for a checked SUN, MER, VEN, MAR or JUP. SAT
                ' passes only with natal SUN or VEN, and every other checked planet is blanked.
                If mFullOrLucky = "F" Or strChkPlanet = "SUN" Or strChkPlanet = "MER" Or strChkPlanet = "VEN" Or strChkPlanet = "MAR" Or strChkPlanet = "JUP" Then
                    strAspect = "CO"

                ElseIf strChkPlanet = "SAT" And (strNPlanet = "SUN" Or strNPlanet = "VEN") Then
                    strAspect = "CO"
                Else
                    strAspect = "  "
                End If

            End If
        Else
            '************************************************************************
            '*************** NO ASPECT **********************************************
            '************************************************************************
            strAspect = "  "
        End If
        '************************************************************************
        '************************************************************************
    End Sub

End Class
