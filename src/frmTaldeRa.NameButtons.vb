' Adds handlers to the frmTaldeRa form. One button joins the two selected names and a progressed
' year into a query string and opens it in the browser. Four picture boxes step the two name combo
' boxes up or down one item, within the list's bounds. SunMatch maps an ordered pair of two-letter
' sign codes to a short phrase and stores a number in SignRating. A caller needs both values, so
' it should read SignRating right after the call. The nested ThreadExceptionHandler shows
' unhandled UI-thread exceptions in a message box.
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms

Partial Public Class frmTaldeRa
    Inherits System.Windows.Forms.Form

    Private Sub btnReportProgressed2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReportProgressed2.Click
        ' Fields are joined in a fixed order with "~" between them: first name, second name, the
        ' literal "pn", the year, then gUrl3. The names are escaped, but "~" is left as is, so a "~"
        ' inside a name adds an extra field. Passing a URL to Process.Start opens it in the default
        ' browser.
        Process.Start("http://www.starsite.example/aspect.php?a=" & _
        System.Uri.EscapeDataString(cboName.Text) & "~" & System.Uri.EscapeDataString(cboName2.Text) & "~pn~" & cboProgressedYear.Text & "~" & modMideVo.gUrl3)

    End Sub

    ''' <summary>
    ''' Steps cboName back one item. At the first item, or with nothing selected (SelectedIndex -1),
    ''' the test is false and nothing changes.
    ''' </summary>
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click

        If cboName.SelectedIndex > 0 Then
            ' Setting SelectedIndex raises the combo's SelectedIndexChanged event, so any handler
            ' on it runs before the Refresh call below.
            cboName.SelectedIndex = cboName.SelectedIndex - 1
            cboName2.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Steps cboName forward one item. With nothing selected, -1 is below Count - 1 for any
    ''' non-empty list, so the first item (index 0) gets selected. An empty list gives -1 &lt; -1,
    ''' which is false, so nothing happens.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

        If cboName.SelectedIndex < cboName.Items.Count - 1 Then    'not last item
            cboName.SelectedIndex = cboName.SelectedIndex + 1
            cboName.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Same bounded step back as PictureBox2, applied to cboName2. Index 0 and -1 both leave the
    ''' selection as it is.
    ''' </summary>
    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click

        If cboName2.SelectedIndex > 0 Then
            cboName2.SelectedIndex = cboName2.SelectedIndex - 1
            cboName2.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Same bounded step forward as PictureBox1, applied to cboName2. With 5 items, index 4 is the
    ''' last: 4 &lt; 4 is false, so the selection stays at the end.
    ''' </summary>
    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click

        If cboName2.SelectedIndex < cboName2.Items.Count - 1 Then    'not last item
            cboName2.SelectedIndex = cboName2.SelectedIndex + 1
            cboName2.Refresh()
        End If

    End Sub


	''' <summary>
	''' Looks up the ordered pair in a 12 by 12 table. The outer Select picks the row by sign1 and
	''' the inner Select picks the column by sign2. Each cell sets both the returned phrase and
	''' SignRating. For example, SunMatch("Ge", "Li") returns "Absolutely wonderful" and sets
	''' SignRating to fantastic, 110. Order matters: ("Ar", "Ta") gives "Very Erotic" but ("Ta",
	''' "Ar") gives "Passionate". Some ratings differ by order too, such as ("Ta", "Cp") giving
	''' fantastic against ("Cp", "Ta") giving brilliant.
	''' </summary>
	Private Function SunMatch(ByVal sign1 As String, ByVal sign2 As String) As String
		'Determine the Match between 2 sun signs

		Dim excellent As Integer = 80
		' pretty_good and average are both 85, and difficult and it_varies are both 90. SignRating
		' alone therefore cannot tell those cells apart; only the phrase does.
		Dim pretty_good As Integer = 85
		Dim average As Integer = 85
		Dim difficult As Integer = 90
		Dim it_varies As Integer = 90
		Dim fantastic As Integer = 110
		Dim brilliant As Integer = 120

		' Starts empty so that a code outside the twelve listed, in either argument, returns an
		' empty string. In that case no Case runs, and SignRating keeps whatever value it held
		' before the call.
		Dim ssm As String = ""
		Select Case sign1
			Case "Ar"
				Select Case sign2
					' Every same-sign pair on the table's diagonal gets it_varies (90), from
					' ("Ar", "Ar") through ("Pi", "Pi").
					Case "Ar"
						ssm = "Fiery"
						SignRating = it_varies
					' ("Ar", "Ta") and ("Ta", "Ar") share the rating pretty_good but carry
					' different phrases, so a phrase cannot be reused for the reversed pair.
					Case "Ta"
						ssm = "Very Erotic"
						SignRating = pretty_good
					Case "Ge"
						ssm = "Light-hearted"
						SignRating = brilliant
					Case "Cn"
						ssm = "Many differences"
						SignRating = excellent
					Case "Le"
						ssm = "Intense"
						SignRating = fantastic
					Case "Vi"
						ssm = "Hot and cold"
						SignRating = average
					Case "Li"
						ssm = "Very ardent"
						SignRating = difficult
					Case "Sc"
						ssm = "Very passionate"
						SignRating = average
					Case "Sg"
						ssm = "Adventurous"
						SignRating = fantastic
					Case "Cp"
						ssm = "Lots of passion"
						SignRating = excellent
					Case "Aq"
						ssm = "Intriguing"
						SignRating = brilliant
					Case "Pi"
						ssm = "Difficult"
						SignRating = pretty_good
				End Select
			' Each row below repeats the same twelve inner cases in the same order, Ar through Pi.
			' A new sign would need a new row here and a new case in every existing row.
			Case "Ta"
				Select Case sign2
					Case "Ar"
						ssm = "Passionate"
						SignRating = pretty_good
					Case "Ta"
						ssm = "Well-suited"
						SignRating = it_varies
					Case "Ge"
						ssm = "Not a success"
						SignRating = pretty_good
					Case "Cn"
						ssm = "Caring & sharing"
						SignRating = brilliant
					Case "Le"
						ssm = "Extremely loving"
						SignRating = excellent
					Case "Vi"
						ssm = "Lots in common"
						SignRating = fantastic
					Case "Li"
						ssm = "Similar tastes"
						SignRating = average
					Case "Sc"
						ssm = "Quite magnetic"
						SignRating = difficult
					Case "Sg"
						ssm = "Very rocky"
						SignRating = average
					Case "Cp"
						ssm = "Terrific"
						SignRating = fantastic
					Case "Aq"
						ssm = "Very strong"
						SignRating = excellent
					Case "Pi"
						ssm = "Charming"
						SignRating = brilliant
				End Select
			Case "Ge"
				Select Case sign2
					Case "Ar"
						ssm = "Promising"
						SignRating = brilliant
					Case "Ta"
						ssm = "Difficult combination"
						SignRating = pretty_good
					Case "Ge"
						ssm = "Could be fickle"
						SignRating = it_varies
					Case "Cn"
						ssm = "Avoid"
						SignRating = excellent
					Case "Le"
						ssm = "Good fun"
						SignRating = brilliant
					Case "Vi"
						ssm = "Erratic"
						SignRating = excellent
					Case "Li"
						ssm = "Absolutely wonderful"
						SignRating = fantastic
					Case "Sc"
						ssm = "Off key"
						SignRating = average
					Case "Sg"
						ssm = "Fun loving"
						SignRating = difficult
					Case "Cp"
						ssm = "Little in common"
						SignRating = average
					Case "Aq"
						ssm = "Good friends"
						SignRating = fantastic
					Case "Pi"
						ssm = "Traumatic"
						SignRating = excellent
				End Select
			Case "Cn"
				Select Case sign2
					Case "Ar"
						ssm = "Poor match"
						SignRating = excellent
					Case "Ta"
						ssm = "A cosy atmosphere"
						SignRating = brilliant
					Case "Ge"
						ssm = "At odds"
						SignRating = pretty_good
					Case "Cn"
						ssm = "A dreamy affair"
						SignRating = it_varies
					Case "Le"
						ssm = "Emotionally straining"
						SignRating = pretty_good
					Case "Vi"
						ssm = "Stimulating company"
						SignRating = brilliant
					Case "Li"
						ssm = "Heavy going"
						SignRating = excellent
					Case "Sc"
						ssm = "Emotional closeness"
						SignRating = fantastic
					Case "Sg"
						ssm = "Troublesome"
						SignRating = average
					Case "Cp"
						ssm = "A caring couple"
						SignRating = difficult
					Case "Aq"
						ssm = "Upsetting"
						SignRating = average
					Case "Pi"
						ssm = "Highly charged"
						SignRating = fantastic
				End Select
			Case "Le"
				Select Case sign2
					Case "Ar"
						ssm = "Memorable"
						SignRating = fantastic
					Case "Ta"
						ssm = "Truly emotional"
						SignRating = excellent
					Case "Ge"
						ssm = "Full of laughter"
						SignRating = brilliant
					Case "Cn"
						ssm = "Loving"
						SignRating = pretty_good
					Case "Le"
						ssm = "Battle of wills"
						SignRating = it_varies
					Case "Vi"
						ssm = "Difficult match"
						SignRating = pretty_good
					Case "Li"
						ssm = "Great fun"
						SignRating = brilliant
					Case "Sc"
						ssm = "Clash of egos"
						SignRating = excellent
					Case "Sg"
						ssm = "Very powerful"
						SignRating = fantastic
					Case "Cp"
						ssm = "Mutual support"
						SignRating = average
					Case "Aq"
						ssm = "Can be difficult"
						SignRating = difficult
					Case "Pi"
						ssm = "Sparks fly"
						SignRating = average
				End Select
			Case "Vi"
				Select Case sign2
					Case "Ar"
						ssm = "Poles apart"
						SignRating = average
					Case "Ta"
						ssm = "Steady and enjoyable"
						SignRating = fantastic
					Case "Ge"
						ssm = "Quite unusual"
						SignRating = excellent
					Case "Cn"
						ssm = "Good but problematic"
						SignRating = brilliant
					Case "Le"
						ssm = "Divided options"
						SignRating = pretty_good
					Case "Vi"
						ssm = "Can be boring"
						SignRating = it_varies
					Case "Li"
						ssm = "Hard going"
						SignRating = pretty_good
					Case "Sc"
						ssm = "Truly passionate"
						SignRating = brilliant
					Case "Sg"
						ssm = "Different needs"
						SignRating = excellent
					Case "Cp"
						ssm = "In tune"
						SignRating = fantastic
					Case "Aq"
						ssm = "Troubled waters"
						SignRating = average
					Case "Pi"
						ssm = "Heavenly while it lasts"
						SignRating = difficult
				End Select
			Case "Li"
				Select Case sign2
					Case "Ar"
						ssm = "Attraction but difficult"
						SignRating = difficult
					Case "Ta"
						ssm = "Very sensual"
						SignRating = average
					Case "Ge"
						ssm = "Sublime"
						SignRating = fantastic
					Case "Cn"
						ssm = "Hard work"
						SignRating = excellent
					Case "Le"
						ssm = "Invigorating"
						SignRating = brilliant
					Case "Vi"
						ssm = "Discordant"
						SignRating = pretty_good
					Case "Li"
						ssm = "Too indecisive"
						SignRating = it_varies
					Case "Sc"
						ssm = "Emotionally rewarding"
						SignRating = pretty_good
					Case "Sg"
						ssm = "Good but flighty"
						SignRating = brilliant
					Case "Cp"
						ssm = "Too many arguments"
						SignRating = excellent
					Case "Aq"
						ssm = "Marvellous match"
						SignRating = fantastic
					Case "Pi"
						ssm = "Quite rewarding"
						SignRating = average
				End Select
			Case "Sc"
				Select Case sign2
					Case "Ar"
						ssm = "Long lasting"
						SignRating = average
					Case "Ta"
						ssm = "Rewarding relationship"
						SignRating = difficult
					Case "Ge"
						ssm = "Volatile"
						SignRating = average
					Case "Cn"
						ssm = "Extremely good"
						SignRating = fantastic
					Case "Le"
						ssm = "Powerful attraction"
						SignRating = excellent
					Case "Vi"
						ssm = "Natural affinity"
						SignRating = brilliant
					Case "Li"
						ssm = "Initial intrigue"
						SignRating = pretty_good
					Case "Sc"
						ssm = "Explosive"
						SignRating = it_varies
					Case "Sg"
						ssm = "Can be strained"
						SignRating = pretty_good
					Case "Cp"
						ssm = "Entrancing"
						SignRating = brilliant
					Case "Aq"
						ssm = "Up and down"
						SignRating = excellent
					Case "Pi"
						ssm = "Absolutely superb"
						SignRating = fantastic
				End Select
			Case "Sg"
				Select Case sign2
					Case "Ar"
						ssm = "Wonderfully romantic"
						SignRating = fantastic
					' ("Sg", "Ta") rates average, the same as ("Ta", "Sg"), though the two phrases
					' differ.
					Case "Ta"
						ssm = "Some confrontation"
						SignRating = average
					Case "Ge"
						ssm = "Hot and cold"
						SignRating = difficult
					Case "Cn"
						ssm = "Too distant"
						SignRating = average
					Case "Le"
						ssm = "Truly passionate"
						SignRating = fantastic
					Case "Vi"
						ssm = "Must keep it light"
						SignRating = excellent
					Case "Li"
						ssm = "Sheer enjoyment"
						SignRating = brilliant
					Case "Sc"
						ssm = "Too different"
						SignRating = pretty_good
					Case "Sg"
						ssm = "Filled with excitement"
						SignRating = it_varies
					Case "Cp"
						ssm = "Conflicts"
						SignRating = pretty_good
					Case "Aq"
						ssm = "Close but heated"
						SignRating = brilliant
					Case "Pi"
						ssm = "Initial attraction"
						SignRating = excellent
				End Select
			Case "Cp"
				Select Case sign2
					Case "Ar"
						ssm = "Inclined to argue"
						SignRating = excellent
					' ("Cp", "Ta") rates brilliant while ("Ta", "Cp") rates fantastic, so the
					' rating depends on which code comes first.
					Case "Ta"
						ssm = "Good prospects"
						SignRating = brilliant
					Case "Ge"
						ssm = "Hard work"
						SignRating = average
					Case "Cn"
						ssm = "Good if respectful"
						SignRating = difficult
					Case "Le"
						ssm = "Very different"
						SignRating = average
					Case "Vi"
						ssm = "Can be strong"
						SignRating = fantastic
					Case "Li"
						ssm = "Not very good"
						SignRating = average
					Case "Sc"
						ssm = "Very strong"
						SignRating = brilliant
					Case "Sg"
						ssm = "Unsuitable"
						SignRating = pretty_good
					Case "Cp"
						ssm = "Long lasting"
						SignRating = it_varies
					Case "Aq"
						ssm = "Tremendous"
						SignRating = pretty_good
					Case "Pi"
						ssm = "Sensual but erratic"
						SignRating = brilliant
				End Select
			Case "Aq"
				Select Case sign2
					Case "Ar"
						ssm = "Very lively"
						SignRating = brilliant
					Case "Ta"
						ssm = "Too stubborn"
						SignRating = excellent
					Case "Ge"
						ssm = "Intellectually good"
						SignRating = fantastic
					Case "Cn"
						ssm = "Too hurtful"
						SignRating = average
					Case "Le"
						ssm = "Most entertaining"
						SignRating = difficult
					Case "Vi"
						ssm = "Not harmonious"
						SignRating = average
					Case "Li"
						ssm = "Superlative"
						SignRating = fantastic
					Case "Sc"
						ssm = "Many conflicts"
						SignRating = excellent
					Case "Sg"
						ssm = "Requires effort"
						SignRating = brilliant
					Case "Cp"
						ssm = "Can be tricky"
						SignRating = pretty_good
					Case "Aq"
						ssm = "Truly amazing"
						SignRating = it_varies
					Case "Pi"
						ssm = "Quite difficult"
						SignRating = pretty_good
				End Select
			Case "Pi"
				Select Case sign2
					Case "Ar"
						ssm = "Needs dedication"
						SignRating = pretty_good
					Case "Ta"
						ssm = "An excellent match"
						SignRating = brilliant
					Case "Ge"
						ssm = "Needs insight"
						SignRating = excellent
					Case "Cn"
						ssm = "Quite entrancing"
						SignRating = fantastic
					Case "Le"
						ssm = "A romantic couple"
						SignRating = average
					Case "Vi"
						ssm = "Quite supportive"
						SignRating = difficult
					Case "Li"
						ssm = "Fairytale romance"
						SignRating = average
					Case "Sc"
						ssm = "Tantalyzing and fun"
						SignRating = fantastic
					Case "Sg"
						ssm = "Too many problems"
						SignRating = excellent
					Case "Cp"
						ssm = "Very passionate"
						SignRating = brilliant
					Case "Aq"
						ssm = "Take care"
						SignRating = pretty_good
					Case "Pi"
						ssm = "Fairly good"
						SignRating = it_varies
				End Select
		End Select
		' The phrase and SignRating are set in the same cell, so the two agree with each other
		' only when both codes matched. After an unmatched call, SignRating still holds the value
		' from an earlier match.
		Return ssm

	End Function

    Partial Friend Class ThreadExceptionHandler
        ' Reports the exception as Main's handler does, and lets the program go on.
        Public Sub Application_ThreadException(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)
            ' e.Exception.ToString() gives the exception type, message and stack trace, including
            ' any inner exceptions. The box's title is the application's product name.
            MessageBox.Show("Application_ThreadException" & vbNewLine & vbNewLine & e.Exception.ToString(), Application.ProductName)
        End Sub
    End Class

End Class
