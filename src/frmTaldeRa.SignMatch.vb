' Scores how well two people fit from two-letter sign codes and birth years, and copies a person's
' birth record between the first and second sets of input lists. GetSignMatch, GetSignClash,
' GetYearMatch and GetYearClash each return a small Double score from a fixed table, and
' GetFullSign turns a two-letter code into its three-letter form. The event handlers change the
' selected progressed year or copy a record, then set the shared FindBest field to "L" around a
' call to OK and clear it again afterwards.
Imports System.Drawing.Printing
Imports System.Security.Permissions
Imports Microsoft.Win32

Partial Public Class frmTaldeRa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns 3 or 2 for the two sign codes listed under Sign1, and 0 for any other known pair. An
    ''' unknown Sign1 gives 1. Equal codes then add 2, so "Ar" with "Ar" gives 0 + 2 = 2, while "Ar"
    ''' with "Ge" gives 3.
    ''' </summary>
    Private Function GetSignMatch(ByVal Sign1 As Object, ByVal Sign2 As Object) As Double
        Dim n As Double

        Select Case Sign1
            Case "Ar"
                If Sign2 = "Ge" Or Sign2 = "Sg" Then n = 3
                If Sign2 = "Le" Or Sign2 = "Aq" Then n = 2
            Case "Ta"
                If Sign2 = "Cn" Or Sign2 = "Pi" Then n = 3
                If Sign2 = "Vi" Or Sign2 = "Cp" Then n = 2
            Case "Ge"
                If Sign2 = "Le" Or Sign2 = "Ar" Then n = 3
                If Sign2 = "Li" Or Sign2 = "Aq" Then n = 2
            Case "Cn"
                If Sign2 = "Vi" Or Sign2 = "Ta" Then n = 3
                If Sign2 = "Sc" Or Sign2 = "Pi" Then n = 2
            Case "Le"
                If Sign2 = "Li" Or Sign2 = "Ge" Then n = 3
                If Sign2 = "Sg" Or Sign2 = "Ar" Then n = 2
            Case "Vi"
                If Sign2 = "Sc" Or Sign2 = "Cn" Then n = 3
                If Sign2 = "Cp" Or Sign2 = "Ta" Then n = 2
            Case "Li"
                If Sign2 = "Sg" Or Sign2 = "Le" Then n = 3
                If Sign2 = "Aq" Or Sign2 = "Ge" Then n = 2
            Case "Sc"
                If Sign2 = "Cp" Or Sign2 = "Vi" Then n = 3
                If Sign2 = "Cn" Or Sign2 = "Pi" Then n = 2
            Case "Sg"
                If Sign2 = "Aq" Or Sign2 = "Li" Then n = 3
                If Sign2 = "Le" Or Sign2 = "Ar" Then n = 2
            Case "Cp"
                If Sign2 = "Pi" Or Sign2 = "Sc" Then n = 3
                If Sign2 = "Ta" Or Sign2 = "Vi" Then n = 2
            Case "Aq"
                If Sign2 = "Sg" Or Sign2 = "Ar" Then n = 3
                If Sign2 = "Ge" Or Sign2 = "Li" Then n = 2
            Case "Pi"
                If Sign2 = "Ta" Or Sign2 = "Cp" Then n = 3
                If Sign2 = "Sc" Or Sign2 = "Cn" Then n = 2
            Case Else
                n = 1
        End Select

        ' This runs after the Select, so it also adds to the 1 from Case Else: "Xx" with "Xx"
        ' gives 3.
        If Sign1 = Sign2 Then n += 2
        Return n
    End Function

    ''' <summary>
    ''' For each known Sign1, two partner codes score 1 and one code scores 2, for example "Ar" with
    ''' "Li" gives 2. Unlisted partners, including the same code, give 0. An unknown Sign1 gives 1.
    ''' </summary>
    Private Function GetSignClash(ByVal Sign1 As Object, ByVal Sign2 As Object) As Double
        Dim n As Double

        Select Case Sign1
            Case "Ar"
                If Sign2 = "Cn" Or Sign2 = "Cp" Then n = 1
                If Sign2 = "Li" Then n = 2
            Case "Ta"
                If Sign2 = "Aq" Or Sign2 = "Le" Then n = 1
                If Sign2 = "Sc" Then n = 2
            Case "Ge"
                If Sign2 = "Vi" Or Sign2 = "Pi" Then n = 1
                If Sign2 = "Sg" Then n = 2
            Case "Cn"
                If Sign2 = "Li" Or Sign2 = "Ar" Then n = 1
                If Sign2 = "Cp" Then n = 2
            Case "Le"
                If Sign2 = "Sc" Or Sign2 = "Ta" Then n = 1
                If Sign2 = "Aq" Then n = 2
            Case "Vi"
                If Sign2 = "Sg" Or Sign2 = "Ge" Then n = 1
                If Sign2 = "Pi" Then n = 2
            Case "Li"
                If Sign2 = "Cp" Or Sign2 = "Cn" Then n = 1
                If Sign2 = "Ar" Then n = 2
            Case "Sc"
                If Sign2 = "Aq" Or Sign2 = "Le" Then n = 1
                If Sign2 = "Ta" Then n = 2
            Case "Sg"
                If Sign2 = "Pi" Or Sign2 = "Vi" Then n = 1
                If Sign2 = "Ge" Then n = 2
            Case "Cp"
                If Sign2 = "Ar" Or Sign2 = "Li" Then n = 1
                If Sign2 = "Cn" Then n = 2
            Case "Aq"
                If Sign2 = "Ta" Or Sign2 = "Sc" Then n = 1
                If Sign2 = "Le" Then n = 2
            Case "Pi"
                If Sign2 = "Ge" Or Sign2 = "Sg" Then n = 1
                If Sign2 = "Vi" Then n = 2
            Case Else
                n = 1
        End Select

        Return n
    End Function

    ''' <summary>
    ''' Works on the absolute gap between the years, so the argument order does not matter. The
    ''' result is 2 when the gap is one of the listed values and 0 otherwise. For example, 1990 and
    ''' 1998 give a gap of 8 and score 2, while a gap of 6, 14 or anything above 40 scores 0.
    ''' </summary>
    Private Function GetYearMatch(ByVal Year1 As Integer, ByVal Year2 As Integer) As Double
        Dim n As Double
        Dim m As Integer

        If Year1 >= Year2 Then
            m = Year1 - Year2
        Else
            m = Year2 - Year1
        End If

        If m = 0 Or m = 2 Or m = 4 Or m = 8 Or m = 10 Or m = 12 Or m = 16 Or m = 18 _
            Or m = 22 Or m = 24 Or m = 26 Or m = 28 Or m = 30 Or m = 32 _
            Or m = 36 Or m = 38 Or m = 40 _
            Then
            n = 2
        End If

        Return n
    End Function

    Private Function GetYearClash(ByVal Year1 As Integer, ByVal Year2 As Integer) As Double
        Dim n As Double
        Dim m As Integer

        If Year1 >= Year2 Then
            m = Year1 - Year2
        Else
            m = Year2 - Year1
        End If

        ' Gaps in this list score 2, for example 1980 and 1998 give 18 and score 2.
        If m = 3 Or m = 6 Or m = 9 Or m = 15 Or m = 18 Or m = 21 Or m = 27 _
            Or m = 30 Or m = 33 Or m = 39 Or m = 42 Or m = 45 Or m = 51 _
            Or m = 54 Or m = 57 Or m = 63 Or m = 66 _
            Then
            n = 2
        End If

        ' This test runs after the one above, so gaps found in both lists (15, 21 and 33) end at
        ' 1, not 2. A gap of 0 or any unlisted gap returns 0.
        If m = 1 Or m = 5 Or m = 7 Or m = 11 Or m = 13 Or m = 15 Or m = 17 Or m = 19 _
            Or m = 21 Or m = 23 Or m = 25 Or m = 29 Or m = 31 Or m = 33 Or m = 35 Or m = 37 _
            Then
            n = 1
        End If

        Return n
    End Function

    ''' <summary>
    ''' Maps each of the twelve two-letter codes to a three-letter form, such as "Cn" to "Can". Any
    ''' other input, including an empty string, returns "err".
    ''' </summary>
    Private Function GetFullSign(ByVal Sign As String) As Object
        Dim sSign As Object
        Select Case Sign
            Case "Ar"
                sSign = "Ari"
            Case "Ta"
                sSign = "Tau"
            Case "Ge"
                sSign = "Gem"
            Case "Cn"
                sSign = "Can"
            Case "Le"
                sSign = "Leo"
            Case "Vi"
                sSign = "Vir"
            Case "Li"
                sSign = "Lib"
            Case "Sc"
                sSign = "Sco"
            Case "Sg"
                sSign = "Sag"
            Case "Cp"
                sSign = "Cap"
            Case "Aq"
                sSign = "Aqu"
            Case "Pi"
                sSign = "Pis"
            Case Else
                sSign = "err"
        End Select

        Return sSign
    End Function

    Private Sub lblUrl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' FindBest is set to "L" only for the duration of this OK call and is reset to "" afterwards,
    ''' so other callers of OK see it empty.
    ''' </summary>
    Private Sub optShowChartData_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FindBest = "L"
        OK()
        FindBest = ""
    End Sub

    ''' <summary>
    ''' Also runs when the picture-box buttons below change SelectedIndex in code, so each step
    ''' recalculates through OK.
    ''' </summary>
    Private Sub cboProgressedYear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboProgressedYear.SelectedIndexChanged
        FindBest = "L"
        OK()
        FindBest = ""
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        ' Steps forward one entry at a time and stops at index 130. Setting SelectedIndex raises
        ' SelectedIndexChanged, which recalculates.
        If cboProgressedYear.SelectedIndex < 130 Then
            cboProgressedYear.SelectedIndex = cboProgressedYear.SelectedIndex + 1
        End If
        btnLoveDays.Focus()
    End Sub

    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        ' Compares list indexes, not years. The progressed index may only drop while it stays
        ' above both birth-year indexes. With birth indexes 40 and 45, a progressed index of 46
        ' steps to 45 and then stops.
        If cboProgressedYear.SelectedIndex > 0 And cboProgressedYear.SelectedIndex > cboBirthYear.SelectedIndex _
            And cboProgressedYear.SelectedIndex > cboBirthYear2.SelectedIndex _
            Then
            cboProgressedYear.SelectedIndex = cboProgressedYear.SelectedIndex - 1
        End If
        btnLoveDays.Focus()
    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        Dim sName As String
        ' The colon keeps Exit Sub inside the single-line If, so nothing is copied when both names
        ' match.
        If cboName.Text = cboName2.Text Then MsgBox("Please first delete " & cboName2.Text _
            & " from the second list") : Exit Sub
        sName = cboName.Text
        ' When SortNames is 1, sorting is turned off so the added name goes at the end, where
        ' Count - 1 selects it.
        Select Case SortNames
            Case 1
                cboName2.Sorted = False
        End Select
        ' Copies each first-list selection into the matching second-list control by index, so both
        ' sets of lists must hold the same entries in the same order.
        cboName2.Items.Add(cboName.Text)
        cboName2.SelectedIndex = cboName2.Items.Count - 1
        cboBirthHours2.SelectedIndex = cboBirthHours.SelectedIndex
        cboBirthMinutes2.SelectedIndex = cboBirthMinutes.SelectedIndex
        cboBirthAMPM2.SelectedIndex = cboBirthAMPM.SelectedIndex
        cboBirthDay2.SelectedIndex = cboBirthDay.SelectedIndex
        cboBirthMonth2.SelectedIndex = cboBirthMonth.SelectedIndex
        cboBirthYear2.SelectedIndex = cboBirthYear.SelectedIndex
        cboBirthHours2.SelectedIndex = cboBirthHours.SelectedIndex
        cboAccuracy2.SelectedIndex = cboAccuracy.SelectedIndex
        cboDaylightSavings2.SelectedIndex = cboDaylightSavings.SelectedIndex
        cboBirthLongitudeDegrees2.SelectedIndex = cboBirthLongitudeDegrees.SelectedIndex
        cboBirthLongitudeMinutes2.SelectedIndex = cboBirthLongitudeMinutes.SelectedIndex
        cboCurrentLongitudeDegrees2.SelectedIndex = cboCurrentLongitudeDegrees.SelectedIndex
        cboCurrentLongitudeMinutes2.SelectedIndex = cboCurrentLongitudeMinutes.SelectedIndex
        cboBirthEastWest2.SelectedIndex = cboBirthEastWest.SelectedIndex
        cboCurrentEastWest2.SelectedIndex = cboCurrentEastWest.SelectedIndex
        SaveDefaults2()
        Dim i As Integer
        ' Selects the first item whose text equals the copied name, so with duplicate names the
        ' earliest one wins.
        For i = 0 To cboName2.Items.Count - 1
            If cboName2.Items(i) = sName Then Exit For
        Next
        cboName2.SelectedIndex = i
        ' Both sides are reloaded by name before OK recalculates with FindBest set to "L".
        ReadDefaults(cboName.Text)
        ReadDefaults2(cboName2.Text)
        FindBest = "L"
        OK()
        FindBest = ""
    End Sub

    ''' <summary>
    ''' Mirror of btnCopy_Click that copies the second record into the first lists and saves with
    ''' SaveDefaults instead of SaveDefaults2.
    ''' </summary>
    Private Sub btnCopy2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy2.Click
        Dim sName As String
        ' As in btnCopy_Click, the colon makes Exit Sub part of the If, so matching names stop the
        ' copy.
        If cboName2.Text = cboName.Text Then MsgBox("Please delete " & cboName2.Text _
            & " from the first list before copying this record across") : Exit Sub
        sName = cboName2.Text
        Select Case SortNames
            Case 1
                cboName.Sorted = False
        End Select
        ' Appended at the end, and Count - 1 selects it, which only holds when sorting is off or
        ' the name sorts last.
        cboName.Items.Add(cboName2.Text)
        cboName.SelectedIndex = cboName.Items.Count - 1
        cboBirthHours.SelectedIndex = cboBirthHours2.SelectedIndex
        cboBirthMinutes.SelectedIndex = cboBirthMinutes2.SelectedIndex
        cboBirthAMPM.SelectedIndex = cboBirthAMPM2.SelectedIndex
        cboBirthDay.SelectedIndex = cboBirthDay2.SelectedIndex
        cboBirthMonth.SelectedIndex = cboBirthMonth2.SelectedIndex
        cboBirthYear.SelectedIndex = cboBirthYear2.SelectedIndex
        cboBirthHours.SelectedIndex = cboBirthHours2.SelectedIndex
        cboAccuracy.SelectedIndex = cboAccuracy2.SelectedIndex
        cboDaylightSavings.SelectedIndex = cboDaylightSavings2.SelectedIndex
        cboBirthLongitudeDegrees.SelectedIndex = cboBirthLongitudeDegrees2.SelectedIndex
        cboBirthLongitudeMinutes.SelectedIndex = cboBirthLongitudeMinutes2.SelectedIndex
        cboCurrentLongitudeDegrees.SelectedIndex = cboCurrentLongitudeDegrees2.SelectedIndex
        cboCurrentLongitudeMinutes.SelectedIndex = cboCurrentLongitudeMinutes2.SelectedIndex
        cboBirthEastWest.SelectedIndex = cboBirthEastWest2.SelectedIndex
        cboCurrentEastWest.SelectedIndex = cboCurrentEastWest2.SelectedIndex
        SaveDefaults()
        Dim i As Integer
        ' Finds the copied name by text and selects its first match before both sides are
        ' reloaded.
        For i = 0 To cboName.Items.Count - 1
            If cboName.Items(i) = sName Then Exit For
        Next
        cboName.SelectedIndex = i
        ReadDefaults(cboName.Text)
        ReadDefaults2(cboName2.Text)
        FindBest = "L"
        OK()
        FindBest = ""
    End Sub

    ''' <summary>
    ''' Closes the form, which raises the form's normal closing events.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

End Class
