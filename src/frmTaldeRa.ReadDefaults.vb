' Loads a saved person's birth and location data from application settings into the form's
' selectors: one routine for the first person (Group1, cboName) and one for the second (Group2,
' cboName2). Each settings string holds records separated by "~". The reader finds the record
' whose name matches the name box, returns that name through strName, stores the date and time
' text in shared form fields, then turns each field into SelectedIndex values. A conversion or
' range error removes that record from settings, saves, and shows a message. A delete button
' handler ends the file.
Option Strict Off
Option Explicit On

Imports System.Threading
Imports System.Globalization
Imports TaldeRa.modMideVo
Partial Public Class frmTaldeRa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up the record named in cboName within My.Settings.Group1 and fills the first person's
    ''' selectors; if no record matches, the routine returns with the form unchanged.
    ''' </summary>
    Public Sub ReadDefaults(Optional ByRef strName As String = "")
        ' The following line sets the date format
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US", False)
        Dim n As New CultureInfo("en-US", False)
        n.DateTimeFormat.ShortDatePattern = "MM/dd/yy"
        Dim I, J, F, i1, n2, n3 As Integer
        Dim TS, TL As String
        Dim TArray, BArray As Array

        ' Any failure below (a missing field, a non-numeric value, an index the selectors reject)
        ' jumps to NewFile. That handler drops the failing record from this list and saves it.
        On Error GoTo NewFile

        ' Each record splits on "|" into name, birth date, birth time, accuracy, daylight savings,
        ' birth longitude and current longitude.
        TArray = Split(My.Settings.Group1, "~")
        BArray = Split(TArray(i1), "|")
        i1 = 0
        ' The scan stops at the record whose name equals cboName.Text, or at a record with an
        ' empty name, such as the piece after a trailing "~", which means no match.
        Do While BArray(0) <> cboName.Text And BArray(0) <> ""
            i1 = i1 + 1
            BArray = Split(TArray(i1), "|")
        Loop
        If BArray(0) = "" Then Exit Sub

        strName = BArray(0)
        ' These are shared form fields, so later code sees the date and time text exactly as
        ' stored.
        strBirthDate = BArray(1)
        strBirthTime = BArray(2)
        ' Empty accuracy or daylight fields become index 0. A non-numeric value raises an error
        ' and drops the record.
        If BArray(3) = "" Then n2 = 0 Else n2 = BArray(3)
        If BArray(4) = "" Then n3 = 0 Else n3 = BArray(4)
        TS = BArray(5)
        TL = BArray(6)

        J = 1

        '	Set birthdate (or as much as possible...)
        I = 1 : F = 1
        ' The date is day first: for "3/7/1985" this loop stops at J = 2, so the day is "3" and
        ' cboBirthDay gets index 2.
        Do Until Mid(strBirthDate, J, 1) = "/" Or J > strBirthDate.Length
            J = J + 1
        Loop
        cboBirthDay.SelectedIndex = Int(CDbl(Strings.Left(strBirthDate, J - 1))) - 1
        J = J + 1
        F = J
        ' Continuing from F = 3, the scan stops at the second "/" (J = 4), giving month "7" and
        ' index 6; the year is the last four characters, so 1985 becomes index 65 because index 0
        ' is 1920.
        Do Until Mid(strBirthDate, J, 1) = "/" Or J > strBirthDate.Length
            J = J + 1
        Loop
        cboBirthMonth.SelectedIndex = Int(CDbl(Mid(strBirthDate, F, J - F))) - 1
        cboBirthYear.SelectedIndex = Int(CDbl(Strings.Right(strBirthDate, 4))) - 1920

        '	Set Birthtime either AM/PM HH:MM or 24h format.
        If strBirthTime = "" Or strBirthTime = ":0" Then strBirthTime = "11:00"
        ' A bare hour such as "7" becomes "7:0" so the branches below always find a separator.
        If InStr(strBirthTime, ":") = 0 And InStr(strBirthTime, ":") = 0 Then strBirthTime = strBirthTime + ":0"
        ' A one-digit hour puts the separator second: "9:30" gives AM, hour index 9 and minutes
        ' "30", while "7:0" has length 3, so its minutes come from one character.
        If Mid(strBirthTime, 2, 1) = ":" Or Mid(strBirthTime, 2, 1) = "." Then
            '	A 24-hour time:
            cboBirthAMPM.SelectedIndex = 0
            cboBirthHours.SelectedIndex = CShort(Strings.Left(strBirthTime, 1))
            If strBirthTime.Length = 3 Then
                cboBirthMinutes.SelectedIndex = CShort(Mid(strBirthTime, 3, 1))
            Else
                cboBirthMinutes.SelectedIndex = CShort(Mid(strBirthTime, 3, 2))
            End If
        Else
            '	A 12:00 AM/PM time...
            If CShort(Strings.Left(strBirthTime, 2)) >= 12 Then
                cboBirthAMPM.SelectedIndex = 1
                cboBirthHours.SelectedIndex = CShort(Strings.Left(strBirthTime, 2)) - 12
            Else
                cboBirthAMPM.SelectedIndex = 0
                cboBirthHours.SelectedIndex = CShort(Strings.Left(strBirthTime, 2))
            End If
            If strBirthTime.Length = 4 Then
                cboBirthMinutes.SelectedIndex = CShort(Mid(strBirthTime, 4, 1))
            ElseIf Mid(strBirthTime, 4, 1) = "0" Then
                cboBirthMinutes.SelectedIndex = CShort(Mid(strBirthTime, 5, 1))
            Else
                cboBirthMinutes.SelectedIndex = CShort(Mid(strBirthTime, 4, 2))
            End If
        End If

        '	Read Accuracy and Daylight Savings settings.
        cboAccuracy.SelectedIndex = n2
        cboDaylightSavings.SelectedIndex = n3

        '	Set Birth Longitude:
        I = 1
        ' Finds the first "E" or "W": digits before it are degrees and digits after it are
        ' minutes, so "74W30" gives degrees 74, minutes 30 and direction index 1. With no letter,
        ' these selectors keep their previous values.
        Do Until (I > TS.Length)
            If Mid(TS, I, 1) = "E" Or Mid(TS, I, 1) = "W" Then
                cboBirthLongitudeDegrees.SelectedIndex = CShort(Strings.Left(TS, I - 1))
                cboBirthLongitudeMinutes.SelectedIndex = CShort(Mid(TS, I + 1))
                If Mid(TS, I, 1) = "E" Then
                    cboBirthEastWest.SelectedIndex = 0
                Else
                    cboBirthEastWest.SelectedIndex = 1
                End If
                Exit Do
            End If
            I = I + 1
        Loop
        ' Built from the selectors' Text after they are set, so the labels show the loaded values;
        ' the second label uses the second person's birth selectors with the first label's prefix.
        lblLongitude1.Text = lblBLongitude1.Text + ": " + cboBirthLongitudeDegrees.Text + " " + cboBirthEastWest.Text + " " + cboBirthLongitudeMinutes.Text
        lblLongitude2.Text = lblBLongitude1.Text + ": " + cboBirthLongitudeDegrees2.Text + " " + cboBirthEastWest2.Text + " " + cboBirthLongitudeMinutes2.Text
        '	Set Current Longitude:
        If TL.Length > 6 Then TL = "15E00"
        I = 1
        Do Until (I > TL.Length)
            If Mid(TL, I, 1) = "E" Or Mid(TL, I, 1) = "W" Then
                cboCurrentLongitudeDegrees.SelectedIndex = CShort(Strings.Left(TL, I - 1))
                cboCurrentLongitudeMinutes.SelectedIndex = CShort(Mid(TL, I + 1))
                If Mid(TL, I, 1) = "E" Then
                    cboCurrentEastWest.SelectedIndex = 0
                Else
                    cboCurrentEastWest.SelectedIndex = 1
                End If
                Exit Do
            End If
            I = I + 1
        Loop

        '	Give Current Longitude some default value if not found.
        If I > TL.Length Then
            cboCurrentLongitudeDegrees.SelectedIndex = 75
            cboCurrentLongitudeMinutes.SelectedIndex = 1
            cboCurrentEastWest.SelectedIndex = 1
        End If

ExitHere:
        Exit Sub

NewFile:
        ' Only the record that failed is dropped and saved; every other saved person stays.
        My.Settings.Group1 = Replace(My.Settings.Group1, TArray(i1) & "~", "")

        My.Settings.Save()
        MsgBox("Sorry, the default file has become corrupt. This file has been reset and is now correct. Sincere apologies.")
        Resume ExitHere
    End Sub

    ''' <summary>
    ''' Mirrors ReadDefaults for the second person: it reads My.Settings.Group2, matches
    ''' cboName2.Text, and fills the selectors ending in 2 and the strBirthDate2 and strBirthTime2
    ''' fields.
    ''' </summary>
    Private Sub ReadDefaults2(Optional ByRef strName As String = "")
        ' The following line sets the date format
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US", False)
        Dim n As New CultureInfo("en-US", False)
        n.DateTimeFormat.ShortDatePattern = "MM/dd/yy"
        Dim I, J, F, i1, n2, n3 As Integer
        Dim TS, TL As String
        Dim TArray, BArray As Array

        ' Errors here lead to the same record-removal recovery, but applied to Group2.
        On Error GoTo NewFile

        TArray = Split(My.Settings.Group2, "~")
        BArray = Split(TArray(i1), "|")
        i1 = 0
        Do While BArray(0) <> cboName2.Text And BArray(0) <> ""
            i1 = i1 + 1
            BArray = Split(TArray(i1), "|")
        Loop
        If BArray(0) = "" Then Exit Sub

        strName = BArray(0)
        strBirthDate2 = BArray(1)
        strBirthTime2 = BArray(2)
        If BArray(3) = "" Then n2 = 0 Else n2 = BArray(3)
        If BArray(4) = "" Then n3 = 0 Else n3 = BArray(4)
        TS = BArray(5)
        TL = BArray(6)

        J = 1

        '	Set birthdate (or as much as possible...)
        I = 1 : F = 1
        Do Until Mid(strBirthDate2, J, 1) = "/" Or J > strBirthDate2.Length
            J = J + 1
        Loop
        cboBirthDay2.SelectedIndex = Int(CDbl(Strings.Left(strBirthDate2, J - 1))) - 1
        J = J + 1
        F = J
        Do Until Mid(strBirthDate2, J, 1) = "/" Or J > strBirthDate2.Length
            J = J + 1
        Loop
        cboBirthMonth2.SelectedIndex = Int(CDbl(Mid(strBirthDate2, F, J - F))) - 1
        cboBirthYear2.SelectedIndex = Int(CDbl(Strings.Right(strBirthDate2, 4))) - 1920

        '	Set Birthtime either AM/PM HH:MM or 24h format.
        If InStr(strBirthTime2, ":") = 0 And InStr(strBirthTime2, ":") = 0 Then strBirthTime2 = strBirthTime2 + ":0"

        If strBirthTime2 = "" Or strBirthTime2 = ":0" Then strBirthTime2 = "11:00"
        If InStr(strBirthTime2, ":") = 0 And InStr(strBirthTime2, ":") = 0 Then strBirthTime2 = strBirthTime2 + ":0"
        If Mid(strBirthTime2, 2, 1) = ":" Or Mid(strBirthTime2, 2, 1) = "." Then
            '	A 24-hour time:
            cboBirthAMPM2.SelectedIndex = 0
            cboBirthHours2.SelectedIndex = CShort(Strings.Left(strBirthTime2, 1))
            If strBirthTime2.Length = 3 Then
                cboBirthMinutes2.SelectedIndex = CShort(Mid(strBirthTime2, 3, 1))
            Else
                cboBirthMinutes2.SelectedIndex = CShort(Mid(strBirthTime2, 3, 2))
            End If
        Else
            '	A 12:00 AM/PM time...
            If CShort(Strings.Left(strBirthTime2, 2)) >= 12 Then
                cboBirthAMPM2.SelectedIndex = 1
                cboBirthHours2.SelectedIndex = CShort(Strings.Left(strBirthTime2, 2)) - 12
            Else
                cboBirthAMPM2.SelectedIndex = 0
                cboBirthHours2.SelectedIndex = CShort(Strings.Left(strBirthTime2, 2))
            End If
            If strBirthTime2.Length = 4 Then
                cboBirthMinutes2.SelectedIndex = CShort(Mid(strBirthTime2, 4, 1))
            ElseIf Mid(strBirthTime2, 4, 1) = "0" Then
                cboBirthMinutes2.SelectedIndex = CShort(Mid(strBirthTime2, 5, 1))
            Else
                cboBirthMinutes2.SelectedIndex = CShort(Mid(strBirthTime2, 4, 2))
            End If
        End If

        '	Read Accuracy and Daylight Savings settings.
        cboAccuracy2.SelectedIndex = n2
        cboDaylightSavings2.SelectedIndex = n3

        '	Set Birth Longitude:
        I = 1
        ' This scan does not stop at a match, so if TS holds more than one "E" or "W", the last
        ' one sets the selectors.
        Do Until (I > TS.Length)
            If Mid(TS, I, 1) = "E" Or Mid(TS, I, 1) = "W" Then
                cboBirthLongitudeDegrees2.SelectedIndex = CShort(Strings.Left(TS, I - 1))
                cboBirthLongitudeMinutes2.SelectedIndex = CShort(Mid(TS, I + 1))
                If Mid(TS, I, 1) = "E" Then
                    cboBirthEastWest2.SelectedIndex = 0
                Else
                    cboBirthEastWest2.SelectedIndex = 1
                End If
            End If
            I = I + 1
        Loop
        lblLongitude2.Text = cboBirthLongitudeDegrees2.Text + " " + cboBirthEastWest2.Text + " " + cboBirthLongitudeMinutes2.Text

        ' Replaces the text set just above, so the label ends up with the lblBLongitude2 prefix.
        lblLongitude2.Text = lblBLongitude2.Text + ": " + cboBirthLongitudeDegrees2.Text + " " + cboBirthEastWest2.Text + " " + cboBirthLongitudeMinutes2.Text

        '	Set Current Longitude:
        I = 1
        Do Until (I > TL.Length)
            If Mid(TL, I, 1) = "E" Or Mid(TL, I, 1) = "W" Then
                cboCurrentLongitudeDegrees2.SelectedIndex = CShort(Strings.Left(TL, I - 1))
                cboCurrentLongitudeMinutes2.SelectedIndex = CShort(Mid(TL, I + 1))
                If Mid(TL, I, 1) = "E" Then
                    cboCurrentEastWest2.SelectedIndex = 0
                Else
                    cboCurrentEastWest2.SelectedIndex = 1
                End If
                Exit Do
            End If
            I = I + 1
        Loop

        '	Give Current Longitude some default value if not found.
        If I > TL.Length Then
            cboCurrentLongitudeDegrees2.SelectedIndex = 75
            cboCurrentLongitudeMinutes2.SelectedIndex = 1
            cboCurrentEastWest2.SelectedIndex = 1
        End If

ExitHere:
        Exit Sub

NewFile:
        ' Removes only the failing record from Group2 and saves; Group1 is left as it was.
        My.Settings.Group2 = Replace(My.Settings.Group2, TArray(i1) & "~", "")

        My.Settings.Save()
        MsgBox("Sorry, the default file has become corrupt. This file has been reset and is now correct. Sincere apologies.")
        Resume ExitHere
    End Sub

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Me.Close()
    End Sub


    Private Sub btnDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDelete.Click
        ' ThisPerson is set to 1 before modMideVo.DeletePerson runs.
        ThisPerson = 1
        modMideVo.DeletePerson()
        ' FindBest holds "L" only while OK runs and is cleared afterward, so later calls to OK see
        ' an empty value.
        FindBest = "L"
        OK()
        FindBest = ""
    End Sub
End Class
