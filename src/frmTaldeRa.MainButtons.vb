' Handles the form's main buttons and option controls, working with two names chosen in cboName
' and cboName2. Several handlers rerun OK, and each of those calls sets the shared FindBest field
' to "L" just before the call and clears it to an empty string just after. The Love Days button
' first makes sure the two names differ, then sets ReportType and mProgressionReport before
' showing frmLoveDays. Two help icons fill frmHelp with identical text, and the help button opens
' or closes the help menu depending on the HelpIsVisible flag.
Partial Public Class frmTaldeRa

    Inherits System.Windows.Forms.Form
    Private Sub frmTaldeRa_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' Only the left button acts here; mouse capture is released before the message is sent to
        ' this form's own window handle.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            ReleaseCapture()
            SendMessage(Me.Handle, &HA1, 2, 2)
        End If
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Close()
    End Sub

    Private Sub btnAspects_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAspects.Click

        ' Single-line If: everything after Else belongs to the Else branch. When the details panel
        ' is showing, it and both edit panels are hidden and AspectsVisible is cleared. Otherwise
        ' the details panel is shown and OK runs while FindBest is "L".
        If pnlDetails.Visible Then pnlEdit.SendToBack() : pnlEdit2.SendToBack() : pnlDetails.Visible = False : pnlEdit.Visible = False : pnlEdit2.Visible = False : AspectsVisible = False Else : AspectsVisible = True : pnlDetails.Visible = True : FindBest = "L" : OK() : FindBest = ""
    End Sub

    Private Sub btnLongitudes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Opens the page with the shell's default handler for web addresses.
        Process.Start("http://www.starsite.example/longitudes.html")
    End Sub


    Private Sub btnLoveDays_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoveDays.Click
        ' When both boxes hold the same name, the second box moves to the next item. For example,
        ' with five items and both boxes on index 2, cboName2 becomes 3. If cboName2 is already on
        ' the last item, the new index is out of range and the assignment throws, so the user is
        ' asked to pick another name and no report opens.
        If cboName.Text = cboName2.Text Then
            Try
                ' Changing the index raises cboName2_SelectedIndexChanged, so OK reruns before the
                ' report form opens.
                cboName2.SelectedIndex = cboName2.SelectedIndex + 1
            Catch
                MsgBox("Please select a different name in one box")
                Exit Sub
            End Try
        End If


        ' Both fields are set before Show, so they already hold these values when frmLoveDays
        ' opens.
        ReportType = "L"
        mProgressionReport = False
        frmLoveDays.Show()
    End Sub

    Private Sub cboName2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboName2.SelectedIndexChanged
        ' This also runs when btnLoveDays_Click advances the index. Focus moves to the Love Days
        ' button afterward.
        FindBest = "L"
        OK()
        FindBest = ""
        btnLoveDays.Focus()
    End Sub


    Private Sub Label70_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Opens the page with the shell's default handler.
        System.Diagnostics.Process.Start("http://www.starsite.example/relationships/how-to-get-your-ex-boyfriend-back.php")
    End Sub

    Private Sub imgEllipsesDS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgEllipsesDS.Click
        ' The four link labels are hidden and only the daylight savings label is shown, so the
        ' dialog offers just that one link below the text.
        frmHelp.lblUrl.Visible = False
        frmHelp.lblUrl1.Visible = False
        frmHelp.lblUrl2.Visible = False
        frmHelp.lblUrl3.Visible = False
        frmHelp.lblDaylightSavings.Visible = True
        frmHelp.lblHeading.Text = "Daylight Savings"
        ' The first line is assigned to lblMsg and the following lines are appended with &=.
        frmHelp.lblMsg.Text = "Please note that the longitude, time of birth and daylight savings data are not that crucial to run this software." & vbNewLine & vbNewLine
        frmHelp.lblMsg.Text &= "This is because only the planet positions are used to do calculations at this stage and even the faster moving" & vbNewLine
        frmHelp.lblMsg.Text &= "planets only move a relatively small distance each day.  " & vbNewLine & vbNewLine
        frmHelp.lblMsg.Text &= "In most cases, an approximation of these will give the same output as totally accurate birth data. " & vbNewLine & vbNewLine
        frmHelp.lblMsg.Text &= "However, if you would like to enter your input data as accurately as possible, you can click the following link " & vbNewLine
        frmHelp.lblMsg.Text &= "for more information regarding daylight savings in your country when you were born: " & vbNewLine & vbNewLine & vbNewLine & vbNewLine
        frmHelp.lblMsg.Text &= "Note: The position of the Moon is displayed in the Aspects box but is only included in calculations where the" & vbNewLine
        frmHelp.lblMsg.Text &= "birth time is accurate to within two hours. It is only included in the Transit Report on the Love Days screen if " & vbNewLine
        frmHelp.lblMsg.Text &= "the birth time is accurate to within one hour." & vbNewLine

        frmHelp.Show()
    End Sub

    Private Sub imgEllipsesDS2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgEllipsesDS2.Click
        ' Does the same as imgEllipsesDS_Click, so any change to the message text has to be made
        ' in both handlers.
        frmHelp.lblUrl.Visible = False
        frmHelp.lblUrl1.Visible = False
        frmHelp.lblUrl2.Visible = False
        frmHelp.lblUrl3.Visible = False
        frmHelp.lblDaylightSavings.Visible = True
        frmHelp.lblHeading.Text = "Daylight Savings"
        frmHelp.lblMsg.Text = "Please note that the longitude, time of birth and daylight savings data are not that crucial to run this software." & vbNewLine & vbNewLine
        frmHelp.lblMsg.Text &= "This is because only the planet positions are used to do calculations at this stage and even the faster moving" & vbNewLine
        frmHelp.lblMsg.Text &= "planets only move a relatively small distance each day.  " & vbNewLine & vbNewLine
        frmHelp.lblMsg.Text &= "In most cases, an approximation of these will give the same output as totally accurate birth data. " & vbNewLine & vbNewLine
        frmHelp.lblMsg.Text &= "However, if you would like to enter your input data as accurately as possible, you can click the following link " & vbNewLine
        frmHelp.lblMsg.Text &= "for more information regarding daylight savings in your country when you were born: " & vbNewLine & vbNewLine & vbNewLine & vbNewLine
        frmHelp.lblMsg.Text &= "Note: The position of the Moon is displayed in the Aspects box but is only included in calculations where the" & vbNewLine
        frmHelp.lblMsg.Text &= "birth time is accurate to within two hours. It is only included in the Transit Report on the Love Days screen if " & vbNewLine
        frmHelp.lblMsg.Text &= "the birth time is accurate to within one hour." & vbNewLine

        frmHelp.Show()
    End Sub


    Private Sub optNatalToNatal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optNatalToNatal.CheckedChanged
        ' Any change of comparison mode reruns OK with FindBest set to "L" for that call only.
        FindBest = "L"
        OK()
        FindBest = ""
    End Sub

    Private Sub optNatalToProgressed_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optNatalToProgressed.CheckedChanged
        FindBest = "L"
        OK()
        FindBest = ""
    End Sub

    Private Sub optProgressedToNatal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optProgressedToNatal.CheckedChanged
        FindBest = "L"
        OK()
        FindBest = ""
    End Sub

    Private Sub Label34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Hides only the edit panels. pnlDetails and AspectsVisible stay as they are.
        pnlEdit.SendToBack()
        pnlEdit2.SendToBack()

        pnlEdit.Visible = False
        pnlEdit2.Visible = False
    End Sub


    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        ' Single-line If: everything after Else belongs to the Else branch. When shown, the menu
        ' is a new instance opened with ShowDialog, so this handler waits until that dialog
        ' closes.
        If HelpIsVisible Then HelpIsVisible = False : frmHelpMenu.Close() Else : HelpIsVisible = True : Dim frm As New frmHelpMenu : frm.ShowDialog()
    End Sub
End Class
