' Stores the second person's birth details in the Group2 setting and fills the two chart boxes
' that compare two people. SaveDefaults2 reads the second set of controls, removes any earlier
' record with the same name from Group2, and writes the new record first or last. It then saves
' the settings and reloads the name lists. OK calls ReadDefaults and ReadDefaults2 with the two
' selected names, may run ProcessBirthChart, and shows chart strings from modMideVo under
' language-specific headings. Much of the state is shared through modMideVo: the language, the
' dialog captions and result, the date and time strings and the chart text.
Partial Public Class frmTaldeRa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one record from the second person's controls and merges it into Group2, so the record
    ''' for a name appears only once. It keeps the current selection in cboName and selects the
    ''' saved name in cboName2.
    ''' </summary>
    Public Sub SaveDefaults2()

        Dim MoreNames1 As String, AlreadySaved As Boolean
        Dim Bits As Array, AllBirths() As String, AnotherStore As String
        Dim strMsg2, y, FindNextName As String
        MoreNames1 = My.Settings.Group1

        ' Sets the question and both button captions from the program's own language codes. Some
        ' of these, such as "se", "dk", "cz", "jp" and "kr", are not the ISO codes for those
        ' languages.
        Select Case modMideVo.Language
            Case Is = "en"
                strMsg = "Save " & cboName2.Text & " at the top of the second list?"
                modMideVo.ButtonMsg1 = "Yes"
                modMideVo.ButtonMsg2 = "No"
            Case Is = "de"
                strMsg = "Sparen " & cboName2.Text & " an der Spitze der zweiten Liste?"
                modMideVo.ButtonMsg1 = "Ja"
                modMideVo.ButtonMsg2 = "Nein"
            Case Is = "nl"
                strMsg = "Besparen " & cboName2.Text & " aan de top van de tweede lijst?"
                modMideVo.ButtonMsg1 = "Ja"
                modMideVo.ButtonMsg2 = "Nee"
            Case Is = "fr"
                strMsg = "Enregistrer " & cboName2.Text & " au sommet de la deuxième liste?"
                modMideVo.ButtonMsg1 = "Oui"
                modMideVo.ButtonMsg2 = "Non"
            Case Is = "it"
                strMsg = "Salvare " & cboName2.Text & " in cima alla seconda lista?"
                modMideVo.ButtonMsg1 = "Si"
                modMideVo.ButtonMsg2 = "No"
            Case Is = "no"
                strMsg = "Lagre " & cboName2.Text & " øverst på den andre listen?"
                modMideVo.ButtonMsg1 = "Ja"
                modMideVo.ButtonMsg2 = "Ingen"
            Case Is = "se"
                strMsg = "Spara " & cboName2.Text & " vid toppen av den andra listan?"
                modMideVo.ButtonMsg1 = "Ja"
                modMideVo.ButtonMsg2 = "Ingen"
            Case Is = "fi"
                strMsg = "Tallenna " & cboName2.Text & " yläosassa toisen listan?"
                modMideVo.ButtonMsg1 = "Kyllä"
                modMideVo.ButtonMsg2 = "Ei"
            Case Is = "dk"
                strMsg = "Gem " & cboName2.Text & " øverst på den anden liste?"
                modMideVo.ButtonMsg1 = "Ja"
                modMideVo.ButtonMsg2 = "Ingen"
            Case Is = "cz"
                strMsg = "Uložit " & cboName2.Text & " v horní části druhého seznamu?"
                modMideVo.ButtonMsg1 = "Ano"
                modMideVo.ButtonMsg2 = "Ne"
            Case Is = "ru"
                strMsg = "экономить " & cboName2.Text & " в верхней части второй список?"
                modMideVo.ButtonMsg1 = "да"
                modMideVo.ButtonMsg2 = "нет"
            Case Is = "pt"
                strMsg = "Salvar " & cboName2.Text & " no topo da lista de segunda?"
                modMideVo.ButtonMsg1 = "Sim"
                modMideVo.ButtonMsg2 = "Não"
            Case Is = "es"
                strMsg = "Ahorrar " & cboName2.Text & " en la parte superior de la segunda lista?"
                modMideVo.ButtonMsg1 = "Sí"
                modMideVo.ButtonMsg2 = "No"
            Case Is = "hi"
                strMsg = "बचाना " & cboName2.Text & " दूसरी सूची के शीर्ष पर?"
                modMideVo.ButtonMsg1 = "हां"
                modMideVo.ButtonMsg2 = "नहीं"
            Case Is = "ml"
                strMsg = "Simpan " & cboName2.Text & " di bahagian atas senarai kedua?"
                modMideVo.ButtonMsg1 = "Ya"
                modMideVo.ButtonMsg2 = "No"
            Case Is = "cn"
                strMsg = "保存 " & cboName2.Text & " 在第二个列表的顶部？"
                modMideVo.ButtonMsg1 = "是"
                modMideVo.ButtonMsg2 = "无"
            Case Is = "jp"
                strMsg = "保存 " & cboName2.Text & " 番目のリストの上部にある？"
                modMideVo.ButtonMsg1 = "はい"
                modMideVo.ButtonMsg2 = "なし"
            Case Is = "gr"
                strMsg = "Αποθήκευση " & cboName2.Text & "στην κορυφή του δεύτερου καταλόγου;"
                modMideVo.ButtonMsg1 = "ναί"
                modMideVo.ButtonMsg2 = " όχι"
            Case Is = "ar"
                strMsg = "حفظ في أعلى القائمة الثانية؟"
                modMideVo.ButtonMsg1 = "نعم"
                modMideVo.ButtonMsg2 = "لا"
            Case Is = "ur"
                strMsg = "دوسری فہرست میں سب سے اوپر میں محفوظ کریں؟"
                modMideVo.ButtonMsg1 = "جی ہاں"
                modMideVo.ButtonMsg2 = "نہیں"
            Case Is = "bn"
                strMsg = "সংরক্ষণ " & cboName2.Text & "দ্বিতীয় তালিকার শীর্ষে?"
                modMideVo.ButtonMsg1 = "হ্যাঁ"
                modMideVo.ButtonMsg2 = "না"
            Case Is = "pl"
                strMsg = "Zaoszczędzić " & cboName2.Text & " na początku drugiej listy?"
                modMideVo.ButtonMsg1 = "Tak"
                modMideVo.ButtonMsg2 = "Nie"
            Case Is = "hu"
                strMsg = "Kivéve " & cboName2.Text & " tetején a második lista?"
                modMideVo.ButtonMsg1 = "Igen"
                modMideVo.ButtonMsg2 = "Nincs"
            Case Is = "ro"
                strMsg = "Salva " & cboName2.Text & " la partea de sus a doua listă?"
                modMideVo.ButtonMsg1 = "Da"
                modMideVo.ButtonMsg2 = "Nu"
            Case Is = "bg"
                strMsg = "Запиши " & cboName2.Text & " на върха на втория списък?"
                modMideVo.ButtonMsg1 = "да"
                modMideVo.ButtonMsg2 = "не"
            Case Is = "kr"
                strMsg = "저장 " & cboName2.Text & " 두 번째 목록의 맨 위에?"
                modMideVo.ButtonMsg1 = "예"
                modMideVo.ButtonMsg2 = "아니"
            ' Only the message is set here, so the button captions keep whatever modMideVo
            ' already holds.
            Case Else
                strMsg = "Save " & cboName2.Text & " at the top of the second list?"
        End Select
        ' The question is asked only when SortNames is 0 and cboName2 holds more than one name. In
        ' every other case the record is appended at the end of the list.
        If modMideVo.SortNames = 0 Then
            If cboName2.Items.Count > 1 Then
                Dim Dialog As New frmMessageBox()
                Dialog.lblMessage.Text = modMideVo.strMsg
                Dialog.btnOne.Text = modMideVo.ButtonMsg1
                Dialog.btnTwo.Text = modMideVo.ButtonMsg2
                Dialog.ShowDialog()

                ' A result of 1 means the first button was clicked. The record then goes to the
                ' top and LastIndex is reset to 0.
                If modMideVo.LastButtonClicked = 1 Then
                    AlreadySaved = True
                    modMideVo.LastIndex = 0
                Else
                    AlreadySaved = False
                End If
            Else
                AlreadySaved = False
            End If
        Else
            AlreadySaved = False
        End If
        ' Builds day/month/year from the month's position in its list. For example, day "5", March
        ' (index 2) and year "1980" give "5/3/1980". Trim removes the leading space that Str puts
        ' before positive numbers.
        modMideVo.strBirthDate2 = Trim(cboBirthDay2.Text) & "/" & Trim(Str(cboBirthMonth2.SelectedIndex + 1)) & "/" & Trim(cboBirthYear2.Text)

        If chkAdvanced2.Checked = False Then
            ' Without advanced settings, a fixed time of "11:00" is stored.
            modMideVo.strBirthTime2 = "11:00"
        Else
            If cboBirthAMPM2.Text = "AM" Then
                ' In the AM branch, Mod 12 turns an hour of 12 into 0, so 12 and 30 give "0:30".
                ' CDbl raises an error if the hour text is not numeric.
                modMideVo.strBirthTime2 = Trim(Str(Int(CDbl(cboBirthHours2.Text)) Mod 12)) & ":" & Trim(cboBirthMinutes2.Text)
            Else
                ' PM adds 12 to the hour, and an hour of 12 counts as 0. For example, 3 and 45 give
                ' "15:45", and 12 PM gives "12:45".
                modMideVo.strBirthTime2 = Trim(Str(Int(CDbl(cboBirthHours2.Text)) Mod 12 + 12)) & ":" & Trim(cboBirthMinutes2.Text)
            End If

            ' Appends ".0" to a time that has neither a colon nor a dot.
            If InStr(modMideVo.strBirthTime2, ":") = 0 And InStr(modMideVo.strBirthTime2, ".") = 0 Then
                modMideVo.strBirthTime2 = modMideVo.strBirthTime2 & ".0"
            End If
        End If

        Dim SaveBirthData2(0) As Object

        ' ReDim gives eight slots, 0 to 7. Slot 7 is never assigned, so it joins as an empty
        ' field. Each record therefore has eight fields separated by seven bars.
        ReDim SaveBirthData2(7)

        ' Group2 holds records separated by "~", and each record's fields are separated by "|".
        ' Because every record ends with "~", the last element after Split is empty.
        Bits = Split(My.Settings.Group2, "~")

        Dim WhichEntry As Integer, z As Array
        WhichEntry = 0
        z = Split(Bits(0), "|")
        AnotherStore = ""
        ' Copies every earlier record except one whose name matches cboName2.Text into
        ' AnotherStore, so a re-saved name is not duplicated. The walk stops at the empty element
        ' after the final "~" or after as many records as cboName2 has items. For example,
        ' "Ann|…~Bob|…~" saved again as Bob leaves "Ann|…~".
        While z(0) <> "" And WhichEntry < cboName2.Items.Count
            If z(0) <> cboName2.Text Then
                AnotherStore = AnotherStore & Bits(WhichEntry) & "~"
            End If
            WhichEntry = WhichEntry + 1
            z = Split(Bits(WhichEntry), "|")
        End While
        SaveBirthData2(0) = cboName2.Text
        SaveBirthData2(1) = modMideVo.strBirthDate2
        SaveBirthData2(2) = modMideVo.strBirthTime2

        ' Without advanced settings, the record stores accuracy "6" and daylight saving "0".
        If chkAdvanced2.Checked = False Then
            SaveBirthData2(3) = "6"
            SaveBirthData2(4) = "0"
        Else
            SaveBirthData2(3) = CStr(cboAccuracy2.SelectedIndex)
            SaveBirthData2(4) = CStr(cboDaylightSavings2.SelectedIndex)
        End If
        ' Longitude is stored as degrees, then E or W, then minutes. For example, 74 degrees 0
        ' minutes west gives "74W0". Index 0 of the east/west list means east.
        If cboBirthEastWest2.SelectedIndex = 0 Then
            SaveBirthData2(5) = Trim(cboBirthLongitudeDegrees2.Text) & "E" & Trim(cboBirthLongitudeMinutes2.Text)
        Else
            SaveBirthData2(5) = Trim(cboBirthLongitudeDegrees2.Text) & "W" & Trim(cboBirthLongitudeMinutes2.Text)
        End If
        ' Without advanced settings, the current longitude is a copy of the birth longitude.
        If chkAdvanced2.Checked = False Then
            SaveBirthData2(6) = SaveBirthData2(5)
        Else

            If cboCurrentEastWest2.SelectedIndex = 0 Then
                SaveBirthData2(6) = Trim(cboCurrentLongitudeDegrees2.Text) & "E" & Trim(cboCurrentLongitudeMinutes2.Text)
            Else
                SaveBirthData2(6) = Trim(cboCurrentLongitudeDegrees2.Text) & "W" & Trim(cboCurrentLongitudeMinutes2.Text)
            End If

        End If


        ' Yes puts the new record before all the others.
        If AlreadySaved = True Then
            My.Settings.Group2 = SaveBirthData2(0) & "|" & SaveBirthData2(1) & "|" & SaveBirthData2(2) & "|" & SaveBirthData2(3) & "|" & SaveBirthData2(4) & "|" & SaveBirthData2(5) & "|" & SaveBirthData2(6) & "|" & SaveBirthData2(7) & "~" & AnotherStore

        Else

            ' Otherwise the new record is appended after the kept records and keeps the trailing
            ' "~" that the walk above depends on.
            My.Settings.Group2 = AnotherStore & SaveBirthData2(0) & "|" & SaveBirthData2(1) & "|" & SaveBirthData2(2) & "|" & SaveBirthData2(3) & "|" & SaveBirthData2(4) & "|" & SaveBirthData2(5) & "|" & SaveBirthData2(6) & "|" & SaveBirthData2(7) & "~"

        End If

        ' Saving here makes the change persist. The name lists are then rebuilt from the saved
        ' Group2.
        My.Settings.Save()

        ' Accuracy indexes 0 to 2 count as an accurate birth time. Index 3 and above do not.
        If cboAccuracy2.SelectedIndex < 3 Then
            modMideVo.AccurateTime2 = True
        Else
            modMideVo.AccurateTime2 = False
        End If

        ' The first name list's selection is saved before the lists are reloaded and set again
        ' afterwards. Setting it can raise cboName_SelectedIndexChanged, which runs OK.
        Dim aa As Integer
        aa = cboName.SelectedIndex
        cboName2.Items.Clear()
        LoadCombos()
        ' Selects the saved record where it was placed: first if moved to the top, otherwise last.
        If AlreadySaved = True Then
            cboName2.SelectedIndex = 0
        Else
            cboName2.SelectedIndex = cboName2.Items.Count - 1
        End If
        cboName.SelectedIndex = aa

    End Sub

    ''' <summary>
    ''' Shows the exception's type, message and stack trace in one error box.
    ''' </summary>
    Private Sub DisplayError(ByVal ex As System.Exception)
        ' Display the exception message.
        MessageBox.Show(ex.GetType().ToString() & vbCrLf & vbCrLf _
            & ex.Message & vbCrLf & vbCrLf & ex.StackTrace, _
            "Error", MessageBoxButtons.OK, _
            MessageBoxIcon.Error)


    End Sub

    ''' <summary>
    ''' Sets FindBest to "L" only for this call, so OK runs ProcessBirthChart even when both names
    ''' are the same. FindBest is cleared again afterwards.
    ''' </summary>
    Public Sub cboName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboName.SelectedIndexChanged

        FindBest = "L"
        OK()
        FindBest = ""
        btnLoveDays.Focus()
    End Sub


    Public Sub OK()
        ' Sets the thread's culture to en-US so that later parsing and formatting of numbers and
        ' dates use that culture.
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US", False)
        Dim en_US As New System.Globalization.CultureInfo("en-US", False)
        en_US.DateTimeFormat.ShortDatePattern = "MM/dd/yy"
        modMideVo.ShowCross = False
        modMideVo.ShowJackpot1 = False
        modMideVo.ShowJackpot2 = False
        imgJackpot.Visible = False
        ' Clears the cross and jackpot flags, hides the jackpot image, and resets the good and bad
        ' totals and the sign rating to 100 before any new result is worked out.
        modMideVo.TotalGood = 0 : modMideVo.TotalBad = 0 : modMideVo.SignRating = 100
        ' Nothing is read or processed unless both names are filled in. The labels and chart boxes
        ' below are refreshed anyway.
        If cboName.Text <> "" And cboName2.Text <> "" Then
            modMideVo.ForceProcess = False

            With cboName
                ReadDefaults(.Text)
            End With
            With cboName2
                ReadDefaults2(.Text)
            End With

            ' The chart is processed when FindBest is "L" or when the two names differ, so
            ' choosing the same name in both lists skips processing unless the call came from
            ' cboName.
            If FindBest = "L" Or cboName.Text <> cboName2.Text Then
                ProcessBirthChart()
            End If
        End If
        ' From here on, any runtime error is skipped and the next statement runs.
        On Error Resume Next
        Dim Chart1, Chart2 As String
        Chart1 = "Natal"
        Chart2 = "Progressed"
        ' Chart1 labels a natal chart and Chart2 a progressed chart. Unknown codes fall back to
        ' the English labels.
        Select Case modMideVo.Language
            Case Is = "en"
                Chart1 = "Natal"
                Chart2 = "Progressed"
            Case Is = "de"
                Chart1 = "Geburts"
                Chart2 = "Progressive"
            Case Is = "fr"
                Chart1 = "Natal"
                Chart2 = "Progressé"
            Case Is = "it"
                Chart1 = "Natale"
                Chart2 = "Progredito"
            Case Is = "no"
                Chart1 = "Fødsel"
                Chart2 = "Progressive"
            Case Is = "se"
                Chart1 = "Födelse"
                Chart2 = "Progredierade"
            Case Is = "fi"
                Chart1 = "Syntymä"
                Chart2 = "Progressio"
            Case Is = "dk"
                Chart1 = "Fødsels"
                Chart2 = "Skred"
            Case Is = "cz"
                Chart1 = "Narození"
                Chart2 = "Progression"
            Case Is = "nl"
                Chart1 = "Geboorte"
                Chart2 = "Progressieve"
            Case Is = "ru"
                Chart1 = "Pождение"
                Chart2 = "Прогрессии"
            Case Is = "pt"
                Chart1 = "Natal"
                Chart2 = "Progredido"
            Case Is = "es"
                Chart1 = "Natal"
                Chart2 = "Progresado"
            Case Is = "hi"
                Chart1 = "जन्म का"
                Chart2 = "आगे बढ़े"
            Case Is = "ml"
                Chart1 = "Lahir"
                Chart2 = "Kemajuan"
            Case Is = "cn"
                Chart1 = "出生"
                Chart2 = "进展"
            Case Is = "jp"
                Chart1 = "ナタール"
                Chart2 = "進行"
            Case Is = "gr"
                Chart1 = "Natal"
                Chart2 = "προχωρήσει"
            Case Is = "ar"
                Chart1 = "الميلاد"
                Chart2 = "تقدم"
            Case Is = "ur"
                Chart1 = "پیدائش"
                Chart2 = "ترقی"
            Case Is = "bn"
                Chart1 = "জন্ম"
                Chart2 = "অগ্রগতির"
            Case Is = "pl"
                Chart1 = "Natal"
                Chart2 = "Postęp"
            Case Is = "hu"
                Chart1 = "Születés"
                Chart2 = "Haladt"
            Case Is = "ro"
                Chart1 = "Natal"
                Chart2 = "Progresat"
            Case Is = "bg"
                Chart1 = "Natal"
                Chart2 = "прогресира"
            Case Is = "kr"
                Chart1 = "나탈"
                Chart2 = "진행"
            Case Else
                Chart1 = "Natal"
                Chart2 = "Progressed"
        End Select
        ' When MMDD is True the labels show month before day. Otherwise they show day before
        ' month.
        If modMideVo.MMDD = True Then
            lblBirth1.Text = cboBirthMonth.Text & " " & cboBirthDay.Text & " " & cboBirthYear.Text
            lblBirth2.Text = cboBirthMonth2.Text & " " & cboBirthDay2.Text & " " & cboBirthYear2.Text
        Else
            lblBirth1.Text = cboBirthDay.Text & " " & cboBirthMonth.Text & " " & cboBirthYear.Text
            lblBirth2.Text = cboBirthDay2.Text & " " & cboBirthMonth2.Text & " " & cboBirthYear2.Text
        End If
        ' Each option pairs stored chart strings for the two boxes. Natal to natal uses
        ' strStoreChart1 and strStoreChart11, natal to progressed uses strStoreChart1 and
        ' strStoreChart22, and progressed to natal uses strStoreChart33 and strStoreChart3. Each
        ' box starts with its description and heading line.
        If optNatalToNatal.Checked Then
            txtChart1.Text = modMideVo.ChartDesc & Chart1 & ChrW(13) & ChrW(10) & modMideVo.strStoreChart1
            txtChart2.Text = modMideVo.ChartDesc2 & Chart1 & ChrW(13) & ChrW(10) & modMideVo.strStoreChart11

        ElseIf optNatalToProgressed.Checked Then
            txtChart1.Text = modMideVo.ChartDesc & Chart1 & ChrW(13) & ChrW(10) & modMideVo.strStoreChart1
            ' If the natal chart text is shorter than 10 characters, a message box reports that
            ' there is no natal chart. The text is still shown.
            If modMideVo.strStoreChart1.Length < 10 Then MsgBox("no natal chart")
            txtChart2.Text = modMideVo.ChartDesc2 & Chart2 & ChrW(13) & ChrW(10) & modMideVo.strStoreChart22
        ElseIf optProgressedToNatal.Checked Then
            ' In this option the first box shows the progressed chart and the second box shows the
            ' natal chart.
            txtChart1.Text = modMideVo.ChartDesc & Chart2 & ChrW(13) & ChrW(10) & modMideVo.strStoreChart33
            If modMideVo.strStoreChart1.Length < 10 Then

            End If
            txtChart2.Text = modMideVo.ChartDesc2 & Chart1 & ChrW(13) & ChrW(10) & modMideVo.strStoreChart3

        End If
    End Sub

End Class
