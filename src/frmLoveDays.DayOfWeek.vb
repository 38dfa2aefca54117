Option Strict Off
Option Explicit On

Partial Public Class frmLoveDays
    Inherits System.Windows.Forms.Form

#Region "Luck"
    ''' <summary>
    ''' Returns a short label for an English weekday name in the language held by Language. strDay
    ''' must be spelled as in the Case lines, such as "Friday". Abbreviations and other spellings
    ''' match nothing. A language or day not listed here gives an empty string, not an exception.
    ''' </summary>
    Private Function GetDayOfWeek(ByVal strDay As String) As String

        ' Starting empty is what makes unmatched input return "". Neither Select Case has a Case
        ' Else, so a code or day outside the lists never assigns a value. A Nothing argument also
        ' ends up here, because Visual Basic string comparison treats Nothing like an empty
        ' string, which matches no Case.
        Dim tmpWeek As String = ""

        ' The keys are this program's own two-letter codes, and several differ from ISO 639-1
        ' names. "se", "dk", "cz", "cn", "jp", "gr" and "kr" are used where ISO has "sv", "da",
        ' "cs", "zh", "ja", "el" and "ko". Passing a culture's TwoLetterISOLanguageName for those
        ' languages therefore gives an empty label.
        Select Case Language
            ' Language is read from the form, not passed in, so the result depends on its value at
            ' the moment of the call: two calls with the same strDay give different labels if
            ' Language changes between them. The test expression is evaluated once, and each key
            ' appears only once, so the order of the language Cases does not change any result. A
            ' new block can go anywhere in the list.
            Case "en"
                ' Each language repeats the full seven-day list. A day left out of one block
                ' returns "" for that language only, so a new language needs all seven Case lines.
                Select Case strDay
                    ' The trailing numbers count Sunday as 1 through Saturday as 7, which is the
                    ' Visual Basic Weekday numbering. The .NET DayOfWeek enum numbers Sunday as 0,
                    ' so mapping an enum value by its number lands one day off. The names
                    ' themselves are spelled like the DayOfWeek members, so DayOfWeek.ToString()
                    ' output matches these cases.
                    Case "Sunday"                   ' 1
                        ' The ' 1 to ' 7 after each Case are comments, not values. The function
                        ' never returns or reads a number, so reordering the seven Case lines
                        ' inside a block changes nothing at run time. A caller that needs the
                        ' day's position has to compute it separately.
                        tmpWeek = "Sun"
                    ' strDay is compared whole, with no trimming. " Monday" with a leading space
                    ' returns "" even when Language is valid. Under the default Option Compare
                    ' Binary, "monday" also returns "", unless the project sets Option Compare
                    ' Text. Any cleanup of the day name has to happen before the call.
                    Case "Monday"                   ' 2
                        tmpWeek = "Mon"
                    Case "Tuesday"                  ' 3
                        tmpWeek = "Tue"
                    Case "Wednesday"                ' 4
                        tmpWeek = "Wed"
                    Case "Thursday"                 ' 5
                        tmpWeek = "Thu"
                    Case "Friday"                   ' 6
                        tmpWeek = "Fri"
                    Case "Saturday"                 ' 7
                        tmpWeek = "Sat"
                End Select
            ' German shares "Mon" for Monday with "en", "Sam" for Saturday with "fr" and "Son" for
            ' Sunday with "nl". A reverse lookup from label text back to a day would have to know
            ' Language first, because the same three letters belong to several languages.
            Case "de"
                Select Case strDay
                    Case "Sunday"                   ' 1
                        tmpWeek = "Son"
                    Case "Monday"                   ' 2
                        tmpWeek = "Mon"
                    Case "Tuesday"                  ' 3
                        tmpWeek = "Die"
                    Case "Wednesday"                ' 4
                        tmpWeek = "Mit"
                    Case "Thursday"                 ' 5
                        tmpWeek = "Don"
                    Case "Friday"                   ' 6
                        tmpWeek = "Fre"
                    Case "Saturday"                 ' 7
                        tmpWeek = "Sam"
                End Select
            ' "it" and "fr" return the same "Lun", "Mar", "Mer" and "Ven". Their labels differ
            ' only for Sunday, Thursday and Saturday. If Language holds the wrong one of these two
            ' codes, four of seven days still look right, which makes the mistake easy to miss.
            Case "it"
                Select Case strDay
                    Case "Sunday"                   ' 1
                        tmpWeek = "Dom"
                    Case "Monday"                   ' 2
                        tmpWeek = "Lun"
                    Case "Tuesday"                  ' 3
                        tmpWeek = "Mar"
                    Case "Wednesday"                ' 4
                        tmpWeek = "Mer"
                    Case "Thursday"                 ' 5
                        tmpWeek = "Gio"
                    Case "Friday"                   ' 6
                        tmpWeek = "Ven"
                    Case "Saturday"                 ' 7
                        tmpWeek = "Sab"
                End Select

            Case "fr"
                Select Case strDay
                    Case "Sunday"                   ' 1
                        tmpWeek = "Dim"
                    Case "Monday"                   ' 2
                        tmpWeek = "Lun"
                    Case "Tuesday"                  ' 3
                        tmpWeek = "Mar"
                    Case "Wednesday"                ' 4
                        tmpWeek = "Mer"
                    Case "Thursday"                 ' 5
                        tmpWeek = "Jeu"
                    Case "Friday"                   ' 6
                        tmpWeek = "Ven"
                    Case "Saturday"                 ' 7
                        tmpWeek = "Sam"
                End Select

            ' Labels from here on contain letters outside ASCII, so this file has to stay in a
            ' Unicode encoding. Re-saving it in a single-byte code page would replace those
            ' letters with wrong characters in the compiled strings. "no" and "dk" hold the same
            ' seven labels, and a change to one does not carry over to the other.
            Case "no"
                Select Case strDay
                    Case "Sunday"                   ' 1
                        ' In this block, only "Søn" and "Lør" contain a letter outside ASCII, and
                        ' the other five labels are plain ASCII. A font or encoding problem in the
                        ' "no" labels therefore shows up on Sunday and Saturday only.
                        tmpWeek = "Søn"
                    Case "Monday"                   ' 2
                        tmpWeek = "Man"
                    Case "Tuesday"                  ' 3
                        tmpWeek = "Tir"
                    Case "Wednesday"                ' 4
                        tmpWeek = "Ons"
                    Case "Thursday"                 ' 5
                        tmpWeek = "Tor"
                    Case "Friday"                   ' 6
                        tmpWeek = "Fre"
                    Case "Saturday"                 ' 7
                        tmpWeek = "Lør"
                End Select
            Case "se"
                Select Case strDay
                    Case "Sunday"                   ' 1
                        ' Compared with "no", the Swedish block is identical for Wednesday to
                        ' Friday ("Ons", "Tor", "Fre"). Each of the other four labels differs by
                        ' one letter, such as "Sön" against "Søn" and "Tis" against "Tir".
                        tmpWeek = "Sön"
                    Case "Monday"                   ' 2
                        tmpWeek = "Mån"
                    Case "Tuesday"                  ' 3
                        tmpWeek = "Tis"
                    Case "Wednesday"                ' 4
                        tmpWeek = "Ons"
                    Case "Thursday"                 ' 5
                        tmpWeek = "Tor"
                    Case "Friday"                   ' 6
                        tmpWeek = "Fre"
                    Case "Saturday"                 ' 7
                        tmpWeek = "Lör"
                End Select
            Case "fi"
                Select Case strDay
                    Case "Sunday"                   ' 1
                        ' Finnish Sunday returns "Sun", the same string as the English Sunday.
                        ' Thursday returns "Tor", as the "no", "se" and "dk" blocks do. Equal
                        ' output for two codes is expected here, not a sign that the wrong block
                        ' ran.
                        tmpWeek = "Sun"
                    Case "Monday"                   ' 2
                        tmpWeek = "Maa"
                    Case "Tuesday"                  ' 3
                        tmpWeek = "Tii"
                    Case "Wednesday"                ' 4
                        tmpWeek = "Kes"
                    Case "Thursday"                 ' 5
                        tmpWeek = "Tor"
                    Case "Friday"                   ' 6
                        tmpWeek = "Per"
                    Case "Saturday"                 ' 7
                        tmpWeek = "Lau"
                End Select
            Case "dk"
                Select Case strDay
                    Case "Sunday"                   ' 1
                        tmpWeek = "Søn"
                    Case "Monday"                   ' 2
                        tmpWeek = "Man"
                    Case "Tuesday"                  ' 3
                        tmpWeek = "Tir"
                    Case "Wednesday"                ' 4
                        tmpWeek = "Ons"
                    Case "Thursday"                 ' 5
                        tmpWeek = "Tor"
                    Case "Friday"                   ' 6
                        tmpWeek = "Fre"
                    Case "Saturday"                 ' 7
                        tmpWeek = "Lør"
                End Select
            Case "cz"
                Select Case strDay
                    Case "Sunday"                   ' 1
                        tmpWeek = "Ned"
                    Case "Monday"                   ' 2
                        tmpWeek = "Pon"
                    Case "Tuesday"                  ' 3
                        ' "Úte", "Stř", "Čtv" and "Pát" carry diacritics. "Pon" and "Sob" are the
                        ' same strings as the Polish Monday and Saturday labels, so these two days
                        ' look alike under "cz" and "pl".
                        tmpWeek = "Úte"
                    Case "Wednesday"                ' 4
                        tmpWeek = "Stř"
                    Case "Thursday"                 ' 5
                        tmpWeek = "Čtv"
                    Case "Friday"                   ' 6
                        tmpWeek = "Pát"
                    Case "Saturday"                 ' 7
                        tmpWeek = "Sob"
                End Select
            Case "nl"
                Select Case strDay
                    Case "Sunday"                   ' 1
                        tmpWeek = "Son"
                    Case "Monday"                   ' 2
                        ' Dutch shares "Maa" for Monday with "fi" and "Don" for Thursday with
                        ' "de". As with the other shared labels, text alone does not identify the
                        ' language.
                        tmpWeek = "Maa"
                    Case "Tuesday"                  ' 3
                        tmpWeek = "Din"
                    Case "Wednesday"                ' 4
                        tmpWeek = "Woe"
                    Case "Thursday"                 ' 5
                        tmpWeek = "Don"
                    Case "Friday"                   ' 6
                        tmpWeek = "Vri"
                    Case "Saturday"                 ' 7
                        tmpWeek = "Zat"
                End Select
            Case "ru"
                Select Case strDay
                    Case "Sunday"                   ' 1
                        ' The Russian labels start with a lower-case letter, while most
                        ' Latin-script blocks start with a capital. Letter case is therefore not
                        ' uniform across languages, and comparing or sorting labels from different
                        ' languages with case taken into account groups them unevenly.
                        tmpWeek = "вос"
                    Case "Monday"                   ' 2
                        tmpWeek = "пон"
                    Case "Tuesday"                  ' 3
                        tmpWeek = "вто"
                    Case "Wednesday"                ' 4
                        tmpWeek = "сре"
                    Case "Thursday"                 ' 5
                        tmpWeek = "чет"
                    Case "Friday"                   ' 6
                        tmpWeek = "пят"
                    Case "Saturday"                 ' 7
                        tmpWeek = "суб"
                End Select
            Case "pt"
                Select Case strDay
                    Case "Sunday"                   ' 1
                        ' Portuguese shares "Dom" and "Sáb" with Spanish, so these two days look
                        ' the same in both. Monday to Friday differ, with "Seg", "Ter", "Qua",
                        ' "Qui" and "Sex" here.
                        tmpWeek = "Dom"
                    Case "Monday"                   ' 2
                        tmpWeek = "Seg"
                    Case "Tuesday"                  ' 3
                        tmpWeek = "Ter"
                    Case "Wednesday"                ' 4
                        tmpWeek = "Qua"
                    Case "Thursday"                 ' 5
                        tmpWeek = "Qui"
                    Case "Friday"                   ' 6
                        tmpWeek = "Sex"
                    Case "Saturday"                 ' 7
                        tmpWeek = "Sáb"
                End Select
            Case "es"
                Select Case strDay
                    Case "Sunday"                   ' 1
                        tmpWeek = "Dom"
                    Case "Monday"                   ' 2
                        tmpWeek = "Lun"
                    Case "Tuesday"                  ' 3
                        tmpWeek = "Mar"
                    Case "Wednesday"                ' 4
                        ' "Mié" and "Sáb" are the only labels in the "es" block with letters
                        ' outside ASCII.
                        tmpWeek = "Mié"
                    Case "Thursday"                 ' 5
                        tmpWeek = "Jue"
                    Case "Friday"                   ' 6
                        tmpWeek = "Vie"
                    Case "Saturday"                 ' 7
                        tmpWeek = "Sáb"
                End Select
            ' These labels are longer than three characters and include combining vowel signs and
            ' a virama. Cutting them to a fixed character count with Substring could split a
            ' letter from its mark.
            Case "hi"
                Select Case strDay
                    Case "Sunday"                   ' 1
                        tmpWeek = "रविवा"
                    Case "Monday"                   ' 2
                        tmpWeek = "सोमवा"
                    Case "Tuesday"                  ' 3
                        tmpWeek = "मंगल"
                    Case "Wednesday"                ' 4
                        tmpWeek = "बुधवा"
                    Case "Thursday"                 ' 5
                        ' String.Length varies within this block because of vowel signs and the
                        ' virama. "मंगल" for Tuesday is 4 UTF-16 code units, "रविवा" for Sunday is
                        ' 5, "बृहस्प" for Thursday is 6 and "शुक्रवा" for Friday is 7. Any width
                        ' or length check has to allow for the longest.
                        tmpWeek = "बृहस्प"
                    Case "Friday"                   ' 6
                        tmpWeek = "शुक्रवा"
                    Case "Saturday"                 ' 7
                        tmpWeek = "शनिवा"
                End Select
            ' Thursday's label here has four letters while the others have three, so label width
            ' is not fixed even among Latin-script languages.
            Case "ml"
                Select Case strDay
                    Case "Sunday"                   ' 1
                        tmpWeek = "Aha"
                    Case "Monday"                   ' 2
                        tmpWeek = "Isn"
                    Case "Tuesday"                  ' 3
                        tmpWeek = "Sel"
                    Case "Wednesday"                ' 4
                        tmpWeek = "Rab"
                    Case "Thursday"                 ' 5
                        tmpWeek = "Kham"
                    Case "Friday"                   ' 6
                        tmpWeek = "Jum"
                    Case "Saturday"                 ' 7
                        tmpWeek = "Sab"
                End Select
            ' Each "cn" label is three wide CJK characters. These take more horizontal space than
            ' three Latin letters, so a column sized for "Wed" may clip them.
            Case "cn"
                Select Case strDay
                    Case "Sunday"                   ' 1
                        ' Every label begins with the same two characters, "星期", and differs only
                        ' in the third. Cutting these labels to two characters would make all
                        ' seven days identical.
                        tmpWeek = "星期日"
                    Case "Monday"                   ' 2
                        tmpWeek = "星期一"
                    Case "Tuesday"                  ' 3
                        tmpWeek = "星期二"
                    Case "Wednesday"                ' 4
                        tmpWeek = "星期三"
                    Case "Thursday"                 ' 5
                        tmpWeek = "星期四"
                    Case "Friday"                   ' 6
                        tmpWeek = "星期五"
                    Case "Saturday"                 ' 7
                        tmpWeek = "星期六"
                End Select
            Case "jp"
                Select Case strDay
                    Case "Sunday"                   ' 1
                        ' The Japanese labels all end with the same two characters, "曜日". Only the
                        ' first character tells the days apart, so any shortening has to keep the
                        ' first character rather than the last two.
                        tmpWeek = "日曜日"
                    Case "Monday"                   ' 2
                        tmpWeek = "月曜日"
                    Case "Tuesday"                  ' 3
                        tmpWeek = "火曜日"
                    Case "Wednesday"                ' 4
                        tmpWeek = "水曜日"
                    Case "Thursday"                 ' 5
                        tmpWeek = "木曜日"
                    Case "Friday"                   ' 6
                        tmpWeek = "金曜日"
                    Case "Saturday"                 ' 7
                        tmpWeek = "土曜日"
                End Select
            Case "gr"
                Select Case strDay
                    Case "Sunday"                   ' 1
                        ' "Τρί", "Πέμ" and "Σάβ" carry an accented vowel and the other four do
                        ' not. An accent-insensitive comparison and an ordinal one can therefore
                        ' disagree for three days in this block.
                        tmpWeek = "Κυρ"
                    Case "Monday"                   ' 2
                        tmpWeek = "Δευ"
                    Case "Tuesday"                  ' 3
                        tmpWeek = "Τρί"
                    Case "Wednesday"                ' 4
                        tmpWeek = "Τετ"
                    Case "Thursday"                 ' 5
                        tmpWeek = "Πέμ"
                    Case "Friday"                   ' 6
                        tmpWeek = "Παρ"
                    Case "Saturday"                 ' 7
                        tmpWeek = "Σάβ"
                End Select
            ' The "ar" and "ur" labels are right-to-left text stored in logical order. When one is
            ' joined with digits or Latin text in a single string, the bidirectional algorithm may
            ' reorder the parts on screen.
            Case "ar"
                Select Case strDay
                    Case "Sunday"                   ' 1
                        ' The lengths differ within this block. Sunday's "الأح" is four characters
                        ' and Tuesday's "الث" is three. All seven labels begin with the same two
                        ' letters, so a two-character cut would make every day read the same.
                        tmpWeek = "الأح"
                    Case "Monday"                   ' 2
                        tmpWeek = "الاث"
                    Case "Tuesday"                  ' 3
                        tmpWeek = "الث"
                    Case "Wednesday"                ' 4
                        tmpWeek = "الأر"
                    Case "Thursday"                 ' 5
                        tmpWeek = "الخ"
                    Case "Friday"                   ' 6
                        tmpWeek = "الج"
                    Case "Saturday"                 ' 7
                        tmpWeek = "الس"
                End Select
            Case "ur"
                Select Case strDay
                    Case "Sunday"                   ' 1
                        tmpWeek = "اتو"
                    Case "Monday"                   ' 2
                        tmpWeek = "پیر"
                    Case "Tuesday"                  ' 3
                        tmpWeek = "منگ"
                    Case "Wednesday"                ' 4
                        tmpWeek = "بدھ"
                    Case "Thursday"                 ' 5
                        ' Thursday's "جمعر" begins with Friday's "جمع". A StartsWith or prefix
                        ' test against the Friday label therefore matches both days, and only an
                        ' exact comparison tells Thursday and Friday apart.
                        tmpWeek = "جمعر"
                    Case "Friday"                   ' 6
                        tmpWeek = "جمع"
                    Case "Saturday"                 ' 7
                        tmpWeek = "ہفت"
                End Select
            Case "pl"
                Select Case strDay
                    Case "Sunday"                   ' 1
                        tmpWeek = "Nie"
                    Case "Monday"                   ' 2
                        tmpWeek = "Pon"
                    Case "Tuesday"                  ' 3
                        tmpWeek = "Wto"
                    Case "Wednesday"                ' 4
                        tmpWeek = "śro"
                    Case "Thursday"                 ' 5
                        tmpWeek = "Czw"
                    Case "Friday"                   ' 6
                        ' "Pią" and "śro" hold the only letters outside ASCII in the "pl" block.
                        ' The other five labels are plain Latin letters.
                        tmpWeek = "Pią"
                    Case "Saturday"                 ' 7
                        tmpWeek = "Sob"
                End Select
            Case "hu"
                Select Case strDay
                    Case "Sunday"                   ' 1
                        tmpWeek = "Vas"
                    Case "Monday"                   ' 2
                        tmpWeek = "Hét"
                    Case "Tuesday"                  ' 3
                        tmpWeek = "Ked"
                    Case "Wednesday"                ' 4
                        ' "Sze" for Wednesday and "Szo" for Saturday share their first two
                        ' letters. Cutting Hungarian labels to two characters would give "Sz" for
                        ' both days.
                        tmpWeek = "Sze"
                    Case "Thursday"                 ' 5
                        tmpWeek = "Csü"
                    Case "Friday"                   ' 6
                        tmpWeek = "Pén"
                    Case "Saturday"                 ' 7
                        tmpWeek = "Szo"
                End Select
            Case "ro"
                Select Case strDay
                    Case "Sunday"                   ' 1
                        tmpWeek = "Dum"
                    Case "Monday"                   ' 2
                        tmpWeek = "Lun"
                    Case "Tuesday"                  ' 3
                        tmpWeek = "Mar"
                    Case "Wednesday"                ' 4
                        tmpWeek = "Mie"
                    Case "Thursday"                 ' 5
                        tmpWeek = "Joi"
                    Case "Friday"                   ' 6
                        tmpWeek = "Vin"
                    Case "Saturday"                 ' 7
                        ' Romanian shares "Lun" and "Mar" with "it", "fr" and "es". "Sâm" is the
                        ' only label in this block with a letter outside ASCII.
                        tmpWeek = "Sâm"
                End Select
            ' Bulgarian returns the same "пон", "вто" and "чет" as "ru" for Monday, Tuesday and
            ' Thursday. The other four days differ, and like the Russian labels these start in
            ' lower case.
            Case "bg"
                Select Case strDay
                    Case "Sunday"                   ' 1
                        tmpWeek = "нед"
                    Case "Monday"                   ' 2
                        tmpWeek = "пон"
                    Case "Tuesday"                  ' 3
                        tmpWeek = "вто"
                    Case "Wednesday"                ' 4
                        tmpWeek = "сря"
                    Case "Thursday"                 ' 5
                        tmpWeek = "чет"
                    Case "Friday"                   ' 6
                        tmpWeek = "пет"
                    Case "Saturday"                 ' 7
                        tmpWeek = "съб"
                End Select
            Case "kr"
                Select Case strDay
                    Case "Sunday"                   ' 1
                        ' The Korean labels work the same way as the Japanese ones. They share the
                        ' ending "요일", and only the first syllable differs between days, so a
                        ' shortened label has to keep that first syllable.
                        tmpWeek = "일요일"
                    Case "Monday"                   ' 2
                        tmpWeek = "월요일"
                    Case "Tuesday"                  ' 3
                        tmpWeek = "화요일"
                    Case "Wednesday"                ' 4
                        tmpWeek = "수요일"
                    Case "Thursday"                 ' 5
                        tmpWeek = "목요일"
                    Case "Friday"                   ' 6
                        tmpWeek = "금요일"
                    Case "Saturday"                 ' 7
                        tmpWeek = "토요일"
                End Select
            Case "bn"
                Select Case strDay
                    Case "Sunday"                   ' 1
                        ' The Bengali labels are built like the Hindi ones. "মঙ্গল" for Tuesday,
                        ' "বৃহস্প" for Thursday and "শুক্রবা" for Friday contain a virama, and
                        ' lengths run from 5 code units for Tuesday to 7 for Friday. The warning
                        ' about Substring given for "hi" holds here too.
                        tmpWeek = "রবিবা"
                    Case "Monday"                   ' 2
                        tmpWeek = "সোমবা"
                    Case "Tuesday"                  ' 3
                        tmpWeek = "মঙ্গল"
                    Case "Wednesday"                ' 4
                        tmpWeek = "বুধবা"
                    Case "Thursday"                 ' 5
                        tmpWeek = "বৃহস্প"
                    Case "Friday"                   ' 6
                        tmpWeek = "শুক্রবা"
                    Case "Saturday"                 ' 7
                        ' This is the last inner assignment. Visual Basic Case blocks never fall
                        ' through, so once a matching block sets tmpWeek, control leaves both
                        ' Select statements and no later language can overwrite the label.
                        tmpWeek = "শনিবা"
                End Select
        End Select
        ' The label is returned as written, without trimming or padding, so its length varies from
        ' language to language.
        Return tmpWeek
    End Function
#End Region

End Class
