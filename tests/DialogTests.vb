Imports System.Reflection
Imports Frm = TaldeRa.frmTaldeRa

''' <summary>The main window's dialogs: frmMessageBox, frmStartup, frmSettings and frmMap.</summary>
<Collection("App")>
Public Class DialogTests

    ''' <summary>
    ''' Main is the program's default main-window instance, the one App.Start waited for. Its
    ''' controls may only be touched inside App.UI, on the program's thread.
    ''' </summary>
    Private Shared ReadOnly Property Main As Frm
        Get
            Return Global.TaldeRa.My.MyProject.Forms.frmTaldeRa
        End Get
    End Property

    ''' <summary>
    ''' Settings is the program's one shared settings object. Every class in the App collection
    ''' shares the running program, so a test that writes it restores it through Reset.
    ''' </summary>
    Private Shared ReadOnly Property Settings As Global.TaldeRa.My.MySettings
        Get
            Return Global.TaldeRa.My.MySettings.Default
        End Get
    End Property

    ''' <summary>Clicks a control that has no PerformClick, as the mouse does.</summary>
    Private Shared Sub Click(ByVal c As Control, Optional ByVal e As EventArgs = Nothing)
        ' IIf returns Object, which becomes the method name here. A MouseEventArgs goes to
        ' OnMouseClick so a handler can read the click position; Nothing or any other argument
        ' goes to OnClick.
        Dim name As String = IIf(TypeOf e Is MouseEventArgs, "OnMouseClick", "OnClick")
        ' OnClick and OnMouseClick are Protected on Control, so they are found with NonPublic Or
        ' Instance and invoked by reflection. That raises the click as the mouse would; a Nothing
        ' argument is passed as EventArgs.Empty.
        GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>Back to the two sample persons, English and the default settings.</summary>
    Private Shared Sub Reset()
        ' The whole reset runs as one call on the program's thread, so no program event sees a
        ' half-restored state.
        App.UI(Sub()
                   ' A stored person is one record of '|'-separated fields ending in '~'. Group1
                   ' is the list behind cboName and Group2 the list behind cboName2.
                   Settings.Group1 = "Barack Obama|4/8/1961|10:00|0|0|150W57|77W10|~"
                   Settings.Group2 = "Michelle Obama|17/1/1964|10:00|0|0|95W11|95W11|~"
                   ' The other tests compare against this exact flag string, so the default must
                   ' stay as written.
                   Settings.SettingsArr = "11111000000"
                   Settings.Language = "en"
                   ' modMideVo keeps a language of its own beside the saved setting, so both are
                   ' set.
                   modMideVo.Language = "en"
                   ' Save comes before ReadSettings so that the program reloads exactly the values
                   ' just stored.
                   Settings.Save()
                   modMideVo.ReadSettings()
                   ' LoadCombos refills both name lists from the groups. Selecting index 0 in each
                   ' then loads the first person of each list into the window.
                   Main.LoadCombos()
                   Main.cboName.SelectedIndex = 0
                   Main.cboName2.SelectedIndex = 0
               End Sub)
    End Sub

    ''' <summary>Adds a person to list 1 with New and Save, answering the top-of-list question.</summary>
    Private Shared Sub AddPerson(ByVal name As String, ByVal button As Integer)
        App.UI(Sub()
                   ' New opens a blank person on side 1 for the name typed next.
                   Main.btnNew.PerformClick()
                   Main.txtName1.Text = name
               End Sub)
        ' Saving a new person asks, in a frmMessageBox, where it goes. Button one puts it at the
        ' top of the list and button two at the bottom, as the next test shows.
        App.Answering(Of frmMessageBox)(Sub() Main.btnSave.PerformClick(),
                                        Sub(f) If button = 1 Then f.btnOne.PerformClick() Else f.btnTwo.PerformClick())
    End Sub

    <Fact>
    Public Sub NewPersonGoesToTheTopOrBottomAsAnswered()
        ' The test resets both before and after, so its result does not depend on which test ran
        ' before.
        Reset()
        AddPerson("Ada Top", 1)
        AddPerson("Ada Bottom", 2)
        App.UI(Sub()
                   ' Trace: the first add gives top person, sample. The second gives top person,
                   ' sample, bottom person. The stored Group1 order follows the list, as the next
                   ' assertion checks.
                   Assert.Equal({"Ada Top", "Barack Obama", "Ada Bottom"}, Main.cboName.Items.Cast(Of String)())
                   Assert.StartsWith("Ada Top|", Settings.Group1)
                   ' After a save the newly saved person stays selected.
                   Assert.Equal("Ada Bottom", Main.cboName.Text)
                   ' The lists are filled again after each save; the progressed years keep theirs.
                   Assert.Equal(131, Main.cboProgressedYear.Items.Count)
                   ' The year text is compared with CStr, so the list holds years as text and
                   ' still selects the current one.
                   Assert.Equal(CStr(Now.Year), Main.cboProgressedYear.Text)
               End Sub)
        Reset()
    End Sub

    <Fact>
    Public Sub DeleteRemovesOnlyThatPersonAndOnlyOnYes()
        Reset()
        ' List 1 is now the added top person followed by the sample person, so index 1 below is
        ' the sample person.
        AddPerson("Ada Top", 1)
        ' Closing the question with the window's X is not a yes, even after an earlier yes.
        App.UI(Sub() Main.cboName.SelectedIndex = 1)
        App.Answering(Of frmMessageBox)(Sub() Main.btnDelete.PerformClick(), Sub(f) f.Close())
        ' Two entries still remain, so the closed question deleted nothing.
        App.UI(Sub() Assert.Equal(2, Main.cboName.Items.Count))
        ' Button one of the delete question is the yes.
        App.Answering(Of frmMessageBox)(Sub() Main.btnDelete.PerformClick(), Sub(f) f.btnOne.PerformClick())
        App.UI(Sub()
                   Assert.Equal({"Ada Top"}, Main.cboName.Items.Cast(Of String)())
                   ' Only list 1 lost its person. List 2, kept in Group2, still holds its own
                   ' sample.
                   Assert.DoesNotContain("Barack", Settings.Group1)
                   Assert.Contains("Michelle Obama", Settings.Group2)
               End Sub)
        Reset()
    End Sub

    <Fact>
    Public Sub AStoredPersonThatCannotBeReadIsDroppedAloneFromItsList()
        Reset()
        ' This well-formed record sits last in both lists. It shows that dropping the bad record
        ' keeps the records after it.
        Dim ada As String = "Ada Top|1/2/1970|10:00|0|0|0E00|0E00|~"
        ' The time field holds "late" where other records have H:MM.
        Dim old As String = "Old Timer|1/1/1950|late|0|0|0E00|0E00|~"
        App.UI(Sub()
                   ' Both lists begin with the unreadable record, so the drop from each list can
                   ' be checked on its own.
                   Settings.Group1 = old & "Barack Obama|4/8/1961|10:00|0|0|150W57|77W10|~" & ada
                   Settings.Group2 = old & "Michelle Obama|17/1/1964|10:00|0|0|95W11|95W11|~" & ada
                   Main.LoadCombos()
                   ' Index 0 of list 2 is the unreadable record. Selecting index 1 avoids reading
                   ' it outside Answering and makes the later pick a real change of selection.
                   Main.cboName2.SelectedIndex = 1
               End Sub)
        ' The time that is no number fails to read; the program says so and goes on.
        App.Answering(Of Form)(Sub() Main.cboName.SelectedIndex = Main.cboName.FindStringExact("Old Timer"), Sub(box) box.Close())
        App.UI(Sub()
                   ' Picking it from list 1 removed it from Group1 alone. Group2 still begins with
                   ' its own copy.
                   Assert.Equal("Barack Obama|4/8/1961|10:00|0|0|150W57|77W10|~" & ada, Settings.Group1)
                   Assert.Equal(old & "Michelle Obama|17/1/1964|10:00|0|0|95W11|95W11|~" & ada, Settings.Group2)
               End Sub)
        ' Answering(Of Form) catches whatever window the program uses to report the failed read.
        App.Answering(Of Form)(Sub() Main.cboName2.SelectedIndex = Main.cboName2.FindStringExact("Old Timer"), Sub(box) box.Close())
        App.UI(Sub()
                   Assert.Equal("Barack Obama|4/8/1961|10:00|0|0|150W57|77W10|~" & ada, Settings.Group1)
                   ' Now both groups are left with only their readable records, in their original
                   ' order.
                   Assert.Equal("Michelle Obama|17/1/1964|10:00|0|0|95W11|95W11|~" & ada, Settings.Group2)
               End Sub)
        Reset()
    End Sub

    <Fact>
    Public Sub FirstStartAsksTheLanguageAndShowsIt()
        Reset()
        ' An empty language makes the next main window that loads ask for one.
        App.UI(Sub() Settings.Language = "")
        Dim second As Frm = Nothing
        App.Answering(Of frmStartup)(Sub()
                                         ' A fresh main window is needed, because the default one
                                         ' has already started. Showing it opens frmStartup
                                         ' modally, which Answering answers.
                                         second = New Frm()
                                         second.Show()
                                     End Sub,
                                     Sub(f)
                                         ' LanguageCodes lines up with the list rows, so IndexOf
                                         ' gives the row for "de".
                                         f.lstLanguage.SelectedIndex = Array.IndexOf(frmStartup.LanguageCodes, "de")
                                         f.btnOK.PerformClick()
                                     End Sub)
        App.UI(Sub()
                   Assert.Equal("de", Settings.Language)
                   ' The new window is already labelled in German, so the choice takes effect
                   ' before that window shows.
                   Assert.Equal("Kompatibilität Software", second.lblMain.Text)
                   ' The extra window is closed on the program's thread. Reset then brings English
                   ' back.
                   second.Close()
               End Sub)
        Reset()
    End Sub

    <Fact>
    Public Sub SettingsChangeOrderDatesAndAspectsAndRecompute()
        Reset()
        ' Unsorted, the added person comes after the sample person, so turning sorting on visibly
        ' changes the order.
        AddPerson("Ada Bottom", 2)
        ' The reading is captured before any settings change, so the later recompute can be
        ' compared with it.
        Dim before As String = App.UI(Function() Main.lblNatalToNatal.Text)
        ' Cancel changes nothing.
        App.Answering(Of frmSettings)(Sub() Main.btnSettings.PerformClick(),
                                      Sub(f)
                                          f.chkSortNames.Checked = True
                                          f.btnCancel.PerformClick()
                                      End Sub)
        ' Cancel left the flag string exactly as Reset set it.
        App.UI(Sub() Assert.Equal("11111000000", Settings.SettingsArr))
        App.Answering(Of frmSettings)(Sub() Main.btnSettings.PerformClick(),
                                      Sub(f)
                                          f.chkSortNames.Checked = True
                                          f.chkMonthFirst.Checked = True
                                          f.chkTrine.Checked = False
                                          f.chkSextile.Checked = False
                                          f.btnOK.PerformClick()
                                      End Sub)
        App.UI(Sub()
                   ' Worked example: starting from 11111000000, the two boxes turned off make two
                   ' 1s become 0. The two turned on make two 0s become 1. Exactly four positions
                   ' change and the other seven stay.
                   Assert.Equal("00111000110", Settings.SettingsArr)
                   ' With sorting on, the new person's name sorts ahead of the sample person's.
                   Assert.Equal({"Ada Bottom", "Barack Obama"}, Main.cboName.Items.Cast(Of String)())
                   ' With month first, the month list is laid out left of the day list.
                   Assert.True(Main.cboBirthMonth.Left < Main.cboBirthDay.Left, "month is not first")
                   ' With trine and sextile off, the natal-to-natal text differs, which shows that
                   ' OK recomputed the reading.
                   Assert.NotEqual(before, Main.lblNatalToNatal.Text)
               End Sub)
        Reset()
    End Sub

    <Fact>
    Public Sub EastLongitudesReadTheSameInAnotherLanguage()
        Reset()
        ' The reading opens the aspects panel, gathers every digit run from both chart texts, and
        ' closes the panel again. Only digits are kept, so translated planet and sign names do not
        ' affect the comparison.
        Dim reading = Function()
                          Main.cboName.SelectedIndex = Main.cboName.FindStringExact("Ada East")
                          Main.btnAspects.PerformClick()
                          ' Regex.Matches joins each Match's text, so positions is the
                          ' space-separated list of numbers shown in both charts.
                          Dim positions = String.Join(" ", Text.RegularExpressions.Regex.Matches(Main.txtChart1.Text & Main.txtChart2.Text, "\d+").Cast(Of Text.RegularExpressions.Match)())
                          Main.btnAspects.PerformClick()
                          Return Main.lblNatalToNatal.Text & " " & Main.lblNatalToProgressed.Text & " " & positions
                      End Function
        Dim english As String = App.UI(Function()
                                           ' A record with an East (E) longitude is appended.
                                           ' ReadSettings and LoadCombos must follow so that the
                                           ' new record appears in list 1.
                                           Settings.Group1 &= "Ada East|12/3/1990|2:30|0|0|120E25|120E25|~"
                                           modMideVo.ReadSettings()
                                           Main.LoadCombos()
                                           ' List 2 is fixed to its first entry, so both readings
                                           ' pair the same two persons.
                                           Main.cboName2.SelectedIndex = 0
                                           Return reading()
                                       End Function)
        App.Answering(Of frmSettings)(Sub() Main.btnSettings.PerformClick(),
                                      Sub(f)
                                          ' Switching the language through frmSettings relabels
                                          ' the window before the second reading.
                                          f.cboLanguage.SelectedIndex = Array.IndexOf(frmStartup.LanguageCodes, "de")
                                          f.btnOK.PerformClick()
                                      End Sub)
        App.UI(Sub()
                   ' The readings and positions match the English ones. So the stored E is read
                   ' the same way whatever word the window shows for East.
                   Assert.Equal(english, reading())
                   ' The window's east/west list shows the German word for East.
                   Assert.Equal("Osten", Main.cboBirthEastWest.Text)
               End Sub)
        Reset()
    End Sub

    <Fact>
    Public Sub MapClickSetsTheChosenPersonsPlaceAndSaveKeepsIt()
        Reset()
        App.UI(Sub()
                   ' The ellipsis image beside side 2's longitude opens frmMap for that person.
                   ' With no mouse arguments, Click goes through OnClick.
                   Click(Main.imgEllipsesBL2)
                   ' The reading is recomputed while the map is open; the map keeps its person.
                   Main.OK()
                   ' Single fails if the click opened no map or more than one.
                   Dim map As frmMap = Application.OpenForms.OfType(Of frmMap)().Single()
                   ' The assertions fix the map's scale. A click three quarters of the way across
                   ' sets 90 degrees, with direction index 0 (East).
                   Click(map.picMap, New MouseEventArgs(MouseButtons.Left, 1, map.picMap.ClientSize.Width * 3 \ 4, 10, 0))
                   Assert.Equal(90, Main.cboBirthLongitudeDegrees2.SelectedIndex)
                   Assert.Equal(0, Main.cboBirthEastWest2.SelectedIndex)
                   ' The summary label is built from the longitude caption, the degrees, the shown
                   ' direction word and the minutes "00".
                   Assert.Equal(Main.lblBLongitude2.Text & ": 90 " & Main.cboBirthEastWest2.Text & " 00", Main.lblLongitude2.Text)
                   ' Edit, then Save on side 2, stores the new place into Group2.
                   Main.btnEdit2.PerformClick()
                   Main.btnSave2.PerformClick()
                   Assert.Contains("|90E00|", Settings.Group2)
                   ' Group1's person keeps its stored longitude, so the map changed only the
                   ' person it was opened for.
                   Assert.Contains("|150W57|", Settings.Group1)
                   ' The left edge is as far West as the lists go.
                   Click(Main.imgEllipsesBL2)
                   Dim edge As frmMap = Application.OpenForms.OfType(Of frmMap)().Single()
                   ' The same map click at x = 0, the picture's left edge.
                   Click(edge.picMap, New MouseEventArgs(MouseButtons.Left, 1, 0, 10, 0))
                   ' The lists' westmost entry: degrees index 179, minutes index 59, direction
                   ' index 1 (West).
                   Assert.Equal({179, 59, 1}, {Main.cboBirthLongitudeDegrees2.SelectedIndex, Main.cboBirthLongitudeMinutes2.SelectedIndex, Main.cboBirthEastWest2.SelectedIndex})
               End Sub)
        Reset()
    End Sub
End Class
