''' <summary>
''' Shows the interpreted transits of one day; frmLoveProgressions fills txtComment.
''' </summary>
Public Class frmComment
End Class
