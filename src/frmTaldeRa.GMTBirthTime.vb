' Converts a local birth time into a GMT time from the birth longitude, and moves the GMT birth
' date by one day when the shift crosses midnight. It also handles list navigation and the add,
' save and delete buttons for the second set of person fields. Each calculation exists twice: once
' on the plain fields and once on the fields ending in 2. SetPercentOffCentre must run before
' CalculateGMTBirthTime, because the calculation reads the PercentOffCentre field it sets.
' AdjustDate and AdjustDate2 also leave the thread's current culture set to en-US.
Option Strict Off
Partial Public Class frmTaldeRa
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' The offset is 12 hours scaled by PercentOffCentre. East subtracts it and West adds it,
	''' wrapping at 24. For example, East at longitude 30 gives 16.67 percent, which is a 2-hour
	''' offset. A birth time of 1.5 then becomes 24 - (2 - 1.5) = 23.5, and the date moves back one
	''' day.
	''' </summary>
	Public Sub CalculateGMTBirthTime(ByRef EastWest As String)
		If EastWest = "East" Then
			If (12 * (PercentOffCentre / 100)) > sngBirthTime Then
				sngGMTBirthTime = 24 - ((12 * (PercentOffCentre / 100)) - sngBirthTime)
				AdjustDate("-")
			ElseIf (sngBirthTime - (12 * (PercentOffCentre / 100))) < 0 Then
				sngGMTBirthTime = sngBirthTime - (12 * (PercentOffCentre / 100))
				AdjustDate("+")
			Else
				sngGMTBirthTime = sngBirthTime - (12 * (PercentOffCentre / 100))
			End If
		Else
			' Takes the wrap when the offset exceeds the hours left before midnight. For example,
			' West with a 2-hour offset and a birth time of 23 gives 2 - 1 = 1, and the date moves
			' forward.
			If (12 * (PercentOffCentre / 100)) > (24 - sngBirthTime) Then
				sngGMTBirthTime = ((12 * PercentOffCentre / 100) - (24 - sngBirthTime))
				AdjustDate("+")
			Else
				sngGMTBirthTime = sngBirthTime + (12 * (PercentOffCentre / 100))
			End If
		End If
	End Sub
	
	''' <summary>
	''' Same arithmetic as CalculateGMTBirthTime, applied to the second set of fields and adjusting
	''' the date through AdjustDate2.
	''' </summary>
	Public Sub CalculateGMTBirthTime2(ByRef EastWest As String)
		If EastWest = "East" Then
			If (12 * (PercentOffCentre2 / 100)) > sngBirthTime2 Then
				sngGMTBirthTime2 = 24 - ((12 * (PercentOffCentre2 / 100)) - sngBirthTime2)
				AdjustDate2("-")
			ElseIf (sngBirthTime2 - (12 * (PercentOffCentre2 / 100))) < 0 Then
				sngGMTBirthTime2 = sngBirthTime2 - (12 * (PercentOffCentre2 / 100))
				AdjustDate2("+")
			Else
				sngGMTBirthTime2 = sngBirthTime2 - (12 * (PercentOffCentre2 / 100))
			End If
		Else
			If (12 * (PercentOffCentre2 / 100)) > (24 - sngBirthTime2) Then
				sngGMTBirthTime2 = ((12 * (PercentOffCentre2 / 100)) - (24 - sngBirthTime2))
				AdjustDate2("+")
			Else
				sngGMTBirthTime2 = sngBirthTime2 + (12 * (PercentOffCentre2 / 100))
			End If
		End If
	End Sub
	
	''' <summary>
	''' Expresses the longitude as a percentage of 180 degrees, so a longitude of 90 gives 50, which
	''' later becomes a 6-hour offset.
	''' </summary>
	Public Sub SetPercentOffCentre(ByRef EastWest As String)
		'% off centre of timezone
		If EastWest = "East" Then
			PercentOffCentre = (100 * sngBirthLongitude) / 180
		Else
			PercentOffCentre = (100 * sngBirthLongitude) / 180
		End If
	End Sub
	
	Public Sub SetPercentOffCentre2(ByRef EastWest As String)
		'% off centre of timezone
		If EastWest = "East" Then
			PercentOffCentre2 = (100 * sngBirthLongitude2) / 180
		Else
			PercentOffCentre2 = (100 * sngBirthLongitude2) / 180
		End If
	End Sub
	
	
	''' <summary>
	''' Moves strGMTBirthDate one day forward for "+" and back for anything else. The result is
	''' written back as MM/dd/yy.
	''' </summary>
	Public Sub AdjustDate(ByRef strPosNeg As String)
		Dim strTest As String
		
		Dim Culture As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("en-US", False)
		System.Threading.Thread.CurrentThread.CurrentCulture = Culture
		
		'Sets CultureInfo object to the desired
		Dim Us As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("en-US", False)
		'Sets the datetime format (remember the letters are case sensitive)
		Us.DateTimeFormat.ShortDatePattern = "MM/dd/yy"
		' Formats a known date in the current culture to find out whether it prints month, year or
		' day first. The branches below use this to rebuild the stored string before CDate parses
		' it.
		strTest = CStr(CDate("1 Jul 1999"))
		
		' An empty date is left untouched.
		If strGMTBirthDate = "" Then Exit Sub
		
		' Any conversion error is caught and ignored, so the caller gets no signal that the date
		' was not adjusted.
		Try
			If (strTest.Substring(0, 1) = "7") Or (strTest.Substring(0, 2) = "07") Then
				If strPosNeg = "+" Then
					strGMTBirthDate = String.Format("{0:MM/dd/yy}", DateTime.FromOADate(CDate(strGMTBirthDate).ToOADate + 1))
				Else
					strGMTBirthDate = String.Format("{0:MM/dd/yy}", DateTime.FromOADate(CDate(strGMTBirthDate).ToOADate - 1))
				End If
				
				' Position 4 is the first digit of the day. For example, "07/05/99" becomes "07/
				' 5/99", which keeps the length at eight characters.
				If Mid(strGMTBirthDate, 4, 1) = "0" Then
					'Take out leading zero
					strGMTBirthDate = Mid(strGMTBirthDate, 1, 3) & " " & Mid(strGMTBirthDate, 5, 4)
				End If
			Else
				If (strTest.Substring(0, 2) = "99") Or (strTest.Substring(0, 4) = "1999") Then
					' Reorders the stored MM/dd/yy parts into yy/MM/dd for a year-first culture.
					strGMTBirthDate = Mid(strGMTBirthDate, 7, 2) & "/" & Mid(strGMTBirthDate, 1, 2) & "/" & Mid(strGMTBirthDate, 4, 2)
					If strPosNeg = "+" Then
						strGMTBirthDate = String.Format("{0:MM/dd/yy}", DateTime.FromOADate(CDate(strGMTBirthDate).ToOADate + 1))
					Else
						strGMTBirthDate = String.Format("{0:MM/dd/yy}", DateTime.FromOADate(CDate(strGMTBirthDate).ToOADate - 1))
					End If
					
					If Mid(strGMTBirthDate, 4, 1) = "0" Then
						'Take out leading zero
						strGMTBirthDate = Mid(strGMTBirthDate, 1, 3) & " " & Mid(strGMTBirthDate, 5, 4)
					End If
				Else
					' Reorders the stored MM/dd/yy parts into dd/MM/yy for a day-first culture.
					strGMTBirthDate = Mid(strGMTBirthDate, 4, 2) & "/" & Mid(strGMTBirthDate, 1, 2) & "/" & Mid(strGMTBirthDate, 7, 2)
					If strPosNeg = "+" Then
						strGMTBirthDate = String.Format("{0:MM/dd/yy}", DateTime.FromOADate(CDate(strGMTBirthDate).ToOADate + 1))
					Else
						strGMTBirthDate = String.Format("{0:MM/dd/yy}", DateTime.FromOADate(CDate(strGMTBirthDate).ToOADate - 1))
					End If
					
					If Mid(strGMTBirthDate, 4, 1) = "0" Then
						'Take out leading zero
						strGMTBirthDate = Mid(strGMTBirthDate, 1, 3) & " " & Mid(strGMTBirthDate, 5, 4)
					End If
				End If
			End If
		Catch ex As Exception
		End Try
	End Sub
	
	''' <summary>
	''' Reads from StoreGMTBirthDate2 but writes to strGMTBirthDate2. Because the source never
	''' changes, two "+" calls still give a date only one day after the stored value.
	''' </summary>
	Public Sub AdjustDate2(ByRef strPosNeg As String)
		Dim strTest As String
		
		Dim Culture As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("en-US", False)
		System.Threading.Thread.CurrentThread.CurrentCulture = Culture
		
		'Sets CultureInfo object to the desired
		Dim Us As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("en-US", False)
		'Sets the datetime format (remember the letters are case sensitive)
		Us.DateTimeFormat.ShortDatePattern = "MM/dd/yy"
		strTest = CStr(CDate("1 Jul 1999"))
		
		' The empty check is made on the stored source, not on the output field.
		If StoreGMTBirthDate2 = "" Then Exit Sub
		
		Try
			If (strTest.Substring(0, 1) = "7") Or (strTest.Substring(0, 2) = "07") Then
				If strPosNeg = "+" Then
					strGMTBirthDate2 = String.Format("{0:MM/dd/yy}", DateTime.FromOADate(CDate(StoreGMTBirthDate2).ToOADate + 1))
				Else
					strGMTBirthDate2 = String.Format("{0:MM/dd/yy}", DateTime.FromOADate(CDate(StoreGMTBirthDate2).ToOADate - 1))
				End If
				
				If Mid(strGMTBirthDate2, 4, 1) = "0" Then
					'Take out leading zero
					strGMTBirthDate2 = Mid(strGMTBirthDate2, 1, 3) & " " & Mid(strGMTBirthDate2, 5, 4)
				End If
			Else
				If (strTest.Substring(0, 2) = "99") Or (strTest.Substring(0, 4) = "1999") Then
					strGMTBirthDate2 = Mid(StoreGMTBirthDate2, 7, 2) & "/" & Mid(StoreGMTBirthDate2, 1, 2) & "/" & Mid(StoreGMTBirthDate2, 4, 2)
					If strPosNeg = "+" Then
						strGMTBirthDate2 = String.Format("{0:MM/dd/yy}", DateTime.FromOADate(CDate(strGMTBirthDate2).ToOADate + 1))
					Else
						strGMTBirthDate2 = String.Format("{0:MM/dd/yy}", DateTime.FromOADate(CDate(strGMTBirthDate2).ToOADate - 1))
					End If
					
					If Mid(strGMTBirthDate2, 4, 1) = "0" Then
						'Take out leading zero
						strGMTBirthDate2 = Mid(strGMTBirthDate2, 1, 3) & " " & Mid(strGMTBirthDate2, 5, 4)
					End If
				Else
					strGMTBirthDate2 = Mid(StoreGMTBirthDate2, 4, 2) & "/" & Mid(StoreGMTBirthDate2, 1, 2) & "/" & Mid(StoreGMTBirthDate2, 7, 2)
					If strPosNeg = "+" Then
						strGMTBirthDate2 = String.Format("{0:MM/dd/yy}", DateTime.FromOADate(CDate(strGMTBirthDate2).ToOADate + 1))
					Else
						strGMTBirthDate2 = String.Format("{0:MM/dd/yy}", DateTime.FromOADate(CDate(strGMTBirthDate2).ToOADate - 1))
					End If
					
					If Mid(strGMTBirthDate2, 4, 1) = "0" Then
						'Take out leading zero
						strGMTBirthDate2 = Mid(strGMTBirthDate2, 1, 3) & " " & Mid(strGMTBirthDate2, 5, 4)
					End If
				End If
			End If
		Catch ex As Exception
		End Try
	End Sub
	
	Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		' Advances the selection only while it is below the last index, so it stays in range.
		If cboName2.SelectedIndex < cboName2.Items.Count - 1 Then
			cboName2.SelectedIndex = cboName2.SelectedIndex + 1
		End If
	End Sub
	
	Private Sub cmdPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		' Steps back only while the selection is above 0, so it never goes below the first item.
		If cboName2.SelectedIndex > 0 Then
			cboName2.SelectedIndex = cboName2.SelectedIndex - 1
		End If
	End Sub
	
	Private Sub btnNew2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew2.Click
		' Caps the list at 75 names before allowing a new entry.
		If cboName2.Items.Count >= 75 Then
			MsgBox("75 names maximum! Please delete some to add new ones.")
		Else
			Editing = False
			' Acts as a toggle: a second press hides the person panel. Otherwise the edit panel is
			' shown at a fixed top of 267 with the name box cleared and focused.
			If pnlPerson2.Visible = True Then
				pnlPerson2.Visible = False
				pnlEdit2.SendToBack()
			Else
				pnlEdit2.BringToFront()
				pnlEdit2.Top = 267
				pnlEdit2.Visible = True
				pnlPerson1.Visible = False
				pnlPerson2.Visible = True
				txtName2.Text = ""
				txtName2.Enabled = True
				txtName2.Focus()
			End If
		End If
	End Sub
	
	Private Sub btnSave2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave2.Click
		' When editing, the current selection is kept. When adding, Items.Add returns the new
		' item's index, and that index is selected.
		If Editing = True Then
			LastIndex = cboName2.SelectedIndex
		Else
			If txtName2.Text = "" Then
				MsgBox("Please enter the name of the person")
				Exit Sub
			End If
			LastIndex = cboName2.Items.Add(txtName2.Text)
			cboName2.SelectedIndex = LastIndex
		End If
		SaveDefaults2()
		' FindBest holds "L" only while OK runs and is reset to empty right after.
		FindBest = "L"
		pnlPerson2.Visible = False
		OK()
		FindBest = ""
		' From here on, errors are ignored, so the panel is still hidden even if restoring
		' LastIndex fails.
		On Error Resume Next
		cboName2.SelectedIndex = LastIndex
		pnlPerson2.Visible = False
		pnlEdit2.SendToBack()
	End Sub
	
	Private Sub btnDelete2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete2.Click
		' ThisPerson is set before DeletePerson is called. OK then runs with FindBest set to "L",
		' as in btnSave2_Click.
		ThisPerson = 2
		DeletePerson()
		FindBest = "L"
		OK()
		FindBest = ""
	End Sub
End Class
