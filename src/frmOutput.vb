' Builds a printable text report in the rich text print control when the form loads, then lets the
' user preview, print, set up pages for, or save that text. On load it reads state kept outside
' the class. That state is either a heading plus a prepared block, or a grid of cell strings
' (GraphArr or GraphArr2, chosen by Who). The grid is flattened into rows, each row is cut into
' five horizontal bands, and the bands are written one after another with divider lines and
' blank-line padding. Printing runs through the PrintDocument events: BeginPrint resets the
' character position in checkPrint, and PrintPage prints from that position, asking for more pages
' until the whole text has been used. Closing the form clears the shared heading and body strings.
Imports System.Drawing.Printing

Public Class frmOutput
    ''' <summary>
    ''' Character index in the control's text where the next printed page starts; BeginPrint sets it
    ''' to 0 and each PrintPage advances it.
    ''' </summary>
    Dim checkPrint As Integer

    Public Sub New()
        ' Fixes the current thread's culture to en-US before the controls are created, so number
        ' and date formatting on this form follows that culture.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US", False)
        Dim originalCultureInfo As New System.Globalization.CultureInfo("en-US", False)
        originalCultureInfo.DateTimeFormat.ShortDatePattern = "MM/dd/yy"
        InitializeComponent()

    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Must be reset before every print run; otherwise a second print would resume from
        ' wherever the previous run stopped instead of from the first character.
        checkPrint = 0
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' The return value of Print is stored as the start of the next page and compared with
        ' TextLength. Example: for a 5000-character text, a return of 3000 sets HasMorePages to
        ' True, and a later return of 5000 ends the job.
        checkPrint = RichTextBoxPrintCtrl1.Print(checkPrint, RichTextBoxPrintCtrl1.TextLength, e)
        If checkPrint < RichTextBoxPrintCtrl1.TextLength Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The document is printed only after the user confirms the print dialog; cancelling
            ' prints nothing.
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub btnPageSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPageSetup.Click
        ' The dialog edits the same PageSettings object that Load handed it from PrintDocument1's
        ' defaults, so changes made here carry into the next print or preview.
        PageSetupDialog1.ShowDialog()
    End Sub

    Private Sub frmOutput_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' txtHeading and txtBody are declared outside this class; clearing them on close means the
        ' next report starts from empty strings rather than this report's text.
        txtHeading = ""
        txtBody = ""
    End Sub

    Private Sub frmOutput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US", False)
        Dim originalCultureInfo As New System.Globalization.CultureInfo("en-US", False)
        originalCultureInfo.DateTimeFormat.ShortDatePattern = "MM/dd/yy"
        CenterToParent()
        ' Margins are given as left, right, top, bottom in hundredths of an inch.
        Dim MyMargins As New Margins(50, 45, 80, 60)
        Dim iR, iC, i As Char
        Dim ii, iii, iPage As Integer
        Dim OutLn0(), OutLn1(), OutLn2(), OutLn3(), OutLn4() As String
        Dim OutPtr, iPtr, iNumLines, iMaxLine As Integer
        Dim Line As Integer
        PrintDocument1.DefaultPageSettings.Margins = MyMargins
        ' 827 by 1169 hundredths of an inch gives an 8.27 by 11.69 inch sheet.
        PrintDocument1.DefaultPageSettings.PaperSize = New System.Drawing.Printing.PaperSize("Custom", 827, 1169)
        With PageSetupDialog1
            ' Giving the page setup dialog the document's own settings object ties its edits to
            ' the document. The Try shows any error from the assignment back instead of stopping
            ' the load.
            .PageSettings = PrintDocument1.DefaultPageSettings
        End With
        Try
            PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' Each band array holds up to 70 rows (indices 0 to 69). Line is the next free row and
        ' ends up as the number of rows kept.
        ReDim OutLn1(69) : ReDim OutLn0(69) : ReDim OutLn2(69) : ReDim OutLn3(69) : ReDim OutLn4(69)
        Line = 0 : OutPtr = 0 : iPtr = 1
        ' i is set to "Y" just below and is not changed anywhere in this method, so every cell
        ' uses the space-separated form and kept rows go into the band arrays.
        Dim pageTxt As String : iC = " "
        'print values
        iR = "T" : i = "Y"
        ' A progression report shows only the heading and the prepared txtBlock; the grid, bands
        ' and footer below are skipped.
        If mProgressionReport = True Then
            RichTextBoxPrintCtrl1.Text = txtHeading & txtBlock & vbCrLf & vbCrLf & vbCrLf
        Else

            RichTextBoxPrintCtrl1.Text = txtHeading & vbCrLf & vbCrLf & vbCrLf

            ' Who selects the grid: 1 reads GraphArr and any other value reads GraphArr2. The two
            ' loops are otherwise the same.
            If Who = 1 Then
                'do for scien
                While OutPtr <= MaxRows
                    'character char should be considered for 1st 92 of box
                    'value char will be one of from (Y,N,.....) which should be considered next
                    '(92 + 1 char) of box value
                    iPtr = 1 : pageTxt = "" : iR = "T"
                    ' Walks the cells of row OutPtr from column 1. iR stays "T" until a cell is
                    ' found that is neither "....." nor empty, and only rows marked "F" are
                    ' stored.
                    While iPtr <= MaxDays
                        If (GraphArr(OutPtr, iPtr) <> ".....") And (GraphArr(OutPtr, iPtr) <> "") Then
                            iR = "F"
                        End If
                        ' Column 92 ends the row whatever MaxDays is: its cell is appended, the
                        ' row is stored if it had content, and Exit While leaves the column loop.
                        ' If MaxDays is below 92, this branch is never reached and nothing from
                        ' the row is stored.
                        If iPtr = 92 Then
                            iC = Mid(GraphArr(OutPtr, iPtr), 1, 1)
                            If InStr("abcdefghijklmnopqrstuvwxyz", iC, CompareMethod.Binary) > 0 Then
                                ' A cell whose first character is a lowercase letter is written in
                                ' uppercase. When it matches both neighbouring cells ignoring
                                ' case, it is followed by "|" instead of a space, so "a","a","a"
                                ' in columns 4 to 6 prints the middle cell as "A|".
                                If (UCase(GraphArr(OutPtr, iPtr)) = UCase(GraphArr(OutPtr, iPtr - 1))) And (UCase(GraphArr(OutPtr, iPtr)) = UCase(GraphArr(OutPtr, iPtr + 1))) Then
                                    pageTxt = pageTxt & UCase(GraphArr(OutPtr, iPtr)) & "|"
                                ElseIf i = "Y" Then
                                    pageTxt = pageTxt & UCase(GraphArr(OutPtr, iPtr)) & " "
                                Else
                                    pageTxt = pageTxt & UCase(GraphArr(OutPtr, iPtr)) & "&nbsp"
                                End If
                            ElseIf i = "Y" Then
                                ' Only the column-92 cell is followed by vbCrLf, which ends the
                                ' row's text.
                                pageTxt = pageTxt & GraphArr(OutPtr, iPtr) & " " & vbCrLf
                            Else
                                pageTxt = pageTxt & GraphArr(OutPtr, iPtr) & "&nbsp"
                            End If
                            If iR = "F" Then
                                If i = "Y" Then
                                    ' The flattened row is cut into five slices of about 108
                                    ' characters. Mid returns a shorter or empty string once the
                                    ' text runs out, so short rows leave the later bands blank.
                                    OutLn0(Line) = Mid(pageTxt, 1, 108)
                                    OutLn1(Line) = Mid(pageTxt, 109, 107)
                                    OutLn2(Line) = Mid(pageTxt, 217, 107)
                                    OutLn3(Line) = Mid(pageTxt, 325, 107)
                                    OutLn4(Line) = Mid(pageTxt, 433, 107)
                                    Line = Line + 1
                                Else
                                    iC = Mid(pageTxt, 0, 1)
                                    If iC = "0" Or iC = "2" Or iC = "3" Then
                                        RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & pageTxt & vbCrLf
                                    Else
                                        RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & pageTxt & vbCrLf
                                    End If
                                End If
                            End If
                            Exit While
                        Else
                            iC = Mid(GraphArr(OutPtr, iPtr), 1, 1)
                            If InStr("abcdefghijklmnopqrstuvwxyz", iC, CompareMethod.Binary) > 0 Then
                                If (UCase(GraphArr(OutPtr, iPtr)) = UCase(GraphArr(OutPtr, iPtr - 1))) And (UCase(GraphArr(OutPtr, iPtr)) = UCase(GraphArr(OutPtr, iPtr + 1))) Then
                                    pageTxt = pageTxt & UCase(GraphArr(OutPtr, iPtr)) & "|"
                                ElseIf i = "Y" Then
                                    pageTxt = pageTxt & UCase(GraphArr(OutPtr, iPtr)) & " "
                                Else
                                    pageTxt = pageTxt & UCase(GraphArr(OutPtr, iPtr)) & "&nbsp"
                                End If
                            ElseIf i = "Y" Then
                                pageTxt = pageTxt & GraphArr(OutPtr, iPtr) & " "
                            Else
                                pageTxt = pageTxt & GraphArr(OutPtr, iPtr) & "&nbsp"
                            End If
                        End If
                        iPtr += 1
                    End While
                    ' OutPtr runs from 0 to MaxRows inclusive. Line counts only stored rows, so
                    ' rows without content leave no gaps in the band arrays.
                    OutPtr += 1
                End While
            Else
                'do for liter
                While OutPtr <= MaxRows
                    'character char should be considered for 1st 92 of box
                    'value char will be one of from (Y,N,.....) which should be considered next
                    '(92 + 1 char) of box value
                    iPtr = 1 : pageTxt = "" : iR = "T"
                    While iPtr <= MaxDays
                        ' Same scan as the GraphArr loop, reading GraphArr2 instead.
                        If (GraphArr2(OutPtr, iPtr) <> ".....") And (GraphArr2(OutPtr, iPtr) <> "") Then
                            iR = "F"
                        End If
                        If iPtr = 92 Then
                            iC = Mid(GraphArr2(OutPtr, iPtr), 1, 1)
                            If InStr("abcdefghijklmnopqrstuvwxyz", iC, CompareMethod.Binary) > 0 Then
                                If (UCase(GraphArr2(OutPtr, iPtr)) = UCase(GraphArr2(OutPtr, iPtr - 1))) And (UCase(GraphArr2(OutPtr, iPtr)) = UCase(GraphArr2(OutPtr, iPtr + 1))) Then
                                    pageTxt = pageTxt & UCase(GraphArr2(OutPtr, iPtr)) & "|"
                                ElseIf i = "Y" Then
                                    pageTxt = pageTxt & UCase(GraphArr2(OutPtr, iPtr)) & " "
                                Else
                                    pageTxt = pageTxt & UCase(GraphArr2(OutPtr, iPtr)) & "&nbsp"
                                End If
                            ElseIf i = "Y" Then
                                pageTxt = pageTxt & GraphArr2(OutPtr, iPtr) & " " & vbCrLf
                            Else
                                pageTxt = pageTxt & GraphArr2(OutPtr, iPtr) & "&nbsp"
                            End If
                            If iR = "F" Then
                                If i = "Y" Then
                                    OutLn0(Line) = Mid(pageTxt, 1, 108)
                                    OutLn1(Line) = Mid(pageTxt, 109, 107)
                                    OutLn2(Line) = Mid(pageTxt, 217, 107)
                                    OutLn3(Line) = Mid(pageTxt, 325, 107)
                                    OutLn4(Line) = Mid(pageTxt, 433, 107)
                                    Line = Line + 1
                                Else
                                    iC = Mid(pageTxt, 0, 1)
                                    If iC = "0" Or iC = "2" Or iC = "3" Then
                                        RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & pageTxt & vbCrLf
                                    Else
                                        RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & pageTxt & vbCrLf
                                    End If
                                End If
                            End If
                            Exit While
                        Else
                            iC = Mid(GraphArr2(OutPtr, iPtr), 1, 1)
                            If InStr("abcdefghijklmnopqrstuvwxyz", iC, CompareMethod.Binary) > 0 Then
                                If (UCase(GraphArr2(OutPtr, iPtr)) = UCase(GraphArr2(OutPtr, iPtr - 1))) And (UCase(GraphArr2(OutPtr, iPtr)) = UCase(GraphArr2(OutPtr, iPtr + 1))) Then
                                    pageTxt = pageTxt & UCase(GraphArr2(OutPtr, iPtr)) & "|"
                                ElseIf i = "Y" Then
                                    pageTxt = pageTxt & UCase(GraphArr2(OutPtr, iPtr)) & " "
                                Else
                                    pageTxt = pageTxt & UCase(GraphArr2(OutPtr, iPtr)) & "&nbsp"
                                End If
                            ElseIf i = "Y" Then
                                pageTxt = pageTxt & GraphArr2(OutPtr, iPtr) & " "
                            Else
                                pageTxt = pageTxt & GraphArr2(OutPtr, iPtr) & "&nbsp"
                            End If
                        End If
                        iPtr += 1
                    End While
                    OutPtr += 1
                End While
            End If
            ' Paging bookkeeping: iPage counts lines written on the current page and starts at 6,
            ' iii counts rows per band, and iMaxLine is the page height in lines that each check
            ' uses.
            iNumLines = Line
            iMaxLine = 84 : iPage = 6 : iii = 0 : ii = 0 : iii = 0
            Line = 0
            ' Band 0 is written one line per stored row. Only this loop advances iii, so iii ends
            ' equal to iNumLines.
            While Line < iNumLines
                iC = Mid(OutLn0(Line), 1, 1)
                If iC = "0" Or iC = "1" Or iC = "2" Or iC = "3" Then
                    RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & OutLn0(Line) & vbCrLf
                Else
                    RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & "" & OutLn0(Line) & vbCrLf
                End If
                Line = Line + 1
                iii = iii + 1
                iPage = iPage + 1
            End While
            'for dividing the 5 lines
            RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & vbCrLf
            RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & "___________________________________________________________________________________________________________"
            RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & vbCrLf
            RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & vbCrLf
            RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & vbCrLf
            ' Each divider block is counted as five lines on iPage.
            iPage = iPage + 5
            Line = 0
            While Line < iNumLines
                iC = Mid(OutLn1(Line), 1, 1)
                If iC = "0" Or iC = "1" Or iC = "2" Or iC = "3" Then
                    RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & OutLn1(Line) & vbCrLf
                Else
                    RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & "" & OutLn1(Line) & vbCrLf
                End If
                iPage = iPage + 1
                Line = Line + 1
            End While
            'for dividing the 5 lines
            RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & vbCrLf
            RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & "___________________________________________________________________________________________________________"
            RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & vbCrLf
            RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & vbCrLf
            RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & vbCrLf
            iPage = iPage + 5
            ii = 0
            ' Before the next band, if the current count plus a whole band (iii) plus its divider
            ' would pass iMaxLine, the page is filled with blank lines so the band starts on a new
            ' page. With 20 rows, iPage here is 6+20+5+20+5 = 56, and 56+20+5 = 81 is not above
            ' 84, so no padding is added.
            If iPage + iii + 5 > iMaxLine Then
                ' Since ii runs from 0 to iMaxLine - iPage inclusive, this adds one more blank
                ' line than that difference; iPage then restarts at 0.
                While ii <= iMaxLine - iPage
                    RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & vbCrLf : ii = ii + 1
                End While
                iPage = 0
            End If
            ' The next limit is 86 lines.
            iMaxLine = 86 : Line = 0
            While Line < iNumLines
                iC = Mid(OutLn2(Line), 1, 1)
                If iC = "0" Or iC = "1" Or iC = "2" Or iC = "3" Then
                    RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & OutLn2(Line) & vbCrLf
                Else
                    RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & "" & OutLn2(Line) & vbCrLf
                End If
                Line = Line + 1
                iPage = iPage + 1
            End While
            'for dividing the 5 lines
            RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & vbCrLf
            RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & "___________________________________________________________________________________________________________"
            RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & vbCrLf
            RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & vbCrLf
            RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & vbCrLf
            iPage = iPage + 5
            ii = 0
            ' Continuing the 20-row example: band 2 brings iPage to 76+5 = 81, and 81+20+5 = 106
            ' is above 86, so 6 blank lines are added and band 3 starts with iPage at 0.
            If iPage + iii + 5 > iMaxLine Then
                While ii <= iMaxLine - iPage
                    RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & vbCrLf : ii = ii + 1
                End While
                iPage = 0
            End If
            ' The limit is 87 lines both for the check before band 4 and for the final check
            ' before the footer.
            iMaxLine = 87 : Line = 0
            While Line < iNumLines
                iC = Mid(OutLn3(Line), 1, 1)
                If iC = "0" Or iC = "1" Or iC = "2" Or iC = "3" Then
                    RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & OutLn3(Line) & vbCrLf
                Else
                    RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & "" & OutLn3(Line) & vbCrLf
                End If
                iPage = iPage + 1
                Line = Line + 1
            End While
            'for dividing the 5 lines
            RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & vbCrLf
            RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & "___________________________________________________________________________________________________________"
            RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & vbCrLf
            RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & vbCrLf
            RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & vbCrLf
            iPage = iPage + 5
            ii = 0
            ' In the 20-row example, band 3 leaves iPage at 25, and 25+20+5 = 50 is within 87, so
            ' no padding is added.
            If iPage + iii + 5 > iMaxLine Then
                While ii <= iMaxLine - iPage
                    RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & vbCrLf : ii = ii + 1
                End While
                iPage = 0
            End If
            Line = 0
            While Line < iNumLines
                iC = Mid(OutLn4(Line), 1, 1)
                If iC = "0" Or iC = "1" Or iC = "2" Or iC = "3" Then
                    RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & OutLn4(Line) & vbCrLf
                Else
                    RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & "" & OutLn4(Line) & vbCrLf
                End If
                iPage = iPage + 1
                Line = Line + 1
            End While
            'for dividing the 5 lines
            RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & vbCrLf
            RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & "___________________________________________________________________________________________________________"
            RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & vbCrLf
            RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & vbCrLf
            iPage = iPage + 5
            ii = 0
            ' After the last band, the test compares iPage with iMaxLine less 13 instead of adding
            ' a band height. Lowering iPage by 2 first makes the padding two lines longer. In the
            ' 20-row example iPage is 50, below 74, so the footer follows directly.
            If iPage > iMaxLine - 13 Then
                iPage = iPage - 2
                'end of page is here
                While ii <= iMaxLine - iPage
                    RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & vbCrLf : ii = ii + 1
                End While
                iPage = 0
                'this is for footer
                iMaxLine = 84
            End If

            ' txtKey is emptied before MakeFooter runs and appended after it, so the footer text
            ' is whatever txtKey holds once that call returns.
            txtKey = ""
            Call MakeFooter()
            RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & txtKey
            RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & vbCrLf
            RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & "___________________________________________________________________________________________________________"
            RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & vbCrLf
            ' The closing line is indented by 50 spaces.
            RichTextBoxPrintCtrl1.Text = RichTextBoxPrintCtrl1.Text & Space(50) & "goodfortune.example" & vbCrLf
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        SaveFileDialog1.Title = "Save file"
        ' The suggested file name joins the month and year text currently shown on frmLoveDays,
        ' followed by ".txt".
        SaveFileDialog1.FileName = frmLoveDays.cboMonth.Text & frmLoveDays.cboYear.Text & ".txt"
        SaveFileDialog1.DefaultExt = "txt"
        SaveFileDialog1.Filter = "Text Files|*.txt"
        SaveFileDialog1.FilterIndex = 1
        ' Cancelling the dialog leaves without writing anything.
        If SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        Else
            ' The text is written as Unicode plain text, so rich formatting is dropped. Clearing
            ' Modified marks the control as unchanged after the save.
            RichTextBoxPrintCtrl1.SaveFile(SaveFileDialog1.FileName, RichTextBoxStreamType.UnicodePlainText)
            RichTextBoxPrintCtrl1.Modified = False
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closing raises FormClosing, which clears txtHeading and txtBody.
        Me.Close()
    End Sub

    Private Sub btnPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintPreview.Click
        ' Previewing goes through the same PrintDocument events as printing.
        PrintPreviewDialog1.ShowDialog()
    End Sub
End Class
