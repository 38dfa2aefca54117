''' <summary>
''' Edits the digits of My.Settings.SettingsArr and the language. Each box is one digit, in the
''' order of Flags: the eight aspects, month-first dates and sorted names. Cancel changes nothing.
''' </summary>
Public Class frmSettings

    Private Function Flags() As CheckBox()
        Return New CheckBox() {chkSextile, chkTrine, chkConjunction, chkSquare, chkOpposition, chkSemiSextile, chkSemiSquare, chkInconjunct, chkMonthFirst, chkSortNames}
    End Function

    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        For i = 0 To 9
            Flags()(i).Checked = Mid(My.Settings.SettingsArr, i + 1, 1) = "1"
        Next
        cboLanguage.Items.AddRange(frmStartup.LanguageNames)
        cboLanguage.SelectedIndex = Math.Max(0, Array.IndexOf(frmStartup.LanguageCodes, Language))
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim strSettings As String = ""
        Dim i As Integer
        For i = 0 To 9
            strSettings &= IIf(Flags()(i).Checked, "1", "0")
        Next
        ' The eleventh digit is kept as it was stored.
        My.Settings.SettingsArr = strSettings & Mid(My.Settings.SettingsArr & "00000000000", 11, 1)
        Language = frmStartup.LanguageCodes(cboLanguage.SelectedIndex)
        My.Settings.Language = Language
        My.Settings.Save()
        SortNames = IIf(chkSortNames.Checked, 1, 0)
        Close()
    End Sub
End Class
