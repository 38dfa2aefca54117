''' <summary>
''' A two-button question. The answer is left in LastButtonClicked: 1 for btnOne, 2 for btnTwo,
''' and 0 when the window is closed without either.
''' </summary>
Public Class frmMessageBox

    Private Sub frmMessageBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LastButtonClicked = 0
    End Sub

    Private Sub btnOne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOne.Click
        LastButtonClicked = 1
        Close()
    End Sub

    Private Sub btnTwo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTwo.Click
        LastButtonClicked = 2
        Close()
    End Sub
End Class
