' Stand-in for the printing RichTextBox library that frmOutput uses, which can't be had here.
' A RichTextBox that can draw its text onto a printed page, page by page, with Graphics.
Namespace RichTextBoxPrintCtrl
    Public Class RichTextBoxPrintCtrl
        Inherits RichTextBox

        ''' <summary>
        ''' Draws the text from charFrom (up to charTo) into e.MarginBounds in the control's font and
        ''' returns the index of the first character that did not fit.
        ''' </summary>
        Public Function Print(ByVal charFrom As Integer, ByVal charTo As Integer, ByVal e As Printing.PrintPageEventArgs) As Integer
            Dim pageText As String = Text.Substring(charFrom, charTo - charFrom)
            Dim fitted, lines As Integer
            e.Graphics.MeasureString(pageText, Font, e.MarginBounds.Size, StringFormat.GenericTypographic, fitted, lines)
            e.Graphics.DrawString(pageText.Substring(0, fitted), Font, Brushes.Black, e.MarginBounds, StringFormat.GenericTypographic)
            Return charFrom + fitted
        End Function
    End Class
End Namespace
