''' <summary>
''' Shown at a start with no stored language. The chosen code is stored in My.Settings.Language.
''' </summary>
Public Class frmStartup

    ''' <summary>
    ''' The language codes LoadDescriptions knows, with the names shown for them in the same order.
    ''' frmSettings offers the same lists.
    ''' </summary>
    Public Shared ReadOnly LanguageCodes() As String = {"en", "de", "nl", "fr", "it", "no", "se", "fi", "dk", "cz", "ru", "pt", "es", "hi", "ml", "cn", "jp", "gr", "ar", "ur", "bn", "pl", "hu", "ro", "bg", "kr"}
    Public Shared ReadOnly LanguageNames() As String = {"English", "Deutsch", "Nederlands", "Français", "Italiano", "Norsk", "Svenska", "Suomi", "Dansk", "Čeština", "Русский", "Português", "Español", "हिन्दी", "Bahasa Melayu", "中文", "日本語", "Ελληνικά", "العربية", "اردو", "বাংলা", "Polski", "Magyar", "Română", "Български", "한국어"}

    Private Sub frmStartup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lstLanguage.Items.AddRange(LanguageNames)
        lstLanguage.SelectedIndex = 0
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click, lstLanguage.DoubleClick
        My.Settings.Language = LanguageCodes(lstLanguage.SelectedIndex)
        My.Settings.Save()
        Close()
    End Sub
End Class
