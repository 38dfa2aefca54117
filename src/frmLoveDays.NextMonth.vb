' Supplies helper functions for a form that works with month labels and two-letter zodiac sign
' codes. NextMonth takes a zero-based month index and the form's current Language code and returns
' a short label for the following month. When the index is the last month, it also sets the form
' field strNextYear from the year combo box, so a year rollover shows up in strNextYear only after
' NextMonth has run. DegTot scans the two-character codes packed into SignArr and turns a sign
' code into 30 degrees for each sign that comes before it. ReduceSign steps a sign code back one
' place in a fixed cycle of twelve codes. All three read form-level state (Language, cboYear,
' SignArr) instead of taking it as arguments, and NextMonth is the only one that writes any form
' state.
Option Explicit On

Imports RichTextBoxPrintCtrl
Partial Public Class frmLoveDays
    Inherits System.Windows.Forms.Form

    ' Which identifies the Aries, Taurus etc.

    '------------------------------------------------------------------
    '   To find the month name for next month, in the current language.

    Private Function NextMonth(ByVal intMonth As Integer) As String
        ' The three-space default is returned unchanged when Language matches none of the codes
        ' below or intMonth is outside 0 to 11, because neither Select has a Case Else. The result
        ' is three blanks rather than an error or an empty string.
        Dim strNextMonth As String = "   "
        ' Language is matched against exact literal codes, including "se", "dk", "cz", "cn", "jp",
        ' "gr" and "kr" as written here, so whatever sets Language must use these same strings.
        ' Only the first matching Case runs, and every code appears once, so the order of the
        ' branches has no effect on the result.
        Select Case Language
            Case "en"
                ' intMonth is zero-based and the label returned is the one stored one slot later.
                ' Example: in this branch, intMonth 0 gives "Feb" and intMonth 4 gives "Jun", so
                ' passing the current month's zero-based index yields the next month's label.
                Select Case intMonth
                    Case 0 : strNextMonth = "Feb"
                    Case 1 : strNextMonth = "Mar"
                    Case 2 : strNextMonth = "Apr"
                    Case 3 : strNextMonth = "May"
                    Case 4 : strNextMonth = "Jun"
                    Case 5 : strNextMonth = "Jul"
                    Case 6 : strNextMonth = "Aug"
                    Case 7 : strNextMonth = "Sep"
                    Case 8 : strNextMonth = "Oct"
                    Case 9 : strNextMonth = "Nov"
                    Case 10 : strNextMonth = "Dec"
                    ' Case 11 is the only wrap-around case. It returns the first month's label and
                    ' is the only place the year is advanced.
                    Case 11
                        strNextMonth = "Jan"
                        ' strNextYear is written only here, and in the matching Case 11 line of
                        ' each other language branch. For indexes 0 to 10 it keeps whatever value
                        ' it already had. Example: if cboYear.Text holds "100", strNextYear
                        ' becomes 101. CInt raises an InvalidCastException when the combo text is
                        ' not numeric, so a bad year entry fails only when intMonth is 11.
                        strNextYear = CInt(cboYear.Text) + 1
                End Select

            ' Each language branch repeats the same shape: eleven one-line cases for 0 to 10, plus
            ' a Case 11 that returns the first month's label and sets strNextYear. A new language
            ' added here needs its own Case 11 with the strNextYear line, or the year will not
            ' roll over for that language.
            Case "de"
                Select Case intMonth
                    Case 0 : strNextMonth = "Feb"
                    Case 1 : strNextMonth = "Mär"
                    Case 2 : strNextMonth = "Apr"
                    Case 3 : strNextMonth = "Mai"
                    Case 4 : strNextMonth = "Jun"
                    Case 5 : strNextMonth = "Jul"
                    Case 6 : strNextMonth = "Aug"
                    Case 7 : strNextMonth = "Sep"
                    Case 8 : strNextMonth = "Okt"
                    Case 9 : strNextMonth = "Nov"
                    Case 10 : strNextMonth = "Dez"
                    Case 11
                        strNextMonth = "Jan"
                        strNextYear = CInt(cboYear.Text) + 1
                End Select

            ' Labels here contain accented characters, so any output or print path that shows
            ' these strings must handle non-ASCII text.
            Case "fr"
                Select Case intMonth
                    Case 0 : strNextMonth = "Fév"
                    Case 1 : strNextMonth = "Mar"
                    Case 2 : strNextMonth = "Avr"
                    Case 3 : strNextMonth = "Mai"
                    Case 4 : strNextMonth = "Jun"
                    Case 5 : strNextMonth = "Jul"
                    Case 6 : strNextMonth = "Aoû"
                    Case 7 : strNextMonth = "Sep"
                    Case 8 : strNextMonth = "Oct"
                    Case 9 : strNextMonth = "Nov"
                    Case 10 : strNextMonth = "Déc"
                    Case 11
                        strNextMonth = "Jan"
                        strNextYear = CInt(cboYear.Text) + 1
                End Select

            Case "it"
                Select Case intMonth
                    Case 0 : strNextMonth = "Feb"
                    Case 1 : strNextMonth = "Mar"
                    Case 2 : strNextMonth = "Apr"
                    Case 3 : strNextMonth = "Mag"
                    Case 4 : strNextMonth = "Giu"
                    Case 5 : strNextMonth = "Lug"
                    Case 6 : strNextMonth = "Ago"
                    Case 7 : strNextMonth = "Set"
                    Case 8 : strNextMonth = "Ott"
                    Case 9 : strNextMonth = "Nov"
                    Case 10 : strNextMonth = "Dic"
                    Case 11
                        strNextMonth = "Gen"
                        strNextYear = CInt(cboYear.Text) + 1
                End Select

            Case "no"
                Select Case intMonth
                    Case 0 : strNextMonth = "Feb"
                    Case 1 : strNextMonth = "Mar"
                    Case 2 : strNextMonth = "Apr"
                    Case 3 : strNextMonth = "May"
                    Case 4 : strNextMonth = "Jun"
                    Case 5 : strNextMonth = "Jul"
                    Case 6 : strNextMonth = "Aug"
                    Case 7 : strNextMonth = "Sep"
                    Case 8 : strNextMonth = "Okt"
                    Case 9 : strNextMonth = "Nov"
                    Case 10 : strNextMonth = "Des"
                    Case 11
                        strNextMonth = "Jan"
                        strNextYear = CInt(cboYear.Text) + 1
                End Select

            Case "se"
                Select Case intMonth
                    Case 0 : strNextMonth = "Feb"
                    Case 1 : strNextMonth = "Mar"
                    Case 2 : strNextMonth = "Apr"
                    Case 3 : strNextMonth = "Maj"
                    Case 4 : strNextMonth = "Jun"
                    Case 5 : strNextMonth = "Jul"
                    Case 6 : strNextMonth = "Aug"
                    Case 7 : strNextMonth = "Sep"
                    Case 8 : strNextMonth = "Okt"
                    Case 9 : strNextMonth = "Nov"
                    Case 10 : strNextMonth = "Dec"
                    Case 11
                        strNextMonth = "Jan"
                        strNextYear = CInt(cboYear.Text) + 1
                End Select

            ' The stored labels are returned exactly as written. This method does no validation,
            ' so what appears on screen for this language depends entirely on the literals in this
            ' branch.
            Case "fi"
                Select Case intMonth
                    Case 0 : strNextMonth = "Feb"
                    Case 1 : strNextMonth = "Mar"
                    Case 2 : strNextMonth = "Huh"
                    Case 3 : strNextMonth = "May"
                    Case 4 : strNextMonth = "Jun"
                    Case 5 : strNextMonth = "Hei"
                    Case 6 : strNextMonth = "Elo"
                    Case 7 : strNextMonth = "Syy"
                    Case 8 : strNextMonth = "MMA"
                    Case 9 : strNextMonth = "Mar"
                    Case 10 : strNextMonth = "Dec"
                    Case 11
                        strNextMonth = "Jan"
                        strNextYear = CInt(cboYear.Text) + 1
                End Select

            Case "dk"
                Select Case intMonth
                    Case 0 : strNextMonth = "Feb"
                    Case 1 : strNextMonth = "Mar"
                    Case 2 : strNextMonth = "Apr"
                    Case 3 : strNextMonth = "Maj"
                    Case 4 : strNextMonth = "Jun"
                    Case 5 : strNextMonth = "Jul"
                    Case 6 : strNextMonth = "Aug"
                    Case 7 : strNextMonth = "Sep"
                    Case 8 : strNextMonth = "Okt"
                    Case 9 : strNextMonth = "Nov"
                    Case 10 : strNextMonth = "Dec"
                    Case 11
                        strNextMonth = "Jan"
                        strNextYear = CInt(cboYear.Text) + 1
                End Select

            ' As with every branch, a string is returned only when intMonth is 0 to 11. Any other
            ' value leaves the three-space default, and strNextYear is not touched.
            Case "cz"
                Select Case intMonth
                    Case 0 : strNextMonth = "Úno"
                    Case 1 : strNextMonth = "Bře"
                    Case 2 : strNextMonth = "Dub"
                    Case 3 : strNextMonth = "Kvě"
                    Case 4 : strNextMonth = "Čen"
                    Case 5 : strNextMonth = "Čec"
                    Case 6 : strNextMonth = "Aug"
                    Case 7 : strNextMonth = "Zář"
                    Case 8 : strNextMonth = "Zzú"
                    Case 9 : strNextMonth = "Lis"
                    Case 10 : strNextMonth = "Dec"
                    Case 11
                        strNextMonth = "Jan"
                        strNextYear = CInt(cboYear.Text) + 1
                End Select

            Case "nl"
                Select Case intMonth
                    Case 0 : strNextMonth = "Feb"
                    Case 1 : strNextMonth = "Maa"
                    Case 2 : strNextMonth = "Apr"
                    Case 3 : strNextMonth = "May"
                    Case 4 : strNextMonth = "Kun"
                    Case 5 : strNextMonth = "Jul"
                    Case 6 : strNextMonth = "Aug"
                    Case 7 : strNextMonth = "Sep"
                    Case 8 : strNextMonth = "Okt"
                    Case 9 : strNextMonth = "Nov"
                    Case 10 : strNextMonth = "Dec"
                    Case 11
                        strNextMonth = "Jan"
                        strNextYear = CInt(cboYear.Text) + 1
                End Select

            ' This branch returns Cyrillic text, and the labels are not all the same length. The
            ' one for intMonth 2 has two characters where the others have three, so code that lays
            ' out these labels cannot assume a fixed width.
            Case "ru"
                Select Case intMonth
                    Case 0 : strNextMonth = "фев"
                    Case 1 : strNextMonth = "мар"
                    Case 2 : strNextMonth = "пр"
                    Case 3 : strNextMonth = "мож"
                    Case 4 : strNextMonth = "июн"
                    Case 5 : strNextMonth = "июл"
                    Case 6 : strNextMonth = "авг"
                    Case 7 : strNextMonth = "сен"
                    Case 8 : strNextMonth = "окт"
                    Case 9 : strNextMonth = "ноя"
                    Case 10 : strNextMonth = "дек"
                    Case 11
                        strNextMonth = "янв"
                        strNextYear = CInt(cboYear.Text) + 1
                End Select

            Case "pt"
                Select Case intMonth
                    Case 0 : strNextMonth = "Fev"
                    Case 1 : strNextMonth = "Mar"
                    Case 2 : strNextMonth = "Abr"
                    Case 3 : strNextMonth = "Mai"
                    Case 4 : strNextMonth = "Jun"
                    Case 5 : strNextMonth = "Jul"
                    Case 6 : strNextMonth = "Ago"
                    Case 7 : strNextMonth = "Set"
                    Case 8 : strNextMonth = "Out"
                    Case 9 : strNextMonth = "Nov"
                    Case 10 : strNextMonth = "Dez"
                    Case 11
                        strNextMonth = "Jan"
                        strNextYear = CInt(cboYear.Text) + 1
                End Select

            Case "es"
                Select Case intMonth
                    Case 0 : strNextMonth = "Feb"
                    Case 1 : strNextMonth = "Mar"
                    Case 2 : strNextMonth = "Abr"
                    Case 3 : strNextMonth = "May"
                    Case 4 : strNextMonth = "Jun"
                    Case 5 : strNextMonth = "Jul"
                    Case 6 : strNextMonth = "Ago"
                    Case 7 : strNextMonth = "Sep"
                    Case 8 : strNextMonth = "Oct"
                    Case 9 : strNextMonth = "Nov"
                    Case 10 : strNextMonth = "Dic"
                    Case 11
                        strNextMonth = "Ene"
                        strNextYear = CInt(cboYear.Text) + 1
                End Select

            ' The Hindi labels are longer than three characters and vary in length. They are wider
            ' than the three-space fallback, so any column built from this result has to allow for
            ' the longest label.
            Case "hi" ' Hindi
                Select Case intMonth
                    Case 0 : strNextMonth = "फरव"
                    Case 1 : strNextMonth = "मार्च"
                    Case 2 : strNextMonth = "अप्रैल"
                    Case 3 : strNextMonth = "मई"
                    Case 4 : strNextMonth = "जून"
                    Case 5 : strNextMonth = "जुलाई"
                    Case 6 : strNextMonth = "अगस्त"
                    Case 7 : strNextMonth = "सितंब"
                    Case 8 : strNextMonth = "अक्टूब"
                    Case 9 : strNextMonth = "नवंब"
                    Case 10 : strNextMonth = "दिसंब"
                    Case 11
                        strNextMonth = "जनव"
                        strNextYear = CInt(cboYear.Text) + 1
                End Select

            Case "ml" ' Malay
                Select Case intMonth
                    Case 0 : strNextMonth = "Feb"
                    Case 1 : strNextMonth = "Mar"
                    Case 2 : strNextMonth = "Apr"
                    Case 3 : strNextMonth = "Mai"
                    Case 4 : strNextMonth = "Jun"
                    Case 5 : strNextMonth = "Jul"
                    Case 6 : strNextMonth = "Ogo"
                    Case 7 : strNextMonth = "Sep"
                    Case 8 : strNextMonth = "Okt"
                    Case 9 : strNextMonth = "Nov"
                    Case 10 : strNextMonth = "Dis"
                    Case 11
                        strNextMonth = "Jan"
                        strNextYear = CInt(cboYear.Text) + 1
                End Select

            ' The labels in this branch use two or three characters, so their width differs
            ' between months in the same language.
            Case "cn" 'Chinese (simplified) (PRC)
                Select Case intMonth
                    Case 0 : strNextMonth = "二月"
                    Case 1 : strNextMonth = "三月"
                    Case 2 : strNextMonth = "四月"
                    Case 3 : strNextMonth = "日"
                    Case 4 : strNextMonth = "六月"
                    Case 5 : strNextMonth = "七月"
                    Case 6 : strNextMonth = "八月"
                    Case 7 : strNextMonth = "九月"
                    Case 8 : strNextMonth = "十月"
                    Case 9 : strNextMonth = "十一月"
                    Case 10 : strNextMonth = "十二月"
                    Case 11
                        strNextMonth = "一月"
                        strNextYear = CInt(cboYear.Text) + 1
                End Select

            ' Each label is a number followed by one character. For intMonth 8, 9 and 10 the
            ' number has two digits, so these labels are one character longer than the rest.
            Case "jp" ' Japanese
                Select Case intMonth
                    Case 0 : strNextMonth = "2月"
                    Case 1 : strNextMonth = "3月"
                    Case 2 : strNextMonth = "4月"
                    Case 3 : strNextMonth = "5月"
                    Case 4 : strNextMonth = "6月"
                    Case 5 : strNextMonth = "7月"
                    Case 6 : strNextMonth = "8月"
                    Case 7 : strNextMonth = "9月"
                    Case 8 : strNextMonth = "10月"
                    Case 9 : strNextMonth = "11月"
                    Case 10 : strNextMonth = "12月"
                    Case 11
                        strNextMonth = "1月"
                        strNextYear = CInt(cboYear.Text) + 1
                End Select

            Case "gr" 'Greek
                Select Case intMonth
                    Case 0 : strNextMonth = "Φεβ"
                    Case 1 : strNextMonth = "Μάρ"
                    Case 2 : strNextMonth = "Απρ"
                    Case 3 : strNextMonth = "Μάι"
                    Case 4 : strNextMonth = "Ιούν"
                    Case 5 : strNextMonth = "Ιούλ"
                    Case 6 : strNextMonth = "Αύγ"
                    Case 7 : strNextMonth = "Σεπ"
                    Case 8 : strNextMonth = "Οκτ"
                    Case 9 : strNextMonth = "Νοέ"
                    Case 10 : strNextMonth = "Δεκ"
                    Case 11
                        strNextMonth = "Ιαν"
                        strNextYear = CInt(cboYear.Text) + 1
                End Select


            ' Right-to-left script is returned here. Any reordering for display is left to
            ' whatever control draws the string.
            Case "ar"
                Select Case intMonth
                    Case 0 : strNextMonth = "فبر"
                    Case 1 : strNextMonth = "مسي"
                    Case 2 : strNextMonth = "أبر"
                    Case 3 : strNextMonth = "قد"
                    Case 4 : strNextMonth = "حزي"
                    Case 5 : strNextMonth = "يول"
                    Case 6 : strNextMonth = "أغس"
                    Case 7 : strNextMonth = "سبت"
                    Case 8 : strNextMonth = "أكت"
                    Case 9 : strNextMonth = "شري"
                    Case 10 : strNextMonth = "ديس"
                    Case 11
                        strNextMonth = "ينا"
                        strNextYear = CInt(cboYear.Text) + 1
                End Select


            Case "ur"
                Select Case intMonth
                    Case 0 : strNextMonth = "فر"
                    Case 1 : strNextMonth = "مار"
                    Case 2 : strNextMonth = "اپر"
                    Case 3 : strNextMonth = "مئی"
                    Case 4 : strNextMonth = "جون"
                    Case 5 : strNextMonth = "جول"
                    Case 6 : strNextMonth = "اگس"
                    Case 7 : strNextMonth = "ستم"
                    Case 8 : strNextMonth = "اکت"
                    Case 9 : strNextMonth = "نوم"
                    Case 10 : strNextMonth = "دسم"
                    Case 11
                        strNextMonth = "جنو"
                        strNextYear = CInt(cboYear.Text) + 1
                End Select

            Case "pl"
                Select Case intMonth
                    Case 0 : strNextMonth = "Feb"
                    Case 1 : strNextMonth = "Mar"
                    Case 2 : strNextMonth = "Apr"
                    Case 3 : strNextMonth = "May"
                    Case 4 : strNextMonth = "Jun"
                    Case 5 : strNextMonth = "Jul"
                    Case 6 : strNextMonth = "Aug"
                    Case 7 : strNextMonth = "Sep"
                    Case 8 : strNextMonth = "Oct"
                    Case 9 : strNextMonth = "Nov"
                    Case 10 : strNextMonth = "Dec"
                    Case 11
                        strNextMonth = "Jan"
                        strNextYear = CInt(cboYear.Text) + 1
                End Select

            Case "hu"
                Select Case intMonth
                    Case 0 : strNextMonth = "Feb"
                    Case 1 : strNextMonth = "Már"
                    Case 2 : strNextMonth = "ápr"
                    Case 3 : strNextMonth = "Máj"
                    Case 4 : strNextMonth = "Jún"
                    Case 5 : strNextMonth = "Júl"
                    Case 6 : strNextMonth = "Aug"
                    Case 7 : strNextMonth = "Sze"
                    Case 8 : strNextMonth = "Okt"
                    Case 9 : strNextMonth = "Nov"
                    Case 10 : strNextMonth = "Dec"
                    Case 11
                        strNextMonth = "Jan"
                        strNextYear = CInt(cboYear.Text) + 1
                End Select

            Case "ro"
                Select Case intMonth
                    Case 0 : strNextMonth = "Feb"
                    Case 1 : strNextMonth = "Már"
                    Case 2 : strNextMonth = "ápr"
                    Case 3 : strNextMonth = "Mái"
                    Case 4 : strNextMonth = "Iún"
                    Case 5 : strNextMonth = "Iúl"
                    Case 6 : strNextMonth = "Aug"
                    Case 7 : strNextMonth = "Sze"
                    Case 8 : strNextMonth = "Oct"
                    Case 9 : strNextMonth = "Noi"
                    Case 10 : strNextMonth = "Dec"
                    Case 11
                        strNextMonth = "Ian"
                        strNextYear = CInt(cboYear.Text) + 1
                End Select
            ' This branch mixes Cyrillic letters with similar-looking Latin capitals in some
            ' labels. The strings are returned byte for byte as written, so comparing them against
            ' other text works only if the stored characters match exactly.
            Case "bg"
                Select Case intMonth
                    Case 0 : strNextMonth = "фев"
                    Case 1 : strNextMonth = "мар"
                    Case 2 : strNextMonth = "Aпр"
                    Case 3 : strNextMonth = "Mай"
                    Case 4 : strNextMonth = "юни"
                    Case 5 : strNextMonth = "юли"
                    Case 6 : strNextMonth = "Aвг"
                    Case 7 : strNextMonth = "Cеп"
                    Case 8 : strNextMonth = "Oct"
                    Case 9 : strNextMonth = "Hое"
                    Case 10 : strNextMonth = "дек"
                    Case 11
                        strNextMonth = "яну"
                        strNextYear = CInt(cboYear.Text) + 1
                End Select
            ' Like the Japanese branch, each label is a number followed by one character, and the
            ' last three labels in 0 to 10 are one character longer than the others.
            Case "kr"
                Select Case intMonth
                    Case 0 : strNextMonth = "2월"
                    Case 1 : strNextMonth = "3월"
                    Case 2 : strNextMonth = "4월"
                    Case 3 : strNextMonth = "5월"
                    Case 4 : strNextMonth = "6월"
                    Case 5 : strNextMonth = "7월"
                    Case 6 : strNextMonth = "8월"
                    Case 7 : strNextMonth = "9월"
                    Case 8 : strNextMonth = "10월"
                    Case 9 : strNextMonth = "11월"
                    Case 10 : strNextMonth = "12월"
                    Case 11
                        strNextMonth = "1월"
                        strNextYear = CInt(cboYear.Text) + 1
                End Select
            ' This is the last language branch. A Language value that matches no code, including
            ' one that differs only in letter case, gets the three-space default from the
            ' declaration above.
            Case "bn" 'Bengali
                Select Case intMonth
                    Case 0 : strNextMonth = "ফেব্রুয়া"
                    Case 1 : strNextMonth = "মার্চ"
                    Case 2 : strNextMonth = "এপ্রিল"
                    Case 3 : strNextMonth = "মে"
                    Case 4 : strNextMonth = "জুন"
                    Case 5 : strNextMonth = "জুলাই"
                    Case 6 : strNextMonth = "আগষ্ট"
                    Case 7 : strNextMonth = "সেপ্টেম্ব"
                    Case 8 : strNextMonth = "অক্টোব"
                    Case 9 : strNextMonth = "নভেম্ব"
                    Case 10 : strNextMonth = "ডিসেম্ব"
                    Case 11
                        strNextMonth = "জানুয়া"
                        strNextYear = CInt(cboYear.Text) + 1
                End Select
        End Select
        ' The result is one of the branch labels or the three-space default. In either case
        ' strNextYear has been updated only if intMonth was 11 and Language matched a branch.
        Return strNextMonth
    End Function

    '------------------------------------------------------------------
    '------------------------------------------------------------------
    '------------------------------------------------------------------
    'Calculate the full degree value of a sign position.

    Private Function DegTot(ByRef Sign As String) As Double

        ' DegTot finds where Sign sits among the two-character codes packed end to end in SignArr.
        ' It returns 30 times the number of codes before it, which is the degree offset at which
        ' that sign begins; any degree within the sign is not included. ThisSign holds the pair
        ' currently being compared.
        Dim ThisSign As String = ""
        ' SumD starts at zero, so a Sign equal to the first pair in SignArr returns 0, because the
        ' loop exits before any sum is stored.
        Dim SumD As Double = 0
        ' SignSum is recomputed each time the loop passes a non-matching pair. It equals 30 times
        ' the number of pairs examined so far, counting the current one.
        Dim SignSum As Double

        ' The loop visits positions 1, 3, 5 and so on, reading one two-character code at each, and
        ' SignArr.Length is evaluated once at loop entry. Example: if Sign is the third pair, the
        ' pass at position 1 stores 30 and the pass at position 3 stores 60; at position 5 the
        ' codes match and the loop exits, giving 60. Because Pos is always odd, (Pos + 1) / 2 is a
        ' whole number, the 1-based index of the pair.
        For Pos As Integer = 1 To SignArr.Length Step 2
            ' Starts with the first sign at position 1
            ThisSign = Mid(SignArr, Pos, 2)
            ' If the first sign matches the one we want, stop.
            If Sign = ThisSign Then Exit For
            ' Step to the next sign
            SignSum = 30 * ((Pos + 1) / 2)
            ' Return the Sign Sum
            SumD = SignSum
        Next Pos
        ' If Sign is never found, SumD holds the value from the last pass, which is 30 times the
        ' number of pairs in SignArr. For example, twelve pairs give 360. A caller cannot tell
        ' this apart from a real position by the result alone. Sign is passed ByRef but is not
        ' modified here.
        DegTot = SumD
    End Function

    '------------------------------------------------------------------
    '------------------------------------------------------------------
    'Calculate the leaving sign in a synastry Grid
    Private Function ReduceSign(ByRef Sign As String) As String

        ' ThisSign stays an empty string unless Sign equals one of the twelve codes tested below,
        ' so an unrecognised or differently cased code returns an empty string rather than raising
        ' an error.
        Dim ThisSign As String = ""

        ' The chain maps each code to the one before it in the cycle Ar, Ta, Ge, Cn, Le, Vi, Li,
        ' Sc, Sg, Cp, Aq, Pi. Example: "Le" gives "Cn" and "Ta" gives "Ar".
        If Sign = "Ar" Then
            ' This is the wrap-around case: the first code in the cycle steps back to the last
            ' one, so repeatedly applying ReduceSign to any valid code cycles through all twelve
            ' codes without ever producing an empty result.
            ThisSign = "Pi"
        ElseIf Sign = "Ta" Then
            ThisSign = "Ar"
        ElseIf Sign = "Ge" Then
            ThisSign = "Ta"
        ElseIf Sign = "Cn" Then
            ThisSign = "Ge"
        ElseIf Sign = "Le" Then
            ThisSign = "Cn"
        ElseIf Sign = "Vi" Then
            ThisSign = "Le"
        ElseIf Sign = "Li" Then
            ThisSign = "Vi"
        ElseIf Sign = "Sc" Then
            ThisSign = "Li"
        ElseIf Sign = "Sg" Then
            ThisSign = "Sc"
        ElseIf Sign = "Cp" Then
            ThisSign = "Sg"
        ElseIf Sign = "Aq" Then
            ThisSign = "Cp"
        ElseIf Sign = "Pi" Then
            ' Pi steps back to Aq, completing the twelve-step cycle. Applying ReduceSign twelve
            ' times to any of these codes returns the code you started with.
            ThisSign = "Aq"
        End If

        ' The function returns the previous code, or an empty string for unknown input. Like
        ' DegTot, it takes Sign ByRef but never assigns to it, so the caller's variable is left
        ' unchanged.
        ReduceSign = ThisSign

    End Function

    '------------------------------------------------------------------
    '------------------------------------------------------------------
    '------------------------------------------------------------------

End Class
