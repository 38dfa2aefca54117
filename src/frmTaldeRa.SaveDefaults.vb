' Saves the details entered on the form as one record in the Group1 setting, and provides small
' helpers for two-letter codes and for showing dates. SaveDefaults asks, in the language held in
' Language, whether the record should go first. It then rebuilds the "~"-separated record list
' without any older record of the same name, writes the list back with My.Settings.Save, refills
' the name combos and reselects the saved entry. FullDate reads a slash-separated date in the
' current culture's field order, found by formatting a fixed probe date, and rebuilds it with a
' three-letter month. ReduceSign steps a two-letter code back one place in a fixed cycle of
' twelve.
Imports System.IO.Path
Imports Microsoft.VisualBasic
Imports System.Math
Partial Public Class frmTaldeRa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the code before Sign in a fixed cycle of twelve, wrapping so that "Ar" gives "Pi".
    ''' Any other text, including a lowercase code, gives an empty string. Sign is not changed,
    ''' despite ByRef.
    ''' </summary>
    Private Function ReduceSign(ByRef Sign As String) As String
        Dim ReducedSign As String = ""


        If Sign = "Ar" Then
            ReducedSign = "Pi"
        ElseIf Sign = "Ta" Then
            ReducedSign = "Ar"
        ElseIf Sign = "Ge" Then
            ReducedSign = "Ta"
        ElseIf Sign = "Cn" Then
            ReducedSign = "Ge"
        ElseIf Sign = "Le" Then
            ReducedSign = "Cn"
        ElseIf Sign = "Vi" Then
            ReducedSign = "Le"
        ElseIf Sign = "Li" Then
            ReducedSign = "Vi"
        ElseIf Sign = "Sc" Then
            ReducedSign = "Li"
        ElseIf Sign = "Sg" Then
            ReducedSign = "Sc"
        ElseIf Sign = "Cp" Then
            ReducedSign = "Sg"
        ElseIf Sign = "Aq" Then
            ReducedSign = "Cp"
        ElseIf Sign = "Pi" Then
            ReducedSign = "Aq"
        End If
        Return ReducedSign
    End Function

    ''' <summary>
    ''' Turns a slash-separated date into a short text with a three-letter month. The probe decides
    ''' both how the input is read and how the output is laid out, so the input must follow the
    ''' current culture's order, with three "/" fields when year comes first.
    ''' </summary>
    Private Function FullDate(ByRef DisplayDate As String) As String

        Dim datearr() As String = DisplayDate.Split("/")
        Dim strDay, strMonth, strDate, strDateReturn As String
        ' The probe string starts with "7" or "07" when month comes first, and with "99" or "1999"
        ' when year comes first. Any other start is handled as day-first.
        strDateReturn = CStr(CDate("1 Jul 1999"))
        If (strDateReturn.Substring(0, 1) = "7" Or strDateReturn.Substring(0, 2) = "07") Then
            ' Month comes from the first field, and the second field is kept as strDay.
            strDay = datearr(1)
            strMonth = datearr(0)
        ElseIf (strDateReturn.Substring(0, 2) = "99" Or strDateReturn.Substring(0, 4) = "1999") Then
            ' Year-first input is year/month/day, so "1999/07/04" gives day "04" and month "07".
            strDay = datearr(2)
            strMonth = datearr(1)
        Else
            ' Day-first fallback: "04/07/1999" gives day "04" and month "07".
            strDay = datearr(0)
            strMonth = datearr(1)
        End If
        ' Both one-digit and two-digit month forms match; anything else, such as "00" or "13",
        ' puts "ERR" where the month goes.
        Select Case strMonth
            Case "1", "01"
                strDate = "JAN"
            Case "2", "02"
                strDate = "FEB"
            Case "3", "03"
                strDate = "MAR"
            Case "4", "04"
                strDate = "APR"
            Case "5", "05"
                strDate = "MAY"
            Case "6", "06"
                strDate = "JUN"
            Case "7", "07"
                strDate = "JUL"
            Case "8", "08"
                strDate = "AUG"
            Case "9", "09"
                strDate = "SEP"
            Case "10"
                strDate = "OCT"
            Case "11"
                strDate = "NOV"
            Case "12"
                strDate = "DEC"
            Case Else
                strDate = "ERR"
        End Select
        ' The same probe picks the output layout, so each layout below pairs with the matching
        ' input order above.
        strDateReturn = CStr(CDate("1 Jul 1999"))
        If (strDateReturn.Substring(0, 1) = "7" Or strDateReturn.Substring(0, 2) = "07") Then
            ' With MMDD set, "7/4/1999" gives "JUL 4, 99"; otherwise it gives "4 JUL 99". The
            ' two-digit year is the third and fourth digits of the parsed year.
            If MMDD = True Then
                strDate = strDate & " " & strDay & ", " & CDate(DisplayDate).Year.ToString.Substring(2, 2)
            Else
                strDate = strDay & " " & strDate & " " & CDate(DisplayDate).Year.ToString.Substring(2, 2)

            End If
        ElseIf (strDateReturn.Substring(0, 2) = "99" Or strDateReturn.Substring(0, 4) = "1999") Then
            ' The year-first layout has no spaces, so "1999/07/04" gives "99JUL04".
            strDate = CDate(DisplayDate).Year.ToString.Substring(2, 2) & strDate & strDay
        Else
            ' Day-first takes the last two characters of the input as the year, so "04/07/1999"
            ' gives "04JUL 99".
            strDate = strDay & strDate & " " & Microsoft.VisualBasic.Right(DisplayDate, 2)

        End If
        FullDate = strDate
    End Function


    ''' <summary>
    ''' Builds the record for the name in cboName from the birth and longitude combos and stores it
    ''' in My.Settings.Group1 in place of any record with that name. It shares strMsg, ButtonMsg1,
    ''' ButtonMsg2, LastButtonClicked and LastIndex with the rest of the form.
    ''' </summary>
    Sub SaveDefaults()
        Dim strSaveData(), strSaveData2() As String
        Dim i2 As Integer
        Dim strStorage As String = ""
        Dim strOldGroup As String = My.Settings.Group1
        Dim FoundMatch As Boolean

        ' Picks the prompt and the button captions from Language. An unlisted code sets only
        ' strMsg, so the buttons keep whatever captions they last held.
        Select Case Language
            Case "en"
                strMsg = "Save " & cboName.Text & " at the top of the list?"
                ButtonMsg1 = "Yes"
                ButtonMsg2 = "No"
            Case "de"
                strMsg = "Sparen " & cboName.Text & " an der Spitze der liste?"
                ButtonMsg1 = "Ja"
                ButtonMsg2 = "Nein"
            Case "nl"
                strMsg = "Besparen " & cboName.Text & " aan de top van de lijst?"
                ButtonMsg1 = "Ja"
                ButtonMsg2 = "Nee"
            Case "fr"
                strMsg = "Enregistrer " & cboName.Text & " au sommet de la liste?"
                ButtonMsg1 = "Oui"
                ButtonMsg2 = "Non"
            Case "it"
                strMsg = "Salvare " & cboName.Text & " in cima alla lista?"
                ButtonMsg1 = "Si"
                ButtonMsg2 = "No"
            Case "no"
                strMsg = "Lagre " & cboName.Text & " øverst på listen?"
                ButtonMsg1 = "Ja"
                ButtonMsg2 = "Ingen"
            Case "se"
                strMsg = "Spara " & cboName.Text & " överst i listan?"
                ButtonMsg1 = "Ja"
                ButtonMsg2 = "Ingen"
            Case "fi"
                strMsg = "Tallenna " & cboName.Text & " on listan kärjessä?"
                ButtonMsg1 = "Kyllä"
                ButtonMsg2 = "Ei"
            Case "dk"
                strMsg = "Gen " & cboName.Text & " øverst på listen?"
                ButtonMsg1 = "Ja"
                ButtonMsg2 = "Ingen"
            Case "cz"
                strMsg = "Uložit " & cboName.Text & " v horní části seznamu?"
                ButtonMsg1 = "Ano"
                ButtonMsg2 = "Ne"
            Case "ru"
                strMsg = "экономить " & cboName.Text & " в верхней части список?"
                ButtonMsg1 = "да"
                ButtonMsg2 = "нет"
            Case "pt"
                strMsg = "Salvar " & cboName.Text & " no topo da lista?"
                ButtonMsg1 = "Sim"
                ButtonMsg2 = "Não"
            Case "es"
                strMsg = "Ahorrar " & cboName.Text & " en la parte superior de lista?"
                ButtonMsg1 = "Sí"
                ButtonMsg2 = "No"
            Case "hi"
                strMsg = "बचाना " & cboName.Text & " सूची के शीर्ष पर?"
                ButtonMsg1 = "हां"
                ButtonMsg2 = "नहीं"
            Case "ml"
                strMsg = "Simpan " & cboName.Text & " di bahagian atas senarai?"
                ButtonMsg1 = "Ya"
                ButtonMsg2 = "No"
            Case "cn"
                strMsg = "保存 " & cboName.Text & " 在列表的顶部？"
                ButtonMsg1 = "是"
                ButtonMsg2 = "无"
            Case "jp"
                strMsg = "保存 " & cboName.Text & " リストの最上部にある？"
                ButtonMsg1 = "はい"
                ButtonMsg2 = "なし"
            Case "gr"
                strMsg = "Αποθήκευση " & cboName.Text & "στην κορυφή της λίστας;"
                ButtonMsg1 = "ναί"
                ButtonMsg2 = " όχι"
            Case "ar"
                strMsg = "في أعلى القائمة أولا؟"
                ButtonMsg1 = "نعم"
                ButtonMsg2 = "لا"
            Case "ur"
                strMsg = "پہلی فہرست کے سب سے اوپر دیئے گئے؟ "
                ButtonMsg1 = "جی ہاں"
                ButtonMsg2 = "نہیں"
            Case "bn"
                strMsg = "সংরক্ষণ " & cboName.Text & "তালিকার শীর্ষে?"
                ButtonMsg1 = "হ্যাঁ"
                ButtonMsg2 = "না"
            Case "pl"
                strMsg = "Zaoszczędzić " & cboName.Text & " na szczycie tej listy?"
                ButtonMsg1 = "Tak"
                ButtonMsg2 = "Nie"
            Case "hu"
                strMsg = "Kivéve " & cboName.Text & " az a lista tetején?"
                ButtonMsg1 = "Igen"
                ButtonMsg2 = "Nincs"
            Case "ro"
                strMsg = "Salva " & cboName.Text & " în partea de sus a listei?"
                ButtonMsg1 = "Da"
                ButtonMsg2 = "Nu"
            Case "bg"
                strMsg = "Запиши " & cboName.Text & " в началото на списъка?"
                ButtonMsg1 = "да"
                ButtonMsg2 = "не"
            Case "kr"
                strMsg = "저장 " & cboName.Text & " 목록의 맨 위에?"
                ButtonMsg1 = "예"
                ButtonMsg2 = "아니"
            Case Else
                strMsg = "保存 " & cboName.Text & "  番目のリストの上部にある？"
        End Select

        ' 1=Yes, 2=No
        If SortNames = 0 Then
            ' The question is asked only when SortNames is 0 and there is more than one name.
            ' Otherwise the record is appended at the end.
            If cboName.Items.Count > 1 Then
                Dim response As New frmMessageBox
                response.lblMessage.Text = strMsg
                response.btnOne.Text = ButtonMsg1
                response.btnTwo.Text = ButtonMsg2
                response.ShowDialog()
                ' LastButtonClicked is read after the modal dialog closes. A value of 1 puts the
                ' record first and resets LastIndex to 0, the first place.
                If LastButtonClicked = 1 Then
                    FoundMatch = True
                    LastIndex = 0
                Else
                    FoundMatch = False
                End If
            Else
                FoundMatch = False
            End If
        Else
            FoundMatch = False
        End If

        ' The month is stored as its 1-based number, taken from the combo index. Trim removes the
        ' leading space that Str gives positive numbers, so the 4th of July 1999 becomes
        ' "4/7/1999".
        strBirthDate = Trim(cboBirthDay.Text) & "/" & Trim(Str(cboBirthMonth.SelectedIndex + 1)) & "/" & Trim(cboBirthYear.Text)
        If chkAdvanced.Checked Then
            If cboBirthAMPM.Text = "AM" Then
                ' For AM the hour is taken mod 12, so 12 AM with minutes "05" gives "0:05".
                strBirthTime = Trim(Str(Int(cboBirthHours.Text) Mod 12)) & ":" & Trim(cboBirthMinutes.Text)
            Else
                ' PM adds 12 to the hour, and an hour of 12 counts as 0, so 3 and 30 give "15:30".
                strBirthTime = Trim(Str(Int(cboBirthHours.Text) Mod 12 + 12)) & ":" & Trim(cboBirthMinutes.Text)
            End If
            If InStr(strBirthTime, ":") = 0 And InStr(strBirthTime, ".") = 0 Then
                strBirthTime += ".0"
            End If

        Else
            ' enter 11:00 or something similar
            strBirthTime = "11:00"
        End If

        ' strData has no declared type, so it holds Object values, and ReDim gives it eight slots,
        ' 0 to 7. Slot 7 is never set and joins as an empty field, so each record ends with "|~".
        Dim strData(0)
        ReDim strData(7)
        ' get list of existing names and put away data
        strSaveData = Split(My.Settings.Group1, "~")
        i2 = 0

        strSaveData2 = Split(strSaveData(0), "|")

        strStorage = ""
        ' Copies each earlier record whose name differs from cboName.Text into strStorage, so a
        ' stored record with the same name is dropped rather than duplicated. For example, with
        ' Group1 "A|..~B|..~", saving "B" gives strStorage "A|..~". The loop stops at an empty
        ' name or after as many records as cboName has items.
        Do Until strSaveData2(0) = "" Or i2 >= cboName.Items.Count
            If Not strSaveData2(0) = cboName.Text Then
                strStorage &= strSaveData(i2) & "~"
            End If
            i2 += 1
            strSaveData2 = Split(strSaveData(i2), "|")
        Loop
        strData(0) = cboName.Text
        strData(1) = strBirthDate
        strData(2) = strBirthTime
        If chkAdvanced.Checked = False Then
            ' Without advanced options, fixed values are stored: accuracy "6" and daylight saving
            ' "0".
            strData(3) = "6" 'accuracy
            strData(4) = "0" 'daylight sav
        Else
            strData(3) = cboAccuracy.SelectedIndex
            strData(4) = cboDaylightSavings.SelectedIndex
        End If
        If cboBirthEastWest.SelectedIndex = 0 Then
            ' Longitude is stored as degrees, a direction letter, then minutes; combo index 0
            ' means east, so 4 degrees 53 minutes east gives "4E53".
            strData(5) = Trim(cboBirthLongitudeDegrees.Text) & "E" & Trim(cboBirthLongitudeMinutes.Text)
        Else
            strData(5) = Trim(cboBirthLongitudeDegrees.Text) & "W" & Trim(cboBirthLongitudeMinutes.Text)
        End If
        ' Text longer than six characters in the current-longitude minutes box is replaced with
        ' "15E00" before that box is read below.
        If cboCurrentLongitudeMinutes.Text.Length > 6 Then
            cboCurrentLongitudeMinutes.Text = "15E00"
        End If
        If chkAdvanced.Checked = False Then
            ' Without advanced options, the current longitude is stored as a copy of the birth
            ' longitude.
            strData(6) = strData(5)
        Else
            If cboCurrentEastWest.SelectedIndex = 0 Then
                strData(6) = Trim(cboCurrentLongitudeDegrees.Text) & "E" & Trim(cboCurrentLongitudeMinutes.Text)
            Else
                strData(6) = Trim(cboCurrentLongitudeDegrees.Text) & "W" & Trim(cboCurrentLongitudeMinutes.Text)
            End If
        End If
        If FoundMatch Then
            ' The new record goes in front of the kept records when the user chose the top;
            ' otherwise it goes after them. Either way Group1 ends with "~".
            My.Settings.Group1 = strData(0) & "|" & strData(1) & "|" & strData(2) & "|" & strData(3) & "|" & strData(4) & "|" & strData(5) & "|" & strData(6) & "|" & strData(7) & "~" & strStorage
        Else
            My.Settings.Group1 = strStorage & strData(0) & "|" & strData(1) & "|" & strData(2) & "|" & strData(3) & "|" & strData(4) & "|" & strData(5) & "|" & strData(6) & "|" & strData(7) & "~"
        End If

        My.Settings.Save()


        ' AccurateTime1 is true only for accuracy indices 0 to 2.
        If Me.cboAccuracy.SelectedIndex < 3 Then
            AccurateTime1 = True
        Else
            AccurateTime1 = False
        End If
        ' cboName2's selection is saved before LoadCombos runs and put back after it. cboName then
        ' selects the place the record was written, first or last.
        cboName.Items.Clear()
        Dim tempName2Index As Integer
        tempName2Index = cboName2.SelectedIndex
        LoadCombos()
        If FoundMatch Then
            cboName.SelectedIndex = 0
        Else
            cboName.SelectedIndex = cboName.Items.Count - 1
        End If
        cboName2.SelectedIndex = tempName2Index

    End Sub

End Class
