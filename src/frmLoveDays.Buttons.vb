' Handles the form's buttons. Next and Previous move a two-month date window, kept both as strings
' and as dates, then set the day, month and year combo boxes to its start and redraw. Next calls
' Purchase instead of moving when the step would pass the BirthDate setting. Print saves a screen
' capture as a GIF, and Report opens a second form for the chosen month and year.
Option Strict Off
Option Explicit On
Partial Public Class frmLoveDays
	Inherits System.Windows.Forms.Form

	Private Sub btnNext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnNext.Click
        ' CDate and CStr now read and write strDateFrom and strDateTo in month-first order.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US", False) ' use dates MM/dd/yy
        Dim dtfiFormatInfo As New System.Globalization.CultureInfo("en-US", False)
        dtfiFormatInfo.DateTimeFormat.ShortDatePattern = "MM/dd/yy" ' to ensure key birth date preserved 
        On Error GoTo ErrHandler
		' For example, 01/15/2020 plus two months is 03/15/2020; if the BirthDate setting is
		' earlier than that, the window stays where it is.
		If DateAdd(Microsoft.VisualBasic.DateInterval.Month, 2, CDate(strDateFrom)) > CDate(My.Settings.BirthDate) Then
            'user tries to access next but he already got the today report
            Purchase()
            ' A negative PlutoDays is shown as 0.
            If PlutoDays < 0 Then
                lblSaturnOrb.Text = "0"
            Else
                lblSaturnOrb.Text = PlutoDays
            End If
            Exit Sub
        End If
        
		dtDateFrom = DateAdd(Microsoft.VisualBasic.DateInterval.Month, 2, CDate(strDateFrom))
		' dtDateTo moves from its own current value, not from strDateTo, so both bounds keep the
		' same gap.
		dtDateTo = DateAdd(Microsoft.VisualBasic.DateInterval.Month, 2, dtDateTo)
		strDateFrom = CStr(dtDateFrom)
		strDateTo = CStr(dtDateTo)
		' The combo indexes are zero-based: day 15 gives 14, March gives 2, and the year list
		' starts at 1920, so 2020 gives 100.
		cboDay.SelectedIndex = dtDateFrom.Day - 1
		cboMonth.SelectedIndex = dtDateFrom.Month - 1
		cboYear.SelectedIndex = dtDateFrom.Year - 1920
		
		Refresh()
ExitHere: 
		Exit Sub
ErrHandler: 
        ' Any error in the handler, such as CDate failing on a date string, also ends in Purchase.
        Purchase()
        Resume ExitHere
    End Sub
	
	Private Sub btnPrevious_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnPrevious.Click
		dtDateFrom = DateAdd(Microsoft.VisualBasic.DateInterval.Month, -2, CDate(strDateFrom))
		dtDateTo = DateAdd(Microsoft.VisualBasic.DateInterval.Month, -2, dtDateTo)
		strDateFrom = CStr(dtDateFrom)
		strDateTo = CStr(dtDateTo)
		cboDay.SelectedIndex = dtDateFrom.Day - 1
		cboMonth.SelectedIndex = dtDateFrom.Month - 1
		cboYear.SelectedIndex = dtDateFrom.Year - 1920
        ' Only Previous resets Saturn.
        Saturn = 0
		Refresh()
	End Sub

    Private Sub btnClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnClose.Click
		Me.Close()
	End Sub

	Private Sub btnPrint_Click(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles btnPrint.Click
		Dim CanvasCopy_Renamed As System.Drawing.Bitmap
		Dim g As System.Drawing.Graphics
        CanvasCopy_Renamed = New System.Drawing.Bitmap(1025, 500, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
        g = System.Drawing.Graphics.FromImage(CanvasCopy_Renamed)
        ' The report buttons are hidden so that they stay out of the captured image.
        btnReport.Visible = False
        btnReport2.Visible = False
        ' A 1025 by 500 area is copied, starting 50 and 30 pixels inside the form's top-left
        ' corner.
        g.CopyFromScreen(Me.Location.X + 50, Me.Location.Y + 30, 0, 0, CanvasCopy_Renamed.Size, System.Drawing.CopyPixelOperation.SourceCopy)
        'process the save file code from here
        Dim dlgSaveFile As New SaveFileDialog
        dlgSaveFile.Filter = "gif files (*.gif)|*.gif"
        dlgSaveFile.FilterIndex = 1
        dlgSaveFile.RestoreDirectory = True
        If dlgSaveFile.ShowDialog = Windows.Forms.DialogResult.OK Then
            CanvasCopy_Renamed.Save(dlgSaveFile.FileName, System.Drawing.Imaging.ImageFormat.Gif)
        Else
            ' The buttons are shown again whether or not the file is saved.
            btnReport.Visible = True
            btnReport2.Visible = True
            Exit Sub
        End If
        btnReport.Visible = True
        btnReport2.Visible = True
    End Sub

    Private Sub btnReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnReport.Click
        ' Nothing opens when PlutoDays is 0 or GraphArr2 has an upper bound of 0.
        If PlutoDays = 0 Or UBound(GraphArr2) = 0 Then Exit Sub
        Dim report27 As New frmLoveProgressions
        ReportType = "T"
        Who = 1
        intThisMonth = cboMonth.SelectedIndex + 1
        intThisYear = cboYear.Text
        AnalyzeGraphArr(1)
        report27.Show()
    End Sub

End Class
