' Part of the form handling date choice and GMT percentages. The OK handler calls SetupDates, then
' compares the resulting strDateFrom with the stored BirthDate setting to set the shared Saturn
' flag, and may call Purchase. GetstrBirthDates builds a padded birth-date string from
' frmTaldeRa's combos. The percent routines turn shared birth-time and longitude fields into
' percentages, each writing its own shared result field for other code to read.
Option Strict Off
Option Explicit On
Imports RichTextBoxPrintCtrl
Partial Public Class frmLoveDays
	Inherits System.Windows.Forms.Form

	Public WithEvents cboDay As System.Windows.Forms.ComboBox
	Public WithEvents cboYear As System.Windows.Forms.ComboBox
	Public WithEvents cboMonth As System.Windows.Forms.ComboBox
	
	Private Sub btnOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOK.Click
		Dim intsaveDay As Integer
		Dim intsaveMonth As Integer
		Dim intsaveYear As Integer
		intsaveDay = cboDay.SelectedIndex
		' The month index is moved down by one; when that goes below zero, the month becomes 0 and
		' the year index steps back one (month index 0, year index 5 gives month 0, year 4).
		intsaveMonth = cboMonth.SelectedIndex - 1
		intsaveYear = cboYear.SelectedIndex
		If intsaveMonth < 0 Then
			intsaveMonth = 0
			intsaveYear = intsaveYear - 1
		End If


		SetupDates()

		' The checks below read strDateFrom, so they follow SetupDates. A start later than the
		' stored BirthDate setting sets Saturn, closes the form and offers Purchase; closing first
		' keeps the form from repainting, and so offering Purchase again, behind the dialog.
		If CDate(strDateFrom) > CDate(My.Settings.BirthDate) Then
			Saturn = 1
			Me.Close()
			Purchase()
			Exit Sub
		End If
		' This path keeps the form open while Purchase runs, then shows PlutoDays with negatives
		' shown as "0".
		If DateAdd(DateInterval.Month, 2, CDate(strDateFrom)) > DateAdd(DateInterval.Month, 4, CDate(My.Settings.BirthDate)) Then
			Saturn = 1
			Purchase()
			If PlutoDays < 0 Then
				lblSaturnOrb.Text = "0"
			Else
				lblSaturnOrb.Text = CStr(PlutoDays)
			End If
			Exit Sub
		End If
		' Reached only when neither check exits, so Saturn is cleared before repainting.
		Saturn = 0
		Me.Refresh()
	End Sub
	
	Public Sub GetstrBirthDates()
		Dim Days As String
		' A year whose third character is "0" keeps one digit after a space ("1905" gives " 5");
		' otherwise two digits ("1987" gives "87").
		If Mid(LTrim(frmTaldeRa.cboBirthYear.Text), 3, 1) = "0" Then
			Days = " " & Strings.Right(frmTaldeRa.cboBirthYear.Text, 1)
		Else
			Days = Strings.Right(frmTaldeRa.cboBirthYear.Text, 2)
		End If
		' Indexes below 9 are single-digit months or days, padded with a leading space or "/ " so
		' the string keeps fixed width: month index 2, day index 4, year 1987 gives " 3/ 5/87".
		' LTrim strips the sign space Str adds.
		If frmTaldeRa.cboBirthMonth.SelectedIndex < 9 Then
			If frmTaldeRa.cboBirthDay.SelectedIndex < 9 Then
				strGMTBirthDate = " " & LTrim(Str(frmTaldeRa.cboBirthMonth.SelectedIndex + 1)) & "/ " & LTrim(Str(frmTaldeRa.cboBirthDay.SelectedIndex + 1)) & "/" & Days
			Else
				strGMTBirthDate = " " & LTrim(Str(frmTaldeRa.cboBirthMonth.SelectedIndex + 1)) & "/" & LTrim(Str(frmTaldeRa.cboBirthDay.SelectedIndex + 1)) & "/" & Days
			End If
		ElseIf frmTaldeRa.cboBirthDay.SelectedIndex < 9 Then 
			strGMTBirthDate = LTrim(Str(frmTaldeRa.cboBirthMonth.SelectedIndex + 1)) & "/ " & LTrim(Str(frmTaldeRa.cboBirthDay.SelectedIndex + 1)) & "/" & Days
		Else
			strGMTBirthDate = LTrim(Str(frmTaldeRa.cboBirthMonth.SelectedIndex + 1)) & "/" & LTrim(Str(frmTaldeRa.cboBirthDay.SelectedIndex + 1)) & "/" & Days
		End If
		' The same string is also kept in StoreGMTBirthDate1.
		StoreGMTBirthDate1 = strGMTBirthDate
	End Sub
	
	Private Sub CalculateGMTBirthPercent()
		On Error GoTo Err_Renamed
		' Hours 0 to 24 map to 0 to 100 percent (6 gives 25). Above 24 the result turns negative
		' (30 gives -25), and below 0 it stays negative (-6 gives -25).
		If sngGMTBirthTime > 24 Then
			sngGMTBirthPercent = 100 * (24 - sngGMTBirthTime) / 24
		ElseIf sngGMTBirthTime < 0 Then 
			sngGMTBirthPercent = 100 * (sngGMTBirthTime) / 24
		Else
			sngGMTBirthPercent = 100 * sngGMTBirthTime / 24
		End If
		
Exit_Renamed: 
		Exit Sub
		
Err_Renamed: 
		' The number in each message tells which routine failed; Resume leaves through the exit
		' label.
		MsgBox("*** Error 17  " & Err.Description)
		Resume Exit_Renamed
		
	End Sub
	
	Private Sub CalculateGMTBirthPercent2()
		On Error GoTo Err_Renamed
		' Same mapping as CalculateGMTBirthPercent, applied to the second birth time.
		If sngGMTBirthTime2 > 24 Then
			sngGMTBirthPercent2 = 100 * (24 - sngGMTBirthTime2) / 24
		ElseIf sngGMTBirthTime2 < 0 Then 
			sngGMTBirthPercent2 = 100 * (sngGMTBirthTime2) / 24
		Else
			sngGMTBirthPercent2 = 100 * sngGMTBirthTime2 / 24
		End If
		
Exit_Renamed: 
		Exit Sub
		
Err_Renamed: 
		MsgBox("*** Error 18  " & Err.Description)
		Resume Exit_Renamed
		
	End Sub
	
	Private Sub CalculateGMTCurrentPercent()
		On Error GoTo Err_Renamed
		' Index 0 is the east branch: longitude over 180 as a percent, plus 25 for "A" or 50 for
		' "E". 90 with "A" gives 75. Negatives become 1, and anything over 99 becomes 99.
		If frmTaldeRa.cboCurrentEastWest.SelectedIndex = 0 Then
			'East Part of Globe Calculations
			sngGMTCurrentPercent = 100 * sngCurrentLongitude / 180
			If mGamblingTime = "A" Then
				sngGMTCurrentPercent = sngGMTCurrentPercent + 25
			ElseIf mGamblingTime = "E" Then 
				sngGMTCurrentPercent = sngGMTCurrentPercent + 50
			End If
			
			If sngGMTCurrentPercent < 0 Then sngGMTCurrentPercent = 1
			If sngGMTCurrentPercent > 99 Then sngGMTCurrentPercent = 99
			
		Else
			'West Part of Globe Calculations
			sngGMTCurrentPercent = 100 * sngCurrentLongitude / 180
			
			If mGamblingTime = "A" Then
				sngGMTCurrentPercent = sngGMTCurrentPercent + 25
			ElseIf mGamblingTime = "E" Then 
				sngGMTCurrentPercent = sngGMTCurrentPercent + 50
			End If
			
			' Only the upper bound is applied here, so a negative result is kept.
			If sngGMTCurrentPercent > 99 Then sngGMTCurrentPercent = 99
			
		End If
		
Exit_Renamed: 
		Exit Sub
		
Err_Renamed: 
		MsgBox("*** Error 19  " & Err.Description)
		Resume Exit_Renamed
		
	End Sub
	
	Private Sub CalculateGMTCurrentPercent2()
		On Error GoTo Err_Renamed
		' Mirrors CalculateGMTCurrentPercent for the second location, using its own east/west
		' combo and longitude.
		If frmTaldeRa.cboCurrentEastWest2.SelectedIndex = 0 Then
			'East Part of Globe Calculations
			sngGMTCurrentPercent2 = 100 * sngCurrentLongitude2 / 180
			
			If mGamblingTime = "A" Then
				sngGMTCurrentPercent2 = sngGMTCurrentPercent2 + 25
			ElseIf mGamblingTime = "E" Then 
				sngGMTCurrentPercent2 = sngGMTCurrentPercent2 + 50
			End If
			
			If sngGMTCurrentPercent2 < 0 Then sngGMTCurrentPercent2 = 1
			If sngGMTCurrentPercent2 > 99 Then sngGMTCurrentPercent2 = 99
			
		Else
			'West Part of Globe Calculations
			sngGMTCurrentPercent2 = 100 * sngCurrentLongitude2 / 180
			
			If mGamblingTime = "A" Then
				sngGMTCurrentPercent2 = sngGMTCurrentPercent2 + 25
			ElseIf mGamblingTime = "E" Then 
				sngGMTCurrentPercent2 = sngGMTCurrentPercent2 + 50
			End If
			
			If sngGMTCurrentPercent2 > 99 Then sngGMTCurrentPercent2 = 99
			
		End If
		
Exit_Renamed: 
		Exit Sub
		
Err_Renamed: 
		MsgBox("*** Error 20  " & Err.Description)
		Resume Exit_Renamed
		
	End Sub
	
End Class
