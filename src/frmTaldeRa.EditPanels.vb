' Handles the clicks and checkbox changes on the main form that open and close the person edit
' panels and the details panel, show the map picker, and open web reports for the two selected
' names. The handlers share state through form-level values. Editing tells btnSave whether
' txtName1 holds an existing entry or a new one. ThisPerson and CalculateGMT are set before the
' map form opens. Advanced and My.Settings.SpareC keep the advanced view choice. The person panels
' overlap, so each opening handler brings its panel to the front and hides the other person's
' panel.
Partial Public Class frmTaldeRa
    Inherits System.Windows.Forms.Form

    Private Sub btnSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSettings.Click

        Dim frmSettings As New frmSettings
        Dim origlang As String
        ' Keeps the language from before the modal dialog so that a change made inside the dialog
        ' can be detected after it closes.
        origlang = Language

        frmSettings.ShowDialog()

        ' A SortNames value of 1 sorts both name lists. Any other value leaves them in the order
        ' the names were added.
        If SortNames = 1 Then
            cboName.Sorted = True
            cboName2.Sorted = True
        Else
            cboName.Sorted = False
            cboName2.Sorted = False
        End If

        ' Descriptions are reloaded only when the dialog actually changed the language.
        If Not origlang = Language Then
            LoadDescriptions(Language)
        End If

        ReadSettings()

        ' The lists are rebuilt after the settings are reread, and then both selections go back to
        ' the first entry. Setting SelectedIndex to 0 requires each list to hold at least one
        ' name, because an empty ComboBox throws an exception here.
        LoadCombos()
        cboName.SelectedIndex = 0
        cboName2.SelectedIndex = 0

    End Sub

    Private Sub lblDetailsClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDetailsClose.Click

        ' Acts only while the details panel is showing. Both edit panels are pushed back and
        ' hidden along with it, and AspectsVisible is cleared to match.
        If pnlDetails.Visible = True Then
            pnlEdit.SendToBack()
            pnlEdit2.SendToBack()
            pnlEdit.Visible = False
            pnlEdit2.Visible = False
            pnlDetails.Visible = False
            AspectsVisible = False

        End If

    End Sub

    ''' <summary>
    ''' Opens the site's home page in the default browser.
    ''' </summary>
    Private Sub lblVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblVersion.Click

        Process.Start("http://www.midevo.example")

    End Sub

    Private Sub lblUrl_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblUrl.Click

        Process.Start("http://www.midevo.example")

    End Sub

    ''' <summary>
    ''' Builds the report address from the two escaped names joined by tildes, then a mode code
    ''' picked by the radio buttons. The code is nn with an empty year field for natal to natal, np
    ''' for natal to progressed, and pn otherwise; np and pn carry the progressed year. Escaping
    ''' keeps spaces in a name from breaking the address, so "Ann Lee" becomes Ann%20Lee.
    ''' </summary>
    Private Sub lblDetailsHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDetailsHelp.Click

        If optNatalToNatal.Checked = True Then
            Process.Start("http://www.midevo.example/aspect.php?a=" & Uri.EscapeDataString(cboName.Text) & "~" & Uri.EscapeDataString(cboName2.Text) & "~nn~~" & gUrl1)

        ElseIf optNatalToProgressed.Checked = True Then
            Process.Start("http://www.midevo.example/aspect.php?a=" & Uri.EscapeDataString(cboName.Text) & "~" & Uri.EscapeDataString(cboName2.Text) & "~np~" & cboProgressedYear.Text & "~" & gUrl2)

        Else
            Process.Start("http://www.midevo.example/aspect.php?a=" & Uri.EscapeDataString(cboName.Text) & "~" & Uri.EscapeDataString(cboName2.Text) & "~pn~" & cboProgressedYear.Text & "~" & gUrl3)

        End If
    End Sub

    Private Sub chkAdvanced_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        If chkAdvanced.Checked = True Then
            pnlSimple1.Height = 290
            pnlSimple1.Top = 260

            ' save advanced flag
            My.Settings.SpareC = "1"
            My.Settings.Save()

        Else
            pnlSimple1.Height = 180
            pnlSimple1.Top = 100

            My.Settings.SpareC = "0"
            My.Settings.Save()
        End If

    End Sub

    Private Sub btnLongitude1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ThisPerson = 1
        CalculateGMT = True

        Dim frmMap As New frmMap
        frmMap.Text = "Click on the map where you were born"

        frmMap.Show()

    End Sub

    ''' <summary>
    ''' Works as a toggle: a click while person 1's panel is visible closes it. Otherwise it opens
    ''' the panel in edit mode and hides the simple aspects block in advanced view. It also hides
    ''' person 2's panel and copies the selected name into a locked text box, so the entry being
    ''' edited cannot be renamed.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click

        ' Set before either branch so that the next btnSave updates the selected entry instead of
        ' adding a new one.
        Editing = True
        If pnlPerson1.Visible = True Then
            pnlPerson1.Visible = False
            pnlEdit.SendToBack()

        Else

            pnlEdit.BringToFront()

            pnlEdit.Top = 268
            pnlEdit.Visible = True

            If chkAdvanced.Checked = True Then
                pnlSimple11.Visible = False
            Else
                pnlSimple11.Visible = True
            End If

            pnlPerson2.Visible = False
            pnlPerson1.Visible = True
            Me.txtName1.Text = Me.cboName.Text
            Me.txtName1.Enabled = False

            Me.cboBirthDay.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Same toggle as btnEdit_Click, for the second person and without the advanced view
    ''' adjustment.
    ''' </summary>
    Private Sub btnEdit2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit2.Click

        Editing = True
        If pnlPerson2.Visible = True Then
            pnlPerson2.Visible = False
            pnlEdit2.SendToBack()

        Else
            pnlEdit2.BringToFront()

            pnlEdit2.Top = 268
            pnlEdit2.Visible = True
            pnlPerson1.Visible = False
            pnlPerson2.Visible = True
            Me.txtName2.Text = Me.cboName2.Text
            Me.txtName2.Enabled = False

            Me.cboBirthDay2.Focus()
        End If

    End Sub

    Private Sub lblCloseEdit1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCloseEdit1.Click
        Me.pnlPerson1.Visible = False
        pnlEdit.SendToBack()
    End Sub

    Private Sub lblCloseEdit2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCloseEdit2.Click
        Me.pnlPerson2.Visible = False
        pnlEdit2.SendToBack()
    End Sub

    Private Sub btnSave_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' When editing, the selected index is remembered. When adding, an empty name is rejected
        ' and the new name is appended. Items.Add returns the new item's position, and with
        ' sorting on that is where the sorted list placed it, not necessarily the end.
        If Editing = True Then
            LastIndex = Me.cboName.SelectedIndex
        Else

            If txtName1.Text = "" Then
                MsgBox("Please enter the name of the person")
                Exit Sub
            End If

            LastIndex = cboName.Items.Add(txtName1.Text)

            cboName.SelectedIndex = LastIndex
        End If

        Call SaveDefaults()


        ' FindBest holds "L" only around the OK call and is cleared straight after it.
        FindBest = "L"

        pnlPerson1.Visible = False
        Call OK()
        FindBest = ""

        ' Errors from here on are ignored, so if restoring LastIndex fails, for example because
        ' the list now has fewer entries, the panel still closes.
        On Error Resume Next
        cboName.SelectedIndex = LastIndex
        pnlPerson1.Visible = False
        pnlEdit.SendToBack()

    End Sub

    Private Sub btnCancel1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel1.Click
        Me.pnlPerson1.Visible = False
        pnlEdit.SendToBack()
    End Sub

    Private Sub btnCancel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel2.Click
        Me.pnlPerson2.Visible = False
        Me.pnlEdit2.SendToBack()
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ' A count of 75 or more stops the panel from opening at all.
        If cboName.Items.Count >= 75 Then
            MsgBox("75 names maximum! Please delete some to add new ones.")
            Exit Sub
        End If


        ' Editing set to False makes btnSave add txtName1 as a new entry. Unlike btnEdit_Click,
        ' this clears and unlocks the name box.
        Editing = False
        If pnlPerson1.Visible = True Then
            pnlPerson1.Visible = False
            pnlEdit.SendToBack()
        Else
            pnlEdit.BringToFront()

            pnlEdit.Top = 267
            pnlEdit.Visible = True
            pnlPerson2.Visible = False
            pnlPerson1.Visible = True
            Me.txtName1.Text = ""
            Me.txtName1.Enabled = True
            Me.txtName1.Focus()

        End If

    End Sub

    Private Sub imgEllipsesBL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgEllipsesBL.Click

        ' person 1 birth location

        ThisPerson = 1
        ' Birth location pickers set CalculateGMT to True and current location pickers set it to
        ' False. Together with ThisPerson, the value stays in shared state for the map form, which
        ' is shown non-modally, so this handler returns at once.
        CalculateGMT = True

        Dim frmMap As New frmMap
        frmMap.Text = "Click on the map where you were born"

        frmMap.Show()

    End Sub

    Private Sub imgEllipsesCL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgEllipsesCL.Click

        ' person 1 current location

        ThisPerson = 1
        CalculateGMT = False

        Dim frmMap As New frmMap
        frmMap.Text = "Click on the map where you currently reside"

        frmMap.Show()

    End Sub

    Private Sub imgEllipsesBL2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgEllipsesBL2.Click

        ' person 2 birth location

        ThisPerson = 2
        CalculateGMT = True

        Dim frmMap As New frmMap

        frmMap.Show()

    End Sub

    Private Sub imgEllipsesCL2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgEllipsesCL2.Click

        ' person 2 current location

        ThisPerson = 2
        CalculateGMT = False

        Dim frmMap As New frmMap

        frmMap.Show()

    End Sub

    Public Sub EnableDoubleBuffering()
        ' Turns on painting to an off-screen buffer so that redrawing the overlapping panels does
        ' not flicker. UpdateStyles applies the new style bits to the window that already exists.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.DoubleBuffer, True)
        Me.UpdateStyles()
    End Sub

    Private Sub btnLongitude1_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLongitude1.Click

        ' Same person 1 birth location picker as imgEllipsesBL_Click, reached from a button.
        ThisPerson = 1
        CalculateGMT = True

        Dim frmMap As New frmMap
        frmMap.Text = "Click on the map where you were born"

        frmMap.Show()

    End Sub

    Private Sub btnLongitude2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLongitude2.Click

        ' Birth location picker for person 2, with the same caption as person 1's.
        ThisPerson = 2
        CalculateGMT = True

        Dim frmMap As New frmMap
        frmMap.Text = "Click on the map where you were born"

        frmMap.Show()

    End Sub

    Private Sub chkAdvanced_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAdvanced.CheckedChanged
        ' Advanced view stores SpareC as "1", and simple view stores an empty string. Each change
        ' is saved at once so the choice lasts across restarts, and pnlSimple11 is visible only in
        ' simple view.
        If Me.chkAdvanced.Checked = True Then

            Advanced = True

            ' save advanced flag
            My.Settings.SpareC = "1"
            My.Settings.Save()


            ' UPDATE SIMPLE ASPECTS
            pnlSimple11.Visible = False
        Else
            Advanced = False

            My.Settings.SpareC = ""
            My.Settings.Save()

            ' UPDATE SIMPLE ASPECTS
            pnlSimple11.Visible = True
        End If
    End Sub

    Private Sub chkAdvanced2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAdvanced2.CheckedChanged

        ' On this checkbox a tick means simple view: Advanced becomes False, SpareC is cleared and
        ' pnlSimple22 is hidden. Clearing the tick does the reverse.
        If Me.chkAdvanced2.Checked = True Then

            Advanced = False

            ' save advanced flag
            My.Settings.SpareC = ""
            My.Settings.Save()


            ' UPDATE SIMPLE ASPECTS
            pnlSimple22.Visible = False
        Else
            Advanced = True


            ' save advanced flag
            My.Settings.SpareC = "1"
            My.Settings.Save()


            ' UPDATE SIMPLE ASPECTS
            pnlSimple22.Visible = True
        End If

    End Sub

    Private Sub btnReportNatal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReportNatal.Click

        ' Same natal to natal report as the nn case in lblDetailsHelp_Click.
        Process.Start("http://www.midevo.example/aspect.php?a=" & Uri.EscapeDataString(Me.cboName.Text) & "~" & Uri.EscapeDataString(Me.cboName2.Text) & "~nn~~" & gUrl1)

    End Sub

    Private Sub btnReportProgressed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReportProgressed.Click

        ' Same as the np case in lblDetailsHelp_Click, using the chosen progressed year.
        Process.Start("http://www.midevo.example/aspect.php?a=" & Uri.EscapeDataString(Me.cboName.Text) & "~" & Uri.EscapeDataString(Me.cboName2.Text) & "~np~" & cboProgressedYear.Text & "~" & gUrl2)

    End Sub

End Class
