' Builds the two birth-date strings from the month, day and year combo boxes and derives each
' person's age from the progressed year. Depending on OuterLoop, it then shifts one of the dates
' forward by that age in days. The other routines turn birth times and current longitudes into
' percentage fields. All results go into form-level fields that the calling code reads afterwards.
Imports System.Threading
Imports System.Globalization

Partial Public Class frmTaldeRa
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' WithEvents lets handler methods attach to these picture boxes through Handles clauses.
	''' </summary>
	Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
	Public WithEvents PictureBox2 As System.Windows.Forms.PictureBox
	Public WithEvents PictureBox3 As System.Windows.Forms.PictureBox
	Public WithEvents PictureBox5 As System.Windows.Forms.PictureBox

	''' <summary>
	''' Scales the intensity by a factor chosen by the two-letter code, for example "Ge" with 10
	''' gives 15. A code not listed returns 0, the Double default.
	''' </summary>
	Private Function AdjustIntensity(ByVal strSun As String, _
										ByVal dblIntensity As Double) As Double

		Select Case strSun
			Case "Ar" : AdjustIntensity = dblIntensity
			Case "Ta" : AdjustIntensity = dblIntensity * 2.0#
			Case "Ge" : AdjustIntensity = dblIntensity * 1.5
			Case "Cn" : AdjustIntensity = dblIntensity * 2.0
			Case "Le" : AdjustIntensity = dblIntensity
			Case "Vi" : AdjustIntensity = dblIntensity * 0.5
			Case "Li" : AdjustIntensity = dblIntensity * 0.8
			Case "Sc" : AdjustIntensity = dblIntensity * 2.0
			Case "Sg" : AdjustIntensity = dblIntensity
			Case "Cp" : AdjustIntensity = dblIntensity * 1.2
			Case "Aq" : AdjustIntensity = dblIntensity * 0.8
			Case "Pi" : AdjustIntensity = dblIntensity * 0.5
		End Select
	End Function

	Public Sub GetstrBirthDates(ByVal WhatLoop As Integer)

		' Setting en-US as the thread culture makes the later CDate calls read these strings
		' month-first.
		Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US", False)
		Dim CultureData As New CultureInfo("en-US", False)

		CultureData.DateTimeFormat.ShortDatePattern = "MM/dd/yy"

		Dim strBirthYear As String
		Dim strBirthYear2 As String
		' Keeps the last two year digits and puts a space in place of a zero tens digit. So "1987"
		' gives "87" and "1905" gives " 5".
		If Mid$(LTrim(cboBirthYear.Text), 3, 1) = "0" Then
			strBirthYear = " " + Microsoft.VisualBasic.Right(cboBirthYear.Text, 1)
		Else
			strBirthYear = Microsoft.VisualBasic.Right(cboBirthYear.Text, 2)
		End If
		If Mid$(LTrim(cboBirthYear2.Text), 3, 1) = "0" Then
			strBirthYear2 = " " + Microsoft.VisualBasic.Right(cboBirthYear2.Text, 1)
		Else
			strBirthYear2 = Microsoft.VisualBasic.Right(cboBirthYear2.Text, 2)
		End If

		' Months 1–9 get a leading space and days 1–9 follow "/ ". Month index 2, day index 4 and
		' year "87" give " 3/ 5/87".
		If cboBirthMonth.SelectedIndex < 9 Then
			If cboBirthDay.SelectedIndex < 9 Then
				strGMTBirthDate = " " + LTrim$(Str$(cboBirthMonth.SelectedIndex + 1)) + "/ " + LTrim$(Str$(cboBirthDay.SelectedIndex + 1)) + "/" + strBirthYear
			Else
				strGMTBirthDate = " " + LTrim$(Str$(cboBirthMonth.SelectedIndex + 1)) + "/" + LTrim$(Str$(cboBirthDay.SelectedIndex + 1)) + "/" + strBirthYear
			End If
		Else
			If cboBirthDay.SelectedIndex < 9 Then
				strGMTBirthDate = LTrim$(Str$(cboBirthMonth.SelectedIndex + 1)) + "/ " + LTrim$(Str$(cboBirthDay.SelectedIndex + 1)) + "/" + strBirthYear
			Else
				strGMTBirthDate = LTrim$(Str$(cboBirthMonth.SelectedIndex + 1)) + "/" + LTrim$(Str$(cboBirthDay.SelectedIndex + 1)) + "/" + strBirthYear
			End If
		End If
		StoreGMTBirthDate1 = strGMTBirthDate

		If cboBirthMonth2.SelectedIndex < 9 Then
			If cboBirthDay2.SelectedIndex < 9 Then
				strGMTBirthDate2 = " " + LTrim$(Str$(cboBirthMonth2.SelectedIndex + 1)) + "/ " + LTrim$(Str$(cboBirthDay2.SelectedIndex + 1)) + "/" + strBirthYear2
			Else
				strGMTBirthDate2 = " " + LTrim$(Str$(cboBirthMonth2.SelectedIndex + 1)) + "/" + LTrim$(Str$(cboBirthDay2.SelectedIndex + 1)) + "/" + strBirthYear2
			End If
		Else
			If cboBirthDay2.SelectedIndex < 9 Then
				strGMTBirthDate2 = LTrim$(Str$(cboBirthMonth2.SelectedIndex + 1)) + "/ " + LTrim$(Str$(cboBirthDay2.SelectedIndex + 1)) + "/" + strBirthYear2
			Else
				strGMTBirthDate2 = LTrim$(Str$(cboBirthMonth2.SelectedIndex + 1)) + "/" + LTrim$(Str$(cboBirthDay2.SelectedIndex + 1)) + "/" + strBirthYear2
			End If
		End If
		StoreGMTBirthDate2 = strGMTBirthDate2

		YearsOld1 = 0 : YearsOld2 = 0
		If (cboProgressedYear.Text = "") = False Then
			' Resume Next stays in effect for the rest of this sub. A non-numeric year leaves the
			' age at 0, and a later CDate failure is skipped without a message.
			On Error Resume Next
			YearsOld1 = CInt(cboProgressedYear.Text) - CInt(cboBirthYear.Text)
			On Error Resume Next
			YearsOld2 = CInt(cboProgressedYear.Text) - CInt(cboBirthYear2.Text)
		End If

		If optNatalToProgressed.Checked = True Then
			lblProgressedMonth.Text = Trim$(cboBirthMonth2.Text)
		Else
			lblProgressedMonth.Text = Trim$(cboBirthMonth.Text)
		End If
		' The labels show the raw age, which can be negative. Only the day shift below uses the
		' age clamped to 0, so progressed 1980 with birth 1987 shows -7 but shifts by 0.
		lblPerson1Age.Text = CStr(YearsOld1)
		lblPerson2Age.Text = CStr(YearsOld2)

		If YearsOld1 < 0 Then YearsOld1 = 0
		If YearsOld2 < 0 Then YearsOld2 = 0

		' Adds the age as days, then rewrites the date with two-digit parts. For example " 3/
		' 5/87" plus 30 days becomes "04/04/87". When OuterLoop is 2 only the second date moves,
		' when it is 3 only the first, and otherwise neither changes.
		If OuterLoop = 2 Then
			strGMTBirthDate2 = CStr(DateAdd(DateInterval.Day, YearsOld2, CDate(strGMTBirthDate2)))
			strGMTBirthDate2 = Format$(CDate(strGMTBirthDate2), "MM/dd/yy")
			Return
		ElseIf OuterLoop = 3 Then

			strGMTBirthDate = CStr(DateAdd(DateInterval.Day, YearsOld1, CDate(strGMTBirthDate)))
			strGMTBirthDate = Format$(CDate(strGMTBirthDate), "MM/dd/yy")
		End If
	End Sub

	Private Sub CalculateGMTBirthPercent()

		On Error GoTo Err_CalculateGMTBirthPercent

		' Maps hours to a share of a 24-hour day, so 6 gives 25. A time above 24 gives a negative
		' value, for example 26 gives about -8.33.
		If sngGMTBirthTime > 24 Then
			sngGMTBirthPercent = 100 * (24.0! - sngGMTBirthTime) / 24
		ElseIf sngGMTBirthTime < 0 Then
			sngGMTBirthPercent = 100 * sngGMTBirthTime / 24
		Else
			sngGMTBirthPercent = 100 * sngGMTBirthTime / 24
		End If

Exit_CalculateGMTBirthPercent:

		Exit Sub

Err_CalculateGMTBirthPercent:
		' Shows the message and leaves through the exit label, so the percent keeps whatever value
		' it already had.
		MsgBox("*** Error 1  " & Err.Description)
		Resume Exit_CalculateGMTBirthPercent

	End Sub

	Private Sub CalculateGMTBirthPercent2()

		On Error GoTo Err_CalculateGMTBirthPercent2

		If sngGMTBirthTime2 > 24 Then
			sngGMTBirthPercent2 = 100 * (24.0! - sngGMTBirthTime2) / 24
		ElseIf sngGMTBirthTime2 < 0 Then
			sngGMTBirthPercent2 = 100 * sngGMTBirthTime2 / 24
		Else
			sngGMTBirthPercent2 = 100 * sngGMTBirthTime2 / 24
		End If

Exit_CalculateGMTBirthPercent2:

		Exit Sub
Err_CalculateGMTBirthPercent2:
		MsgBox("*** Error 2  " & Err.Description)
		Resume Exit_CalculateGMTBirthPercent2

	End Sub

	Private Sub CalculateGMTCurrentPercent()

		On Error GoTo Err_CalculateGMTCurrentPercent

		' Longitude over 180 as a percent, plus 25 for "A" or 50 for "E". With index 0, 90 and "A"
		' give 75, and -45 is raised to 1. Both branches cap at 99, so 180 with "E" gives 99
		' instead of 150.
		If cboCurrentEastWest.SelectedIndex = 0 Then
			sngGMTCurrentPercent = 100 * sngCurrentLongitude / 180
			If mGamblingTime = "A" Then
				sngGMTCurrentPercent = sngGMTCurrentPercent + 25
			ElseIf mGamblingTime = "E" Then
				sngGMTCurrentPercent = sngGMTCurrentPercent + 50
			End If

			If sngGMTCurrentPercent < 0.0! Then sngGMTCurrentPercent = CSng(1)
			If sngGMTCurrentPercent > 99 Then sngGMTCurrentPercent = 99
		Else
			' This branch has no lower bound, so a negative longitude stays negative.
			sngGMTCurrentPercent = 100 * sngCurrentLongitude / 180
			If mGamblingTime = "A" Then
				sngGMTCurrentPercent = sngGMTCurrentPercent + 25
			ElseIf mGamblingTime = "E" Then
				sngGMTCurrentPercent = sngGMTCurrentPercent + 50
			End If

			If sngGMTCurrentPercent > 99 Then sngGMTCurrentPercent = 99
		End If

Exit_CalculateGMTCurrentPercent:

		Exit Sub
Err_CalculateGMTCurrentPercent:
		MsgBox("*** Error 3  " & Err.Description)
		Resume Exit_CalculateGMTCurrentPercent

	End Sub

	Private Sub CalculateGMTCurrentPercent2()

		On Error GoTo Err_CalculateGMTCurrentPercent2

		' Applies the same rules as the first current percent, using the second longitude and
		' direction box.
		If cboCurrentEastWest2.SelectedIndex = 0 Then
			sngGMTCurrentPercent2 = 100 * sngCurrentLongitude2 / 180
			If mGamblingTime = "A" Then
				sngGMTCurrentPercent2 = sngGMTCurrentPercent2 + 25
			ElseIf mGamblingTime = "E" Then
				sngGMTCurrentPercent2 = sngGMTCurrentPercent2 + 50
			End If

			If sngGMTCurrentPercent2 < 0.0! Then sngGMTCurrentPercent2 = CSng(1)
			If sngGMTCurrentPercent2 > 99 Then sngGMTCurrentPercent2 = 99
		Else
			sngGMTCurrentPercent2 = 100 * sngCurrentLongitude2 / 180
			If mGamblingTime = "A" Then
				sngGMTCurrentPercent2 = sngGMTCurrentPercent2 + 25
			ElseIf mGamblingTime = "E" Then
				sngGMTCurrentPercent2 = sngGMTCurrentPercent2 + 50
			End If

			If sngGMTCurrentPercent2 > 99 Then sngGMTCurrentPercent2 = 99
		End If

Exit_CalculateGMTCurrentPercent2:

		Exit Sub
Err_CalculateGMTCurrentPercent2:
		MsgBox("*** Error 4  " & Err.Description)
		Resume Exit_CalculateGMTCurrentPercent2

	End Sub

End Class
