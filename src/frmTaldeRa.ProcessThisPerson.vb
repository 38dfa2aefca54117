' Compares the planet positions of two charts and turns the aspects between them into score totals
' kept in form-level fields. Each chart is a string of 17-character slots. Every slot of one chart
' is paired with every slot of the other, GetNatalAspects is called for each pair, and every hit
' is saved as a text record of the two planet tags, the aspect code and the orb. When FindBest is
' "L", a first pass scans the first chart against itself only to choose BestPlanet1 and
' BestPlanet2, then restores NatalArr2 and clears the flag. The records are then formatted into
' the aspect and url globals chosen by OuterLoop, scored into the soft-aspect totals and the "2"
' hard-aspect totals, and the best Intellectual, Love and Sex values are kept with dtDateFrom.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports System.Globalization
Imports System.Threading
Imports System.Drawing.Printing
Imports System.Windows.Forms

Partial Public Class frmTaldeRa
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Takes no arguments. Its inputs are NatalArr, NatalArr2, FindBest, OuterLoop, dtDateFrom and
	''' the form's option and birth-year controls, and its results go to fields. It also overwrites
	''' shared working fields such as i, a, max, first, second, aspect, strAspect and OffExact, so a
	''' caller cannot expect their values to survive a call.
	''' </summary>
	Private Sub ProcessThisPerson()

        ' Setting the thread culture to en-US makes every number this method writes as text, and
        ' every such text it reads back with CDbl or CInt, use "." as the decimal separator
        ' whatever the user's settings are. The setting stays on the thread after the method
        ' returns.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US", False)
        Dim mycultureinfo As New System.Globalization.CultureInfo("en-US", False)
        mycultureinfo.DateTimeFormat.ShortDatePattern = "MM/dd/yy"

        ' Holds the orb read back from each record, scaled for S+, S- and IN before scoring.
        Dim degree As Double
        Dim shortspace As String = "  "
        Dim monthb2 As String
        Dim dayb2 As String

		' FindBest. This is so midevo can also include best progressed to natal
		' aspects and not just best natal aspects.  This section just looks at the
		' incoming progressed planet's positions, swaps it to the natal positions,
		' does a quick search for VE aspects, then puts the natal back in the return position.

		Dim natal As String
		' line2 holds the entry NatalArr2 during the substitute pass, and line1 is the temporary
		' for the chart swap.
		Dim line1, line2 As String
		' url collects the compact form of every record for the global url string chosen by
		' OuterLoop.
		Dim url As String
		url = "" : line2 = ""
		' The record list is emptied and every total this method adds to is set to zero, so the
		' totals describe only the current pair of charts.
		ReDim AspectArr(0)
		SignMatch = 0 : YearMatch = 0
		Intellectual = 0 : Love = 0 : Sex = 0
		Sport = 0 : Interests = 0 : Excitement = 0
		Spirituality = 0 : Aesthetics = 0 : Career = 0
		Finances = 0
		SignMatch2 = 0 : YearMatch2 = 0 : SignClash = 0
		YearClash = 0 : Intellectual2 = 0 : Love2 = 0
		Sex2 = 0 : Sport2 = 0 : Interests2 = 0
		Excitement2 = 0 : Spirituality2 = 0 : Aesthetics2 = 0
		Career2 = 0 : Finances2 = 0

        ' The "L" pass copies the first chart over the second so that the first chart is scanned
        ' against itself. The real NatalArr2 waits in line2 and must be put back before the swap
        ' and the main scan below; otherwise the main scan would compare the chart with itself.
        If FindBest = "L" Then
            line2 = NatalArr2
            NatalArr2 = NatalArr
			' Search for best natal aspect
			i = 0  ' set array count
			' Slots start at 20 and step by 17, so the loop visits 20, 37, ... 173, which is ten
			' slots. Each slot holds a 6-character degree, read with Val so that non-numeric text
			' counts as 0, and a 3-character planet tag that starts 11 characters earlier; slot
			' 20, for example, has its tag at 9.
			iNatalPos = 20
			Do Until iNatalPos >= 187
				NatalDeg = CSng(Val(Mid(NatalArr, iNatalPos, 6)))
				iCheckPos = 20
				Do Until iCheckPos >= 187
					CheckDeg = CSng(Val(Mid(NatalArr2, iCheckPos, 6)))
					' DegreeDiff is the plain absolute difference. This code does not fold it
					' around 360, so degrees 355 and 5 give 350.
					If NatalDeg > CheckDeg Then
						DegreeDiff = NatalDeg - CheckDeg
					Else
						DegreeDiff = CheckDeg - NatalDeg
					End If
					strChkPlanet = Mid(NatalArr2, iCheckPos - 11, 3)
					strNPlanet = Mid(NatalArr, iNatalPos - 11, 3)
					' strAspect is reset to two blanks before each call. If it holds anything else
					' after GetNatalAspects, the pair counts as a hit and OffExact is taken as its
					' orb.
					strAspect = "  "
					GetNatalAspects() ' look for natal aspects only
					If strAspect <> "  " Then  'A Natal aspect was found. Save it in outgoing array
						' ReDim Preserve grows the array by one for each hit, so i is both the
						' next index and the running count. With a two-character aspect code the
						' record layout is: tags at characters 1-3 and 6-8, aspect at 4-5, a bar
						' at 9, and the orb from 10 on, written with two decimals.
						ReDim Preserve AspectArr(i)
						' With optProgressedToNatal checked, the planet from NatalArr2 is put
						' first. Both arrays hold the same chart here, so only the order within
						' the pair changes.
						If optProgressedToNatal.Checked Then
							AspectArr(i) = strChkPlanet & strAspect & strNPlanet & "|" & Convert.ToDouble(OffExact).ToString("0.00")
						Else
							AspectArr(i) = strNPlanet & strAspect & strChkPlanet & "|" & Convert.ToDouble(OffExact).ToString("0.00")
						End If
						i = i + 1
					End If
					iCheckPos = iCheckPos + 17
				Loop
				iNatalPos = iNatalPos + 17
            Loop

			' Try to see if this person has any substitute 
			' ruling planets that are lover-like. If they do then
			' substitute  it for this ruling planet for this search
			' and add that score to the person.
			BestPlanet1 = "" : BestPlanet2 = ""
			' The self-aspect records are walked from the last down to index 0. If there were no
			' hits, AspectArr(0) is the empty string left by the ReDim, its aspect slice is empty,
			' and nothing is chosen.
			a = UBound(AspectArr)
			max = 0
			Do While a >= max
				' Only the first two characters of each 3-character tag are compared as planet
				' codes.
				first = Mid(AspectArr(a), 1, 2)  'Progressed transited planet
				aspect = Mid(AspectArr(a), 4, 2)  'aspect in search
				second = Mid(AspectArr(a), 6, 2)
				' substitute planet should be in aspect with natal planet and be
				' in lower or upper trine, conjunct or sextile to prog trans planet
				If aspect = "TR" Or aspect = "SX" Or aspect = "CO" Then
					' Do not substitue planet if its ruler is the same as the ruler.
					If first <> second Then
						' Scanning a chart against itself also pairs every planet with itself, and
						' the first <> second test above drops those records. The first qualifying
						' VE partner met goes into BestPlanet1, and each later one overwrites
						' BestPlanet2. For example, if the qualifying records met from last to
						' first pair VE with MA, then JU, then SA, BestPlanet1 is MA and
						' BestPlanet2 ends as SA.
						If first = "VE" Then
							If BestPlanet1 = "" Then BestPlanet1 = second Else BestPlanet2 = second
						End If
						If second = "VE" Then
                            If BestPlanet1 = "" Then BestPlanet1 = first Else BestPlanet2 = first
                        End If
					End If
				End If
				a = a - 1
			Loop
			' The natal positions are needed for the search. So put
			' position array back the way it was.
			NatalArr2 = line2
			' Clearing FindBest means the substitute search runs once; a caller must set it to "L"
			' again to repeat it. The ReDim before the main scan throws away the records built
			' here, so only BestPlanet1 and BestPlanet2 carry the result of this pass.
			FindBest = ""
		End If

		If optProgressedToNatal.Checked Then
			' The two charts are exchanged through line1 for the progressed-to-natal mode. The
			' exchange is not undone, so the fields stay swapped after the method returns.
			' Together with the reversed record order in the main scan, the first planet of every
			' record still comes from the chart that was in NatalArr on entry; only the nesting of
			' the loops changes.
			line1 = NatalArr2 : NatalArr2 = NatalArr : NatalArr = line1
		End If

		natal = Mid(NatalArr, 30, 10)
		' The Sun's sign of each chart, the two letters after its tag and degree.
		monthb2 = Mid(NatalArr, 18, 2) : dayb2 = Mid(NatalArr2, 18, 2)
		' These values are read after any swap, so in progressed-to-natal mode monthb2 comes from
		' the chart that entered as NatalArr2.
		SignMatch = GetSignMatch(monthb2, dayb2)
		' VB.Int drops the fraction of the year text before CInt. Both birth-year combos must hold
		' numeric text, or the conversion throws.
		YearMatch = GetYearMatch(CInt(VB.Int(cboBirthYear.Text)), CInt(VB.Int(cboBirthYear2.Text)))
		SignClash = GetSignClash(monthb2, dayb2)
		YearClash = GetYearClash(CInt(VB.Int(cboBirthYear.Text)), CInt(VB.Int(cboBirthYear2.Text)))
		' NOW LOOK FOR SINGLE MODE ASPECTS
		ReDim AspectArr(0)
		i = 0  ' set array count
		iNatalPos = 20
		Do Until iNatalPos >= 187
			' Degrees and tags are read from the same fixed slots described for the substitute
			' pass.
			NatalDeg = CSng(Val(Mid(NatalArr, iNatalPos, 6)))
			iCheckPos = 20
			Do Until iCheckPos >= 187
				CheckDeg = CSng(Val(Mid(NatalArr2, iCheckPos, 6)))
				If NatalDeg > CheckDeg Then
					DegreeDiff = NatalDeg - CheckDeg
				Else
					DegreeDiff = CheckDeg - NatalDeg
				End If
				strChkPlanet = Mid(NatalArr2, iCheckPos - 11, 3)
				strNPlanet = Mid(NatalArr, iNatalPos - 11, 3)
				strAspect = "  "
				GetNatalAspects() ' look for natal aspects only
				If strAspect <> "  " Then  'A Natal aspect was found. Save it in outgoing array

					ReDim Preserve AspectArr(i)
					' The same ordering rule is used as in the substitute pass. After the swap
					' above, it puts the planet from the entry NatalArr first in both modes.
					If optProgressedToNatal.Checked Then
						AspectArr(i) = strChkPlanet & strAspect & strNPlanet & "|" & Convert.ToDouble(OffExact).ToString("0.00")
					Else
						AspectArr(i) = strNPlanet & strAspect & strChkPlanet & "|" & Convert.ToDouble(OffExact).ToString("0.00")
					End If
					i = i + 1
				End If
				iCheckPos = iCheckPos + 17
			Loop
			iNatalPos = iNatalPos + 17
        Loop

		' ********* BUILD RESULTS **********
		Dim line As String
		' nuCurrentWeighting holds the orb rounded to a whole number, and nuNewWeighting holds the
		' part of the remainder that is kept.
		Dim nuNewWeighting As Double
		Dim nuCurrentWeighting As Integer
		line = ""  : i = 0

		' The ReDim before the main scan leaves one empty element, so "" here means no aspect was found, and
		' line and url stay empty.
		If AspectArr(0) <> "" Then
			Do While i <= UBound(AspectArr)
				' CInt rounds the orb to the nearest whole number, and 60% of the distance from it
				' is added back, so every orb is pulled 40% of the way toward its nearest whole
				' number. For example, 2.37 gives 2 + 0.6 * 0.37 = 2.22, while 2.80 rounds to 3
				' and gives 3 - 0.12 = 2.88.
				nuCurrentWeighting = CInt(Mid(AspectArr(i), 10))
				nuNewWeighting = 0.6 * (CDbl(Mid(AspectArr(i), 10)) - nuCurrentWeighting)
				' & binds more loosely than +, so nuCurrentWeighting is added to the "0.00" text.
				' With Option Strict Off that text is converted to Double and summed, and the sum
				' is then appended as text without fixed formatting. Each line is the 8-character
				' pair and aspect, a tab, the adjusted orb and a line break.
				line = line & Mid(AspectArr(i), 1, 8) & vbTab & nuCurrentWeighting + Convert.ToDouble(nuNewWeighting).ToString("0.00") & VB.vbNewLine
				' url keeps the 8-character pair and aspect plus the first three characters of the
				' raw orb, with no separator between records. For example, "2.37" contributes
				' "2.3" and "12.50" contributes "12.".
				url = url & Mid(AspectArr(i), 1, 8) & Mid(AspectArr(i), 10, 3)
				i = i + 1
			Loop
		End If

        ' june 26 2011 write weighting and url to a global array, it will be written
        ' when main loop runs at end of all chart checking
        If OuterLoop = 1 Then
            ' Only OuterLoop values 1 to 3 store the results; for any other value the line and url
            ' built above are dropped and the globals keep their old contents.
            gAspects1 = line
            gUrl1 = url
        ElseIf OuterLoop = 2 Then
            gAspects2 = line
            gUrl2 = url
        ElseIf OuterLoop = 3 Then
            gAspects3 = line
            gUrl3 = url
        End If

        ' The scoring pass walks the same records from the first up to the UBound taken here. The
        ' orb is read back from character 10 with CDbl, as ToString("0.00") wrote it.
        max = UBound(AspectArr)
        a = 0
        Do While a <= max

            ' A tag whose first two characters match none of the ten planet codes tested below
            ' scores nothing.
            first = Mid(AspectArr(a), 1, 2)
            aspect = Mid(AspectArr(a), 4, 2)
            second = Mid(AspectArr(a), 6, 2)
            degree = CDbl(Mid(AspectArr(a), 10))

            ' Tripling the orb for S+ and S-, and doubling it for IN, makes these aspects lose
            ' weight faster. Every score adds (10 - degree) / divisor, so an S+ at orb 2 adds 4
            ' over the divisor instead of 8. Any S+ or S- beyond about 3.33, any IN beyond 5, and
            ' any aspect beyond 10 subtract from the totals.
            If aspect = "S+" Then degree = degree * 3
            If aspect = "S-" Then degree = degree * 3
            If aspect = "IN" Then degree = degree * 2

            '........................
            ' MIDEVO. SOFT ASPECTS
            '...........................
            If first = "SU" And (aspect = "SX" Or aspect = "TR" Or aspect = "CO" Or aspect = "S+") Then
                ' SX, TR, CO and S+ feed the first set of totals, and SQ, OP, IN and S- feed the
                ' "2" set. Because first and second each hold one value, a record matches at most
                ' one block and one branch in the whole loop. A smaller divisor gives more weight.
                If second = "SU" Then Intellectual = Intellectual + ((10 - degree) / 5) : Interests = Interests + ((10 - degree) / 10) : Love = Love + ((10 - degree) / 5)
                If second = "MO" Then Intellectual = Intellectual + ((10 - degree) / 5) : Love = Love + ((10 - degree) / 5)
                If second = "ME" Then Intellectual = Intellectual + ((10 - degree) / 5) : Interests = Interests + ((10 - degree) / 10)
                ' For example, an SU record paired with VE at orb 1.5 adds 8.5 / 2 = 4.25 to Love
                ' and 8.5 / 10 = 0.85 to Finances.
                If second = "VE" Then Love = Love + ((10 - degree) / 2) : Finances = Finances + ((10 - degree) / 10)
                If second = "MA" Then Intellectual = Intellectual + ((10 - degree) / 10) : Interests = Interests + ((10 - degree) / 5) : Sport = Sport + ((10 - degree) / 10)
                If second = "JU" Then Career = Career + ((10 - degree) / 5) : Interests = Interests + ((10 - degree) / 10) : Finances = Finances + ((10 - degree) / 10)
                If second = "SA" Then Career = Career + ((10 - degree) / 3) : Interests = Interests + ((10 - degree) / 10) : Finances = Finances + ((10 - degree) / 10)
                If second = "UR" Then Excitement = Excitement + ((10 - degree) / 7)
                If second = "NE" Then Spirituality = Spirituality + ((10 - degree) / 10) : Aesthetics = Aesthetics + ((10 - degree) / 10)
                If second = "PL" Then Career = Career + ((10 - degree) / 10) : Interests = Interests + ((10 - degree) / 10)
            End If

            ' This block has no MO-to-MO branch, so that pair adds nothing to the soft totals.
            If first = "MO" And (aspect = "SX" Or aspect = "TR" Or aspect = "CO" Or aspect = "S+") Then
                If second = "SU" Then Intellectual = Intellectual + ((10 - degree) / 5) : Love = Love + ((10 - degree) / 5)
                If second = "ME" Then Intellectual = Intellectual + ((10 - degree) / 5)
                If second = "VE" Then Love = Love + ((10 - degree) / 5) : Intellectual = Intellectual + ((10 - degree) / 10)
                If second = "MA" Then Sport = Sport + ((10 - degree) / 5) : Interests = Interests + ((10 - degree) / 10) : Sex = Sex + ((10 - degree) / 10)
                If second = "JU" Then Career = Career + ((10 - degree) / 7) : Interests = Interests + ((10 - degree) / 10) : Finances = Finances + ((10 - degree) / 5)
                If second = "SA" Then Career = Career + ((10 - degree) / 10) : Interests = Interests + ((10 - degree) / 10)
                If second = "UR" Then Excitement = Excitement + ((10 - degree) / 7)
                If second = "NE" Then Aesthetics = Aesthetics + ((10 - degree) / 10) : Spirituality = Spirituality + ((10 - degree) / 10) : Interests = Interests + ((10 - degree) / 10)
                If second = "PL" Then Interests = Interests + ((10 - degree) / 10) : Excitement = Excitement + ((10 - degree) / 10)
            End If

            If first = "ME" And (aspect = "SX" Or aspect = "TR" Or aspect = "CO" Or aspect = "S+") Then
                If second = "SU" Then Intellectual = Intellectual + ((10 - degree) / 5) : Interests = Interests + ((10 - degree) / 10)
                If second = "MO" Then Intellectual = Intellectual + ((10 - degree) / 5)
                If second = "ME" Then Intellectual = Intellectual + ((10 - degree) / 5) : Interests = Interests + ((10 - degree) / 10)
                If second = "VE" Then Love = Love + ((10 - degree) / 2) : Finances = Finances + ((10 - degree) / 10) : Intellectual = Intellectual + ((10 - degree) / 10)
                If second = "MA" Then Sport = Sport + ((10 - degree) / 5) : Interests = Interests + ((10 - degree) / 10) : Intellectual = Intellectual + ((10 - degree) / 10)
                If second = "JU" Then Intellectual = Intellectual + ((10 - degree) / 5) : Career = Career + ((10 - degree) / 10) : Interests = Interests + ((10 - degree) / 10) : Finances = Finances + ((10 - degree) / 5)
                If second = "SA" Then Intellectual = Intellectual + ((10 - degree) / 10) : Career = Career + ((10 - degree) / 10) : Interests = Interests + ((10 - degree) / 10)
                If second = "UR" Then Intellectual = Intellectual + ((10 - degree) / 10) : Excitement = Excitement + ((10 - degree) / 7)
                If second = "NE" Then Aesthetics = Aesthetics + ((10 - degree) / 10) : Spirituality = Spirituality + ((10 - degree) / 10)
                If second = "PL" Then Intellectual = Intellectual + ((10 - degree) / 10)
            End If

            If first = "VE" And (aspect = "SX" Or aspect = "TR" Or aspect = "CO" Or aspect = "S+") Then
                If second = "SU" Then Love = Love + ((10 - degree) / 2) : Finances = Finances + ((10 - degree) / 10)
                If second = "MO" Then Love = Love + ((10 - degree) / 5) : Intellectual = Intellectual + ((10 - degree) / 10)
                If second = "ME" Then Love = Love + ((10 - degree) / 2) : Finances = Finances + ((10 - degree) / 10) : Intellectual = Intellectual + ((10 - degree) / 10)
                If second = "VE" Then Love = Love + ((10 - degree) / 5) : Aesthetics = Aesthetics + ((10 - degree) / 10)
                ' VE with MA gives the largest Sex weight in this block, with divisor 2; VE with
                ' PL gets the same weight below.
                If second = "MA" Then Love = Love + ((10 - degree) / 5) : Sex = Sex + ((10 - degree) / 2)
                If second = "JU" Then Love = Love + ((10 - degree) / 10) : Interests = Interests + ((10 - degree) / 10)
                If second = "SA" Then Career = Career + ((10 - degree) / 10) : Finances = Finances + ((10 - degree) / 5) : Love = Love + ((10 - degree) / 7)
                If second = "UR" Then Intellectual = Intellectual + ((10 - degree) / 10) : Excitement = Excitement + ((10 - degree) / 7) : Love = Love + ((10 - degree) / 6) : Sex = Sex + ((10 - degree) / 10)
                If second = "NE" Then Spirituality = Spirituality + ((10 - degree) / 7) : Aesthetics = Aesthetics + ((10 - degree) / 7) : Love = Love + ((10 - degree) / 6)
                If second = "PL" Then Sex = Sex + ((10 - degree) / 2) : Finances = Finances + ((10 - degree) / 10)
            End If

            If first = "MA" And (aspect = "SX" Or aspect = "TR" Or aspect = "CO" Or aspect = "S+") Then
                If second = "SU" Then Intellectual = Intellectual + ((10 - degree) / 10) : Interests = Interests + ((10 - degree) / 5) : Sport = Sport + ((10 - degree) / 10)
                If second = "MO" Then Sport = Sport + ((10 - degree) / 5) : Interests = Interests + ((10 - degree) / 10) : Sex = Sex + ((10 - degree) / 10)
                If second = "ME" Then Sport = Sport + ((10 - degree) / 5) : Interests = Interests + ((10 - degree) / 10) : Intellectual = Intellectual + ((10 - degree) / 10)
                If second = "VE" Then Love = Love + ((10 - degree) / 5) : Sex = Sex + ((10 - degree) / 2)
                If second = "MA" Then Sex = Sex + ((10 - degree) / 10) : Sport = Sport + ((10 - degree) / 5)
                If second = "JU" Then Career = Career + ((10 - degree) / 10) : Finances = Finances + ((10 - degree) / 10) : Sport = Sport + ((10 - degree) / 5)
                If second = "SA" Then Career = Career + ((10 - degree) / 5) : Finances = Finances + ((10 - degree) / 10)
                If second = "UR" Then Excitement = Excitement + ((10 - degree) / 7)
                If second = "NE" Then Aesthetics = Aesthetics + ((10 - degree) / 10) : Spirituality = Spirituality + ((10 - degree) / 5)
                If second = "PL" Then Sport = Sport + ((10 - degree) / 10) : Sex = Sex + ((10 - degree) / 10) : Interests = Interests + ((10 - degree) / 10)
            End If

            If first = "JU" And (aspect = "SX" Or aspect = "TR" Or aspect = "CO" Or aspect = "S+") Then
                If second = "SU" Then Career = Career + ((10 - degree) / 5) : Interests = Interests + ((10 - degree) / 10) : Finances = Finances + ((10 - degree) / 10)
                If second = "MO" Then Career = Career + ((10 - degree) / 7) : Interests = Interests + ((10 - degree) / 10) : Finances = Finances + ((10 - degree) / 5)
                If second = "ME" Then Intellectual = Intellectual + ((10 - degree) / 5) : Career = Career + ((10 - degree) / 10) : Interests = Interests + ((10 - degree) / 10) : Finances = Finances + ((10 - degree) / 5)
                If second = "VE" Then Love = Love + ((10 - degree) / 10) : Interests = Interests + ((10 - degree) / 10)
                If second = "MA" Then Career = Career + ((10 - degree) / 10) : Finances = Finances + ((10 - degree) / 10) : Sport = Sport + ((10 - degree) / 5)
                If second = "JU" Then Career = Career + ((10 - degree) / 10) : Finances = Finances + ((10 - degree) / 10) : Interests = Interests + ((10 - degree) / 10)
                If second = "SA" Then Career = Career + ((10 - degree) / 3) : Finances = Finances + ((10 - degree) / 5)
                If second = "UR" Then Excitement = Excitement + ((10 - degree) / 7) : Career = Career + ((10 - degree) / 10)
                If second = "NE" Then Aesthetics = Aesthetics + ((10 - degree) / 10) : Spirituality = Spirituality + ((10 - degree) / 5)
                If second = "PL" Then Career = Career + ((10 - degree) / 10) : Interests = Interests + ((10 - degree) / 10) : Finances = Finances + ((10 - degree) / 10)
            End If

            If first = "SA" And (aspect = "SX" Or aspect = "TR" Or aspect = "CO" Or aspect = "S+") Then
                If second = "SU" Then Career = Career + ((10 - degree) / 3) : Interests = Interests + ((10 - degree) / 10) : Finances = Finances + ((10 - degree) / 10)
                If second = "MO" Then Career = Career + ((10 - degree) / 10) : Interests = Interests + ((10 - degree) / 10)
                If second = "ME" Then Intellectual = Intellectual + ((10 - degree) / 10) : Career = Career + ((10 - degree) / 10) : Interests = Interests + ((10 - degree) / 10)
                If second = "VE" Then Career = Career + ((10 - degree) / 10) : Finances = Finances + ((10 - degree) / 5) : Love = Love + ((10 - degree) / 7)
                If second = "MA" Then Career = Career + ((10 - degree) / 5) : Finances = Finances + ((10 - degree) / 10)
                If second = "JU" Then Career = Career + ((10 - degree) / 3) : Finances = Finances + ((10 - degree) / 5)
                If second = "SA" Then Career = Career + ((10 - degree) / 3) : Finances = Finances + ((10 - degree) / 5)
                If second = "UR" Then Excitement = Excitement + ((10 - degree) / 10) : Career = Career + ((10 - degree) / 10)
                If second = "NE" Then Aesthetics = Aesthetics + ((10 - degree) / 10) : Spirituality = Spirituality + ((10 - degree) / 10)
                If second = "PL" Then Career = Career + ((10 - degree) / 5) : Interests = Interests + ((10 - degree) / 5)
            End If

            ' In this block most branches feed Excitement, with divisor 7 or 10.
            If first = "UR" And (aspect = "SX" Or aspect = "TR" Or aspect = "CO" Or aspect = "S+") Then
                If second = "SU" Then Excitement = Excitement + ((10 - degree) / 7)
                If second = "MO" Then Excitement = Excitement + ((10 - degree) / 7)
                If second = "ME" Then Intellectual = Intellectual + ((10 - degree) / 10) : Excitement = Excitement + ((10 - degree) / 7)
                If second = "VE" Then Intellectual = Intellectual + ((10 - degree) / 10) : Excitement = Excitement + ((10 - degree) / 7) : Love = Love + ((10 - degree) / 6) : Sex = Sex + ((10 - degree) / 10)
                If second = "MA" Then Excitement = Excitement + ((10 - degree) / 7)
                If second = "JU" Then Excitement = Excitement + ((10 - degree) / 7) : Career = Career + ((10 - degree) / 10)
                If second = "SA" Then Excitement = Excitement + ((10 - degree) / 10) : Career = Career + ((10 - degree) / 10)
                If second = "UR" Then Aesthetics = Aesthetics + ((10 - degree) / 10) : Spirituality = Spirituality + ((10 - degree) / 10) : Excitement = Excitement + ((10 - degree) / 7)
                If second = "NE" Then Aesthetics = Aesthetics + ((10 - degree) / 10) : Spirituality = Spirituality + ((10 - degree) / 10) : Excitement = Excitement + ((10 - degree) / 7)
                If second = "PL" Then Intellectual = Intellectual + ((10 - degree) / 10)
            End If

            If first = "NE" And (aspect = "SX" Or aspect = "TR" Or aspect = "CO" Or aspect = "S+") Then
                If second = "SU" Then Spirituality = Spirituality + ((10 - degree) / 10) : Aesthetics = Aesthetics + ((10 - degree) / 10)
                If second = "MO" Then Aesthetics = Aesthetics + ((10 - degree) / 10) : Spirituality = Spirituality + ((10 - degree) / 10) : Interests = Interests + ((10 - degree) / 10)
                If second = "ME" Then Aesthetics = Aesthetics + ((10 - degree) / 10) : Spirituality = Spirituality + ((10 - degree) / 10)
                If second = "VE" Then Spirituality = Spirituality + ((10 - degree) / 7) : Aesthetics = Aesthetics + ((10 - degree) / 7) : Love = Love + ((10 - degree) / 6)
                If second = "MA" Then Aesthetics = Aesthetics + ((10 - degree) / 10) : Spirituality = Spirituality + ((10 - degree) / 5)
                If second = "JU" Then Aesthetics = Aesthetics + ((10 - degree) / 10) : Spirituality = Spirituality + ((10 - degree) / 5)
                If second = "SA" Then Aesthetics = Aesthetics + ((10 - degree) / 10) : Spirituality = Spirituality + ((10 - degree) / 10)
                If second = "UR" Then Aesthetics = Aesthetics + ((10 - degree) / 10) : Spirituality = Spirituality + ((10 - degree) / 10) : Excitement = Excitement + ((10 - degree) / 7)
                If second = "NE" Then Aesthetics = Aesthetics + ((10 - degree) / 10) : Spirituality = Spirituality + ((10 - degree) / 10)
                If second = "PL" Then Spirituality = Spirituality + ((10 - degree) / 10)
            End If

            If first = "PL" And (aspect = "SX" Or aspect = "TR" Or aspect = "CO" Or aspect = "S+") Then
                If second = "SU" Then Career = Career + ((10 - degree) / 10) : Interests = Interests + ((10 - degree) / 10)
                If second = "MO" Then Interests = Interests + ((10 - degree) / 10) : Excitement = Excitement + ((10 - degree) / 10)
                If second = "ME" Then Intellectual = Intellectual + ((10 - degree) / 10)
                If second = "VE" Then Sex = Sex + ((10 - degree) / 2) : Finances = Finances + ((10 - degree) / 10)
                If second = "MA" Then Sport = Sport + ((10 - degree) / 10) : Sex = Sex + ((10 - degree) / 10) : Interests = Interests + ((10 - degree) / 10)
                If second = "JU" Then Career = Career + ((10 - degree) / 10) : Interests = Interests + ((10 - degree) / 10) : Finances = Finances + ((10 - degree) / 10)
                If second = "SA" Then Career = Career + ((10 - degree) / 5) : Interests = Interests + ((10 - degree) / 5)
                If second = "UR" Then Intellectual = Intellectual + ((10 - degree) / 10)
                If second = "NE" Then Spirituality = Spirituality + ((10 - degree) / 10)
                If second = "PL" Then Career = Career + ((10 - degree) / 10) : Interests = Interests + ((10 - degree) / 10)
            End If

            '.....................
            '2nd PARTNER RESULTS
            '......................

            If first = "SU" And (aspect = "SQ" Or aspect = "OP" Or aspect = "IN" Or aspect = "S-") Then
                ' The hard-aspect set uses the same formula but adds only to the "2" totals. IN
                ' and S- orbs arrive already scaled from above.
                If second = "SU" Then Intellectual2 = Intellectual2 + ((10 - degree) / 10) : Interests2 = Interests2 + ((10 - degree) / 5)
                If second = "MO" Then Intellectual2 = Intellectual2 + ((10 - degree) / 10) : Love2 = Love2 + ((10 - degree) / 10)
                If second = "ME" Then Intellectual2 = Intellectual2 + ((10 - degree) / 5)
                If second = "VE" Then Love2 = Love2 + ((10 - degree) / 2) : Finances2 = Finances2 + ((10 - degree) / 10)
                If second = "MA" Then Intellectual2 = Intellectual2 + ((10 - degree) / 10) : Interests2 = Interests2 + ((10 - degree) / 5) : Sport2 = Sport2 + ((10 - degree) / 10)
                If second = "JU" Then Career2 = Career2 + ((10 - degree) / 5) : Interests2 = Interests2 + ((10 - degree) / 10) : Finances2 = Finances2 + ((10 - degree) / 10)
                If second = "SA" Then Career2 = Career2 + ((10 - degree) / 5) : Interests2 = Interests2 + ((10 - degree) / 10)
                If second = "UR" Then Excitement2 = Excitement2 + ((10 - degree) / 7)
                If second = "NE" Then Spirituality2 = Spirituality2 + ((10 - degree) / 7)
                If second = "PL" Then Career2 = Career2 + ((10 - degree) / 10) : Interests2 = Interests2 + ((10 - degree) / 10)
            End If

            ' There is no MO-to-MO branch in this set either.
            If first = "MO" And (aspect = "SQ" Or aspect = "OP" Or aspect = "IN" Or aspect = "S-") Then
                If second = "SU" Then Intellectual2 = Intellectual2 + ((10 - degree) / 10) : Love2 = Love2 + ((10 - degree) / 10)
                If second = "ME" Then Intellectual2 = Intellectual2 + ((10 - degree) / 5)
                If second = "VE" Then Love2 = Love2 + ((10 - degree) / 10) : Intellectual2 = Intellectual2 + ((10 - degree) / 10) : Finances2 = Finances2 + ((10 - degree) / 10)
                If second = "MA" Then Sport2 = Sport2 + ((10 - degree) / 5) : Interests2 = Interests2 + ((10 - degree) / 10) : Sex2 = Sex2 + ((10 - degree) / 10)
                If second = "JU" Then Career2 = Career2 + ((10 - degree) / 10) : Interests2 = Interests2 + ((10 - degree) / 10) : Finances2 = Finances2 + ((10 - degree) / 10)
                If second = "SA" Then Career2 = Career2 + ((10 - degree) / 10) : Interests2 = Interests2 + ((10 - degree) / 10)
                If second = "UR" Then Excitement2 = Excitement2 + ((10 - degree) / 10)
                If second = "NE" Then Aesthetics2 = Aesthetics2 + ((10 - degree) / 10) : Spirituality2 = Spirituality2 + ((10 - degree) / 10) : Interests2 = Interests2 + ((10 - degree) / 10)
                If second = "PL" Then Interests2 = Interests2 + ((10 - degree) / 10) : Excitement2 = Excitement2 + ((10 - degree) / 10)
            End If

            If first = "ME" And (aspect = "SQ" Or aspect = "OP" Or aspect = "IN" Or aspect = "S-") Then
                If second = "SU" Then Intellectual2 = Intellectual2 + ((10 - degree) / 5)
                If second = "MO" Then Intellectual2 = Intellectual2 + ((10 - degree) / 5)
                If second = "ME" Then Intellectual2 = Intellectual2 + ((10 - degree) / 10)
                If second = "VE" Then Love2 = Love2 + ((10 - degree) / 2) : Finances2 = Finances2 + ((10 - degree) / 10)
                If second = "MA" Then Intellectual2 = Intellectual2 + ((10 - degree) / 10) : Sport2 = Sport2 + ((10 - degree) / 10)
                If second = "JU" Then Intellectual2 = Intellectual2 + ((10 - degree) / 5) : Career2 = Career2 + ((10 - degree) / 10) : Interests2 = Interests2 + ((10 - degree) / 10) : Finances2 = Finances2 + ((10 - degree) / 5)
                If second = "SA" Then Intellectual2 = Intellectual2 + ((10 - degree) / 10) : Career2 = Career2 + ((10 - degree) / 10) : Interests2 = Interests2 + ((10 - degree) / 10)
                If second = "UR" Then Excitement2 = Excitement2 + ((10 - degree) / 7)
                If second = "NE" Then Spirituality2 = Spirituality2 + ((10 - degree) / 7) : Aesthetics2 = Aesthetics2 + ((10 - degree) / 7) : Love2 = Love2 + ((10 - degree) / 6)
                If second = "PL" Then Intellectual2 = Intellectual2 + ((10 - degree) / 6) : Love2 = Love2 + ((10 - degree) / 6)
            End If

            If first = "VE" And (aspect = "SQ" Or aspect = "OP" Or aspect = "IN" Or aspect = "S-") Then
                If second = "SU" Then Love2 = Love2 + ((10 - degree) / 2) : Finances2 = Finances2 + ((10 - degree) / 10)
                If second = "MO" Then Love2 = Love2 + ((10 - degree) / 10) : Intellectual2 = Intellectual2 + ((10 - degree) / 10) : Finances2 = Finances2 + ((10 - degree) / 10)
                If second = "ME" Then Love2 = Love2 + ((10 - degree) / 2) : Finances2 = Finances2 + ((10 - degree) / 10)
                If second = "VE" Then Love2 = Love2 + ((10 - degree) / 5)
                If second = "MA" Then Love2 = Love2 + ((10 - degree) / 5) : Sex2 = Sex2 + ((10 - degree) / 5)
                If second = "JU" Then Love2 = Love2 + ((10 - degree) / 10) : Interests2 = Interests2 + ((10 - degree) / 10)
                If second = "SA" Then Career2 = Career2 + ((10 - degree) / 10) : Finances2 = Finances2 + ((10 - degree) / 5) : Love2 = Love2 + ((10 - degree) / 7) : Sex2 = Sex2 + ((10 - degree) / 10)
                If second = "UR" Then Intellectual2 = Intellectual2 + ((10 - degree) / 10) : Excitement2 = Excitement2 + ((10 - degree) / 7) : Love2 = Love2 + ((10 - degree) / 6)
                If second = "NE" Then Spirituality2 = Spirituality2 + ((10 - degree) / 7) : Aesthetics2 = Aesthetics2 + ((10 - degree) / 7) : Love2 = Love2 + ((10 - degree) / 6)
                If second = "PL" Then Intellectual2 = Intellectual2 + ((10 - degree) / 10) : Love2 = Love2 + ((10 - degree) / 6) : Sex2 = Sex2 + ((10 - degree) / 10)
            End If

            If first = "MA" And (aspect = "SQ" Or aspect = "OP" Or aspect = "IN" Or aspect = "S-") Then
                If second = "SU" Then Intellectual2 = Intellectual2 + ((10 - degree) / 10) : Interests2 = Interests2 + ((10 - degree) / 5) : Sport2 = Sport2 + ((10 - degree) / 10)
                If second = "MO" Then Sport2 = Sport2 + ((10 - degree) / 5) : Interests2 = Interests2 + ((10 - degree) / 10) : Sex2 = Sex2 + ((10 - degree) / 10)
                If second = "ME" Then Intellectual2 = Intellectual2 + ((10 - degree) / 10) : Sport2 = Sport2 + ((10 - degree) / 10)
                If second = "VE" Then Love2 = Love2 + ((10 - degree) / 5) : Sex2 = Sex2 + ((10 - degree) / 5)
                If second = "MA" Then Sex2 = Sex2 + ((10 - degree) / 10) : Sport2 = Sport2 + ((10 - degree) / 10)
                If second = "JU" Then Career2 = Career2 + ((10 - degree) / 10) : Finances2 = Finances2 + ((10 - degree) / 10) : Sport2 = Sport2 + ((10 - degree) / 10)
                If second = "SA" Then Career2 = Career2 + ((10 - degree) / 10) : Finances2 = Finances2 + ((10 - degree) / 10)
                If second = "UR" Then Excitement2 = Excitement2 + ((10 - degree) / 5) : Interests2 = Interests2 + ((10 - degree) / 10)
                If second = "NE" Then Aesthetics2 = Aesthetics2 + ((10 - degree) / 10) : Spirituality2 = Spirituality2 + ((10 - degree) / 7)
                If second = "PL" Then Sex2 = Sex2 + ((10 - degree) / 10) : Sport2 = Sport2 + ((10 - degree) / 10) : Interests2 = Interests2 + ((10 - degree) / 10)
            End If

            If first = "JU" And (aspect = "SQ" Or aspect = "OP" Or aspect = "IN" Or aspect = "S-") Then
                If second = "SU" Then Career2 = Career2 + ((10 - degree) / 5) : Interests2 = Interests2 + ((10 - degree) / 10) : Finances2 = Finances2 + ((10 - degree) / 10)
                If second = "MO" Then Career2 = Career2 + ((10 - degree) / 10) : Interests2 = Interests2 + ((10 - degree) / 10) : Finances2 = Finances2 + ((10 - degree) / 10)
                If second = "ME" Then Intellectual2 = Intellectual2 + ((10 - degree) / 5) : Career2 = Career2 + ((10 - degree) / 10) : Interests2 = Interests2 + ((10 - degree) / 10) : Finances2 = Finances2 + ((10 - degree) / 5)
                If second = "VE" Then Love2 = Love2 + ((10 - degree) / 10) : Interests2 = Interests2 + ((10 - degree) / 10)
                If second = "MA" Then Career2 = Career2 + ((10 - degree) / 10) : Finances2 = Finances2 + ((10 - degree) / 10) : Sport2 = Sport2 + ((10 - degree) / 10)
                If second = "JU" Then Career2 = Career2 + ((10 - degree) / 10) : Finances2 = Finances2 + ((10 - degree) / 10) : Interests2 = Interests2 + ((10 - degree) / 10)
                If second = "SA" Then Career2 = Career2 + ((10 - degree) / 3) : Finances2 = Finances2 + ((10 - degree) / 5)
                If second = "UR" Then Excitement2 = Excitement2 + ((10 - degree) / 7) : Career2 = Career2 + ((10 - degree) / 10)
                If second = "NE" Then Aesthetics2 = Aesthetics2 + ((10 - degree) / 10) : Spirituality2 = Spirituality2 + ((10 - degree) / 5)
                If second = "PL" Then Interests2 = Interests2 + ((10 - degree) / 10) : Finances2 = Finances2 + ((10 - degree) / 10)
            End If

            If first = "SA" And (aspect = "SQ" Or aspect = "OP" Or aspect = "IN" Or aspect = "S-") Then
                If second = "SU" Then Career2 = Career2 + ((10 - degree) / 5) : Interests2 = Interests2 + ((10 - degree) / 10)
                If second = "MO" Then Career2 = Career2 + ((10 - degree) / 10) : Interests2 = Interests2 + ((10 - degree) / 10)
                If second = "ME" Then Intellectual2 = Intellectual2 + ((10 - degree) / 10) : Career2 = Career2 + ((10 - degree) / 10) : Interests2 = Interests2 + ((10 - degree) / 10)
                If second = "VE" Then Career2 = Career2 + ((10 - degree) / 10) : Finances2 = Finances2 + ((10 - degree) / 5) : Love2 = Love2 + ((10 - degree) / 7) : Sex2 = Sex2 + ((10 - degree) / 10)
                If second = "MA" Then Career2 = Career2 + ((10 - degree) / 10) : Finances2 = Finances2 + ((10 - degree) / 10)
                If second = "JU" Then Career2 = Career2 + ((10 - degree) / 3) : Finances2 = Finances2 + ((10 - degree) / 5)
                If second = "SA" Then Career2 = Career2 + ((10 - degree) / 3) : Finances2 = Finances2 + ((10 - degree) / 10)
                If second = "UR" Then Excitement2 = Excitement2 + ((10 - degree) / 7)
                If second = "NE" Then Aesthetics2 = Aesthetics2 + ((10 - degree) / 10) : Spirituality2 = Spirituality2 + ((10 - degree) / 5)
                If second = "PL" Then Career2 = Career2 + ((10 - degree) / 10) : Interests2 = Interests2 + ((10 - degree) / 10)
            End If

            ' The UR, NE and PL blocks of this set have no branches for UR, NE or PL as the second
            ' planet, so those hard pairs add nothing.
            If first = "UR" And (aspect = "SQ" Or aspect = "OP" Or aspect = "IN" Or aspect = "S-") Then
                If second = "SU" Then Excitement2 = Excitement2 + ((10 - degree) / 7)
                If second = "MO" Then Excitement2 = Excitement2 + ((10 - degree) / 10)
                If second = "ME" Then Excitement2 = Excitement2 + ((10 - degree) / 7)
                If second = "VE" Then Intellectual2 = Intellectual2 + ((10 - degree) / 10) : Excitement2 = Excitement2 + ((10 - degree) / 7) : Love2 = Love2 + ((10 - degree) / 6)
                If second = "MA" Then Excitement2 = Excitement2 + ((10 - degree) / 5) : Interests2 = Interests2 + ((10 - degree) / 10)
                If second = "JU" Then Excitement2 = Excitement2 + ((10 - degree) / 7) : Career2 = Career2 + ((10 - degree) / 10)
                If second = "SA" Then Excitement2 = Excitement2 + ((10 - degree) / 7)
            End If

            If first = "NE" And (aspect = "SQ" Or aspect = "OP" Or aspect = "IN" Or aspect = "S-") Then
                If second = "SU" Then Spirituality2 = Spirituality2 + ((10 - degree) / 7)
                If second = "MO" Then Aesthetics2 = Aesthetics2 + ((10 - degree) / 10) : Spirituality2 = Spirituality2 + ((10 - degree) / 10) : Interests2 = Interests2 + ((10 - degree) / 10)
                If second = "ME" Then Spirituality2 = Spirituality2 + ((10 - degree) / 7) : Aesthetics2 = Aesthetics2 + ((10 - degree) / 7) : Love2 = Love2 + ((10 - degree) / 6)
                If second = "VE" Then Spirituality2 = Spirituality2 + ((10 - degree) / 7) : Aesthetics2 = Aesthetics2 + ((10 - degree) / 7) : Love2 = Love2 + ((10 - degree) / 6)
                If second = "MA" Then Aesthetics2 = Aesthetics2 + ((10 - degree) / 10) : Spirituality2 = Spirituality2 + ((10 - degree) / 7)
                If second = "JU" Then Aesthetics2 = Aesthetics2 + ((10 - degree) / 10) : Spirituality2 = Spirituality2 + ((10 - degree) / 5)
                If second = "SA" Then Aesthetics2 = Aesthetics2 + ((10 - degree) / 10) : Spirituality2 = Spirituality2 + ((10 - degree) / 5)
            End If

            If first = "PL" And (aspect = "SQ" Or aspect = "OP" Or aspect = "IN" Or aspect = "S-") Then
                If second = "SU" Then Career2 = Career2 + ((10 - degree) / 10) : Interests2 = Interests2 + ((10 - degree) / 10)
                If second = "MO" Then Interests2 = Interests2 + ((10 - degree) / 10) : Excitement2 = Excitement2 + ((10 - degree) / 10)
                If second = "ME" Then Intellectual2 = Intellectual2 + ((10 - degree) / 6) : Love2 = Love2 + ((10 - degree) / 6)
                If second = "VE" Then Intellectual2 = Intellectual2 + ((10 - degree) / 10) : Love2 = Love2 + ((10 - degree) / 6) : Sex2 = Sex2 + ((10 - degree) / 10)
                If second = "MA" Then Sex2 = Sex2 + ((10 - degree) / 10) : Sport2 = Sport2 + ((10 - degree) / 10) : Interests2 = Interests2 + ((10 - degree) / 10)
                If second = "JU" Then Interests2 = Interests2 + ((10 - degree) / 10) : Finances2 = Finances2 + ((10 - degree) / 10)
                If second = "SA" Then Interests2 = Interests2 + ((10 - degree) / 10)
            End If

            ' a moves to the next record; the loop ends after the record at the UBound taken
            ' before it.
            a = a + 1
        Loop

        ' The records are released here. The next call recreates the array with ReDim before it
        ' reads from it.
        AspectArr = "" : AspectArr = Nothing

        ' The Max fields are not reset in this method, so they keep the best value across calls.
        ' The strict > keeps the earlier dtDateFrom when a later call only ties it. Only
        ' Intellectual, Love and Sex are tracked this way.
        If Intellectual > MaxIntellectual Then MaxIntellectual = Intellectual : MaxIntellectualDate = dtDateFrom
        If Love > MaxLove Then MaxLove = Love : MaxLoveDate = dtDateFrom
        If Sex > MaxSex Then MaxSex = Sex : MaxSexDate = dtDateFrom

    End Sub
End Class
