' Holds the program's shared state as public module fields, plus the helpers that act on it:
' start-up and crash handling, conversion between clock strings and decimal hours, shifting a
' birth time to GMT from longitude, building date strings in the system's date order, deleting a
' saved person, loading option flags, and writing the localized chart key. Most methods read and
' write these fields rather than taking arguments, so call order matters. SetPercentOffCentre must
' fill PercentOffCentre before CalculateGMTBirthTime uses it, and that routine calls AdjustDate,
' which reads StoreGMTBirthDate1. The GMT, percentage, date-adjust and birth-date routines each
' have a twin ending in 2 that works on the second person's fields. ReadSettings fills
' SettingsArr, whose flags MakeFooter later consults, and frmTaldeRa is reached through its
' default instance.
Imports System.Threading

''' <summary>
''' Every Public field below is a process-wide global shared by all forms. A value set by one
''' routine stays until something overwrites it, so a routine that reads a field depends on its
''' setter having run first.
''' </summary>
Module modMideVo


	''' <summary>
	''' Declared as one-by-one Object arrays. Nothing in this module resizes or fills them, so any
	''' index past (0, 0) needs a ReDim first.
	''' </summary>
	Public GraphArr(0, 0) As Object
	Public GraphArr2(0, 0) As Object
	Public MaxDays As Integer = 93
	Public MaxRows As Integer = 68

	Public SimpleArr(0) As Object
	''' <summary>
	''' Twelve Short flags, indices 0 to 11. ReadSettings loads 0 to 9 from single-digit characters
	''' of My.Settings.SettingsArr. MakeFooter reads 5, 6 and 7 to add the 30, 45 and 150 degree
	''' aspect rows, and ReadSettings turns 8 into MMDD and 10 into SortNames.
	''' </summary>
	Public SettingsArr(11) As Short

	Public txtBlock As String
	Public txtHeading As String
	Public txtGraphHeading As String
	''' <summary>
	''' MakeFooter appends the legend rows here and then copies the whole string into txtBody. It
	''' never clears this field itself.
	''' </summary>
	Public txtKey As String

	Public CalculateGMT As Boolean
	Public strBirthDate As String
	Public strBirthDate2 As String
	Public strBirthTime As String
	Public strBirthTime2 As String
	''' <summary>
	''' Hours as a decimal, in the form SingleTime returns (14.5 for 14:30). CalculateGMTBirthTime
	''' compares this value with 0 and 24 and shifts it by the longitude offset.
	''' </summary>
	Public sngBirthTime As Single
	Public sngBirthTime2 As Single
	''' <summary>
	''' AdjustDate writes this in MM/dd/yy order, with a leading zero in the day blanked to a space.
	''' SetupBirthDates falls back to it when no birth day is chosen.
	''' </summary>
	Public strGMTBirthDate As String
	Public strGMTBirthDate2 As String
	Public sngGMTBirthTime As Single
	Public sngGMTBirthTime2 As Single
	Public sngGMTBirthPercent As Single
	Public sngGMTBirthPercent2 As Single
	Public sngGMTCurrentPercent As Single
	Public sngGMTCurrentPercent2 As Single
	''' <summary>
	''' Birth longitude as a percentage of 180 degrees, where 100 percent stands for a 12-hour
	''' shift. For example, 45 degrees gives 25 percent, which CalculateGMTBirthTime turns into 12 *
	''' 25 / 100 = 3 hours.
	''' </summary>
	Public PercentOffCentre As Double
	Public PercentOffCentre2 As Double
	''' <summary>
	''' SetPercentOffCentre scales these values. The code does not use their sign to choose east or
	''' west; that choice comes from the EastWest string argument.
	''' </summary>
	Public sngBirthLongitude As Single
	Public sngBirthLongitude2 As Single
	Public sngCurrentLongitude As Single
	Public sngCurrentLongitude2 As Single
	Public Orb As Single
	Public CustomOrb As Single
	''' <summary>
	''' ReadSettings sets this from SettingsArr(8): True when that flag is 1, False for any other
	''' digit.
	''' </summary>
	Public MMDD As Boolean


	Public mBestOrPossible As String
	Public mFullOrLucky As String
	Public mProgressionReport As Boolean
	Public mGamblingTime As String
	Public mOrbSelection As String
	Public mShowLegend As Boolean
	Public mPrintLegend As Boolean
	Public mIncludeMoon As Boolean
	Public mIncludeBias As Boolean
	Public intReportRows As Short
	Public Pluto As Short
	Public Saturn As Short
	Public mGraphics As Boolean

	Public strPrint As Char

	Public FindBest As String
	Public MaxIntellectualDate As Date
	Public MaxIntellectual As Double
	Public MaxLoveDate As Date
	Public MaxLove As Double
	Public MaxSexDate As Date
	Public MaxSex As Double
	Public dtDateFrom As Date
	Public dtDateTo As Date
	Public strDateFrom As String
	Public strDateTo As String
	Public OuterLoop As Integer
	''' <summary>
	''' DeletePerson branches on this value. A value of 1 selects the first person (the Group1
	''' setting and cboName); any other value selects the second person (Group2 and cboName2).
	''' </summary>
	Public ThisPerson As Integer

	Public gAspects1 As String
	Public gAspects2 As String
	Public gAspects3 As String
	Public gUrl1 As String
	Public gUrl2 As String
	Public gUrl3 As String

	Public strNatalChart As String
	Public strNatalChart2 As String



	Public TotalGood As Double
	Public TotalBad As Double

	Public strStoreChart1 As String
	Public strStoreChart11 As String
	Public strStoreChart2 As String
	Public strStoreChart22 As String
	Public strStoreChart3 As String
	Public strStoreChart33 As String
	Public ChartDesc As String
	Public ChartDesc2 As String
	Public YearsOld1 As Integer
	Public YearsOld2 As Integer

	''' <summary>
	''' ReadSettings sets this to 1 when SettingsArr(10) is 1, and to 0 otherwise.
	''' </summary>
	Public SortNames As Integer

	Public LastIndex As Integer
	Public Simple As Boolean

	Public strGraphicDateTo As String

	Public NatalArr As String
	Public NatalArr2 As String
	Public TodayArr As String


	Public strNextYear As String
	Public ReportType As String
	''' <summary>
	''' MakeFooter adds two line breaks and the finished key to the end of this text. Earlier
	''' content is kept in front.
	''' </summary>
	Public txtBody As String
	Public ForceProcess As Boolean
	Public PlutoDays As Integer
	Public Who As Integer

	''' <summary>
	''' A two-letter code that selects the strings in DeletePerson and the key layout in MakeFooter.
	''' A code neither routine lists falls through to their English Case Else text.
	''' </summary>
	Public Language As String

	Public ErrorMessage As String
	Public strMsg As String
	''' <summary>
	''' DeletePerson sets both captions for each language. Its Case Else leaves them unchanged, so
	''' an unlisted language shows whichever captions were assigned last.
	''' </summary>
	Public ButtonMsg1 As String
	Public ButtonMsg2 As String
	''' <summary>
	''' DeletePerson reads this after its frmMessageBox dialog closes and proceeds only when the
	''' value is 1. Nothing in this module assigns it.
	''' </summary>
	Public LastButtonClicked As Integer

	''' <summary>
	''' AdjustDate reads these as MM/dd/yy-shaped text: characters 1-2 are the month, 4-5 the day
	''' and 7-8 the year. It rearranges them to match the culture's date order before parsing.
	''' </summary>
	Public StoreGMTBirthDate1 As String
	Public StoreGMTBirthDate2 As String
	Public AccurateTime1 As Boolean
	Public AccurateTime2 As Boolean
	Public BestPlanet1 As String
	Public BestPlanet2 As String
	Public StoreNatalSun As String
	Public StoreNatalSun2 As String

	Public strComment As String
	Public intThisMonth As Integer
	Public intThisYear As Integer

	Public ShowAspects As Boolean
	Public HelpIsVisible As Boolean
	Public AspectsVisible As Boolean

	Public Advanced As Boolean
	Public ShowCross As Boolean
	Public ShowJackpot1 As Boolean
	Public ShowJackpot2 As Boolean
	Public SignRating As Integer

	''' <summary>
	''' Main sets this once to the frmTaldeRa default instance. That is the same object the other
	''' routines reach when they write frmTaldeRa directly.
	''' </summary>
	Private _mainForm As frmTaldeRa


	''' <summary>
	''' Win32 call that writes the cursor's screen position into the POINTAPI passed by reference.
	''' It returns nonzero on success and zero on failure; because SetLastError is on, the error
	''' code can be read afterwards.
	''' </summary>
	<Runtime.InteropServices.DllImport("user32", ExactSpelling:=True, CharSet:=Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
	Public Function GetCursorPos(ByRef lpPoint As POINTAPI) As Integer
	End Function

	''' <summary>
	''' Two 32-bit fields in X, Y order, matching the memory layout of the Win32 POINT structure
	''' that GetCursorPos fills.
	''' </summary>
	Public Structure POINTAPI
		Public X As Int32
		Public Y As Int32
	End Structure

	Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hWnd As Long, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Long) As Long

	''' <summary>
	''' Entry point. It hooks the UI-thread exception handler, then starts the message loop on the
	''' main form, so an unhandled exception raised in form code is routed to
	''' Application_ThreadException.
	''' </summary>
	Public Sub Main()

		' Application.Run blocks until the main form closes, so this handler has to be attached
		' before that call. Otherwise exceptions raised while the form loads and runs would not
		' reach it.
		AddHandler Application.ThreadException, AddressOf Application_ThreadException

		_mainForm = frmTaldeRa
		' Blocks here until the main form closes or Application.Exit is called.
		Call Application.Run(_mainForm)

	End Sub

	''' <summary>
	''' Shows the full exception text, including the stack trace that ToString supplies, in a box
	''' titled with the product name. It then ends the application; no recovery is attempted.
	''' </summary>
	Friend Sub Application_ThreadException(sender As Object, e As ThreadExceptionEventArgs)
		MessageBox.Show("Application_ThreadException" & vbNewLine & vbNewLine & e.Exception.ToString(), Application.ProductName)
		' Exit closes all forms and stops the message loop, so Main returns after this.
		Application.Exit()
	End Sub

	''' <summary>
	''' Parses a clock string such as "7:30", "07.30", ":45" or "-5:15" into decimal hours. The hour
	''' part is empty when a separator leads, one character when the separator is in position 2, and
	''' otherwise the first two characters. The minutes are the next two characters after that.
	''' Minutes become a fraction of an hour through *10/6/100, which is the same as dividing by 60,
	''' rounded to two places. So "7:30" gives 7 + 0.5 = 7.5, "12:45" gives 12.75 and "-5:15" gives
	''' -5.25.
	''' </summary>
	Public Function SingleTime(ByVal strTime As String) As Single
		Dim i As Single
		Dim strHours As String
		Dim strMins As String
		Dim IsItNeg As Boolean


		' An empty string exits before the function value is assigned, so the result is the Single
		' default of 0.
		If strTime = "" Then Exit Function

		' The leading minus is removed and remembered so the sign applies to hours and minutes
		' together: "-5:15" becomes -(5 + 0.25), not -5 + 0.25.
		If Left(strTime, 1) = "-" Then
			strTime = Mid(strTime, 2)
			IsItNeg = True
		Else
			IsItNeg = False
		End If

		' A leading separator means zero hours, so ":45" gives 0.75.
		If Left(strTime, 1) = ":" Or Left(strTime, 1) = "." Then
			strHours = "0"
			strMins = Mid(strTime, 2, 2)
		ElseIf Mid(strTime, 2, 1) = ":" Or Mid(strTime, 2, 1) = "." Then
			strHours = Left(strTime, 1)
			strMins = Mid(strTime, 3, 2)
		Else
			' For two-digit hours, the minutes come from positions 4-5 whatever character sits in
			' position 3. So "10h30" still yields 10.5.
			strHours = Left(strTime, 2)
			strMins = Mid(strTime, 4, 2)
		End If

		' Missing minute digits, as in "7" or "7:", give a whole hour.
		If strMins = "" Then
			i = 0
		Else
			' Int drops any fraction in the minute text. For example, 59 minutes gives 59*10/6/100
			' = 0.9833, which rounds to 0.98. Minute values above 59 are not rejected, so "7:90"
			' gives 7 + 1.5 = 8.5. Non-numeric text makes CDbl throw, and the exception passes to
			' the caller.
			i = CSng(Math.Round(Microsoft.VisualBasic.Int(CDbl(strMins)) * 10 / 6 / 100, 2))
		End If

		If IsItNeg = True Then
			SingleTime = CSng(-1 * (CDbl(Microsoft.VisualBasic.Int(CDbl(strHours)) + CSng(i))))
		Else
			SingleTime = CSng(CDbl(Microsoft.VisualBasic.Int(CDbl(strHours)) + CSng(i)))
		End If

	End Function

	''' <summary>
	''' The inverse of SingleTime: formats decimal hours as "H:MM". The fraction is multiplied by 60
	''' and divided by 100, so the N2 format rounds it to whole minutes and shows them as the two
	''' digits after "0.". Those two digits are then cut out. For example, 7.5 gives a fraction of
	''' 0.5, then 30 minutes, then 0.30, printed "0.30", so the result is "7:30". DecimalTime is
	''' passed ByRef but is not changed.
	''' </summary>
	Public Function ConvertTimeToString(ByRef DecimalTime As Double) As String

		' Str puts a leading space before a non-negative number; LTrim removes it so the result
		' has no padding.
		Dim strHours As String = LTrim(Str(Microsoft.VisualBasic.Int(DecimalTime)))
		' The hour text is converted back with CDbl to isolate the fraction. For example, 7.25
		' gives 0.25 * 60 = 15, then 15 / 100 = 0.15, formatted as "0.15".
		Dim strMins As String = Convert.ToSingle(((CDbl(DecimalTime) - CDbl(strHours)) * 60) / 100).ToString("N2")

		' Handles both a bare ".30" and "0.30"; Mid keeps only the two minute digits.
		If Left(strMins, 1) = "." Then
			strMins = Mid(strMins, 2, 2)
		ElseIf Left(strMins, 2) = "0." Then
			strMins = Mid(strMins, 3, 2)
		End If

		' Pads short minute text so the result always has two minute digits.
		If Len(strMins) = 0 Then
			strMins = "00"
		ElseIf Len(strMins) = 1 Then
			strMins = strMins & "0"
		End If

		' Rounding can reach a full hour. For example, 7.999 gives 59.94 minutes, then 0.5994,
		' shown as "0.60". The minutes then reset to 00 and the hour steps to 8, giving "8:00"
		' rather than "7:60".
		If strMins = "60" Then
			strMins = "00"
			strHours = LTrim(Str(Microsoft.VisualBasic.Int(CDbl(strHours)) + 1))
		End If

		ConvertTimeToString = strHours & ":" & strMins

	End Function

	''' <summary>
	''' Converts sngBirthTime to sngGMTBirthTime using an offset of 12 * PercentOffCentre / 100
	''' hours, so SetPercentOffCentre must run first. East subtracts the offset and any EastWest
	''' value other than exactly "East" adds it. When the result leaves the 0-24 range, the hour
	''' wraps and AdjustDate moves strGMTBirthDate one day back or forward. When nothing wraps,
	''' AdjustDate is not called and strGMTBirthDate keeps its previous value.
	''' </summary>
	Public Sub CalculateGMTBirthTime(ByRef EastWest As String)

		Dim strPosNeg As String

		If EastWest = "East" Then

			' If the offset exceeds the local time, GMT falls on the previous day, and 24 minus
			' the shortfall gives the wrapped hour. For example, 45 degrees east (a 3-hour offset)
			' at 1.5 gives 24 - (3 - 1.5) = 22.5.
			If 12 * (PercentOffCentre / 100) > sngBirthTime Then
				sngGMTBirthTime = CSng(24 - ((12 * (PercentOffCentre / 100)) - sngBirthTime))
				strPosNeg = "-"
				AdjustDate(strPosNeg)
			ElseIf sngBirthTime - ((12 * (PercentOffCentre / 100))) < 0 Then
				sngGMTBirthTime = CSng(sngBirthTime - ((12 * (PercentOffCentre / 100))))
				strPosNeg = "+"
				AdjustDate(strPosNeg)
			Else
				' Same-day east case. For example, 45 degrees east at 10.0 gives 7.0. An offset
				' equal to the birth time gives 0.0 on the same day, because the test above is
				' strict.
				sngGMTBirthTime = CSng(sngBirthTime - ((12 * (PercentOffCentre / 100))))
			End If


		Else
			' West: if adding the offset passes midnight, the excess is the GMT hour on the next
			' day. For example, 45 degrees west at 22.0 gives 3 - (24 - 22) = 1.0.
			If 12 * (PercentOffCentre / 100) > (24 - sngBirthTime) Then
				sngGMTBirthTime = CSng(((12 * PercentOffCentre / 100) - (24 - sngBirthTime)))
				strPosNeg = "+"
				AdjustDate(strPosNeg)
			Else
				' Same-day west case. For example, 10.0 + 3 = 13.0. A sum of exactly 24 stays 24
				' here because the test above is strict.
				sngGMTBirthTime = CSng(sngBirthTime + (12 * (PercentOffCentre / 100)))
			End If

		End If

	End Sub

	''' <summary>
	''' Second-person copy of CalculateGMTBirthTime. It applies the same arithmetic to sngBirthTime2
	''' and PercentOffCentre2, writes sngGMTBirthTime2, and calls AdjustDate2 when the hour wraps.
	''' For example, 30 degrees west (a 2-hour offset) at 23.0 gives 2 - (24 - 23) = 1.0 on the next
	''' day.
	''' </summary>
	Public Sub CalculateGMTBirthTime2(ByRef EastWest As String)
		Dim strPosNeg As String

		If EastWest = "East" Then

			If 12 * (PercentOffCentre2 / 100) > sngBirthTime2 Then
				sngGMTBirthTime2 = CSng(24 - ((12 * (PercentOffCentre2 / 100)) - sngBirthTime2))
				strPosNeg = "-"
				AdjustDate2(strPosNeg)
			ElseIf sngBirthTime2 - ((12 * (PercentOffCentre2 / 100))) < 0 Then
				sngGMTBirthTime2 = CSng(sngBirthTime2 - ((12 * (PercentOffCentre2 / 100))))
				strPosNeg = "+"
				AdjustDate2(strPosNeg)
			Else
				sngGMTBirthTime2 = CSng(sngBirthTime2 - ((12 * (PercentOffCentre2 / 100))))
			End If

		Else
			If 12 * (PercentOffCentre2 / 100) > (24 - sngBirthTime2) Then
				sngGMTBirthTime2 = CSng(((12 * PercentOffCentre2 / 100) - (24 - sngBirthTime2)))
				strPosNeg = "+"
				AdjustDate2(strPosNeg)
			Else
				sngGMTBirthTime2 = CSng(sngBirthTime2 + (12 * (PercentOffCentre2 / 100)))
			End If

		End If

	End Sub

	''' <summary>
	''' Scales the birth longitude so that 180 degrees is 100 percent; 90 degrees gives 50, which
	''' becomes a 6-hour offset later. Both branches compute the same value. East or west only
	''' matters in CalculateGMTBirthTime, which decides whether to subtract or add.
	''' </summary>
	Public Sub SetPercentOffCentre(ByRef EastWest As String)
		If EastWest = "East" Then
			PercentOffCentre = 100 * sngBirthLongitude / 180
		Else
			PercentOffCentre = 100 * sngBirthLongitude / 180
		End If
	End Sub

	''' <summary>
	''' Same scaling for the second person, from sngBirthLongitude2 into PercentOffCentre2. For
	''' example, 15 degrees gives 8.33 percent, which is exactly one hour of offset.
	''' </summary>
	Public Sub SetPercentOffCentre2(ByRef EastWest As String)
		If EastWest = "East" Then
			PercentOffCentre2 = 100 * sngBirthLongitude2 / 180
		Else
			PercentOffCentre2 = 100 * sngBirthLongitude2 / 180
		End If
	End Sub

	''' <summary>
	''' Moves StoreGMTBirthDate1 one day forward for "+" or back for any other value. The result
	''' goes to strGMTBirthDate as MM/dd/yy, with a leading zero in the day replaced by a space.
	''' Before parsing, the stored month/day/year characters are rearranged into the order the
	''' current culture expects.
	''' </summary>
	Public Sub AdjustDate(ByRef strPosNeg As String)

		Dim strGMT As String
		' 1 July 1999 has a month, day and year that cannot be confused. If the formatted text
		' starts with 7 or 07, the culture is month-first; if it starts with 99 or 1999, it is
		' year-first; anything else is treated as day-first. Under en-US, which SetupBirthDates
		' installs on the thread, the text is "7/1/1999".
		strGMT = CStr(CDate("1 Jul 1999"))

		' Month-first culture: the stored MM/dd/yy text parses as it is.
		If strGMT.Substring(0, 1) = "7" Or strGMT.Substring(0, 2) = "07" Then
			If strPosNeg = "+" Then
				' Adding or subtracting 1 on the OLE Automation day number crosses month and year
				' ends correctly; 12/31/99 plus one becomes 01/01/00. The "/" in a custom format
				' is the culture's date separator.
				strGMTBirthDate = String.Format("{0:MM/dd/yy}", Date.FromOADate(CDate(StoreGMTBirthDate1).ToOADate + 1))
			Else
				strGMTBirthDate = String.Format("{0:MM/dd/yy}", Date.FromOADate(CDate(StoreGMTBirthDate1).ToOADate - 1))
			End If
			' Blanks a leading zero in the day while keeping the width: "07/05/99" becomes "07/
			' 5/99" (characters 1-3, a space, then characters 5-8). So the 01/01/00 example ends
			' as "01/ 1/00".
			If Mid(strGMTBirthDate, 4, 1) = "0" Then strGMTBirthDate = Left(strGMTBirthDate, 3) & " " & Mid(strGMTBirthDate, 5, 4)
		ElseIf strGMT.Substring(0, 2) = "99" Or strGMT.Substring(0, 4) = "1999" Then
			' Year-first culture: "07/01/99" is rearranged into "99/07/01" (characters 7-8, 1-2,
			' then 4-5) so that CDate reads year, month, day.
			strGMTBirthDate = Mid(StoreGMTBirthDate1, 7, 2) & "/" & Left(StoreGMTBirthDate1, 2) & "/" & Mid(StoreGMTBirthDate1, 4, 2)
			If strPosNeg = "+" Then
				strGMTBirthDate = String.Format("{0:MM/dd/yy}", Date.FromOADate(CDate(strGMTBirthDate).ToOADate + 1))
			Else
				strGMTBirthDate = String.Format("{0:MM/dd/yy}", Date.FromOADate(CDate(strGMTBirthDate).ToOADate - 1))
			End If
			If Mid(strGMTBirthDate, 4, 1) = "0" Then strGMTBirthDate = Left(strGMTBirthDate, 3) & " " & Mid(strGMTBirthDate, 5, 4)

		Else
			' Day-first culture: "07/01/99" becomes "01/07/99", so CDate reads day 1 of July.
			strGMTBirthDate = Mid(StoreGMTBirthDate1, 4, 2) & "/" & Left(StoreGMTBirthDate1, 2) & "/" & Mid(StoreGMTBirthDate1, 7, 2)
			If strPosNeg = "+" Then
				strGMTBirthDate = String.Format("{0:MM/dd/yy}", Date.FromOADate(CDate(strGMTBirthDate).ToOADate + 1))
			Else
				strGMTBirthDate = String.Format("{0:MM/dd/yy}", Date.FromOADate(CDate(strGMTBirthDate).ToOADate - 1))
			End If
			If Mid(strGMTBirthDate, 4, 1) = "0" Then strGMTBirthDate = Left(strGMTBirthDate, 3) & " " & Mid(strGMTBirthDate, 5, 4)

		End If

	End Sub

	''' <summary>
	''' Same as AdjustDate, but for the second person: it reads StoreGMTBirthDate2 and writes
	''' strGMTBirthDate2. For example, in a month-first culture with "-", "03/01/00" becomes 29
	''' February 2000, written "02/29/00".
	''' </summary>
	Public Sub AdjustDate2(ByRef strPosNeg As String)

		Dim strGMT As String
		strGMT = CStr(CDate("1 Jul 1999"))

		' Same culture test as AdjustDate; under en-US the first branch is the one taken.
		If strGMT.Substring(0, 1) = "7" Or strGMT.Substring(0, 2) = "07" Then
			If strPosNeg = "+" Then
				strGMTBirthDate2 = String.Format("{0:MM/dd/yy}", Date.FromOADate(CDate(StoreGMTBirthDate2).ToOADate + 1))
			Else
				strGMTBirthDate2 = String.Format("{0:MM/dd/yy}", Date.FromOADate(CDate(StoreGMTBirthDate2).ToOADate - 1))
			End If
			If Mid(strGMTBirthDate2, 4, 1) = "0" Then strGMTBirthDate2 = Left(strGMTBirthDate2, 3) & " " & Mid(strGMTBirthDate2, 5, 4)
		ElseIf strGMT.Substring(0, 2) = "99" Or strGMT.Substring(0, 4) = "1999" Then
			strGMTBirthDate2 = Mid(StoreGMTBirthDate2, 7, 2) & "/" & Left(StoreGMTBirthDate2, 2) & "/" & Mid(StoreGMTBirthDate2, 4, 2)
			If strPosNeg = "+" Then
				strGMTBirthDate2 = String.Format("{0:MM/dd/yy}", Date.FromOADate(CDate(strGMTBirthDate2).ToOADate + 1))
			Else
				strGMTBirthDate2 = String.Format("{0:MM/dd/yy}", Date.FromOADate(CDate(strGMTBirthDate2).ToOADate - 1))
			End If
			If Mid(strGMTBirthDate2, 4, 1) = "0" Then strGMTBirthDate2 = Left(strGMTBirthDate2, 3) & " " & Mid(strGMTBirthDate2, 5, 4)

		Else
			strGMTBirthDate2 = Mid(StoreGMTBirthDate2, 4, 2) & "/" & Left(StoreGMTBirthDate2, 2) & "/" & Mid(StoreGMTBirthDate2, 7, 2)
			If strPosNeg = "+" Then
				strGMTBirthDate2 = String.Format("{0:MM/dd/yy}", Date.FromOADate(CDate(strGMTBirthDate2).ToOADate + 1))
			Else
				strGMTBirthDate2 = String.Format("{0:MM/dd/yy}", Date.FromOADate(CDate(strGMTBirthDate2).ToOADate - 1))
			End If
			If Mid(strGMTBirthDate2, 4, 1) = "0" Then strGMTBirthDate2 = Left(strGMTBirthDate2, 3) & " " & Mid(strGMTBirthDate2, 5, 4)

		End If

	End Sub

	''' <summary>
	''' Asks for confirmation in the current Language, then removes from the saved group string
	''' every entry whose name matches the selected combo text. Entries in My.Settings.Group1 or
	''' Group2 are separated by "~" and their fields by "|", with the name first. The string is
	''' rebuilt without those entries, saved, and the combos are refreshed through
	''' frmTaldeRa.LoadCombos.
	''' </summary>
	Public Sub DeletePerson()

		Dim K As Short
		Dim CheckItemArr As Array
		Dim CheckItemArr2 As Array
		Dim NewString, strOptions As String

		K = 0
		NewString = ""
		strOptions = ""
		' Sets the prompt and both button captions for the dialog; each listed language fills all
		' three.
		Select Case Language
			Case "en"
				strOptions = "Are you sure you want to delete this person ?"
				ButtonMsg1 = "Yes"
				ButtonMsg2 = "Cancel"
			Case "de"
				strOptions = "Sind Sie sicher, dass Sie diese Person zu löschen?"
				ButtonMsg1 = "Ja"
				ButtonMsg2 = "Kündigen"
			Case "fr"
				strOptions = "Etes-vous sûr de vouloir supprimer cette personne?"
				ButtonMsg1 = "Oui"
				ButtonMsg2 = "Annuler"
			Case "it"
				strOptions = "Sei sicuro di voler cancellare questa persona?"
				ButtonMsg1 = "Sì"
				ButtonMsg2 = "Annullare"
			Case "no"
				strOptions = "Er du sikker på at du vil slette denne personen?"
				ButtonMsg1 = "Ja"
				ButtonMsg2 = "Avbryt"
			Case "se"
				strOptions = "Är du säker på att du vill ta bort den här personen?"
				ButtonMsg1 = "Ja"
				ButtonMsg2 = "Avbryt"
			Case "fi"
				strOptions = "Oletko varma että haluat poistaa tämän henkilön?"
				ButtonMsg1 = "Kyllä"
				ButtonMsg2 = "Peruuta"
			Case "dk"
				strOptions = "Er du sikker på du vil slette denne person?"
				ButtonMsg1 = "Ja"
				ButtonMsg2 = "Cancel"
			Case "cz"
				strOptions = "Jste si jisti, že chcete smazat tuto osobu?"
				ButtonMsg1 = "Ano"
				ButtonMsg2 = "Zrušit"
			Case "nl"
				strOptions = "Ben je zeker dat je deze persoon wilt verwijderen?"
				ButtonMsg1 = "Ja"
				ButtonMsg2 = "Annuleren"
			Case "ru"
				strOptions = "Вы действительно хотите удалить этот человек?"
				ButtonMsg1 = "да"
				ButtonMsg2 = "отменить"
			Case "es"
				strOptions = "¿Está seguro que desea eliminar a esta persona?"
				ButtonMsg1 = "Sí"
				ButtonMsg2 = "Cancelar"
			Case "pt"
				strOptions = "Tem certeza de que deseja excluir essa pessoa?"
				ButtonMsg1 = "Sim"
				ButtonMsg2 = "Cancelar"
			Case "hi"
				strOptions = "क्या आप सुनिश्चित हैं कि आप इस व्यक्ति को हटाना चाहते हैं?"
				ButtonMsg1 = "हां"
				ButtonMsg2 = "रद्द करना"
			Case "ml"
				strOptions = "Adakah anda pasti anda mahu memadam orang ini?"
				ButtonMsg1 = "Ya"
				ButtonMsg2 = "No"
			Case "cn"
				strOptions = "是否确定要删除此人吗？"
				ButtonMsg1 = "是"
				ButtonMsg2 = "取消"
			Case "jp"
				strOptions = "本当にこの人を削除してもよろしいですか？"
				ButtonMsg1 = "はい"
				ButtonMsg2 = "キャンセル"
			Case "ar"
				strOptions = "هل أنت متأكد أنك تريد حذف هذا الشخص؟"
				ButtonMsg1 = "نعم"
				ButtonMsg2 = "إلغاء"
			Case "ur"
				strOptions = "کیا آپ اس بات کا یقین ہے کہ آپ نے اس شخص کو خارج کرنا چاہتے ہیں؟"
				ButtonMsg1 = "جی ہاں"
				ButtonMsg2 = "ہیں"
			Case "gr"
				strOptions = "Είστε σίγουροι ότι θέλετε να διαγράψετε αυτό το άτομο;"
				ButtonMsg1 = "ναί"
				ButtonMsg2 = "όχι"
			Case "pl"
				strOptions = "Czy na pewno chcesz usunąć tę osobę ?"
				ButtonMsg1 = "Tak"
				ButtonMsg2 = "Anulować"
			Case "hu"
				strOptions = "Biztosan törölni kívánja ezt a személyt ?"
				ButtonMsg1 = "Igen"
				ButtonMsg2 = "Mégse"
			Case "ro"
				strOptions = "Sunteţi sigur că doriţi să ştergeţi această persoană ?"
				ButtonMsg1 = "Da"
				ButtonMsg2 = "Anula"
			Case "bg"
				strOptions = "Сигурни ли сте че искате да изтриете този човек ?"
				ButtonMsg1 = "Да"
				ButtonMsg2 = "Отказ"
			Case "kr"
				strOptions = "당신은이 사람을 삭제하시겠습니까 ?"
				ButtonMsg1 = "예"
				ButtonMsg2 = "취소"
			Case "bn"
				strOptions = "আপনি কি এই ব্যক্তির মুছে ফেলতে চান?"
				ButtonMsg1 = "হ্যাঁ"
				ButtonMsg2 = "না"
			' An unlisted language gets the English prompt, but ButtonMsg1 and ButtonMsg2 are not
			' assigned here, so the buttons keep their earlier captions.
			Case Else
				strOptions = "Are you sure you want to delete this person ?"
		End Select

		' ShowDialog blocks until the message box closes. The choice comes back through the module
		' field LastButtonClicked rather than as a return value.
		Dim fMB As New frmMessageBox()
		fMB.lblMessage.Text = strOptions
		fMB.btnOne.Text = ButtonMsg1
		fMB.btnTwo.Text = ButtonMsg2
		fMB.ShowDialog()

		' Only a value of 1 deletes; anything else leaves the settings and combos untouched.
		If LastButtonClicked = 1 Then

			If ThisPerson = 1 Then
				' A string rebuilt by this routine looks like "Ann|...~Bob|...~". Splitting on "~"
				' gives "Ann|...", "Bob|..." and a trailing empty element.
				CheckItemArr2 = Split(My.Settings.Group1, "~")
			Else
				CheckItemArr2 = Split(My.Settings.Group2, "~")
			End If

			K = 0
			' Only field 0, the name, is compared; the other "|" fields of a kept entry are
			' written back exactly as read.
			CheckItemArr = Split(CheckItemArr2((0)), "|")

			' The loop stops at the first entry whose name field is empty, or after 80 entries. In
			' a rebuilt string that empty entry is the element after the final "~". Entries beyond
			' either stopping point are not carried into NewString.
			While CheckItemArr(0) <> "" And K < 80
				If ThisPerson = 1 Then
					' Every entry whose name equals the combo text is dropped, so duplicate names
					' are all removed at once.
					If CheckItemArr(0) <> frmTaldeRa.cboName.Text Then
						' Kept entries are rejoined with a trailing "~", so the saved string ends
						' in "~" and splits into a final empty element next time. If nothing is
						' kept, the saved string is empty, and Split then yields a single empty
						' element that stops the loop at once.
						NewString = NewString & CheckItemArr2((K)) & "~"
					End If
				Else
					If CheckItemArr(0) <> frmTaldeRa.cboName2.Text Then
						NewString = NewString & CheckItemArr2((K)) & "~"
					End If
				End If
				K += 1
				' Reads the next element before the loop test runs again. The loop relies on
				' reaching an empty name before the index runs past the end of the array.
				CheckItemArr = Split(CheckItemArr2((K)), "|")

			End While

			If ThisPerson = 1 Then
				My.Settings.Group1 = NewString
			Else
				My.Settings.Group2 = NewString
			End If
			' Saves immediately, so the deletion is stored even if the combo refresh below fails.
			My.Settings.Save()

			' Errors in this block are swallowed. If RemoveAt throws, for example because nothing
			' is selected and SelectedIndex is -1, the Clear and LoadCombos calls after it are
			' skipped.
			Try
				If ThisPerson = 1 Then
					' The item is removed, then the whole list is cleared before LoadCombos runs.
					frmTaldeRa.cboName.Items.RemoveAt(frmTaldeRa.cboName.SelectedIndex)
					frmTaldeRa.cboName.Items.Clear()
					frmTaldeRa.LoadCombos()
				Else
					frmTaldeRa.cboName2.Items.RemoveAt(frmTaldeRa.cboName2.SelectedIndex)
					frmTaldeRa.cboName2.Items.Clear()
					frmTaldeRa.LoadCombos()
				End If
			Catch
			End Try

			' Both combos are set back to their first item whenever they have any items, including
			' the combo for the person who was not deleted.
			If frmTaldeRa.cboName.Items.Count > 0 Then
				frmTaldeRa.cboName.SelectedIndex = 0
			End If
			If frmTaldeRa.cboName2.Items.Count > 0 Then
				frmTaldeRa.cboName2.SelectedIndex = 0
			End If

		End If

	End Sub

	''' <summary>
	''' Loads ten option flags from the string My.Settings.SettingsArr, one digit per character,
	''' into SettingsArr(0) to (9), then derives MMDD and SortNames. On any error, such as a short
	''' or non-numeric string, it restores the defaults, saves the string "11111000000" in their
	''' place, and exits.
	''' </summary>
	Public Sub ReadSettings()

		' Defaults: flags 0 to 4 on and 5 to 9 off, so the optional 30, 45 and 150 degree rows in
		' MakeFooter start disabled.
		SettingsArr(0) = 1
		SettingsArr(1) = 1
		SettingsArr(2) = 1
		SettingsArr(3) = 1
		SettingsArr(4) = 1
		SettingsArr(5) = 0
		SettingsArr(6) = 0
		SettingsArr(7) = 0
		SettingsArr(8) = 0
		SettingsArr(9) = 0

		' From this point, any runtime error jumps to InitivalValues instead of reaching the
		' caller.
		On Error GoTo InitivalValues

		Dim strSettings As String = My.Settings.SettingsArr
		' Mid past the end of the string returns "", and CShort("") raises an error. So a string
		' shorter than ten characters, or one containing a non-digit, sends control to the
		' defaults. Any digit 0-9 is accepted as is.
		SettingsArr(0) = CShort(Mid(strSettings, 1, 1))
		SettingsArr(1) = CShort(Mid(strSettings, 2, 1))
		SettingsArr(2) = CShort(Mid(strSettings, 3, 1))
		SettingsArr(3) = CShort(Mid(strSettings, 4, 1))
		SettingsArr(4) = CShort(Mid(strSettings, 5, 1))
		SettingsArr(5) = CShort(Mid(strSettings, 6, 1))
		SettingsArr(6) = CShort(Mid(strSettings, 7, 1))
		SettingsArr(7) = CShort(Mid(strSettings, 8, 1))
		SettingsArr(8) = CShort(Mid(strSettings, 9, 1))
		SettingsArr(9) = CShort(Mid(strSettings, 10, 1))

		' For example, "1111100010" puts 1 in SettingsArr(8), so MMDD becomes True; any other
		' digit there gives False.
		If SettingsArr((8)) = 1 Then
			MMDD = True
		Else
			MMDD = False
		End If

		' The reads above do not load SettingsArr(10), so SortNames follows whatever value that
		' slot already held.
		If SettingsArr(10) = 1 Then
			SortNames = 1
		Else
			SortNames = 0
		End If

' Normal exit path. It is also where Resume lands after the defaults have been restored.
ReadSettingsExit:
		Exit Sub

' Error handler: resets the ten flags and overwrites the stored string, so the next call parses
' without error.
InitivalValues:

		SettingsArr(0) = 1
		SettingsArr(1) = 1
		SettingsArr(2) = 1
		SettingsArr(3) = 1
		SettingsArr(4) = 1
		SettingsArr(5) = 0
		SettingsArr(6) = 0
		SettingsArr(7) = 0
		SettingsArr(8) = 0
		SettingsArr(9) = 0
		' Parsing this string gives the same ten flags as the defaults above, so later starts read
		' a valid value.
		My.Settings.SettingsArr = "11111000000"
		My.Settings.Save()
		' Resume returns to the normal exit label, which ends error handling for this call.
		Resume ReadSettingsExit

	End Sub

	''' <summary>
	''' Builds the first person's birth date from the month, day and year combos, then sets the
	''' shared report range. dtDateFrom is one day before the birth date and dtDateTo is 92 days
	''' after it; strDateFrom and strDateTo hold them as text. The routine first switches the
	''' calling thread's culture to en-US. That change outlasts the call and affects every later
	''' CDate, CStr and format on the thread. Any failure shows a message asking the user to change
	''' the system date format.
	''' </summary>
	Public Sub SetupBirthDates()

		' The culture change applies to the whole thread, not just this routine. With en-US in
		' place, CStr(CDate("1 Jul 1999")) gives "7/1/1999", so the month-first branches below are
		' the ones taken.
		Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US", False)
		Dim enUS As New System.Globalization.CultureInfo("en-US", False)
		enUS.DateTimeFormat.ShortDatePattern = "MM/dd/yy"


		' This local variable has the same name as the module field strBirthDate and hides it, so
		' this routine leaves the module-level strBirthDate unchanged.
		Dim strBirthDate As String = ""
		Dim strGMT As String = ""

		Try
			' Combo index 0 to 11 becomes the two-digit month "01" to "12". If no index is
			' selected, the month text stays empty.
			If frmTaldeRa.cboBirthMonth.SelectedIndex = 0 Then
				strBirthDate = "01"
			ElseIf frmTaldeRa.cboBirthMonth.SelectedIndex = 1 Then
				strBirthDate = "02"
				' February: a day index above 27 is pulled back to 27 on the combo itself, so the
				' user sees the change. The same limit applies in every year.
				If frmTaldeRa.cboBirthDay.SelectedIndex > 27 Then frmTaldeRa.cboBirthDay.SelectedIndex = 27
			ElseIf frmTaldeRa.cboBirthMonth.SelectedIndex = 2 Then
				strBirthDate = "03"
			ElseIf frmTaldeRa.cboBirthMonth.SelectedIndex = 3 Then
				strBirthDate = "04"
				' April, June, September and November clamp the day index to 29.
				If frmTaldeRa.cboBirthDay.SelectedIndex > 29 Then frmTaldeRa.cboBirthDay.SelectedIndex = 29
			ElseIf frmTaldeRa.cboBirthMonth.SelectedIndex = 4 Then
				strBirthDate = "05"
			ElseIf frmTaldeRa.cboBirthMonth.SelectedIndex = 5 Then
				strBirthDate = "06"
				If frmTaldeRa.cboBirthDay.SelectedIndex > 29 Then frmTaldeRa.cboBirthDay.SelectedIndex = 29
			ElseIf frmTaldeRa.cboBirthMonth.SelectedIndex = 6 Then
				strBirthDate = "07"
			ElseIf frmTaldeRa.cboBirthMonth.SelectedIndex = 7 Then
				strBirthDate = "08"
			ElseIf frmTaldeRa.cboBirthMonth.SelectedIndex = 8 Then
				strBirthDate = "09"
				If frmTaldeRa.cboBirthDay.SelectedIndex > 29 Then frmTaldeRa.cboBirthDay.SelectedIndex = 29
			ElseIf frmTaldeRa.cboBirthMonth.SelectedIndex = 9 Then
				strBirthDate = "10"
			ElseIf frmTaldeRa.cboBirthMonth.SelectedIndex = 10 Then
				strBirthDate = "11"
				If frmTaldeRa.cboBirthDay.SelectedIndex > 29 Then frmTaldeRa.cboBirthDay.SelectedIndex = 29
			ElseIf frmTaldeRa.cboBirthMonth.SelectedIndex = 11 Then
				strBirthDate = "12"
			End If

			strGMT = CStr(CDate("1 Jul 1999"))

			Try
				' Orders the pieces to match the culture's short date (month/day/year,
				' year/month/day or day/month/year) so that CDate below reads them correctly.
				If strGMT.Substring(0, 1) = "7" Or strGMT.Substring(0, 2) = "07" Then
					strBirthDate = strBirthDate & "/" & LTrim(frmTaldeRa.cboBirthDay.Text) & "/" & Trim(frmTaldeRa.cboBirthYear.Text)
				ElseIf strGMT.Substring(0, 2) = "99" Or strGMT.Substring(0, 4) = "1999" Then
					strBirthDate = LTrim(frmTaldeRa.cboBirthYear.Text) & "/" & strBirthDate & "/" & LTrim(frmTaldeRa.cboBirthDay.Text)
				Else
					strBirthDate = LTrim(frmTaldeRa.cboBirthDay.Text) & "/" & strBirthDate & "/" & LTrim(frmTaldeRa.cboBirthYear.Text)
				End If


				' Nothing between the two culture tests changes the culture, so both tests take
				' the same branch.
				strGMT = CStr(CDate("1 Jul 1999"))

				If strGMT.Substring(0, 1) = "7" Or strGMT.Substring(0, 2) = "07" Then
					' After parsing, the date is written back in the same order, with a four-digit
					' year for month-first cultures and a two-digit year otherwise.
					strBirthDate = String.Format("{0:MM/dd/yyyy}", CDate(strBirthDate))
				ElseIf strGMT.Substring(0, 2) = "99" Or strGMT.Substring(0, 4) = "1999" Then
					strBirthDate = String.Format("{0:yy/MM/dd}", CDate(strBirthDate))
				Else
					strBirthDate = String.Format("{0:dd/MM/yy}", CDate(strBirthDate))
				End If

			Catch

				' Fallback when parsing fails. If a day is chosen, "/day/year" is appended to the
				' current text; if not, strGMTBirthDate from AdjustDate is used.
				If frmTaldeRa.cboBirthDay.Text <> "" Then
					strBirthDate = strBirthDate & "/" & LTrim(frmTaldeRa.cboBirthDay.Text) & "/" & Trim(frmTaldeRa.cboBirthYear.Text)
				Else
					strBirthDate = strGMTBirthDate
				End If
			End Try

			' The report window runs from one day before the birth date to 92 days after it. For
			' example, 1 Mar 2020 gives dtDateFrom 29 Feb 2020 and dtDateTo 1 Jun 2020 (31 + 30 +
			' 31 = 92 days).
			dtDateFrom = Date.FromOADate(CDate(strBirthDate).ToOADate - 1)
			dtDateTo = Date.FromOADate(CDate(strBirthDate).ToOADate + 92)

			' strDateFrom holds the birth date itself as text, one day later than dtDateFrom.
			strDateFrom = strBirthDate
			strBirthDate = String.Format("{0:MM/dd/yyyy}", dtDateFrom)

			strGMT = CStr(CDate("1 Jul 1999"))

			' strDateTo uses two-digit years in the culture's order. Under en-US, the example
			' above gives "06/01/20".
			If strGMT.Substring(0, 1) = "7" Or strGMT.Substring(0, 2) = "07" Then
				strDateTo = dtDateTo.ToString("MM/dd/yy")
			ElseIf strGMT.Substring(0, 2) = "99" Or strGMT.Substring(0, 4) = "1999" Then
				strDateTo = dtDateTo.ToString("yy/MM/dd")
			Else
				strDateTo = dtDateTo.ToString("dd/MM/yy")
			End If

		Catch
			' Any error above ends here with this message. Range fields assigned before the error
			' keep their new values, and the rest keep their old ones.
			MsgBox("Error 77 - Please will you change your system date format to a more standard one like mm-dd-yyyy to run this system." & vbNewLine & vbNewLine & "To do this, go to Start, Control Panel | Clock, Language and Region | Customize this Format | Date | Short date format" & vbNewLine & "and enter either mm/dd/yyyy, m/d/yy or dd/mm/yyyy. Thanks!" & vbNewLine)
		End Try

	End Sub

	''' <summary>
	''' Second-person version of SetupBirthDates. It reads cboBirthMonth2, cboBirthDay2 and
	''' cboBirthYear2 and falls back to strGMTBirthDate2. It still writes the shared dtDateFrom,
	''' dtDateTo, strDateFrom and strDateTo, so whichever of the two routines runs last sets the
	''' report range. It also switches the thread culture to en-US.
	''' </summary>
	Public Sub SetupBirthDates2()

		Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US", False)
		Dim enUS As New System.Globalization.CultureInfo("en-US", False)
		enUS.DateTimeFormat.ShortDatePattern = "MM/dd/yy"


		Dim strBirthDate As String = ""
		Dim strGMT As String = ""

		Try

			' Same month mapping and day clamps as for the first person, applied to the second
			' person's combos.
			If frmTaldeRa.cboBirthMonth2.SelectedIndex = 0 Then
				strBirthDate = "01"
			ElseIf frmTaldeRa.cboBirthMonth2.SelectedIndex = 1 Then
				strBirthDate = "02"
				If frmTaldeRa.cboBirthDay2.SelectedIndex > 27 Then frmTaldeRa.cboBirthDay2.SelectedIndex = 27
			ElseIf frmTaldeRa.cboBirthMonth2.SelectedIndex = 2 Then
				strBirthDate = "03"
			ElseIf frmTaldeRa.cboBirthMonth2.SelectedIndex = 3 Then
				strBirthDate = "04"
				If frmTaldeRa.cboBirthDay2.SelectedIndex > 29 Then frmTaldeRa.cboBirthDay2.SelectedIndex = 29
			ElseIf frmTaldeRa.cboBirthMonth2.SelectedIndex = 4 Then
				strBirthDate = "05"
			ElseIf frmTaldeRa.cboBirthMonth2.SelectedIndex = 5 Then
				strBirthDate = "06"
				If frmTaldeRa.cboBirthDay2.SelectedIndex > 29 Then frmTaldeRa.cboBirthDay2.SelectedIndex = 29
			ElseIf frmTaldeRa.cboBirthMonth2.SelectedIndex = 6 Then
				strBirthDate = "07"
			ElseIf frmTaldeRa.cboBirthMonth2.SelectedIndex = 7 Then
				strBirthDate = "08"
			ElseIf frmTaldeRa.cboBirthMonth2.SelectedIndex = 8 Then
				strBirthDate = "09"
				If frmTaldeRa.cboBirthDay2.SelectedIndex > 29 Then frmTaldeRa.cboBirthDay2.SelectedIndex = 29
			ElseIf frmTaldeRa.cboBirthMonth2.SelectedIndex = 9 Then
				strBirthDate = "10"
			ElseIf frmTaldeRa.cboBirthMonth2.SelectedIndex = 10 Then
				strBirthDate = "11"
				If frmTaldeRa.cboBirthDay2.SelectedIndex > 29 Then frmTaldeRa.cboBirthDay2.SelectedIndex = 29
			ElseIf frmTaldeRa.cboBirthMonth2.SelectedIndex = 11 Then
				strBirthDate = "12"
			End If

			strGMT = CStr(CDate("1 Jul 1999"))

			Try
				If strGMT.Substring(0, 1) = "7" Or strGMT.Substring(0, 2) = "07" Then
					strBirthDate = strBirthDate & "/" & LTrim(frmTaldeRa.cboBirthDay2.Text) & "/" & Trim(frmTaldeRa.cboBirthYear2.Text)
				ElseIf strGMT.Substring(0, 2) = "99" Or strGMT.Substring(0, 4) = "1999" Then
					strBirthDate = LTrim(frmTaldeRa.cboBirthYear2.Text) & "/" & strBirthDate & "/" & LTrim(frmTaldeRa.cboBirthDay2.Text)
				Else
					strBirthDate = LTrim(frmTaldeRa.cboBirthDay2.Text) & "/" & strBirthDate & "/" & LTrim(frmTaldeRa.cboBirthYear2.Text)
				End If

				' Same culture as the test above, so the same branch is chosen again.
				strGMT = CStr(CDate("1 Jul 1999"))

				If strGMT.Substring(0, 1) = "7" Or strGMT.Substring(0, 2) = "07" Then
					strBirthDate = String.Format("{0:MM/dd/yyyy}", CDate(strBirthDate))
				ElseIf strGMT.Substring(0, 2) = "99" Or strGMT.Substring(0, 4) = "1999" Then
					strBirthDate = String.Format("{0:yy/MM/dd}", CDate(strBirthDate))
				Else
					strBirthDate = String.Format("{0:dd/MM/yy}", CDate(strBirthDate))
				End If

			Catch

				' When no day is chosen, this falls back to strGMTBirthDate2, the second person's
				' AdjustDate2 output.
				If frmTaldeRa.cboBirthDay2.Text <> "" Then
					strBirthDate = strBirthDate & "/" & LTrim(frmTaldeRa.cboBirthDay2.Text) & "/" & Trim(frmTaldeRa.cboBirthYear2.Text)
				Else
					strBirthDate = strGMTBirthDate2
				End If

			End Try

			' Same window, from the day before the birth date to 92 days after. For example, 15
			' Dec 1990 gives 14 Dec 1990 to 17 Mar 1991, 94 days inclusive.
			dtDateFrom = Date.FromOADate(CDate(strBirthDate).ToOADate - 1)
			dtDateTo = Date.FromOADate(CDate(strBirthDate).ToOADate + 92)

			' As in SetupBirthDates, strDateFrom is the birth date text while dtDateFrom is the
			' day before.
			strDateFrom = strBirthDate
			strBirthDate = String.Format("{0:MM/dd/yyyy}", dtDateFrom)

			strGMT = CStr(CDate("1 Jul 1999"))

			If strGMT.Substring(0, 1) = "7" Or strGMT.Substring(0, 2) = "07" Then
				strDateTo = dtDateTo.ToString("MM/dd/yy")
			ElseIf strGMT.Substring(0, 2) = "99" Or strGMT.Substring(0, 4) = "1999" Then
				strDateTo = dtDateTo.ToString("yy/MM/dd")
			Else
				strDateTo = dtDateTo.ToString("dd/MM/yy")
			End If

		Catch
			MsgBox("Error 77 - Please will you change your system date format to a more standard one like mm-dd-yyyy to run this system." & vbNewLine & vbNewLine & "To do this, go to Start, Control Panel | Clock, Language and Region | Customize this Format | Date | Short date format" & vbNewLine & "and enter either mm/dd/yyyy, m/d/yy or dd/mm/yyyy. Thanks!" & vbNewLine)
		End Try

	End Sub

	''' <summary>
	''' Appends a legend to txtKey and then to txtBody: the two-letter planet codes with what each
	''' influences, and the aspect symbols with their angles. Latin, Cyrillic and Greek layouts
	''' align columns with spaces. Hindi, Chinese, Japanese, Arabic, Urdu, Korean and Bengali use
	''' tab stops instead. Three extra aspect rows appear only when SettingsArr(5), (6) or (7) is 1.
	''' txtKey is not cleared first, so any earlier content is carried into txtBody as well.
	''' </summary>
	Public Sub MakeFooter()

		' Every case builds the same seven base rows (a header, a spacer and five planet pairs),
		' then adds the same optional rows, and ends by appending to txtBody.
		Select Case Language
			Case "en"
				' English base rows end with 250 trailing spaces before the line break. The other
				' languages except the English fallback use 209, and every optional row uses 213.
				txtKey = txtKey & " Planet     Influences your     Planet      Influences your             | Symbol  Aspect            Degrees" & Space(250) & vbNewLine
				txtKey = txtKey & "                                                                        |                                  " & Space(250) & vbNewLine
				txtKey = txtKey & " SUn        Vitality            JUpiter     Expansion,Success           |   *     Sextile   (good)      60 " & Space(250) & vbNewLine
				txtKey = txtKey & " MOon       Emotions            SAturn      Status,Career,Limitations   |   t     Trine     (good)      120" & Space(250) & vbNewLine
				txtKey = txtKey & " MErcury    Mind,Expression     URanus      Creativity,Excitement       |   o     Opposite  (bad)       180" & Space(250) & vbNewLine
				txtKey = txtKey & " VEnus      Love,Money          NEptune     Spirituality,Inspiration    |   s     Square    (bad)       90 " & Space(250) & vbNewLine
				txtKey = txtKey & " MArs       Energy,Passion      PLuto       Power,Subconscious drive    |   c     Conjunct  (intensity) 0  " & Space(250) & vbNewLine

				'  123456789012345678901234567890123456789012345678901234567890123456789012345678901234567890123456789012345678901234567890
				'  123456789012345678901234567890123456789012345678901234567890123456789012345678901234567890123456789012345678901234567890

				If SettingsArr(5) = 1 Or SettingsArr(6) = 1 Or SettingsArr(7) = 1 Then
					'12345678901234567890
					If SettingsArr(5) = 1 Then txtKey = txtKey & Space(72) & "|   +     Semi-Sextile (fair)   30  " & Space(213) & vbNewLine
					' Optional rows start with 72 spaces so that their "|" lines up with the
					' divider in the rows above. The symbols +, - and i mark the 30, 45 and 150
					' degree aspects.
					If SettingsArr(6) = 1 Then txtKey = txtKey & Space(72) & "|   -     Semi-Square (discord) 45  " & Space(213) & vbNewLine
					If SettingsArr(7) = 1 Then txtKey = txtKey & Space(72) & "|   i     Inconjunct  (dilemma) 150 " & Space(213) & vbNewLine
				End If


				' Two line breaks separate the key from the text already in txtBody.
				txtBody &= vbNewLine & vbNewLine & txtKey

			Case "de"

				txtKey = txtKey & " Planet     Einflüsse Ihrer       Planet    Einflüsse Ihrer             | Symbol Aspekt             Degrees" & Space(209) & vbNewLine
				txtKey = txtKey & "                                                                        |                                  " & Space(209) & vbNewLine
				txtKey = txtKey & " SUn        Vitalität             JUpiter   Expansion,Erfolg            |   *    Sextil     (gut)        60" & Space(209) & vbNewLine
				txtKey = txtKey & " MOon       Emotions              SAturn    Status,Einschränkungen      |   t    Trigon     (gut)       120" & Space(209) & vbNewLine
				txtKey = txtKey & " MErcury    Geist,Ausdruck        URanus    Kreativität,Aufregung       |   o    Opposition (schlegt)   180" & Space(209) & vbNewLine
				txtKey = txtKey & " VEnus      Liebe,Geld            NEptune   Geistigkeit,Eingebung       |   s    Quadrat    (schlegt)    90" & Space(209) & vbNewLine
				txtKey = txtKey & " MArs       Energie,Leidenschaft  PLuto     Macht,Antrieb               |   c    Konjunktion(Intensität)  0" & Space(209) & vbNewLine

				'  12345678901234567890123456789012345678901234567890123456789012345678901234567890123456789012345678901234567890123456789012345678901234567890
				'          1         2         3         4         5         6         7         8         9        10        11         2        13

				If SettingsArr(5) = 1 Or SettingsArr(6) = 1 Or SettingsArr(7) = 1 Then
					'12345678901234567890
					If SettingsArr(5) = 1 Then txtKey = txtKey & Space(72) & "|   +    Semi-Sextil (messe)     30 " & Space(213) & vbNewLine
					If SettingsArr(6) = 1 Then txtKey = txtKey & Space(72) & "|   -    Semi-Quadr (zwietracht  45 " & Space(213) & vbNewLine
					If SettingsArr(7) = 1 Then txtKey = txtKey & Space(72) & "|   i    Quinkunx   (dilemma)   150 " & Space(213) & vbNewLine
				End If

				txtBody &= vbNewLine & vbNewLine & txtKey


			' Dutch rows keep the English two-letter codes and add the Dutch planet name alongside
			' where it fits.
			Case "nl"

				txtKey = txtKey & " Planeet      Invloeden van uw    Planeet   Invloeden van uw            | Symbool Aspect             Graden" & Space(209) & vbNewLine
				txtKey = txtKey & "                                                                        |                                  " & Space(209) & vbNewLine
				txtKey = txtKey & " SUn (Zon)    Vitaliteit          JUpiter   Uitbreiding,Succes          |   *     Sextiel   (goed)       60" & Space(209) & vbNewLine
				txtKey = txtKey & " MOon (Maan)  Emoties             SAturn    Staat,Carrière,Beperkingen  |   t     Driehoek  (goed)      120" & Space(209) & vbNewLine
				txtKey = txtKey & " MErcury Kwik Geest,Uitdrukking   URanus    Creativiteit,Opwinding      |   o     Oppositie (slecht)    180" & Space(209) & vbNewLine
				txtKey = txtKey & " VEnus        Liefde,Geld         NEptune   Geestelijkheid,Inspiratie   |   s     Vierkant  (slecht)     90" & Space(209) & vbNewLine
				txtKey = txtKey & " MArs         Energie,Passie      PLuto     Vermogen,Onderbewust drive  |   c     Conjunctie Intensiteit  0" & Space(209) & vbNewLine

				If SettingsArr(5) = 1 Or SettingsArr(6) = 1 Or SettingsArr(7) = 1 Then
					'12345678901234567890
					If SettingsArr(5) = 1 Then txtKey = txtKey & Space(72) & "|   +     Semi-Sextiel eerlijk   30 " & Space(213) & vbNewLine
					If SettingsArr(6) = 1 Then txtKey = txtKey & Space(72) & "|   -     Semi-Driehoek  onenig  45 " & Space(213) & vbNewLine
					If SettingsArr(7) = 1 Then txtKey = txtKey & Space(72) & "|   i     Inconjunct tweedracht 150 " & Space(213) & vbNewLine
				End If

				txtBody &= vbNewLine & vbNewLine & txtKey

			Case "fr"

				txtKey = txtKey & " Planète     Influences de votre  Planète    Influences de votre        | Symbole Aspect             Degrés" & Space(209) & vbNewLine
				txtKey = txtKey & "                                                                        |                                  " & Space(209) & vbNewLine
				txtKey = txtKey & " SUn         La vitalité          JUpiter    Expansion,Succès           |   *     Sextil    (bonne)      60" & Space(209) & vbNewLine
				txtKey = txtKey & " MOon (Lune) émotions             SAturn     Statut,carrière,limitations|   t     Trigon    (bonne)     120" & Space(209) & vbNewLine
				txtKey = txtKey & " MErcury     L'esprit,Expression  URanus     Créativité,enthousiasme    |   o     Opposition(mauvais)   180" & Space(209) & vbNewLine
				txtKey = txtKey & " VEnus       Amour,Argent         NEptune    Spiritualité,rêverie       |   s     Carré     (mauvais)    90" & Space(209) & vbNewLine
				txtKey = txtKey & " MArs        Energie,Passion      PLuto      Puissance,disque           |   c     Conjonction l'intensité 0  " & Space(209) & vbNewLine

				If SettingsArr(5) = 1 Or SettingsArr(6) = 1 Or SettingsArr(7) = 1 Then
					'12345678901234567890
					If SettingsArr(5) = 1 Then txtKey = txtKey & Space(72) & "|   +     Semi-Sextil (équit)    30 " & Space(213) & vbNewLine
					If SettingsArr(6) = 1 Then txtKey = txtKey & Space(72) & "|   -     Semi-Carré (discorde)  45 " & Space(213) & vbNewLine
					If SettingsArr(7) = 1 Then txtKey = txtKey & Space(72) & "|   i     Quinconce  (dilemme)  150 " & Space(213) & vbNewLine
				End If

				txtBody &= vbNewLine & vbNewLine & txtKey


			Case "it"

				txtKey = txtKey & " Pianeta      Influenze tua       Pianeta     Influenze tua             | Simbolo Aspetto             Gradi" & Space(209) & vbNewLine
				txtKey = txtKey & "                                                                        |                                  " & Space(209) & vbNewLine
				txtKey = txtKey & " SUn (Sole)   Vitalità            JUpiter Gio Espansione,Successo       |   *     Sestile   (bene)       60" & Space(209) & vbNewLine
				txtKey = txtKey & " MOon (Luna)  Emozioni            SAturn      Stato,Carriera,Limitazioni|   t     Trigono   (bene)      120" & Space(209) & vbNewLine
				txtKey = txtKey & " MErcury      Mente,Espressione   URanus      Creatività,Eccitazione    |   o     Opposizione (male)    180" & Space(209) & vbNewLine
				txtKey = txtKey & " VEnus        Amore,Soldi         NEptune     Spiritualità,Ispirazione  |   s     Quadrato  (male)       90" & Space(209) & vbNewLine
				txtKey = txtKey & " MArs         Energia,Passione    PLuto       Potenza,Subconscio drive  |   c     Congiunzione (intensità 0" & Space(209) & vbNewLine

				If SettingsArr(5) = 1 Or SettingsArr(6) = 1 Or SettingsArr(7) = 1 Then
					'12345678901234567890
					If SettingsArr(5) = 1 Then txtKey = txtKey & Space(72) & "|   +     Semi-Sestile (fiera)   30 " & Space(213) & vbNewLine
					If SettingsArr(6) = 1 Then txtKey = txtKey & Space(72) & "|   -     Semi-Quadr (discordia) 45 " & Space(213) & vbNewLine
					If SettingsArr(7) = 1 Then txtKey = txtKey & Space(72) & "|   i     Quinconce  (dilemma)  150 " & Space(213) & vbNewLine
				End If

				txtBody &= vbNewLine & vbNewLine & txtKey


			Case "no"

				txtKey = txtKey & " Planet     Påvirker din        Planet   Påvirker din                   | Symbol  Aspect            Degrees" & Space(209) & vbNewLine
				' The Norwegian, Swedish, Finnish, Danish and Czech spacer rows stop at the "|"
				' and have no blank aspect cell after it.
				txtKey = txtKey & "                                                                        |" & Space(209) & vbNewLine
				txtKey = txtKey & " Sun (Sol)  Vitality            Jupiter Ekspansjon,Suksess              |   *     Sekstil (god)          60" & Space(209) & vbNewLine
				txtKey = txtKey & " Moon       Følelser            Saturn Status,Karriere,Begrensninger    |   t     Trigon (god)          120" & Space(209) & vbNewLine
				txtKey = txtKey & " Mercury    Mind,Uttrykk        Uranus Kreativitet,Spenning             |   o     Motstanden (dårlig)   180" & Space(209) & vbNewLine
				txtKey = txtKey & " Venus      Kjærlighet,Penger   Neptune Spiritualitet,Inspirasjon       |   s     Quadrature (dårlig)    90" & Space(209) & vbNewLine
				txtKey = txtKey & " Mars       Energi,Lidenskap    Pluto Power, Subconscious stasjon       |   c     Konjunkt (intensitet)   0" & Space(209) & vbNewLine

				If SettingsArr(5) = 1 Or SettingsArr(6) = 1 Or SettingsArr(7) = 1 Then
					'12345678901234567890
					If SettingsArr(5) = 1 Then txtKey = txtKey & Space(72) & "|    +     Semi-Sekstil rettferd 30  " & Space(213) & vbNewLine
					If SettingsArr(6) = 1 Then txtKey = txtKey & Space(72) & "|    -     Semi-Quadrat (splid)  45  " & Space(213) & vbNewLine
					If SettingsArr(7) = 1 Then txtKey = txtKey & Space(72) & "|    i     Kvinkunks (dilemma)  150  " & Space(213) & vbNewLine
				End If

				txtBody &= vbNewLine & vbNewLine & txtKey

			Case "se"

				txtKey = txtKey & " Planet     Påverkar din        Planet      Påverkar din                | Symbol  Aspect            Grader " & Space(209) & vbNewLine
				txtKey = txtKey & "                                                                        |" & Space(209) & vbNewLine
				txtKey = txtKey & " SUn(Sol)   Livskraft           JUpiter     Expansion,Framgång          |   *     Sextil (god)          60 " & Space(209) & vbNewLine
				txtKey = txtKey & " MOon Månen Känslor             SAturnus    Status,Karriär,Begränsningar|   t     Trigon (god)         120 " & Space(209) & vbNewLine
				txtKey = txtKey & " MEr Kvick  Emot,Uttrycket      URanus      Kreativitet,spänning        |   o     Mittemot  (dålig)    180 " & Space(209) & vbNewLine
				txtKey = txtKey & " VEnus      Kärlek,Pengar       NEptunus    Andlighet,Inspiration       |   s     Kvadratur (dålig)     90 " & Space(209) & vbNewLine
				txtKey = txtKey & " MArs       Energi,Passion      PLuto       Power,Undermedvetna driva   |   c     Konjunktion (intens)   0 " & Space(209) & vbNewLine

				If SettingsArr(5) = 1 Or SettingsArr(6) = 1 Or SettingsArr(7) = 1 Then
					'12345678901234567890
					If SettingsArr(5) = 1 Then txtKey = txtKey & Space(72) & "|   +     Semi-Sextil (ok)      30  " & Space(213) & vbNewLine
					If SettingsArr(6) = 1 Then txtKey = txtKey & Space(72) & "|   -     Semi-Kvad  (oenighet) 45  " & Space(213) & vbNewLine
					If SettingsArr(7) = 1 Then txtKey = txtKey & Space(72) & "|   i     Inconjunct (dilemma) 150  " & Space(213) & vbNewLine
				End If

				txtBody &= vbNewLine & vbNewLine & txtKey


			Case "fi"

				txtKey = txtKey & " Planeetta  Vaikutteet oma      Planeetta   Vaikutteet oma              | Symbol  Aspect           Astetta " & Space(209) & vbNewLine
				txtKey = txtKey & "                                                                        |" & Space(209) & vbNewLine
				txtKey = txtKey & " SUn Aurin  Elinvoimaisuus      JUpiter     Expansion,Success           |   *     Sekstiili (hyvä)      60 " & Space(209) & vbNewLine
				txtKey = txtKey & " MOon Kuu   Tunteet             SAturn      Tila,Career,Rajoitukset     |   t     Trine     (hyvä)     120 " & Space(209) & vbNewLine
				txtKey = txtKey & " MErkurius  Mind,Ilme           URanus      Luovuus,Innostus            |   o     Oppositio (huono)    180 " & Space(209) & vbNewLine
				txtKey = txtKey & " VEnus      Rakkaus,Raha        NEptune     Spirituality,Inspiration    |   s     Kulmikas  (huono)     90 " & Space(209) & vbNewLine
				txtKey = txtKey & " MArs       Energiaa,Intohimoa  PLuto       Teho,Alitajunta asema       |   c     Yhdistelmä (intens)    0 " & Space(209) & vbNewLine

				If SettingsArr(5) = 1 Or SettingsArr(6) = 1 Or SettingsArr(7) = 1 Then
					'12345678901234567890
					If SettingsArr(5) = 1 Then txtKey = txtKey & Space(72) & "|   +     Semi-Sekstiili reilu  30  " & Space(213) & vbNewLine
					If SettingsArr(6) = 1 Then txtKey = txtKey & Space(72) & "|   -     Semi-Kulmik  epäsopua 45  " & Space(213) & vbNewLine
					If SettingsArr(7) = 1 Then txtKey = txtKey & Space(72) & "|   i     Kvinkunssi (ongelma) 150  " & Space(213) & vbNewLine
				End If

				txtBody &= vbNewLine & vbNewLine & txtKey

			Case "dk"

				txtKey = txtKey & " Planet     Påvirker din        Planet Påvirker din                     | Symbol  Aspect             Grader" & Space(209) & vbNewLine
				txtKey = txtKey & "                                                                        |" & Space(209) & vbNewLine
				txtKey = txtKey & " SUn (Sol)  Vitality            Jupiter Ekspansion,Succes               |   *     Sekstil    (god)      60 " & Space(209) & vbNewLine
				txtKey = txtKey & " MOon       Emotions            Saturn Status,Karriere,Begrænsninger    |   t     Trigon     (god)     120 " & Space(209) & vbNewLine
				txtKey = txtKey & " MErcury    Mind, Expression    Uranus Kreativitet spænding             |   o     Opposition (dårlig)  180 " & Space(209) & vbNewLine
				txtKey = txtKey & " VEnus      Kærlighed,Penge     Neptun spiritualitet,Inspiration        |   s     Kvadratur  (dårlig)   90 " & Space(209) & vbNewLine
				txtKey = txtKey & " MArs       Energi,Passion      Pluto Power, Underbevidste drev         |   c     Konjunktion intensitet 0 " & Space(209) & vbNewLine

				If SettingsArr(5) = 1 Or SettingsArr(6) = 1 Or SettingsArr(7) = 1 Then
					'12345678901234567890
					If SettingsArr(5) = 1 Then txtKey = txtKey & Space(72) & "|   +     Semi-Sekstil (ok)     30  " & Space(213) & vbNewLine
					If SettingsArr(6) = 1 Then txtKey = txtKey & Space(72) & "|   -     Semi-Kvad    (splid)  45  " & Space(213) & vbNewLine
					If SettingsArr(7) = 1 Then txtKey = txtKey & Space(72) & "|   i     Kvinkuns  (dilemma)  150  " & Space(213) & vbNewLine
				End If

				txtBody &= vbNewLine & vbNewLine & txtKey

			Case "cz"

				txtKey = txtKey & " Planetu    Ovlivňuje vaše      Planetu     Ovlivňuje vaše              | Symbol  Aspek             Stupňů " & Space(209) & vbNewLine
				txtKey = txtKey & "                                                                        |" & Space(209) & vbNewLine
				txtKey = txtKey & " SUn Slunce Vitalita            JUpiter     Expanze,Úspěch              |   *     Sextil     (dobrý)    60 " & Space(209) & vbNewLine
				txtKey = txtKey & " MOon Měsíc Emoce               SAturn      Stav,Kariéra,Omezení        |   t     Trigon     (dobrý)   120 " & Space(209) & vbNewLine
				txtKey = txtKey & " MErkur     Mind, výrazýraz     URan        Kreativita,Vzrušení         |   o     Opozice    (špatný)  180 " & Space(209) & vbNewLine
				txtKey = txtKey & " VEnuše     Láska,Peníze        NEptun      Duchovnost,Inspirace        |   s     Kvadratura (špatný)   90 " & Space(209) & vbNewLine
				txtKey = txtKey & " MArs       Energii,Vášeň       PLuto       Moc,Podvědomí pohon         |   c     Konjukce (intenzita)   0 " & Space(209) & vbNewLine

				If SettingsArr(5) = 1 Or SettingsArr(6) = 1 Or SettingsArr(7) = 1 Then
					'12345678901234567890
					If SettingsArr(5) = 1 Then txtKey = txtKey & Space(72) & "|   +     Semi-Sextil (reálná)  30  " & Space(213) & vbNewLine
					If SettingsArr(6) = 1 Then txtKey = txtKey & Space(72) & "|   -     Semi-Kvadvat (svár)   45  " & Space(213) & vbNewLine
					If SettingsArr(7) = 1 Then txtKey = txtKey & Space(72) & "|   i     Kvinkunx (dilema)    150  " & Space(213) & vbNewLine
				End If

				txtBody &= vbNewLine & vbNewLine & txtKey

			Case "pt"

				txtKey = txtKey & " Planeta    Influencia a sua    Planeta     Influencia a sua            |  Symbolo Aspect0           Grados" & Space(209) & vbNewLine
				txtKey = txtKey & "                                                                        |                                  " & Space(209) & vbNewLine
				txtKey = txtKey & " SUn Sol    Vitalidade          Júpiter     Expansão,Sucesso            |   *     Sextil     (bom)     60 " & Space(209) & vbNewLine
				txtKey = txtKey & " MOon Lua   Emoções             SAturn      Estado,Carreira,Limitações  |   t     Trigono    (bom)    120 " & Space(209) & vbNewLine
				txtKey = txtKey & " MErcúrio   Mente,Expressão     URanus      Criatividade,Excitação      |   o     Oposição   (ruim)   180 " & Space(209) & vbNewLine
				txtKey = txtKey & " Vênus      Amor,Dinheiro       NEtuno      Espiritualidade,Inspiração  |   s     Quadratura (ruim)    90 " & Space(209) & vbNewLine
				txtKey = txtKey & " MArs       Energia,Paixão      Plutão      PoPoderwer,conduzir         |   c     Conjunção intensidade 0 " & Space(209) & vbNewLine

				If SettingsArr(5) = 1 Or SettingsArr(6) = 1 Or SettingsArr(7) = 1 Then
					'12345678901234567890
					If SettingsArr(5) = 1 Then txtKey = txtKey & Space(72) & "|   +     Semi-Sextil (feira)   30  " & Space(213) & vbNewLine
					If SettingsArr(6) = 1 Then txtKey = txtKey & Space(72) & "|   -     Semi-Quadr (discórdia)45  " & Space(213) & vbNewLine
					If SettingsArr(7) = 1 Then txtKey = txtKey & Space(72) & "|   i     Quincunce  (dilema)  150  " & Space(213) & vbNewLine
				End If

				txtBody &= vbNewLine & vbNewLine & txtKey

			Case "es"

				txtKey = txtKey & " Planeta    Influye en su       Planeta     Influye en su               | Symbolo Aspecto           Grados " & Space(209) & vbNewLine
				txtKey = txtKey & "                                                                        |                                  " & Space(209) & vbNewLine
				txtKey = txtKey & " SUn Sol    Vitalidad           JUpiter     Expansión,éxito             |   *     Sextil     (bueno)    60 " & Space(209) & vbNewLine
				txtKey = txtKey & " MOon Luna  Emociones           SAturn      Estado,Carrera,Limitaciones |   t     Trino      (bueno)   120 " & Space(209) & vbNewLine
				txtKey = txtKey & " MErcury    Mente,Expresión     URanus      Creatividad,Emoción         |   o     Oposición  (malo)    180 " & Space(209) & vbNewLine
				txtKey = txtKey & " VEnus      Amor,Dinero         NEptune     Espiritualidad,Inspiración  |   s     Cuadratura (malo)     90 " & Space(209) & vbNewLine
				txtKey = txtKey & " MArs       Energía,Pasión      PLuto       Poder,Subconsciente conducir|   c     Conjunción  intensidad 0 " & Space(209) & vbNewLine

				If SettingsArr(5) = 1 Or SettingsArr(6) = 1 Or SettingsArr(7) = 1 Then
					'12345678901234567890
					If SettingsArr(5) = 1 Then txtKey = txtKey & Space(72) & "|   +     Semi-Sextil (feria)   30 " & Space(213) & vbNewLine
					If SettingsArr(6) = 1 Then txtKey = txtKey & Space(72) & "|   -     Semi-Cuadr (discordia 45 " & Space(213) & vbNewLine
					If SettingsArr(7) = 1 Then txtKey = txtKey & Space(72) & "|   i     Quincuncio (dilema)  150 " & Space(213) & vbNewLine
				End If

				txtBody &= vbNewLine & vbNewLine & txtKey

			Case "ru"

				txtKey = txtKey & " планета      влияет на вашу      планета     влияет на вашу            | символ  аспект            степени" & Space(209) & vbNewLine
				txtKey = txtKey & "                                                                        |                                  " & Space(209) & vbNewLine
				txtKey = txtKey & " SUn - солнце жизнеспособность    JUpiter Юпи расширение,успех          |   *     Секстиль   (хорошо)    60" & Space(209) & vbNewLine
				txtKey = txtKey & " MOon - луна  Эмоции              SAturn  Сат статус,карьера,недостатки |   t     трин       (хорошо)   120" & Space(209) & vbNewLine
				txtKey = txtKey & " MErcur ртуть ум,выражение        URanus Уран креативность,возбуждение  |   o     оппозиция  (плохой)   180" & Space(209) & vbNewLine
				txtKey = txtKey & " VEn - Венера любовь,деньги       NEptune епт духовность,вдохновение    |   s     квадрат    (плохой)    90" & Space(209) & vbNewLine
				txtKey = txtKey & " MArs - Марс  энергия,страсть     PLuto   Плу власть,подсознание привод |   c     Cоединение (интенсивно) 0" & Space(209) & vbNewLine

				'12345678901234567890123456789012345678901234567890123456789012345678901234567890
				'12345678901234567890123456789012345678901234567890123456789012345678901234567890
				If SettingsArr(5) = 1 Or SettingsArr(6) = 1 Or SettingsArr(7) = 1 Then
					'12345678901234567890
					If SettingsArr(5) = 1 Then txtKey = txtKey & Space(72) & "|   +     Полу-Секстиль (ярмарка 30  " & Space(213) & vbNewLine
					If SettingsArr(6) = 1 Then txtKey = txtKey & Space(72) & "|   -     Полу-квадрат (квадрат) 45  " & Space(213) & vbNewLine
					If SettingsArr(7) = 1 Then txtKey = txtKey & Space(72) & "|   i     квиконс  (дилемма)    150  " & Space(213) & vbNewLine
				End If

				txtBody &= vbNewLine & vbNewLine & txtKey

			Case "hi"

				' Hindi rows are tab-separated rather than space-padded, so their alignment
				' depends on the viewer's tab width. The number of tabs per field varies so that
				' the fields fall on shared stops.
				txtKey = txtKey & " ग्रह" & vbTab & vbTab & "प्रभाव आपके" & vbTab & "ग्रह" & vbTab & vbTab & "प्रभाव आपके" & vbTab & vbTab & "|" & vbTab & "प्रतीक" & vbTab & "पहलू" & vbTab & vbTab & vbTab & "डिग्रीज़" & Space(209) & vbNewLine
				' The spacer row is nine tabs and a "|", with no trailing padding.
				txtKey = txtKey & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "|" & vbNewLine
				'            123456789012345678901234567890123456789012345678901234567890123456789012345678901234567890
				txtKey = txtKey & " SUn   सूर्य" & vbTab & "प्राण" & vbTab & vbTab & "JUpiter बृहस्प" & vbTab & "विस्तार,सफलता" & vbTab & vbTab & "|" & vbTab & "*" & vbTab & "Sextile" & vbTab & "(अच्छा)" & vbTab & vbTab & "60" & Space(209) & vbNewLine
				txtKey = txtKey & " MOon चन्द्रमा" & vbTab & "भावनाएँ" & vbTab & vbTab & "SAturn शनि ग्रह" & vbTab & "स्थिति,कैरियर,सीमाएं" & vbTab & vbTab & "|" & vbTab & "t" & vbTab & "Trine" & vbTab & "(अच्छा)" & vbTab & vbTab & "120" & Space(209) & vbNewLine
				txtKey = txtKey & " MErcury बुध" & vbTab & "मन,अभिव्यक्ति" & vbTab & "URanus ऊरानुस" & vbTab & "रचनात्मकता,उत्तेजना" & vbTab & vbTab & "|" & vbTab & "o" & vbTab & "विपक्ष" & vbTab & "(बुरा)" & vbTab & vbTab & "180" & Space(209) & vbNewLine
				txtKey = txtKey & " VEnus शुक्र" & vbTab & "प्यार,धन" & vbTab & vbTab & "NEptune नेपच्यू" & vbTab & "आध्यात्मिकता,प्रेरणा" & vbTab & vbTab & "|" & vbTab & "s" & vbTab & "अर्ध-स्क्वायर" & vbTab & "(बुरा)" & vbTab & "90" & Space(209) & vbNewLine
				txtKey = txtKey & " MArs मंगल ग्रह" & vbTab & "ऊर्जा, जुनून" & vbTab & "PLuto  प्लूटो" & vbTab & "शक्ति,बेहोश प्रेरणा" & vbTab & vbTab & "|" & vbTab & "c" & vbTab & "संयोजन" & vbTab & "(तीव्र)" & vbTab & vbTab & "0" & Space(209) & vbNewLine

				If SettingsArr(5) = 1 Or SettingsArr(6) = 1 Or SettingsArr(7) = 1 Then
					' Optional rows start with nine tabs, the same number as this language's
					' spacer row, so their "|" falls in the same place.
					If SettingsArr(5) = 1 Then txtKey = txtKey & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "|" & vbTab & "+" & vbTab & "अर्ध-Sextile (निष्पक्ष)" & vbTab & "30" & Space(213) & vbNewLine
					If SettingsArr(6) = 1 Then txtKey = txtKey & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "|" & vbTab & "-" & vbTab & "अर्ध अर्ध-स्क्वायर (कलह)" & vbTab & "45" & Space(213) & vbNewLine
					If SettingsArr(7) = 1 Then txtKey = txtKey & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "|" & vbTab & "i" & vbTab & "Inconjunct  (दुविधा)" & vbTab & "150" & Space(213) & vbNewLine
				End If

				txtBody &= vbNewLine & vbNewLine & txtKey

			Case "ml"

				txtKey = txtKey & " Planet     Mempengaruhi Anda   Planet      Mempengaruhi Anda           | Simbol  Aspek              Darjah" & Space(209) & vbNewLine
				txtKey = txtKey & "                                                                        |                                  " & Space(209) & vbNewLine
				txtKey = txtKey & " SUn Ahd    Vitality            JUpiter Mus Pengembangan,Kejayaan       |   *     Sekstil   (baik)      60 " & Space(209) & vbNewLine
				txtKey = txtKey & " MOon Bulan Emosi               SAturn      Status,Kerjaya,Batasan      |   t     Trimurti  (baik)      120" & Space(209) & vbNewLine
				txtKey = txtKey & " MErcury    Minda,Ungkapan      URanus      Kreativiti,Tarikan          |   o     Bertentang(buruk)     180" & Space(209) & vbNewLine
				txtKey = txtKey & " VEnus      Love,Wang           NEptune     Spirituality,Inspirasi      |   s     Square    (buruk)     90 " & Space(209) & vbNewLine
				txtKey = txtKey & " MArs Marik Tenaga, Passion     PLuto       Kuasa,Tidak Sedarkan Diri   |   c     Konjungsi (keamatan)  0  " & Space(209) & vbNewLine

				If SettingsArr(5) = 1 Or SettingsArr(6) = 1 Or SettingsArr(7) = 1 Then
					'12345678901234567890
					If SettingsArr(5) = 1 Then txtKey = txtKey & Space(72) & "|   +     Semi-Sekstil (adil)   30  " & Space(213) & vbNewLine
					If SettingsArr(6) = 1 Then txtKey = txtKey & Space(72) & "|   -     Semi-Square (perpeca) 45  " & Space(213) & vbNewLine
					If SettingsArr(7) = 1 Then txtKey = txtKey & Space(72) & "|   i     Inconjunct  (dilema)  150 " & Space(213) & vbNewLine
				End If

				txtBody &= vbNewLine & vbNewLine & txtKey

			Case "cn"

				txtKey = txtKey & " 行星" & vbTab & vbTab & "影响你的" & vbTab & vbTab & "行星" & vbTab & vbTab & "影响你的" & vbTab & vbTab & "|" & vbTab & "符号" & vbTab & "方面" & vbTab & vbTab & "度" & Space(209) & vbNewLine
				txtKey = txtKey & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "|" & vbNewLine
				txtKey = txtKey & " SUn   太阳" & vbTab & "活力" & vbTab & vbTab & "JUpiter 木星" & vbTab & "扩展,成功" & vbTab & "|" & vbTab & "*" & vbTab & "六分相" & vbTab & "(好)" & vbTab & "60" & Space(209) & vbNewLine
				txtKey = txtKey & " MOon  月球" & vbTab & "情绪" & vbTab & vbTab & "SAturn  土星" & vbTab & "状态,职业,限制" & vbTab & "|" & vbTab & "t" & vbTab & "三分相" & vbTab & "(好)" & vbTab & "120" & Space(209) & vbNewLine
				txtKey = txtKey & " MErc  水星" & vbTab & "考虑,表达" & vbTab & "URan  天王星" & vbTab & "创意,激动" & vbTab & "|" & vbTab & "o" & vbTab & "反对党" & vbTab & "(坏)" & vbTab & "180" & Space(209) & vbNewLine
				txtKey = txtKey & " VEnus 金星" & vbTab & "爱,货币" & vbTab & vbTab & "NEpt  海王星" & vbTab & "灵性,灵感" & vbTab & "|" & vbTab & "s" & vbTab & "方形" & vbTab & "(坏)" & vbTab & "90" & Space(209) & vbNewLine
				txtKey = txtKey & " MArs  火星" & vbTab & "活力，激情" & vbTab & "PLut  冥王星" & vbTab & "电源,昏迷 动机" & vbTab & "|" & vbTab & "c" & vbTab & "合相" & vbTab & "(强度)" & vbTab & "0" & Space(209) & vbNewLine

				If SettingsArr(5) = 1 Or SettingsArr(6) = 1 Or SettingsArr(7) = 1 Then
					' Chinese optional rows use eight leading tabs, matching the Chinese spacer
					' row. The Japanese, Arabic, Urdu and Bengali layouts also use eight.
					If SettingsArr(5) = 1 Then txtKey = txtKey & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "|" & vbTab & "+" & vbTab & "半六分相 公平的" & vbTab & "30" & Space(213) & vbNewLine
					If SettingsArr(6) = 1 Then txtKey = txtKey & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "|" & vbTab & "-" & vbTab & "半方形  (不和)" & vbTab & "45" & Space(213) & vbNewLine
					If SettingsArr(7) = 1 Then txtKey = txtKey & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "|" & vbTab & "i" & vbTab & "150度   (困境)" & vbTab & "150" & Space(213) & vbNewLine
				End If

				txtBody &= vbNewLine & vbNewLine & txtKey

			Case "jp"

				txtKey = txtKey & " 惑星" & vbTab & vbTab & "影響を与えて" & vbTab & "惑星" & vbTab & vbTab & "影響を与えて" & vbTab & "|" & vbTab & "シンボル" & vbTab & "側面" & vbTab & vbTab & "度" & Space(209) & vbNewLine
				txtKey = txtKey & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "|" & vbNewLine
				txtKey = txtKey & " Sun   太陽" & vbTab & "活力" & vbTab & vbTab & "JUp   ジュピター" & vbTab & "扩展,成功" & vbTab & "|" & vbTab & "*" & vbTab & "六分位" & vbTab & "(良い)" & vbTab & "60" & Space(209) & vbNewLine
				txtKey = txtKey & " MOon  月" & vbTab & "感情" & vbTab & vbTab & "SAturn  土星" & vbTab & "状态,职业,限制" & vbTab & "|" & vbTab & "t" & vbTab & "トライン" & vbTab & "(良い)" & vbTab & "120" & Space(209) & vbNewLine
				txtKey = txtKey & " MErc  水銀" & vbTab & "心、式" & vbTab & vbTab & "URan  天王星" & vbTab & "創造性、興奮" & vbTab & "|" & vbTab & "o" & vbTab & "反対" & vbTab & "(悪い)" & vbTab & "180" & Space(209) & vbNewLine
				txtKey = txtKey & " VEn  ヴィーナス" & vbTab & "爱,货币" & vbTab & vbTab & "NEpt  ネプチューン" & vbTab & "精神性" & vbTab & vbTab & "|" & vbTab & "s" & vbTab & "スクエア" & vbTab & "(悪い)" & vbTab & "90" & Space(209) & vbNewLine
				txtKey = txtKey & " MArs  火星" & vbTab & "活力，激情" & vbTab & "PLut  冥王星" & vbTab & "パワー,ドライブ" & vbTab & "|" & vbTab & "c" & vbTab & "接続詞" & vbTab & "(強度)" & vbTab & "0" & Space(209) & vbNewLine

				If SettingsArr(5) = 1 Or SettingsArr(6) = 1 Or SettingsArr(7) = 1 Then
					If SettingsArr(5) = 1 Then txtKey = txtKey & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "|" & vbTab & "+" & vbTab & "セミ六分位 フェア" & vbTab & "30" & Space(213) & vbNewLine
					If SettingsArr(6) = 1 Then txtKey = txtKey & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "|" & vbTab & "-" & vbTab & "セミスクエア  不和" & vbTab & "45" & Space(213) & vbNewLine
					If SettingsArr(7) = 1 Then txtKey = txtKey & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "|" & vbTab & "i" & vbTab & "クインカンクス" & vbTab & "150" & Space(213) & vbNewLine
				End If

				txtBody &= vbNewLine & vbNewLine & txtKey

			Case "gr"

				' Greek rows have no "|" divider. Their optional rows begin with two spaces after
				' the 72 instead, which keeps the same column.
				txtKey = txtKey & " πλανήτης   επιρροές σας        πλανήτης    επιρροές σας               σύμβολο  άποψη               πτυχία" & Space(209) & vbNewLine
				txtKey = txtKey & "                                                                                                          " & Space(209) & vbNewLine
				'                                                         12345678901234567890123456789012345678901234567890123456789012345678901234567890123456789012345678901234567890
				txtKey = txtKey & " ήλιος      ζωτικότητα          Δίας        Επέκταση, Επιτυχία            *     εξάγωνο   (καλός)      60 " & Space(209) & vbNewLine
				txtKey = txtKey & " Σελήνη     συναισθήματα        Κρόνος      σταδιοδρομία,κατάσταση        t     τρίγωνο   (καλός)      120" & Space(209) & vbNewLine
				txtKey = txtKey & " Ερμής      Νους, Έκφραση       Ουρανός     Δημιουργικότητα               o     Αντιπολίτευσης (κακός) 180" & Space(209) & vbNewLine
				txtKey = txtKey & " Αφροδίτη   Αγάπη, Money        Ποσειδώνας  Πνευματικότητα, έμπνευση      s     τετράγωνο (κακός)      90 " & Space(209) & vbNewLine
				txtKey = txtKey & " Άρης       Ενέργεια, Πάθος     Πλούτων     ισχύς,Οδηγήστε                c     Σύζευξη   (ένταση)     0  " & Space(209) & vbNewLine

				If SettingsArr(5) = 1 Or SettingsArr(6) = 1 Or SettingsArr(7) = 1 Then
					'12345678901234567890
					If SettingsArr(5) = 1 Then txtKey = txtKey & Space(72) & "  +     ημι-εξάγωνο (έκθεση)   30  " & Space(213) & vbNewLine
					If SettingsArr(6) = 1 Then txtKey = txtKey & Space(72) & "  -     ημι-τετράγωνο διχόνοια 45  " & Space(213) & vbNewLine
					If SettingsArr(7) = 1 Then txtKey = txtKey & Space(72) & "  i     χιαστί (δίλημμα)       150 " & Space(213) & vbNewLine
				End If

				txtBody &= vbNewLine & vbNewLine & txtKey

			Case "ar"

				txtKey = txtKey & " كوكب" & vbTab & vbTab & "يؤثر" & vbTab & vbTab & "كوكب" & vbTab & vbTab & "يؤثر" & vbTab & vbTab & "|" & vbTab & "رمز" & vbTab & "جانب" & vbTab & vbTab & "درجات" & Space(209) & vbNewLine
				txtKey = txtKey & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "|" & vbNewLine
				'            123456789012345678901234567890123456789012345678901234567890123456789012345678901234567890
				txtKey = txtKey & " Sun   شمس" & vbTab & "حيوية" & vbTab & vbTab & "JUp كوكب المش" & vbTab & "التوسع والنجاح" & vbTab & "|" & vbTab & "*" & vbTab & "60 درجة" & vbTab & "جيد" & vbTab & "60" & Space(209) & vbNewLine
				' Arabic and Urdu rows give the rating as a separate tab field after the aspect
				' name, without parentheses.
				txtKey = txtKey & " MOon  قمر" & vbTab & "العواطف" & vbTab & vbTab & "SAturn  زحل" & vbTab & "حالة، مهنة" & vbTab & "|" & vbTab & "t" & vbTab & "ترين" & vbTab & "جيد" & vbTab & "120" & Space(209) & vbNewLine
				txtKey = txtKey & " MErc زئبق" & vbTab & "مانع" & vbTab & vbTab & "URan  أورانوس" & vbTab & "الإبداع والإثارة" & vbTab & "|" & vbTab & "o" & vbTab & "المعا" & vbTab & "سيئة" & vbTab & "180" & Space(209) & vbNewLine
				txtKey = txtKey & " VEn  الزهرة" & vbTab & "الحب والمال" & vbTab & "NEpt  نبتون" & vbTab & "روحانية، إلهام" & vbTab & "|" & vbTab & "s" & vbTab & "ساحة" & vbTab & "سيئة" & vbTab & "90" & Space(209) & vbNewLine
				txtKey = txtKey & " MArs  المريخ" & vbTab & "طاقة" & vbTab & vbTab & "PLut  بلوتو" & vbTab & "السلطة، ومحرك" & vbTab & "|" & vbTab & "c" & vbTab & "حروف ال" & vbTab & "كثافة" & vbTab & "0" & Space(209) & vbNewLine

				If SettingsArr(5) = 1 Or SettingsArr(6) = 1 Or SettingsArr(7) = 1 Then
					If SettingsArr(5) = 1 Then txtKey = txtKey & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "|" & vbTab & "+" & vbTab & "30 درجة معرض" & vbTab & "30" & Space(213) & vbNewLine
					If SettingsArr(6) = 1 Then txtKey = txtKey & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "|" & vbTab & "-" & vbTab & "45 درجة الخلاف" & vbTab & "45" & Space(213) & vbNewLine
					If SettingsArr(7) = 1 Then txtKey = txtKey & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "|" & vbTab & "i" & vbTab & "150 درجة معضلة" & vbTab & "150" & Space(213) & vbNewLine
				End If


				txtBody &= vbNewLine & vbNewLine & txtKey


			Case "ur"

				txtKey = txtKey & " سیارے" & vbTab & vbTab & "اثرات" & vbTab & vbTab & "سیارے" & vbTab & vbTab & "اثرات" & vbTab & vbTab & "|" & vbTab & "ہالی وو" & vbTab & "پہلو" & vbTab & vbTab & "ڈگری" & Space(209) & vbNewLine
				txtKey = txtKey & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "|" & vbNewLine
				txtKey = txtKey & " Sun جیورنبل" & vbTab & "حيوية" & vbTab & vbTab & "JUp مشتری" & vbTab & "توسیع" & vbTab & vbTab & "|" & vbTab & "*" & vbTab & "60 ڈگری" & vbTab & "اچھا" & vbTab & "60" & Space(209) & vbNewLine
				txtKey = txtKey & " MOon مون" & vbTab & "جذبات" & vbTab & vbTab & "SAturn زحل" & vbTab & "درجہ کیریئر،" & vbTab & "|" & vbTab & "t" & vbTab & "120 ڈگری اچھا" & vbTab & "120" & Space(209) & vbNewLine
				txtKey = txtKey & " MErc مرکری" & vbTab & "کوئی اعتراض" & vbTab & "URan یورینس" & vbTab & "تخلیق،" & vbTab & vbTab & "|" & vbTab & "o" & vbTab & "180 ڈگری برا" & vbTab & "180" & Space(209) & vbNewLine
				txtKey = txtKey & " VEn  وینس" & vbTab & "محبت پیسہ،" & vbTab & "NEpt نیپچون" & vbTab & "روحانیات،" & vbTab & "|" & vbTab & "s" & vbTab & "90 ڈگری برا" & vbTab & "90" & Space(209) & vbNewLine
				txtKey = txtKey & " MArs مریخ" & vbTab & "توانائی" & vbTab & vbTab & "PLut پلوٹو" & vbTab & "پاور ڈرائیو،" & vbTab & "|" & vbTab & "c" & vbTab & "0 ڈگری" & vbTab & "شدید" & vbTab & "0" & Space(209) & vbNewLine

				If SettingsArr(5) = 1 Or SettingsArr(6) = 1 Or SettingsArr(7) = 1 Then
					If SettingsArr(5) = 1 Then txtKey = txtKey & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "|" & vbTab & "+" & vbTab & "30 ڈگری میلے" & vbTab & "30" & Space(213) & vbNewLine
					If SettingsArr(6) = 1 Then txtKey = txtKey & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "|" & vbTab & "-" & vbTab & "45 ڈگری اختلاف" & vbTab & "45" & Space(213) & vbNewLine
					If SettingsArr(7) = 1 Then txtKey = txtKey & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "|" & vbTab & "i" & vbTab & "150 ڈگری مشکوک" & vbTab & "150" & Space(213) & vbNewLine
				End If

				txtBody &= vbNewLine & vbNewLine & txtKey

			Case "pl"

				txtKey = txtKey & " Planeta    Wplywa              Planeta     Wplywa                      | Symbol  Aspekt            Stopnie" & Space(209) & vbNewLine
				txtKey = txtKey & "                                                                        |                                  " & Space(209) & vbNewLine
				txtKey = txtKey & " SU Słońce  Witalność           JUpiter     Rozbudowa,Sukces            |   *     Sekstyl     (dobry)    60" & Space(209) & vbNewLine
				txtKey = txtKey & " MO Księżyc Emocje              SAturn      Status,Kariera,Ograniczenia |   t     Troisty     (dobry)   120" & Space(209) & vbNewLine
				txtKey = txtKey & " ME Rtęć    Umysł,Komunikacja   URan        Kreatywność,Podniecenie     |   o     Opozycja    (zły)     180" & Space(209) & vbNewLine
				txtKey = txtKey & " VE Wenus   Miłość,Pieniądze    NEptun      Duchowość,Inspiracja        |   s     Kwadratura  (zły)      90" & Space(209) & vbNewLine
				txtKey = txtKey & " MArs       Energy,Passion      PLuton      Moc,Podświadomość jazdy     |   c     Koniunkcja (intensywny) 0" & Space(209) & vbNewLine

				If SettingsArr(5) = 1 Or SettingsArr(6) = 1 Or SettingsArr(7) = 1 Then
					'12345678901234567890
					If SettingsArr(5) = 1 Then txtKey = txtKey & Space(72) & "|   +     Semi-Sekstyl Sprawiedl 30 " & Space(213) & vbNewLine
					If SettingsArr(6) = 1 Then txtKey = txtKey & Space(72) & "|   -     Semi-Kwadrat Niezgoda  45 " & Space(213) & vbNewLine
					If SettingsArr(7) = 1 Then txtKey = txtKey & Space(72) & "|   i     Kwinkunks  (dylemat)  150 " & Space(213) & vbNewLine
				End If

				txtBody &= vbNewLine & vbNewLine & txtKey

			Case "hu"

				txtKey = txtKey & " Bolygó     Befolyásolja a      Bolygó      Befolyásolja a              | Szimbólum Szempont           Fok " & Space(209) & vbNewLine
				txtKey = txtKey & "                                                                        |                                  " & Space(209) & vbNewLine
				txtKey = txtKey & " SUn Nap    Vitalitás           JUpiter     Terjeszkedés,Siker          |   *     Sextile   (jó)        60 " & Space(209) & vbNewLine
				txtKey = txtKey & " MOon Hold  Érzelmek            Szaturnusz  Állapot,Karrier,Korlátai    |   t     Trine     (jó)       120 " & Space(209) & vbNewLine
				txtKey = txtKey & " MEr Merkúr Elme,Kommunikáció   URánusz     Kreativitás,Izgalom         |   o     Ellenzék  (rossz)    180 " & Space(209) & vbNewLine
				txtKey = txtKey & " VEn Vénusz Szerelem,Pénz       NEptun      Szellemiség,Ihlet           |   s     Szögletes (rossz)     90 " & Space(209) & vbNewLine
				txtKey = txtKey & " MArs       Energia,Szenvedély  PLútó       Hatalom,Tudatalatti meghajtó|   c     Kötőszó   (eros)       0 " & Space(209) & vbNewLine

				If SettingsArr(5) = 1 Or SettingsArr(6) = 1 Or SettingsArr(7) = 1 Then
					'12345678901234567890
					If SettingsArr(5) = 1 Then txtKey = txtKey & Space(72) & "|   +     Semi-Sextile (vásár)  30 " & Space(213) & vbNewLine
					If SettingsArr(6) = 1 Then txtKey = txtKey & Space(72) & "|   -     Semi-Szög   (viszály) 45 " & Space(213) & vbNewLine
					If SettingsArr(7) = 1 Then txtKey = txtKey & Space(72) & "|   i     Kkvinkunxot (dilemma 150 " & Space(213) & vbNewLine
				End If

				txtBody &= vbNewLine & vbNewLine & txtKey

			Case "ro"

				txtKey = txtKey & " Planetă    Influenţează dvs    Planetă     Influenţează dvs            | Simbol  Aspect              Grade" & Space(209) & vbNewLine
				txtKey = txtKey & "                                                                        |                                  " & Space(209) & vbNewLine
				txtKey = txtKey & " SUn Soare  Vitalitate          JU Yupiter  Expansiune,Succes           |   *     Sextilul   (bine)     60 " & Space(209) & vbNewLine
				txtKey = txtKey & " MOon Lună  Emoţiile            SAturn      Status,Carieră,Limitări     |   t     Trigonul   (bine)     120" & Space(209) & vbNewLine
				txtKey = txtKey & " MErcur     Minte,comunicare    URanus      Creativitatea,Excitare      |   o     Opoziţia   (rău)      180" & Space(209) & vbNewLine
				txtKey = txtKey & " VEnera     Dragoste,Bani       NEptun      Spiritualitate,Inspiraţie   |   s     Cuadratura( rău)      90 " & Space(209) & vbNewLine
				txtKey = txtKey & " MArte      Energie,Pasiune     PLuton      Putere,Subconştient unitate |   c     Conjunctia (intens)   0  " & Space(209) & vbNewLine

				If SettingsArr(5) = 1 Or SettingsArr(6) = 1 Or SettingsArr(7) = 1 Then
					'12345678901234567890
					If SettingsArr(5) = 1 Then txtKey = txtKey & Space(72) & "|   +     Semi-Sextil echitabil 30  " & Space(213) & vbNewLine
					If SettingsArr(6) = 1 Then txtKey = txtKey & Space(72) & "|   -     Semi-Cuadr  (discord) 45  " & Space(213) & vbNewLine
					If SettingsArr(7) = 1 Then txtKey = txtKey & Space(72) & "|   i     Inconjunctia (dilemă) 150 " & Space(213) & vbNewLine
				End If

				txtBody &= vbNewLine & vbNewLine & txtKey

			Case "bg"

				txtKey = txtKey & " Планета    Влияе си            Планета     Влияе си                    | Символ  Аспект            Степени" & Space(209) & vbNewLine
				txtKey = txtKey & "                                                                        |                                  " & Space(209) & vbNewLine
				txtKey = txtKey & " SU Слънце  Жизненост           JUp Юпитер  Експанзия,Успех             |   *     Секстил   (добро)     60 " & Space(209) & vbNewLine
				txtKey = txtKey & " MOon Луна  Емоциите            SAt Сатурн  Статус,кариера,ограничения  |   t     тригон    (добро)     120" & Space(209) & vbNewLine
				txtKey = txtKey & " MEr Живак  Mind,общуване       URa Уран    Творчеството,Вълнение       |   o     опозиция  (лошо)      180" & Space(209) & vbNewLine
				txtKey = txtKey & " VEn Венера Любов,пари          NEp Нептун  Духовност,Вдъхновение       |   s     квадратура(лошо)      90 " & Space(209) & vbNewLine
				txtKey = txtKey & " MApс       Енергия,Страст      PLu Плутон  Мощност,Подсъзнателно диск  |   c     Съвпад     интензивен 0  " & Space(209) & vbNewLine

				If SettingsArr(5) = 1 Or SettingsArr(6) = 1 Or SettingsArr(7) = 1 Then
					'12345678901234567890
					If SettingsArr(5) = 1 Then txtKey = txtKey & Space(72) & "|   +     Полу-секстил Справедл 30  " & Space(213) & vbNewLine
					If SettingsArr(6) = 1 Then txtKey = txtKey & Space(72) & "|   -     Полу-квадр  (pаздор)  45  " & Space(213) & vbNewLine
					If SettingsArr(7) = 1 Then txtKey = txtKey & Space(72) & "|   i     куинконс  (Дилема)    150 " & Space(213) & vbNewLine
				End If

				txtBody &= vbNewLine & vbNewLine & txtKey

			Case "kr"

				txtKey = txtKey & " 행성" & vbTab & vbTab & "의 영향" & vbTab & vbTab & vbTab & "행성" & vbTab & vbTab & "의 영향" & vbTab & vbTab & "|" & vbTab & "상징" & vbTab & "양상" & vbTab & vbTab & vbTab & "학위" & Space(209) & vbNewLine
				txtKey = txtKey & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "|" & vbNewLine
				'            123456789012345678901234567890123456789012345678901234567890123456789012345678901234567890
				txtKey = txtKey & " SUn  태양" & vbTab & "활력" & vbTab & vbTab & vbTab & "JUp 목성" & vbTab & vbTab & "확장,성공" & vbTab & "|" & vbTab & "*" & vbTab & "Sextile" & vbTab & "(좋은)" & vbTab & vbTab & "60" & Space(209) & vbNewLine
				txtKey = txtKey & " MOon 달" & vbTab & vbTab & "감정" & vbTab & vbTab & vbTab & "SAt 토성" & vbTab & vbTab & "상태,경력,제한" & vbTab & "|" & vbTab & "t" & vbTab & "트린" & vbTab & "(좋은)" & vbTab & vbTab & "120" & Space(209) & vbNewLine
				txtKey = txtKey & " MEr  수성" & vbTab & "마음 표현" & vbTab & vbTab & "URa 천왕성" & vbTab & "창의력,흥분" & vbTab & "|" & vbTab & "o" & vbTab & "반대" & vbTab & "(나쁜)" & vbTab & vbTab & "180" & Space(209) & vbNewLine
				txtKey = txtKey & " VEn  비너스" & vbTab & "사랑, 돈" & vbTab & vbTab & vbTab & "NEp 해왕성" & vbTab & "영성,영감" & vbTab & "|" & vbTab & "s" & vbTab & "광장" & vbTab & "(나쁜)" & vbTab & vbTab & "90" & Space(209) & vbNewLine
				txtKey = txtKey & " MArs 화성" & vbTab & "에너지, 열정" & vbTab & vbTab & "PLu 명왕성" & vbTab & "파워 드라이브" & vbTab & "|" & vbTab & "c" & vbTab & "결합" & vbTab & "(심한)" & vbTab & vbTab & "0" & Space(209) & vbNewLine

				If SettingsArr(5) = 1 Or SettingsArr(6) = 1 Or SettingsArr(7) = 1 Then
					' Korean, like Hindi, uses nine tabs in both its spacer row and its optional
					' rows.
					If SettingsArr(5) = 1 Then txtKey = txtKey & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "|" & vbTab & "+" & vbTab & "세미-Sextile (공정한)" & vbTab & "30" & Space(213) & vbNewLine
					If SettingsArr(6) = 1 Then txtKey = txtKey & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "|" & vbTab & "-" & vbTab & "세미-광장 (불일치)" & vbTab & "45" & Space(213) & vbNewLine
					If SettingsArr(7) = 1 Then txtKey = txtKey & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "|" & vbTab & "i" & vbTab & "Quincunx  (딜레마)" & vbTab & "150" & Space(213) & vbNewLine
				End If

				txtBody &= vbNewLine & vbNewLine & txtKey

			Case "bn"

				txtKey = txtKey & " গ্রহ" & vbTab & vbTab & "প্রভাব সমুহ" & vbTab & vbTab & "গ্রহ" & vbTab & vbTab & "প্রভাব সমুহ" & vbTab & vbTab & "|" & vbTab & "চিহ্ন" & vbTab & "দৃষ্টিভঙ্গি" & vbTab & vbTab & "ডিগ্রী" & Space(209) & vbNewLine
				txtKey = txtKey & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "|" & vbNewLine
				'            123456789012345678901234567890123456789012345678901234567890123456789012345678901234567890
				txtKey = txtKey & " Sun  সূর্য" & vbTab & vbTab & "প্রাণধারণ" & vbTab & vbTab & "JUp   বৃহস্পতিগ্রহ" & vbTab & "সম্প্রসারণ সাফল্য" & vbTab & "|" & vbTab & "*" & vbTab & "60 درجة" & vbTab & "ভাল" & vbTab & "60" & Space(209) & vbNewLine
				txtKey = txtKey & " MOon  চন্দ্র" & vbTab & "আবেগ" & vbTab & vbTab & "SAturn শনি" & vbTab & "পেশা,অবস্থা,সীমাবদ্ধতা" & vbTab & "|" & vbTab & "t" & vbTab & "ত্রৈধ" & vbTab & "ভাল" & vbTab & "120" & Space(209) & vbNewLine
				txtKey = txtKey & " MErc পারদ" & vbTab & "মাইন্ড, এক্সপ্রেশন" & vbTab & "URan  গ্রহবিশেষ" & vbTab & "সৃজনশীলতা হুজুগ" & vbTab & "|" & vbTab & "o" & vbTab & "বিপরীত" & vbTab & "খারাপ" & vbTab & "180" & Space(209) & vbNewLine
				txtKey = txtKey & " VEn  শুক্র" & vbTab & "ভালবাসা, টাকা" & vbTab & "NEpt  নেপচুন গ্রহ" & vbTab & "আধ্যাত্মিকতা, অনুপ্রেরণা" & vbTab & "|" & vbTab & "s" & vbTab & "বর্গ" & vbTab & "খারাপ" & vbTab & "90" & Space(209) & vbNewLine
				txtKey = txtKey & " MArs মঙ্গল" & vbTab & "শক্তি, প্যাশন" & vbTab & vbTab & "PLuto গ্রহবিশেষ" & vbTab & "শক্তি,অবচেতন ড্রাইভ" & vbTab & "|" & vbTab & "c" & vbTab & "সংযোগ" & vbTab & "খরতা" & vbTab & "0" & Space(209) & vbNewLine

				If SettingsArr(5) = 1 Or SettingsArr(6) = 1 Or SettingsArr(7) = 1 Then
					If SettingsArr(5) = 1 Then txtKey = txtKey & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "|" & vbTab & "+" & vbTab & "30 ডিগ্রী   পরিষ্কার" & vbTab & "30" & Space(213) & vbNewLine
					If SettingsArr(6) = 1 Then txtKey = txtKey & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "|" & vbTab & "-" & vbTab & "45 ডিগ্রী   অনৈক্য" & vbTab & "45" & Space(213) & vbNewLine
					If SettingsArr(7) = 1 Then txtKey = txtKey & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "|" & vbTab & "i" & vbTab & "150 ডিগ্রী  উভয়সঙ্কট" & vbTab & "150" & Space(213) & vbNewLine
				End If

				txtBody &= vbNewLine & vbNewLine & txtKey

			' Any language code not listed gets the English key. It matches the "en" case except
			' that the optional rows have four spaces after "|" instead of three.
			Case Else

				txtKey = txtKey & " Planet     Influences your     Planet      Influences your             | Symbol  Aspect            Degrees" & Space(250) & vbNewLine
				txtKey = txtKey & "                                                                        |                                  " & Space(250) & vbNewLine
				txtKey = txtKey & " SUn        Vitality            JUpiter     Expansion,Success           |   *     Sextile   (good)      60 " & Space(250) & vbNewLine
				txtKey = txtKey & " MOon       Emotions            SAturn      Status,Career,Limitations   |   t     Trine     (good)      120" & Space(250) & vbNewLine
				txtKey = txtKey & " MErcury    Mind,Expression     URanus      Creativity,Excitement       |   o     Opposite  (bad)       180" & Space(250) & vbNewLine
				txtKey = txtKey & " VEnus      Love,Money          NEptune     Spirituality,Inspiration    |   s     Square    (bad)       90 " & Space(250) & vbNewLine
				txtKey = txtKey & " MArs       Energy,Passion      PLuto       Power,Subconscious drive    |   c     Conjunct  (intensity) 0  " & Space(250) & vbNewLine

				'  123456789012345678901234567890123456789012345678901234567890123456789012345678901234567890123456789012345678901234567890
				'  123456789012345678901234567890123456789012345678901234567890123456789012345678901234567890123456789012345678901234567890

				If SettingsArr(5) = 1 Or SettingsArr(6) = 1 Or SettingsArr(7) = 1 Then
					'12345678901234567890
					If SettingsArr(5) = 1 Then txtKey = txtKey & Space(72) & "|    +     Semi-Sextile (fair)   30  " & Space(213) & vbNewLine
					' The extra space after "|" shifts these rows one column to the right of the
					' "en" optional rows.
					If SettingsArr(6) = 1 Then txtKey = txtKey & Space(72) & "|    -     Semi-Square (discord) 45  " & Space(213) & vbNewLine
					If SettingsArr(7) = 1 Then txtKey = txtKey & Space(72) & "|    i     Inconjunct  (dilemma) 150 " & Space(213) & vbNewLine
				End If


				' Same closing step as every other case: two line breaks and the whole of txtKey
				' go onto the end of txtBody.
				txtBody &= vbNewLine & vbNewLine & txtKey
		End Select

	End Sub

End Module
