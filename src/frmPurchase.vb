''' <summary>
''' Says how many trial days of Love Days are left, or that the trial has ended, and that Love
''' Days is unlocked by purchase. No payment can be made here: it takes no key and unlocks nothing.
''' </summary>
Public Class frmPurchase

    Private Sub frmPurchase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If PlutoDays > 0 Then
            lblTrial.Text = "Days left in your free trial: " & PlutoDays
        Else
            lblTrial.Text = "Your free trial of Love Days has ended."
        End If
    End Sub
End Class
