Imports System.Threading
Imports System.Globalization

Partial Public Class frmTaldeRa
    Inherits Form

    ''' <summary>
    ''' Fills every birth-data and longitude list for both charts: saved names, time, accuracy,
    ''' daylight saving, date, year, longitude and east/west. Each list is cleared before it is
    ''' filled, so calling this again rebuilds the lists and resets selections to their defaults.
    ''' Position matters throughout: most lists are filled so that SelectedIndex maps directly to a
    ''' value. For example, hour index 7 is "7", month index 0 is January, and east/west index 1 is
    ''' West.
    ''' </summary>
    Public Sub LoadCombos()

        ' Sets the culture for the calling thread, which here is the UI thread. The setting stays
        ' in force after this method returns, so every later format and parse on this thread uses
        ' en-US rules.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US", False)
        ' Builds a separate en-US culture object, again with useUserOverride set to False so that
        ' any change the user made to en-US in the system settings is ignored. It is a new
        ' instance, not the one just placed on the thread, so its date pattern can be edited below
        ' without changing how the thread formats or parses.
        Dim culture = New CultureInfo("en-US", False)
        ' Under this pattern, a short-date format through this instance writes month, day and
        ' two-digit year, each padded to two digits. For example, 5 March 2017 comes out as
        ' "03/05/17". The change stays local to this instance, so the thread's en-US short date
        ' keeps its own pattern.
        culture.DateTimeFormat.ShortDatePattern = "MM/dd/yy"

        ' Runs after the culture lines, so errors in those lines are not trapped here. From this
        ' point on, any runtime error jumps to ErrorHandler. Lists filled before the failing step
        ' keep their items, and lists after it are left as they were.
        On Error GoTo ErrorHandler

        ' Swaps only the horizontal positions of the day and month boxes, so the one at Left = 10
        ' reads first. MMDD = True puts month first (month at 10, day at 61), otherwise day comes
        ' first. Both charts always get the same order.
        If MMDD = True Then
            ' Left is measured in pixels from the left edge of the control's container. Moving the
            ' day box to 61 leaves a 51-pixel step from the first slot at 10, which is the room
            ' the left-hand box has before the right-hand one begins.
            cboBirthDay.Left = 61
            ' With the month box in the left slot, a date reads month then day, as in "Mar 5".
            cboBirthMonth.Left = 10
            ' The second chart's day and month boxes get exactly the same x positions as the first
            ' chart's. Both date rows are laid out the same way, and a change of MMDD moves all
            ' four boxes together.
            cboBirthDay2.Left = 61
            cboBirthMonth2.Left = 10
        Else
            ' Any MMDD value that does not compare equal to True reaches this branch. The day box
            ' takes the left slot, so the date reads day then month, as in "5 Mar".
            cboBirthDay.Left = 10
            cboBirthMonth.Left = 61
            cboBirthDay2.Left = 10
            cboBirthMonth2.Left = 61
        End If

        ' An empty Language falls back to English. Any other code that is not listed below is not
        ' remapped.
        If Language = "" Then Language = "en"

        ' Reads the 10th character (index 9) of SettingsArr as the sort flag. If the string is
        ' shorter than 10 characters, Substring raises and control goes to ErrorHandler before any
        ' list is filled.
        SortNames = My.Settings.SettingsArr.Substring(9, 1)
        ' A flag of 1 sorts both name lists alphabetically. Any other value keeps them in the
        ' order they were saved. A name's list index matches its position in Group1 or Group2 only
        ' when sorting is off.
        If SortNames = 1 Then
            ' Sorted = True makes the ComboBox keep its items in alphabetical order of their text,
            ' so each Items.Add below inserts a name at its sorted place instead of appending it.
            ' For example, adding "Bob" and then "Ann" leaves "Ann" at index 0.
            cboName.Sorted = True
            ' The second chart's name list follows the same flag, so both lists are always sorted
            ' or unsorted together. No separate setting exists for cboName2.
            cboName2.Sorted = True
        Else
            ' With Sorted False, Items.Add appends, so the list shows names in the order their
            ' records appear in the stored group string, with the first record at index 0.
            cboName.Sorted = False
            cboName2.Sorted = False
        End If

        ' Cleared after Sorted is set, so the names added below are placed by the new sort
        ' setting.
        cboName.Items.Clear()
        ' Clearing leaves SelectedIndex at -1. Neither name list gets a default selection anywhere
        ' in this method, unlike every other list, so both start with nothing chosen.
        cboName2.Items.Clear()

        ' FIRST CHART DATA
        Dim tArr1 As Array
        ' tArr1 and tArr2 each hold the fields of one record at a time and are replaced on every
        ' pass of their loop. Element 0 is the only field this method reads from them.
        Dim tArr2 As Array
        ' Int16 is enough for every fixed loop below, which go up to 179. It also caps the name
        ' loops: more than 32767 saved entries would overflow and go to ErrorHandler.
        Dim i As Int16
        ' s1 and s2 are both declared as System.Array, which has no default indexer in Visual
        ' Basic. Expressions such as s1(i), and the comparison with "", are therefore resolved by
        ' late binding at run time rather than checked when compiling.
        Dim s1, s2 As Array

        '========= MAIN GROUP
        s1 = Split(My.Settings.Group1, "~")
        ' Group1 holds one record per person, separated by "~". The loop stops at the first empty
        ' element. This relies on the stored string ending in "~" or having an empty entry. If it
        ' has neither, indexing runs past the end of the array and control goes to ErrorHandler,
        ' leaving every later list unfilled. An empty entry in the middle also ends the list
        ' early.
        i = 0
        ' Worked example: Group1 = "Ann|1|2~Bob|3|4~" splits into three elements, "Ann|1|2",
        ' "Bob|3|4" and "". The passes for i = 0 and i = 1 add Ann and Bob, and i = 2 meets the
        ' empty element and stops. An empty Group1 splits into a single empty element, so nothing
        ' is added.
        Do While s1(i) <> ""
            ' Each record is split on "|", and only the first field, the name, goes into the list.
            ' The other fields are not read here.
            tArr1 = Split(s1(i), "|")
            ' A record with no "|" still works: Split returns the whole record as element 0, so
            ' "Ann" on its own adds "Ann". Two records with the same name are both added, so the
            ' list can hold the same text at different indexes.
            cboName.Items.Add(tArr1(0))
            ' The counter i is shared by every loop in this method. Each loop sets it again before
            ' use, either with i = 0 or with a For start value, so no count carries over from one
            ' list to the next.
            i = i + 1
        Loop

        ' SECOND CHART DATA
        '========= MAIN GROUP
        s2 = Split(My.Settings.Group2, "~")
        ' Same rules as Group1: records end at the first empty "~"-separated element, and only
        ' field 0 of each "|"-split record is shown.
        i = 0
        ' This loop is reached only if the Group1 loop finished. An error there jumps straight to
        ' ErrorHandler, which leaves cboName2 empty after the earlier Clear even when Group2
        ' itself is well formed.
        Do While s2(i) <> ""
            tArr2 = Split(s2(i), "|")
            ' Names for the second chart come only from Group2. A person saved only in Group1 does
            ' not appear in cboName2, and a person saved only in Group2 does not appear in
            ' cboName.
            cboName2.Items.Add(tArr2(0))
            i = i + 1
        Loop

        ' Both hour lists are cleared before filling, so a second call to LoadCombos still leaves
        ' exactly 13 entries in each, not 26.
        cboBirthHours.Items.Clear()
        cboBirthHours2.Items.Clear()
        ' Adds 13 entries, "0" through "12", so the list index equals the hour. Str puts a leading
        ' space before non-negative numbers and Trim strips it, so Str(7) = " 7" becomes "7".
        For i = 0 To 12
            ' The items are strings, so SelectedItem returns text such as "12". The hour as a
            ' number equals SelectedIndex, because entry n is added on pass i = n. For example,
            ' Str(12) is " 12", Trim gives "12", and it lands at index 12.
            cboBirthHours.Items.Add(Trim(Str(i)))
            cboBirthHours2.Items.Add(Trim(Str(i)))
        Next
        ' Moving SelectedIndex from -1 to 0 raises the ComboBox's SelectedIndexChanged event. Any
        ' handler attached to these lists runs at this point, while the lists filled later in this
        ' method still hold their earlier contents.
        cboBirthHours.SelectedIndex = 0
        cboBirthHours2.SelectedIndex = 0

        ' Sixty entries go into each minute list, so the highest valid index is 59, whose text is
        ' "59".
        cboBirthMinutes.Items.Clear()
        cboBirthMinutes2.Items.Clear()
        ' Minutes 0 to 59 are zero-padded to two characters, so 5 becomes "05" and 42 stays "42".
        ' The list index equals the minute value.
        For i = 0 To 59
            If i < 10 Then
                ' Both sides of + are strings here, so + joins them: "0" + "5" gives "05", not a
                ' sum. This keeps every minute text two characters wide.
                cboBirthMinutes.Items.Add("0" + Trim(Str(i)))
                cboBirthMinutes2.Items.Add("0" + Trim(Str(i)))
            Else
                ' From 10 upward, Trim(Str(i)) is already two characters, so no padding is needed.
                ' For example, i = 42 adds "42" at index 42.
                cboBirthMinutes.Items.Add(Trim(Str(i)))
                cboBirthMinutes2.Items.Add(Trim(Str(i)))
            End If
        Next
        ' Both minute lists start at "00". With hour index 0 and AM below, the default birth time
        ' shows as 0 : 00 AM.
        cboBirthMinutes.SelectedIndex = 0
        cboBirthMinutes2.SelectedIndex = 0

        ' Cleared first, so repeated calls do not leave four entries in each AM/PM list.
        cboBirthAMPM.Items.Clear()
        cboBirthAMPM2.Items.Clear()
        ' Index 0 is AM and index 1 is PM. The text is the same in every language, because this
        ' list is filled before the language switch.
        cboBirthAMPM.Items.Add("AM")
        ' PM is the second item added, so SelectedIndex 1 means PM and 0 means AM in both charts.
        cboBirthAMPM.Items.Add("PM")
        cboBirthAMPM2.Items.Add("AM")
        cboBirthAMPM2.Items.Add("PM")
        ' Both charts start on AM.
        cboBirthAMPM.SelectedIndex = 0
        cboBirthAMPM2.SelectedIndex = 0

        ' Every branch of this switch must add the same number of items, in the same order, to
        ' each list. That means seven accuracy entries (exact, within 10 min, 1 hour, 2 hours,
        ' unknown AM, unknown PM, unknown) and three daylight entries (none, 1 hour, 2 hours).
        ' Only then does an index mean the same thing in every language. There is no Case Else:
        ' with an unlisted code these lists stay empty, and the SelectedIndex = 0 after End Select
        ' raises, so control goes to ErrorHandler before months, days, years and longitude are
        ' filled. A new language needs a Case here and in the month switch.
        Select Case Language

            ' Sets the first chart's defaults inside the branch: accuracy index 0 and no daylight
            ' saving.
            Case "en"
                ' Each branch clears before adding. Changing Language and calling LoadCombos again
                ' replaces the old labels instead of adding the new ones after them, so the list
                ' holds seven items after every call.
                cboAccuracy.Items.Clear()
                cboAccuracy.Items.Add("Accurate")
                cboAccuracy.Items.Add("Within 10 mins")
                cboAccuracy.Items.Add("Within 1 hour")
                cboAccuracy.Items.Add("Within 2 hours")
                cboAccuracy.Items.Add("Unknown (AM)")
                cboAccuracy.Items.Add("Unknown (PM)")
                cboAccuracy.Items.Add("Unknown")
                ' The default is set only after all seven items exist, because setting
                ' SelectedIndex to 0 on an empty list would raise. In this branch, index 0 is
                ' "Accurate".
                cboAccuracy.SelectedIndex = 0

                ' cboAccuracy2 gets the same seven labels as cboAccuracy, so an accuracy index
                ' taken from one chart selects the same level in the other.
                cboAccuracy2.Items.Clear()
                cboAccuracy2.Items.Add("Accurate")
                cboAccuracy2.Items.Add("Within 10 mins")
                cboAccuracy2.Items.Add("Within 1 hour")
                cboAccuracy2.Items.Add("Within 2 hours")
                cboAccuracy2.Items.Add("Unknown (AM)")
                cboAccuracy2.Items.Add("Unknown (PM)")
                cboAccuracy2.Items.Add("Unknown")
                ' This assignment raises SelectedIndexChanged for cboAccuracy2 while both daylight
                ' lists still hold their earlier contents.
                cboAccuracy2.SelectedIndex = 0

                ' For daylight saving, the index equals the offset in hours: 0 for none, 1 for "1
                ' hour", 2 for "2 hours".
                cboDaylightSavings.Items.Clear()
                ' Only three items exist, so the valid indexes are 0, 1 and 2. Assigning 3 or more
                ' to SelectedIndex would raise ArgumentOutOfRangeException and send control to
                ' ErrorHandler.
                cboDaylightSavings.Items.Add("No")
                cboDaylightSavings.Items.Add("1 hour")
                cboDaylightSavings.Items.Add("2 hours")
                ' The default "No" is index 0, which under the index-equals-offset rule means no
                ' daylight hours are added.
                cboDaylightSavings.SelectedIndex = 0

                ' The second chart's daylight list gets its default selection once, after End
                ' Select, rather than inside each branch.
                cboDaylightSavings2.Items.Clear()
                ' Only the items are added here. This list's selection stays at -1 until the
                ' single assignment after End Select.
                cboDaylightSavings2.Items.Add("No")
                cboDaylightSavings2.Items.Add("1 hour")
                cboDaylightSavings2.Items.Add("2 hours")

            ' Same seven accuracy items and three daylight items as the English branch, in the
            ' same order.
            Case "de"
                ' In this branch, accuracy index 0 is "Genau" and index 6 is "Ubekannt", the first
                ' and last of the seven positions.
                cboAccuracy.Items.Clear()
                cboAccuracy.Items.Add("Genau")
                cboAccuracy.Items.Add("Innerhalb 10 min")
                cboAccuracy.Items.Add("Innerhalb 1 st")
                cboAccuracy.Items.Add("Innerhalb 2 st")
                cboAccuracy.Items.Add("Ubekannt (AM)")
                cboAccuracy.Items.Add("Ubekannt (PM)")
                cboAccuracy.Items.Add("Ubekannt")
                cboAccuracy.SelectedIndex = 0

                cboAccuracy2.Items.Clear()
                cboAccuracy2.Items.Add("Genau")
                cboAccuracy2.Items.Add("Innerhalb 10 min")
                cboAccuracy2.Items.Add("Innerhalb 1 st")
                cboAccuracy2.Items.Add("Innerhalb 2 st")
                cboAccuracy2.Items.Add("Ubekannt (AM)")
                cboAccuracy2.Items.Add("Ubekannt (PM)")
                cboAccuracy2.Items.Add("Ubekannt")
                cboAccuracy2.SelectedIndex = 0

                ' Example for this branch: daylight index 1 is "1 st", an offset of one hour, and
                ' index 2 is "2 st", an offset of two.
                cboDaylightSavings.Items.Clear()
                cboDaylightSavings.Items.Add("Nein")
                cboDaylightSavings.Items.Add("1 st")
                cboDaylightSavings.Items.Add("2 st")
                cboDaylightSavings.SelectedIndex = 0

                cboDaylightSavings2.Items.Clear()
                cboDaylightSavings2.Items.Add("Nein")
                cboDaylightSavings2.Items.Add("1 st")
                cboDaylightSavings2.Items.Add("2 st")

            ' This branch fills the same four lists in the same order as the others: both accuracy
            ' lists, then the first daylight list with its default, then the second daylight list
            ' with no default yet.
            Case "nl"
                cboAccuracy.Items.Clear()
                cboAccuracy.Items.Add("Nauwkeurig")
                cboAccuracy.Items.Add("Binnen  10 min")
                cboAccuracy.Items.Add("Binnen  1 uur")
                cboAccuracy.Items.Add("Binnen  2 uur")
                cboAccuracy.Items.Add("Onbekende (AM)")
                cboAccuracy.Items.Add("Onbekende (PM)")
                cboAccuracy.Items.Add("Onbekende")
                cboAccuracy.SelectedIndex = 0

                cboAccuracy2.Items.Clear()
                cboAccuracy2.Items.Add("Nauwkeurig")
                cboAccuracy2.Items.Add("Binnen  10 min")
                cboAccuracy2.Items.Add("Binnen  1 uur")
                cboAccuracy2.Items.Add("Binnen  2 uur")
                cboAccuracy2.Items.Add("Onbekende (AM)")
                cboAccuracy2.Items.Add("Onbekende (PM)")
                cboAccuracy2.Items.Add("Onbekende")
                cboAccuracy2.SelectedIndex = 0

                ' Index 0 here is "Nee", the no-offset entry, and "1 uur" and "2 uur" follow at
                ' indexes 1 and 2.
                cboDaylightSavings.Items.Clear()
                cboDaylightSavings.Items.Add("Nee")
                cboDaylightSavings.Items.Add("1 uur")
                cboDaylightSavings.Items.Add("2 uur")
                cboDaylightSavings.SelectedIndex = 0

                cboDaylightSavings2.Items.Clear()
                cboDaylightSavings2.Items.Add("Nee")
                cboDaylightSavings2.Items.Add("1 uur")
                cboDaylightSavings2.Items.Add("2 uur")

            ' Index 0 here is "Précise", so this branch's default is the exact level. The three
            ' "Inconnue" entries sit at indexes 4, 5 and 6, as the unknown levels do in every
            ' branch.
            Case "fr"
                cboAccuracy.Items.Clear()
                cboAccuracy.Items.Add("Précise")
                cboAccuracy.Items.Add("Dans 10 min")
                cboAccuracy.Items.Add("Dans  1 hr")
                cboAccuracy.Items.Add("Dans  2 hr")
                cboAccuracy.Items.Add("Inconnue (AM)")
                cboAccuracy.Items.Add("Inconnue (PM)")
                cboAccuracy.Items.Add("Inconnue")
                cboAccuracy.SelectedIndex = 0

                cboAccuracy2.Items.Clear()
                cboAccuracy2.Items.Add("Précise")
                cboAccuracy2.Items.Add("Dans  10 min")
                cboAccuracy2.Items.Add("Dans  1 hr")
                cboAccuracy2.Items.Add("Dans  2 hr")
                cboAccuracy2.Items.Add("Inconnue (AM)")
                cboAccuracy2.Items.Add("Inconnue (PM)")
                cboAccuracy2.Items.Add("Inconnue")
                cboAccuracy2.SelectedIndex = 0

                ' Here "Aucun" is index 0, "1 hr" is index 1 and "2 hr" is index 2.
                cboDaylightSavings.Items.Clear()
                cboDaylightSavings.Items.Add("Aucun")
                cboDaylightSavings.Items.Add("1 hr")
                cboDaylightSavings.Items.Add("2 hr")
                cboDaylightSavings.SelectedIndex = 0

                cboDaylightSavings2.Items.Clear()
                cboDaylightSavings2.Items.Add("Aucun")
                cboDaylightSavings2.Items.Add("1 hr")
                cboDaylightSavings2.Items.Add("2 hr")

            ' Index 3 in this branch is "Entro 2 ore", the within-two-hours level, at the same
            ' position as in every other branch.
            Case "it"
                cboAccuracy.Items.Clear()
                cboAccuracy.Items.Add("Accurato")
                cboAccuracy.Items.Add("Entro 10 min")
                cboAccuracy.Items.Add("Entro  1 ora")
                cboAccuracy.Items.Add("Entro 2 ore")
                cboAccuracy.Items.Add("Sconosciuto (AM)")
                cboAccuracy.Items.Add("Sconosciuto (PM)")
                cboAccuracy.Items.Add("Sconosciuto")
                cboAccuracy.SelectedIndex = 0

                cboAccuracy2.Items.Clear()
                cboAccuracy2.Items.Add("Accurato")
                cboAccuracy2.Items.Add("Entro 10 min")
                cboAccuracy2.Items.Add("Entro 1 ora")
                cboAccuracy2.Items.Add("Entro 2 ore")
                cboAccuracy2.Items.Add("Sconosciuto (AM)")
                cboAccuracy2.Items.Add("Sconosciuto (PM)")
                cboAccuracy2.Items.Add("Sconosciuto")
                cboAccuracy2.SelectedIndex = 0

                ' Daylight index 2 here is "2 ore", the two-hour offset.
                cboDaylightSavings.Items.Clear()
                cboDaylightSavings.Items.Add("No")
                cboDaylightSavings.Items.Add("1 ora")
                cboDaylightSavings.Items.Add("2 ore")
                cboDaylightSavings.SelectedIndex = 0

                cboDaylightSavings2.Items.Clear()
                cboDaylightSavings2.Items.Add("No")
                cboDaylightSavings2.Items.Add("1 ora")
                cboDaylightSavings2.Items.Add("2 ore")

            ' Index 4 here is "Ukjent (AM)" and index 5 is "Ukjent (PM)". AM comes before PM, just
            ' as in the AM/PM list above, where index 0 is AM.
            Case "no"
                cboAccuracy.Items.Clear()
                cboAccuracy.Items.Add("Nøyaktig")
                cboAccuracy.Items.Add("Innen 10 min")
                cboAccuracy.Items.Add("Innen 1 time")
                cboAccuracy.Items.Add("Innen 2 timer")
                cboAccuracy.Items.Add("Ukjent (AM)")
                cboAccuracy.Items.Add("Ukjent (PM)")
                cboAccuracy.Items.Add("Ukjent")
                cboAccuracy.SelectedIndex = 0

                cboAccuracy2.Items.Clear()
                cboAccuracy2.Items.Add("Nøyaktig")
                cboAccuracy2.Items.Add("Innen 10 min")
                cboAccuracy2.Items.Add("Innen 1 time")
                cboAccuracy2.Items.Add("Innen 2 timer")
                cboAccuracy2.Items.Add("Ukjent (AM)")
                cboAccuracy2.Items.Add("Ukjent (PM)")
                cboAccuracy2.Items.Add("Ukjent")
                cboAccuracy2.SelectedIndex = 0

                ' Here "Nei" is index 0, so the default selection in this branch means no offset.
                cboDaylightSavings.Items.Clear()
                cboDaylightSavings.Items.Add("Nei")
                cboDaylightSavings.Items.Add("1 time")
                cboDaylightSavings.Items.Add("2 timer")
                cboDaylightSavings.SelectedIndex = 0

                cboDaylightSavings2.Items.Clear()
                cboDaylightSavings2.Items.Add("Nei")
                cboDaylightSavings2.Items.Add("1 time")
                cboDaylightSavings2.Items.Add("2 timer")

            ' Index 1 in this branch is "Inom 10 min", the within-ten-minutes level.
            Case "se"
                cboAccuracy.Items.Clear()
                cboAccuracy.Items.Add("Exakt")
                cboAccuracy.Items.Add("Inom 10 min")
                cboAccuracy.Items.Add("inom 1 timme")
                cboAccuracy.Items.Add("Inom 2 timmar")
                cboAccuracy.Items.Add("Okänt (AM)")
                cboAccuracy.Items.Add("Okänt (PM)")
                cboAccuracy.Items.Add("Okänt")
                cboAccuracy.SelectedIndex = 0

                cboAccuracy2.Items.Clear()
                cboAccuracy2.Items.Add("Exakt")
                cboAccuracy2.Items.Add("Inom 10 min")
                cboAccuracy2.Items.Add("inom 1 timme")
                cboAccuracy2.Items.Add("Inom 2 timmar")
                cboAccuracy2.Items.Add("Okänt (AM)")
                cboAccuracy2.Items.Add("Okänt (PM)")
                cboAccuracy2.Items.Add("Okänt")
                cboAccuracy2.SelectedIndex = 0

                ' The three daylight labels here are "Nej", "1 timme" and "2 timmar", at indexes 0
                ' to 2.
                cboDaylightSavings.Items.Clear()
                cboDaylightSavings.Items.Add("Nej")
                cboDaylightSavings.Items.Add("1 timme")
                cboDaylightSavings.Items.Add("2 timmar")
                cboDaylightSavings.SelectedIndex = 0

                cboDaylightSavings2.Items.Clear()
                cboDaylightSavings2.Items.Add("Nej")
                cboDaylightSavings2.Items.Add("1 timme")
                cboDaylightSavings2.Items.Add("2 timmar")

            ' Index 6 here is "Tuntematon", the fully unknown level, which is always the last of
            ' the seven items.
            Case "fi"
                cboAccuracy.Items.Clear()
                cboAccuracy.Items.Add("Tarkka")
                cboAccuracy.Items.Add("Vain 10 min")
                cboAccuracy.Items.Add("1 tunnin sisällä")
                cboAccuracy.Items.Add("2 tunnin kuluessa")
                cboAccuracy.Items.Add("Tuntematon (AM)")
                cboAccuracy.Items.Add("Tuntematon (PM)")
                cboAccuracy.Items.Add("Tuntematon")
                cboAccuracy.SelectedIndex = 0

                cboAccuracy2.Items.Clear()
                cboAccuracy2.Items.Add("Tarkka")
                cboAccuracy2.Items.Add("Vain 10 min")
                cboAccuracy2.Items.Add("1 tunnin sisällä")
                cboAccuracy2.Items.Add("2 tunnin kuluessa")
                cboAccuracy2.Items.Add("Tuntematon (AM)")
                cboAccuracy2.Items.Add("Tuntematon (PM)")
                cboAccuracy2.Items.Add("Tuntematon")
                cboAccuracy2.SelectedIndex = 0

                ' Daylight index 1 here is "1 h", an offset of one hour.
                cboDaylightSavings.Items.Clear()
                cboDaylightSavings.Items.Add("Ei")
                cboDaylightSavings.Items.Add("1 h")
                cboDaylightSavings.Items.Add("2 h")
                cboDaylightSavings.SelectedIndex = 0

                cboDaylightSavings2.Items.Clear()
                cboDaylightSavings2.Items.Add("Ei")
                cboDaylightSavings2.Items.Add("1 h")
                cboDaylightSavings2.Items.Add("2 h")

            ' Index 2 in this branch is "Inden for 1 time", the within-one-hour level.
            Case "dk"
                cboAccuracy.Items.Clear()
                cboAccuracy.Items.Add("Nøjagtige")
                cboAccuracy.Items.Add("Inden for 10 min")
                cboAccuracy.Items.Add("Inden for 1 time")
                cboAccuracy.Items.Add("Inden for 2 timer")
                cboAccuracy.Items.Add("Ukendt (AM)")
                cboAccuracy.Items.Add("Ukendt (PM)")
                cboAccuracy.Items.Add("Ukendt")
                cboAccuracy.SelectedIndex = 0

                cboAccuracy2.Items.Clear()
                cboAccuracy2.Items.Add("Nøjagtige")
                cboAccuracy2.Items.Add("Inden for 10 min")
                cboAccuracy2.Items.Add("Inden for 1 time")
                cboAccuracy2.Items.Add("Inden for 2 timer")
                cboAccuracy2.Items.Add("Ukendt (AM)")
                cboAccuracy2.Items.Add("Ukendt (PM)")
                cboAccuracy2.Items.Add("Ukendt")
                cboAccuracy2.SelectedIndex = 0

                ' Index 2 here is "2 timer", the two-hour offset.
                cboDaylightSavings.Items.Clear()
                cboDaylightSavings.Items.Add("Nej")
                cboDaylightSavings.Items.Add("1 time")
                cboDaylightSavings.Items.Add("2 timer")
                cboDaylightSavings.SelectedIndex = 0

                cboDaylightSavings2.Items.Clear()
                cboDaylightSavings2.Items.Add("Nej")
                cboDaylightSavings2.Items.Add("1 time")
                cboDaylightSavings2.Items.Add("2 timer")

            ' Index 0 here is "Přesné", so this branch's default selection is the exact level, as
            ' in every branch.
            Case "cz"
                cboAccuracy.Items.Clear()
                cboAccuracy.Items.Add("Přesné")
                cboAccuracy.Items.Add("Do 10 minut")
                cboAccuracy.Items.Add("do 1 hodiny")
                cboAccuracy.Items.Add("Do 2 hodin")
                cboAccuracy.Items.Add("Neznámý (AM)")
                cboAccuracy.Items.Add("Neznámý (PM)")
                cboAccuracy.Items.Add("Neznámý")
                cboAccuracy.SelectedIndex = 0

                cboAccuracy2.Items.Clear()
                cboAccuracy2.Items.Add("Přesné")
                cboAccuracy2.Items.Add("Do 10 minut")
                cboAccuracy2.Items.Add("do 1 hodiny")
                cboAccuracy2.Items.Add("Do 2 hodin")
                cboAccuracy2.Items.Add("Neznámý (AM)")
                cboAccuracy2.Items.Add("Neznámý (PM)")
                cboAccuracy2.Items.Add("Neznámý")
                cboAccuracy2.SelectedIndex = 0

                ' Index 0 in this branch is "Ne", the no-offset default.
                cboDaylightSavings.Items.Clear()
                cboDaylightSavings.Items.Add("Ne")
                cboDaylightSavings.Items.Add("1 hodina")
                cboDaylightSavings.Items.Add("2 hodin")
                cboDaylightSavings.SelectedIndex = 0

                cboDaylightSavings2.Items.Clear()
                cboDaylightSavings2.Items.Add("Ne")
                cboDaylightSavings2.Items.Add("1 hodina")
                cboDaylightSavings2.Items.Add("2 hodin")

            ' Index 5 in this branch is "неизвестный (PM)", the unknown-afternoon level.
            Case "ru"
                cboAccuracy.Items.Clear()
                cboAccuracy.Items.Add("Tочный")
                cboAccuracy.Items.Add("В течение 10 ми")
                cboAccuracy.Items.Add("В течение 1 часа")
                cboAccuracy.Items.Add("В течение 2 часов")
                cboAccuracy.Items.Add("неизвестный (AM)")
                cboAccuracy.Items.Add("неизвестный (PM)")
                cboAccuracy.Items.Add("неизвестный")
                cboAccuracy.SelectedIndex = 0

                cboAccuracy2.Items.Clear()
                cboAccuracy2.Items.Add("Tочный")
                cboAccuracy2.Items.Add("В течение 10 ми")
                cboAccuracy2.Items.Add("В течение 1 часа")
                cboAccuracy2.Items.Add("В течение 2 часов")
                cboAccuracy2.Items.Add("неизвестный (AM)")
                cboAccuracy2.Items.Add("неизвестный (PM)")
                cboAccuracy2.Items.Add("неизвестный")
                cboAccuracy2.SelectedIndex = 0

                ' Here "1 час" is index 1 and "2 часа" is index 2.
                cboDaylightSavings.Items.Clear()
                cboDaylightSavings.Items.Add("нет")
                cboDaylightSavings.Items.Add("1 час")
                cboDaylightSavings.Items.Add("2 часа")
                cboDaylightSavings.SelectedIndex = 0

                cboDaylightSavings2.Items.Clear()
                cboDaylightSavings2.Items.Add("нет")
                cboDaylightSavings2.Items.Add("1 час")
                cboDaylightSavings2.Items.Add("2 часа")

            ' Index 3 here is "Dentro  2 horas". Indexes 0 to 3 hold the same text as in the "es"
            ' branch, but each branch builds its own list.
            Case "pt"
                cboAccuracy.Items.Clear()
                cboAccuracy.Items.Add("Preciso")
                cboAccuracy.Items.Add("Dentro  10 min")
                cboAccuracy.Items.Add("Dentro  1 hora")
                cboAccuracy.Items.Add("Dentro  2 horas")
                cboAccuracy.Items.Add("Desconhecido (AM)")
                cboAccuracy.Items.Add("Desconhecido (PM)")
                cboAccuracy.Items.Add("Desconhecido")
                cboAccuracy.SelectedIndex = 0

                cboAccuracy2.Items.Clear()
                cboAccuracy2.Items.Add("Preciso")
                cboAccuracy2.Items.Add("Dentro  10 min")
                cboAccuracy2.Items.Add("Dentro  1 hora")
                cboAccuracy2.Items.Add("Dentro  2 horas")
                cboAccuracy2.Items.Add("Desconhecido (AM)")
                cboAccuracy2.Items.Add("Desconhecido (PM)")
                cboAccuracy2.Items.Add("Desconhecido")
                cboAccuracy2.SelectedIndex = 0

                ' Daylight index 0 here is "não", the default.
                cboDaylightSavings.Items.Clear()
                cboDaylightSavings.Items.Add("não")
                cboDaylightSavings.Items.Add("1 hora")
                cboDaylightSavings.Items.Add("2 horas")
                cboDaylightSavings.SelectedIndex = 0

                cboDaylightSavings2.Items.Clear()
                cboDaylightSavings2.Items.Add("não")
                cboDaylightSavings2.Items.Add("1 hora")
                cboDaylightSavings2.Items.Add("2 horas")

            ' Indexes 4 to 6 here are the three "Desconocido" entries, in the order AM, PM, plain.
            Case "es"
                cboAccuracy.Items.Clear()
                cboAccuracy.Items.Add("Preciso")
                cboAccuracy.Items.Add("Dentro  10 min")
                cboAccuracy.Items.Add("Dentro  1 hora")
                cboAccuracy.Items.Add("Dentro  2 horas")
                cboAccuracy.Items.Add("Desconocido (AM)")
                cboAccuracy.Items.Add("Desconocido (PM)")
                cboAccuracy.Items.Add("Desconocido")
                cboAccuracy.SelectedIndex = 0

                cboAccuracy2.Items.Clear()
                cboAccuracy2.Items.Add("Preciso")
                cboAccuracy2.Items.Add("Dentro  10 min")
                cboAccuracy2.Items.Add("Dentro  1 hora")
                cboAccuracy2.Items.Add("Dentro  2 horas")
                cboAccuracy2.Items.Add("Desconocido (AM)")
                cboAccuracy2.Items.Add("Desconocido (PM)")
                cboAccuracy2.Items.Add("Desconocido")
                cboAccuracy2.SelectedIndex = 0

                ' Here "no" is index 0 and "2 horas" is index 2.
                cboDaylightSavings.Items.Clear()
                cboDaylightSavings.Items.Add("no")
                cboDaylightSavings.Items.Add("1 hora")
                cboDaylightSavings.Items.Add("2 horas")
                cboDaylightSavings.SelectedIndex = 0

                cboDaylightSavings2.Items.Clear()
                cboDaylightSavings2.Items.Add("no")
                cboDaylightSavings2.Items.Add("1 hora")
                cboDaylightSavings2.Items.Add("2 horas")

            Case "hi"
                cboAccuracy.Items.Clear()
                cboAccuracy.Items.Add("शुद्ध")
                cboAccuracy.Items.Add("10 मिनट के भीतर")
                cboAccuracy.Items.Add("1 घंटे के भीतर")
                cboAccuracy.Items.Add("2 घंटे के भीतर")
                cboAccuracy.Items.Add("Unknown (AM)")
                cboAccuracy.Items.Add("Unknown (PM)")
                cboAccuracy.Items.Add("Unknown")
                cboAccuracy.SelectedIndex = 0

                cboAccuracy2.Items.Clear()
                cboAccuracy2.Items.Add("शुद्ध")
                cboAccuracy2.Items.Add("10 मिनट के भीतर")
                cboAccuracy2.Items.Add("1 घंटे के भीतर")
                cboAccuracy2.Items.Add("2 घंटे के भीतर")
                cboAccuracy2.Items.Add("अज्ञात (AM)")
                cboAccuracy2.Items.Add("अज्ञात (PM)")
                cboAccuracy2.Items.Add("अज्ञात")
                cboAccuracy2.SelectedIndex = 0

                ' Daylight index 0 here is "नहीं", the no-offset default.
                cboDaylightSavings.Items.Clear()
                cboDaylightSavings.Items.Add("नहीं")
                cboDaylightSavings.Items.Add("1 घंटे")
                cboDaylightSavings.Items.Add("2 घंटे")
                cboDaylightSavings.SelectedIndex = 0

                cboDaylightSavings2.Items.Clear()
                cboDaylightSavings2.Items.Add("नहीं")
                cboDaylightSavings2.Items.Add("1 घंटे")
                cboDaylightSavings2.Items.Add("2 घंटे")

            ' Index 1 here is "Dalam 10 minit", the within-ten-minutes level.
            Case "ml"
                cboAccuracy.Items.Clear()
                cboAccuracy.Items.Add("Tepat")
                cboAccuracy.Items.Add("Dalam 10 minit")
                cboAccuracy.Items.Add("Dalam 1 jam")
                cboAccuracy.Items.Add("Dalam 2 jam")
                cboAccuracy.Items.Add("Unknown (AM)")
                cboAccuracy.Items.Add("Unknown (PM)")
                cboAccuracy.Items.Add("Unknown")
                cboAccuracy.SelectedIndex = 0

                cboAccuracy2.Items.Clear()
                cboAccuracy2.Items.Add("Tepat")
                cboAccuracy2.Items.Add("Dalam 10 minit")
                cboAccuracy2.Items.Add("Dalam 1 jam")
                cboAccuracy2.Items.Add("Dalam 2 jam")
                cboAccuracy2.Items.Add("Unknown (AM)")
                cboAccuracy2.Items.Add("Unknown (PM)")
                cboAccuracy2.Items.Add("Unknown")
                cboAccuracy2.SelectedIndex = 0

                ' Here "Tiada" is index 0, so the default means no offset.
                cboDaylightSavings.Items.Clear()
                cboDaylightSavings.Items.Add("Tiada")
                cboDaylightSavings.Items.Add("1 jam")
                cboDaylightSavings.Items.Add("2 jam")
                cboDaylightSavings.SelectedIndex = 0

                cboDaylightSavings2.Items.Clear()
                cboDaylightSavings2.Items.Add("Tiada")
                cboDaylightSavings2.Items.Add("1 jam")
                cboDaylightSavings2.Items.Add("2 jam")

            ' The AM and PM cases are written in Chinese here, but they keep the same positions, 4
            ' and 5, as every other language.
            Case "cn"
                cboAccuracy.Items.Clear()
                cboAccuracy.Items.Add("准确的")
                cboAccuracy.Items.Add("在10分钟内")
                cboAccuracy.Items.Add("1小时内")
                cboAccuracy.Items.Add("在2小时内")
                cboAccuracy.Items.Add("未知（上午）")
                cboAccuracy.Items.Add("未知（下午）")
                cboAccuracy.Items.Add("未知")
                cboAccuracy.SelectedIndex = 0

                cboAccuracy2.Items.Clear()
                cboAccuracy2.Items.Add("准确的")
                cboAccuracy2.Items.Add("在10分钟内")
                cboAccuracy2.Items.Add("1小时内")
                cboAccuracy2.Items.Add("在2小时内")
                cboAccuracy2.Items.Add("未知（上午）")
                cboAccuracy2.Items.Add("未知（下午）")
                cboAccuracy2.Items.Add("未知")
                cboAccuracy2.SelectedIndex = 0

                ' Daylight index 2 here is "2个小时", the two-hour offset.
                cboDaylightSavings.Items.Clear()
                cboDaylightSavings.Items.Add("无")
                cboDaylightSavings.Items.Add("1小时")
                cboDaylightSavings.Items.Add("2个小时")
                cboDaylightSavings.SelectedIndex = 0

                cboDaylightSavings2.Items.Clear()
                cboDaylightSavings2.Items.Add("无")
                cboDaylightSavings2.Items.Add("1小时")
                cboDaylightSavings2.Items.Add("2个小时")

            ' Index 6 here is "未知", the fully unknown level at the end of the list.
            Case "jp"
                cboAccuracy.Items.Clear()
                cboAccuracy.Items.Add("正確に")
                cboAccuracy.Items.Add("10分以内")
                cboAccuracy.Items.Add("1時間以内")
                cboAccuracy.Items.Add("2時間以内")
                cboAccuracy.Items.Add("未知 (AM)")
                cboAccuracy.Items.Add("未知 (PM)")
                cboAccuracy.Items.Add("未知")
                cboAccuracy.SelectedIndex = 0

                cboAccuracy2.Items.Clear()
                cboAccuracy2.Items.Add("正確に")
                cboAccuracy2.Items.Add("10分以内")
                cboAccuracy2.Items.Add("1時間以内")
                cboAccuracy2.Items.Add("2時間以内")
                cboAccuracy2.Items.Add("不明（AM）")
                cboAccuracy2.Items.Add("不明（PM）")
                cboAccuracy2.Items.Add("未知")
                cboAccuracy2.SelectedIndex = 0

                ' Here "なし" is index 0, "1時間" is index 1 and "2時間" is index 2.
                cboDaylightSavings.Items.Clear()
                cboDaylightSavings.Items.Add("なし")
                cboDaylightSavings.Items.Add("1時間")
                cboDaylightSavings.Items.Add("2時間")
                cboDaylightSavings.SelectedIndex = 0

                cboDaylightSavings2.Items.Clear()
                cboDaylightSavings2.Items.Add("なし")
                cboDaylightSavings2.Items.Add("1時間")
                cboDaylightSavings2.Items.Add("2時間")

            ' Index 0 here is "ακριβείς", so the default selection is the exact level.
            Case "gr"
                cboAccuracy.Items.Clear()
                cboAccuracy.Items.Add("ακριβείς")
                cboAccuracy.Items.Add("Μέσα σε 10 λεπτά")
                cboAccuracy.Items.Add("Εντός 1 ώρας")
                cboAccuracy.Items.Add("Μέσα σε 2 ώρες")
                cboAccuracy.Items.Add("Άγνωστο (AM)")
                cboAccuracy.Items.Add("Άγνωστο (PM)")
                cboAccuracy.Items.Add("unknown")
                cboAccuracy.SelectedIndex = 0

                cboAccuracy2.Items.Clear()
                cboAccuracy2.Items.Add("ακριβείς")
                cboAccuracy2.Items.Add("Μέσα σε 10 λεπτά")
                cboAccuracy2.Items.Add("Εντός 1 ώρας")
                cboAccuracy2.Items.Add("Μέσα σε 2 ώρες")
                cboAccuracy2.Items.Add("Άγνωστο (AM)")
                cboAccuracy2.Items.Add("Άγνωστο (PM)")
                cboAccuracy2.Items.Add("unknown")
                cboAccuracy2.SelectedIndex = 0

                ' Daylight index 1 here is "1 ώρα", an offset of one hour.
                cboDaylightSavings.Items.Clear()
                cboDaylightSavings.Items.Add("Όχι")
                cboDaylightSavings.Items.Add("1 ώρα")
                cboDaylightSavings.Items.Add("2 ώρες")
                cboDaylightSavings.SelectedIndex = 0

                cboDaylightSavings2.Items.Clear()
                cboDaylightSavings2.Items.Add("Όχι")
                cboDaylightSavings2.Items.Add("1 ώρα")
                cboDaylightSavings2.Items.Add("2 ώρες")

            ' Indexes 4 and 5 here hold the entries for the AM and PM unknown positions, and the
            ' plain unknown entry follows at index 6.
            Case "ar"
                cboAccuracy.Items.Clear()
                cboAccuracy.Items.Add("دقيقة")
                cboAccuracy.Items.Add("في غضون 10 دقيقة")
                cboAccuracy.Items.Add("في غضون 1 ساعة")
                cboAccuracy.Items.Add("في غضون ساعات 2")
                cboAccuracy.Items.Add("غير معروف (ص)")
                cboAccuracy.Items.Add("غير معروف (بعد الظهر)")
                cboAccuracy.Items.Add("غير معروف")
                cboAccuracy.SelectedIndex = 0

                cboAccuracy2.Items.Clear()
                cboAccuracy2.Items.Add("دقيقة")
                cboAccuracy2.Items.Add("في غضون 10 دقيقة")
                cboAccuracy2.Items.Add("في غضون 1 ساعة")
                cboAccuracy2.Items.Add("في غضون ساعات 2")
                cboAccuracy2.Items.Add("غير معروف (ص)")
                cboAccuracy2.Items.Add("غير معروف (بعد الظهر)")
                cboAccuracy2.Items.Add("غير معروف")
                cboAccuracy2.SelectedIndex = 0

                ' Here "لا" is index 0, and the offset entries follow at indexes 1 and 2.
                cboDaylightSavings.Items.Clear()
                cboDaylightSavings.Items.Add("لا")
                cboDaylightSavings.Items.Add("1 ساعة")
                cboDaylightSavings.Items.Add("2 ساعة")
                cboDaylightSavings.SelectedIndex = 0

                cboDaylightSavings2.Items.Clear()
                cboDaylightSavings2.Items.Add("لا")
                cboDaylightSavings2.Items.Add("1 ساعة")
                cboDaylightSavings2.Items.Add("2 ساعة")

            ' Index 6 here is "نا معلوم", the last of the seven entries.
            Case "ur"
                cboAccuracy.Items.Clear()
                cboAccuracy.Items.Add("درست")
                cboAccuracy.Items.Add("10 منٹ کے اندر اندر")
                cboAccuracy.Items.Add("1 کے اندر اندر گھنٹے")
                cboAccuracy.Items.Add("2 گھنٹے کے اندر اندر")
                cboAccuracy.Items.Add("نامعلوم (AM)")
                cboAccuracy.Items.Add("نامعلوم (PM)")
                cboAccuracy.Items.Add("نا معلوم")
                cboAccuracy.SelectedIndex = 0

                cboAccuracy2.Items.Clear()
                cboAccuracy2.Items.Add("درست")
                cboAccuracy2.Items.Add("10 منٹ کے اندر اندر")
                cboAccuracy2.Items.Add("1 کے اندر اندر گھنٹے")
                cboAccuracy2.Items.Add("2 گھنٹے کے اندر اندر")
                cboAccuracy2.Items.Add("نامعلوم (AM)")
                cboAccuracy2.Items.Add("نامعلوم (PM)")
                cboAccuracy2.Items.Add("نا معلوم")
                cboAccuracy2.SelectedIndex = 0

                ' Daylight index 2 here is "2 گھنٹے", the two-hour offset.
                cboDaylightSavings.Items.Clear()
                cboDaylightSavings.Items.Add("نہیں")
                cboDaylightSavings.Items.Add("1 گھنٹہ")
                cboDaylightSavings.Items.Add("2 گھنٹے")
                cboDaylightSavings.SelectedIndex = 0

                cboDaylightSavings2.Items.Clear()
                cboDaylightSavings2.Items.Add("نہیں")
                cboDaylightSavings2.Items.Add("1 گھنٹہ")
                cboDaylightSavings2.Items.Add("2 گھنٹے")

            ' Index 3 here is "মধ্যে 2 ঘন্টা", at the within-two-hours position.
            Case "bn"
                cboAccuracy.Items.Clear()
                cboAccuracy.Items.Add("সঠিক")
                cboAccuracy.Items.Add("মধ্যে 10 মিনিট")
                cboAccuracy.Items.Add("মধ্যে 1 ঘন্টা")
                cboAccuracy.Items.Add("মধ্যে 2 ঘন্টা")
                cboAccuracy.Items.Add("অজানা (am)")
                cboAccuracy.Items.Add("অজানা (PM) বা")
                cboAccuracy.Items.Add("অজানা")
                cboAccuracy.SelectedIndex = 0

                cboAccuracy2.Items.Clear()
                cboAccuracy2.Items.Add("সঠিক")
                cboAccuracy2.Items.Add("মধ্যে 10 মিনিট")
                cboAccuracy2.Items.Add("মধ্যে 1 ঘন্টা")
                cboAccuracy2.Items.Add("মধ্যে 2 ঘন্টা")
                cboAccuracy2.Items.Add("অজানা (am)")
                cboAccuracy2.Items.Add("অজানা (PM) বা")
                cboAccuracy2.Items.Add("অজানা")
                cboAccuracy2.SelectedIndex = 0

                ' Here "না" is index 0, the default.
                cboDaylightSavings.Items.Clear()
                cboDaylightSavings.Items.Add("না")
                cboDaylightSavings.Items.Add("1 ঘন্টা")
                cboDaylightSavings.Items.Add("2 ঘন্টা")
                cboDaylightSavings.SelectedIndex = 0

                cboDaylightSavings2.Items.Clear()
                cboDaylightSavings2.Items.Add("না")
                cboDaylightSavings2.Items.Add("1 ঘন্টা")
                cboDaylightSavings2.Items.Add("2 ঘন্টা")

            ' Index 2 here is "W ciągu 1 god", the within-one-hour level.
            Case "pl"
                cboAccuracy.Items.Clear()
                cboAccuracy.Items.Add("Dokładny")
                cboAccuracy.Items.Add("W ciągu 10 min")
                cboAccuracy.Items.Add("W ciągu 1 god")
                cboAccuracy.Items.Add("W ciągu 2 god")
                cboAccuracy.Items.Add("Nieznany (AM)")
                cboAccuracy.Items.Add("Nieznany (PM)")
                cboAccuracy.Items.Add("Nieznany")
                cboAccuracy.SelectedIndex = 0

                cboAccuracy2.Items.Clear()
                cboAccuracy2.Items.Add("Dokładny")
                cboAccuracy2.Items.Add("W ciągu 10 min")
                cboAccuracy2.Items.Add("W ciągu 1 god")
                cboAccuracy2.Items.Add("W ciągu 2 god")
                cboAccuracy2.Items.Add("Nieznany (AM)")
                cboAccuracy2.Items.Add("Nieznany (PM)")
                cboAccuracy2.Items.Add("Nieznany")
                cboAccuracy2.SelectedIndex = 0

                ' Daylight index 1 here is "1 godzina" and index 2 is "2 godziny".
                cboDaylightSavings.Items.Clear()
                cboDaylightSavings.Items.Add("Nie")
                cboDaylightSavings.Items.Add("1 godzina")
                cboDaylightSavings.Items.Add("2 godziny")
                cboDaylightSavings.SelectedIndex = 0

                cboDaylightSavings2.Items.Clear()
                cboDaylightSavings2.Items.Add("Nie")
                cboDaylightSavings2.Items.Add("1 godzina")
                cboDaylightSavings2.Items.Add("2 godziny")

            ' Indexes 4 and 5 here write AM and PM without brackets, as "Ismeretlen AM" and
            ' "Ismeretlen PM". Only their positions carry meaning for the index.
            Case "hu"
                cboAccuracy.Items.Clear()
                cboAccuracy.Items.Add("Pontos")
                cboAccuracy.Items.Add("10 per belül")
                cboAccuracy.Items.Add("1 órán belül")
                cboAccuracy.Items.Add("2 órán belül")
                cboAccuracy.Items.Add("Ismeretlen AM")
                cboAccuracy.Items.Add("Ismeretlen PM")
                cboAccuracy.Items.Add("Ismeretlen")
                cboAccuracy.SelectedIndex = 0

                cboAccuracy2.Items.Clear()
                cboAccuracy2.Items.Add("Pontos")
                cboAccuracy2.Items.Add("10 per belül")
                cboAccuracy2.Items.Add("1 órán belül")
                cboAccuracy2.Items.Add("2 órán belül")
                cboAccuracy2.Items.Add("Ismeretlen AM")
                cboAccuracy2.Items.Add("Ismeretlen PM")
                cboAccuracy2.Items.Add("Ismeretlen")
                cboAccuracy2.SelectedIndex = 0

                ' Here "Nincs" is index 0, the no-offset default.
                cboDaylightSavings.Items.Clear()
                cboDaylightSavings.Items.Add("Nincs")
                cboDaylightSavings.Items.Add("1 óra")
                cboDaylightSavings.Items.Add("2 óra")
                cboDaylightSavings.SelectedIndex = 0

                cboDaylightSavings2.Items.Clear()
                cboDaylightSavings2.Items.Add("Nincs")
                cboDaylightSavings2.Items.Add("1 óra")
                cboDaylightSavings2.Items.Add("2 óra")

            ' Index 1 here is "Termen de 10 min", the within-ten-minutes level.
            Case "ro"
                cboAccuracy.Items.Clear()
                cboAccuracy.Items.Add("Precis")
                cboAccuracy.Items.Add("Termen de 10 min")
                cboAccuracy.Items.Add("Termen de 1 oră")
                cboAccuracy.Items.Add("Termen de 2 ore")
                cboAccuracy.Items.Add("Necunoscut (AM)")
                cboAccuracy.Items.Add("Necunoscut (PM)")
                cboAccuracy.Items.Add("Necunoscut")
                cboAccuracy.SelectedIndex = 0

                cboAccuracy2.Items.Clear()
                cboAccuracy2.Items.Add("Precis")
                cboAccuracy2.Items.Add("Termen de 10 min")
                cboAccuracy2.Items.Add("Termen de 1 oră")
                cboAccuracy2.Items.Add("Termen de 2 ore")
                cboAccuracy2.Items.Add("Necunoscut (AM)")
                cboAccuracy2.Items.Add("Necunoscut (PM)")
                cboAccuracy2.Items.Add("Necunoscut")
                cboAccuracy2.SelectedIndex = 0

                ' Daylight index 0 here is "Nu", and index 1 is "1 oră".
                cboDaylightSavings.Items.Clear()
                cboDaylightSavings.Items.Add("Nu")
                cboDaylightSavings.Items.Add("1 oră")
                cboDaylightSavings.Items.Add("2 oră")
                cboDaylightSavings.SelectedIndex = 0

                cboDaylightSavings2.Items.Clear()
                cboDaylightSavings2.Items.Add("Nu")
                cboDaylightSavings2.Items.Add("1 oră")
                cboDaylightSavings2.Items.Add("2 oră")

            ' Index 0 here is "Tочен", the default exact level.
            Case "bg"
                cboAccuracy.Items.Clear()
                cboAccuracy.Items.Add("Tочен")
                cboAccuracy.Items.Add("Pамките на 10 мину")
                cboAccuracy.Items.Add("Pамките на 1 час")
                cboAccuracy.Items.Add("Pамките на 2 часа")
                cboAccuracy.Items.Add("Неизвестен (AM)")
                cboAccuracy.Items.Add("Неизвестен (PM)")
                cboAccuracy.Items.Add("Неизвестен")
                cboAccuracy.SelectedIndex = 0

                cboAccuracy2.Items.Clear()
                cboAccuracy2.Items.Add("Tочен")
                cboAccuracy2.Items.Add("Pамките на 10 мину")
                cboAccuracy2.Items.Add("Pамките на 1 час")
                cboAccuracy2.Items.Add("Pамките на 2 часа")
                cboAccuracy2.Items.Add("Неизвестен (AM)")
                cboAccuracy2.Items.Add("Неизвестен (PM)")
                cboAccuracy2.Items.Add("Неизвестен")
                cboAccuracy2.SelectedIndex = 0

                ' Daylight index 1 here is "1 час", an offset of one hour.
                cboDaylightSavings.Items.Clear()
                cboDaylightSavings.Items.Add("не")
                cboDaylightSavings.Items.Add("1 час")
                cboDaylightSavings.Items.Add("2 часа")
                cboDaylightSavings.SelectedIndex = 0

                cboDaylightSavings2.Items.Clear()
                cboDaylightSavings2.Items.Add("не")
                cboDaylightSavings2.Items.Add("1 час")
                cboDaylightSavings2.Items.Add("2 2 часа")


            ' Index 2 here is "일시간 이내", the within-one-hour level. This is the last Case in the
            ' accuracy switch.
            Case "kr"
                cboAccuracy.Items.Clear()
                cboAccuracy.Items.Add("정확한")
                cboAccuracy.Items.Add("10 분 안에")
                cboAccuracy.Items.Add("일시간 이내")
                cboAccuracy.Items.Add("2 시간 이내")
                cboAccuracy.Items.Add("알 수없는 (AM)")
                cboAccuracy.Items.Add("알 수없는 (PM)")
                cboAccuracy.Items.Add("알 수없는")
                cboAccuracy.SelectedIndex = 0

                cboAccuracy2.Items.Clear()
                cboAccuracy2.Items.Add("정확한")
                cboAccuracy2.Items.Add("10 분 안에")
                cboAccuracy2.Items.Add("일시간 이내")
                cboAccuracy2.Items.Add("2 시간 이내")
                cboAccuracy2.Items.Add("알 수없는 (AM)")
                cboAccuracy2.Items.Add("알 수없는 (PM)")
                cboAccuracy2.Items.Add("알 수없는")
                cboAccuracy2.SelectedIndex = 0

                ' Here "아니" is index 0 and "2 시간" is index 2.
                cboDaylightSavings.Items.Clear()
                cboDaylightSavings.Items.Add("아니")
                cboDaylightSavings.Items.Add("1 시간")
                cboDaylightSavings.Items.Add("2 시간")
                cboDaylightSavings.SelectedIndex = 0

                cboDaylightSavings2.Items.Clear()
                cboDaylightSavings2.Items.Add("아니")
                cboDaylightSavings2.Items.Add("1 시간")
                cboDaylightSavings2.Items.Add("2 시간")

        End Select
        ' Applies the second chart's daylight default for whichever branch ran. With an unlisted
        ' language code the list is empty at this point, and this assignment raises.
        cboDaylightSavings2.SelectedIndex = 0

        ' Both month lists are cleared before the switch. A call with an unlisted Language
        ' therefore leaves them with no items at all, not with the previous language's months.
        cboBirthMonth.Items.Clear()
        cboBirthMonth2.Items.Clear()
        ' Each branch adds exactly 12 months, January first, to both charts. The month number is
        ' therefore SelectedIndex + 1; for example, index 11 is December. The order of the Case
        ' blocks does not matter, but the order of items within each block does. There is no Case
        ' Else: an unlisted code leaves both month lists empty, and the SelectedIndex = 0 after
        ' End Select raises.
        Select Case Language

            ' Worked example: index 4 is "May", so SelectedIndex 4 gives month 4 + 1 = 5.
            Case "en"
                cboBirthMonth.Items.Add("Jan")
                cboBirthMonth2.Items.Add("Jan")
                cboBirthMonth.Items.Add("Feb")
                cboBirthMonth2.Items.Add("Feb")
                cboBirthMonth.Items.Add("Mar")
                cboBirthMonth2.Items.Add("Mar")
                cboBirthMonth.Items.Add("Apr")
                cboBirthMonth2.Items.Add("Apr")
                cboBirthMonth.Items.Add("May")
                cboBirthMonth2.Items.Add("May")
                cboBirthMonth.Items.Add("Jun")
                cboBirthMonth2.Items.Add("Jun")
                cboBirthMonth.Items.Add("Jul")
                cboBirthMonth2.Items.Add("Jul")
                cboBirthMonth.Items.Add("Aug")
                cboBirthMonth2.Items.Add("Aug")
                cboBirthMonth.Items.Add("Sep")
                cboBirthMonth2.Items.Add("Sep")
                cboBirthMonth.Items.Add("Oct")
                cboBirthMonth2.Items.Add("Oct")
                cboBirthMonth.Items.Add("Nov")
                cboBirthMonth2.Items.Add("Nov")
                cboBirthMonth.Items.Add("Dec")
                cboBirthMonth2.Items.Add("Dec")

            ' Index 9 here is "Okt", month 10.
            Case "de"
                cboBirthMonth.Items.Add("Jan")
                cboBirthMonth2.Items.Add("Jan")
                cboBirthMonth.Items.Add("Feb")
                cboBirthMonth2.Items.Add("Feb")
                cboBirthMonth.Items.Add("Mär")
                cboBirthMonth2.Items.Add("Mär")
                cboBirthMonth.Items.Add("Apr")
                cboBirthMonth2.Items.Add("Apr")
                cboBirthMonth.Items.Add("Mai")
                cboBirthMonth2.Items.Add("Mai")
                cboBirthMonth.Items.Add("Jun")
                cboBirthMonth2.Items.Add("Jun")
                cboBirthMonth.Items.Add("Jul")
                cboBirthMonth2.Items.Add("Jul")
                cboBirthMonth.Items.Add("Aug")
                cboBirthMonth2.Items.Add("Aug")
                cboBirthMonth.Items.Add("Sep")
                cboBirthMonth2.Items.Add("Sep")
                cboBirthMonth.Items.Add("Okt")
                cboBirthMonth2.Items.Add("Okt")
                cboBirthMonth.Items.Add("Nov")
                cboBirthMonth2.Items.Add("Nov")
                cboBirthMonth.Items.Add("Dez")
                cboBirthMonth2.Items.Add("Dez")

            ' Index 7 here is "Aoû", month 8, and index 11 is "Déc", month 12.
            Case "fr"
                cboBirthMonth.Items.Add("Jan")
                cboBirthMonth2.Items.Add("Jan")
                cboBirthMonth.Items.Add("Fév")
                cboBirthMonth2.Items.Add("Fév")
                cboBirthMonth.Items.Add("Mar")
                cboBirthMonth2.Items.Add("Mar")
                cboBirthMonth.Items.Add("Avr")
                cboBirthMonth2.Items.Add("Avr")
                cboBirthMonth.Items.Add("Mai")
                cboBirthMonth2.Items.Add("Mai")
                cboBirthMonth.Items.Add("Jun")
                cboBirthMonth2.Items.Add("Jun")
                cboBirthMonth.Items.Add("Jul")
                cboBirthMonth2.Items.Add("Jul")
                cboBirthMonth.Items.Add("Aoû")
                cboBirthMonth2.Items.Add("Aoû")
                cboBirthMonth.Items.Add("Sep")
                cboBirthMonth2.Items.Add("Sep")
                cboBirthMonth.Items.Add("Oct")
                cboBirthMonth2.Items.Add("Oct")
                cboBirthMonth.Items.Add("Nov")
                cboBirthMonth2.Items.Add("Nov")
                cboBirthMonth.Items.Add("Déc")
                cboBirthMonth2.Items.Add("Déc")

            ' Index 6 here is "Lug", month 7.
            Case "it"
                cboBirthMonth.Items.Add("Genn")
                cboBirthMonth2.Items.Add("Gen")
                cboBirthMonth.Items.Add("Feb")
                cboBirthMonth2.Items.Add("Feb")
                cboBirthMonth.Items.Add("Mar")
                cboBirthMonth2.Items.Add("Mar")
                cboBirthMonth.Items.Add("Apr")
                cboBirthMonth2.Items.Add("Apr")
                cboBirthMonth.Items.Add("Mag")
                cboBirthMonth2.Items.Add("Mag")
                cboBirthMonth.Items.Add("Giu")
                cboBirthMonth2.Items.Add("Giu")
                cboBirthMonth.Items.Add("Lug")
                cboBirthMonth2.Items.Add("Lug")
                cboBirthMonth.Items.Add("Ago")
                cboBirthMonth2.Items.Add("Ago")
                cboBirthMonth.Items.Add("Set")
                cboBirthMonth2.Items.Add("Set")
                cboBirthMonth.Items.Add("Ott")
                cboBirthMonth2.Items.Add("Ott")
                cboBirthMonth.Items.Add("Nov")
                cboBirthMonth2.Items.Add("Nov")
                cboBirthMonth.Items.Add("Dic")
                cboBirthMonth2.Items.Add("Dic")

            ' Index 11 here is "Des", month 12.
            Case "no"
                cboBirthMonth.Items.Add("Jan")
                cboBirthMonth2.Items.Add("Jan")
                cboBirthMonth.Items.Add("Feb")
                cboBirthMonth2.Items.Add("Feb")
                cboBirthMonth.Items.Add("Mar")
                cboBirthMonth2.Items.Add("Mar")
                cboBirthMonth.Items.Add("Apr")
                cboBirthMonth2.Items.Add("Apr")
                cboBirthMonth.Items.Add("May")
                cboBirthMonth2.Items.Add("May")
                cboBirthMonth.Items.Add("Jun")
                cboBirthMonth2.Items.Add("Jun")
                cboBirthMonth.Items.Add("Jul")
                cboBirthMonth2.Items.Add("Jul")
                cboBirthMonth.Items.Add("Aug")
                cboBirthMonth2.Items.Add("Aug")
                cboBirthMonth.Items.Add("Sep")
                cboBirthMonth2.Items.Add("Sep")
                cboBirthMonth.Items.Add("Okt")
                cboBirthMonth2.Items.Add("Okt")
                cboBirthMonth.Items.Add("Nov")
                cboBirthMonth2.Items.Add("Nov")
                cboBirthMonth.Items.Add("Des")
                cboBirthMonth2.Items.Add("Des")

            ' Index 9 here is "Okt", month 10. Each pair is added first chart then second, so both
            ' lists stay aligned after every pair.
            Case "se"
                cboBirthMonth.Items.Add("Jan")
                cboBirthMonth2.Items.Add("Jan")
                cboBirthMonth.Items.Add("Feb")
                cboBirthMonth2.Items.Add("Feb")
                cboBirthMonth.Items.Add("Mar")
                cboBirthMonth2.Items.Add("Mar")
                cboBirthMonth.Items.Add("Apr")
                cboBirthMonth2.Items.Add("Apr")
                cboBirthMonth.Items.Add("May")
                cboBirthMonth2.Items.Add("May")
                cboBirthMonth.Items.Add("Jun")
                cboBirthMonth2.Items.Add("Jun")
                cboBirthMonth.Items.Add("Jul")
                cboBirthMonth2.Items.Add("Jul")
                cboBirthMonth.Items.Add("Aug")
                cboBirthMonth2.Items.Add("Aug")
                cboBirthMonth.Items.Add("Sep")
                cboBirthMonth2.Items.Add("Sep")
                cboBirthMonth.Items.Add("Okt")
                cboBirthMonth2.Items.Add("Okt")
                cboBirthMonth.Items.Add("Nov")
                cboBirthMonth2.Items.Add("Nov")
                cboBirthMonth.Items.Add("Dec")
                cboBirthMonth2.Items.Add("Dec")

            ' Index 1 here is "Hel", month 2.
            Case "fi"
                cboBirthMonth.Items.Add("Tam")
                cboBirthMonth2.Items.Add("Tam")
                cboBirthMonth.Items.Add("Hel")
                cboBirthMonth2.Items.Add("Hel")
                cboBirthMonth.Items.Add("Maa")
                cboBirthMonth2.Items.Add("Maa")
                cboBirthMonth.Items.Add("Huh")
                cboBirthMonth2.Items.Add("Huh")
                cboBirthMonth.Items.Add("Tou")
                cboBirthMonth2.Items.Add("Tou")
                cboBirthMonth.Items.Add("Kes")
                cboBirthMonth2.Items.Add("Kes")
                cboBirthMonth.Items.Add("Hei")
                cboBirthMonth2.Items.Add("Hei")
                cboBirthMonth.Items.Add("Elo")
                cboBirthMonth2.Items.Add("Elo")
                cboBirthMonth.Items.Add("Syy")
                cboBirthMonth2.Items.Add("Syy")
                cboBirthMonth.Items.Add("Loc")
                cboBirthMonth2.Items.Add("Loc")
                cboBirthMonth.Items.Add("Mar")
                cboBirthMonth2.Items.Add("Mar")
                cboBirthMonth.Items.Add("Jou")
                cboBirthMonth2.Items.Add("Jou")

            ' Index 5 here is "Jun", month 6.
            Case "dk"
                cboBirthMonth.Items.Add("Jan")
                cboBirthMonth2.Items.Add("Jan")
                cboBirthMonth.Items.Add("Feb")
                cboBirthMonth2.Items.Add("Feb")
                cboBirthMonth.Items.Add("Mar")
                cboBirthMonth2.Items.Add("Mar")
                cboBirthMonth.Items.Add("Apr")
                cboBirthMonth2.Items.Add("Apr")
                cboBirthMonth.Items.Add("Kan")
                cboBirthMonth2.Items.Add("Kan")
                cboBirthMonth.Items.Add("Jun")
                cboBirthMonth2.Items.Add("Jun")
                cboBirthMonth.Items.Add("Jul")
                cboBirthMonth2.Items.Add("Jul")
                cboBirthMonth.Items.Add("Aug")
                cboBirthMonth2.Items.Add("Aug")
                cboBirthMonth.Items.Add("Sep")
                cboBirthMonth2.Items.Add("Sep")
                cboBirthMonth.Items.Add("Olt")
                cboBirthMonth2.Items.Add("Olt")
                cboBirthMonth.Items.Add("Nov")
                cboBirthMonth2.Items.Add("Nov")
                cboBirthMonth.Items.Add("Dec")
                cboBirthMonth2.Items.Add("Dec")

            ' Index 8 here is "Září", a four-character label for month 9. The length of a label
            ' does not affect its index.
            Case "cz"
                cboBirthMonth.Items.Add("Jan")
                cboBirthMonth2.Items.Add("Jan")
                cboBirthMonth.Items.Add("Úno")
                cboBirthMonth2.Items.Add("Úno")
                cboBirthMonth.Items.Add("Mar")
                cboBirthMonth2.Items.Add("Mar")
                cboBirthMonth.Items.Add("Dub")
                cboBirthMonth2.Items.Add("Dub")
                cboBirthMonth.Items.Add("Kvě")
                cboBirthMonth2.Items.Add("Kvě")
                cboBirthMonth.Items.Add("Čen")
                cboBirthMonth2.Items.Add("Čen")
                cboBirthMonth.Items.Add("Čec")
                cboBirthMonth2.Items.Add("Čec")
                cboBirthMonth.Items.Add("Aug")
                cboBirthMonth2.Items.Add("Aug")
                cboBirthMonth.Items.Add("Září")
                cboBirthMonth2.Items.Add("Září")
                cboBirthMonth.Items.Add("ZZÚ")
                cboBirthMonth2.Items.Add("ZZÚ")
                cboBirthMonth.Items.Add("Lis")
                cboBirthMonth2.Items.Add("Lis")
                cboBirthMonth.Items.Add("Dec")
                cboBirthMonth2.Items.Add("Dec")

            ' Index 2 here is "Maa", month 3.
            Case "nl"
                cboBirthMonth.Items.Add("Jan")
                cboBirthMonth2.Items.Add("Jan")
                cboBirthMonth.Items.Add("Feb")
                cboBirthMonth2.Items.Add("Feb")
                cboBirthMonth.Items.Add("Maa")
                cboBirthMonth2.Items.Add("Maa")
                cboBirthMonth.Items.Add("Apr")
                cboBirthMonth2.Items.Add("Apr")
                cboBirthMonth.Items.Add("Kun")
                cboBirthMonth2.Items.Add("Kun")
                cboBirthMonth.Items.Add("Jun")
                cboBirthMonth2.Items.Add("Jun")
                cboBirthMonth.Items.Add("Jul")
                cboBirthMonth2.Items.Add("Jul")
                cboBirthMonth.Items.Add("Aug")
                cboBirthMonth2.Items.Add("Aug")
                cboBirthMonth.Items.Add("Sep")
                cboBirthMonth2.Items.Add("Sep")
                cboBirthMonth.Items.Add("Okt")
                cboBirthMonth2.Items.Add("Okt")
                cboBirthMonth.Items.Add("Nov")
                cboBirthMonth2.Items.Add("Nov")
                cboBirthMonth.Items.Add("Dec")
                cboBirthMonth2.Items.Add("Dec")

            ' Index 0 here is "янв", month 1, which is the default selection after End Select.
            Case "ru"
                cboBirthMonth.Items.Add("янв")
                cboBirthMonth2.Items.Add("янв")
                cboBirthMonth.Items.Add("фев")
                cboBirthMonth2.Items.Add("фев")
                cboBirthMonth.Items.Add("мар")
                cboBirthMonth2.Items.Add("мар")
                cboBirthMonth.Items.Add("Aпр")
                cboBirthMonth2.Items.Add("Aпр")
                cboBirthMonth.Items.Add("мож")
                cboBirthMonth2.Items.Add("мож")
                cboBirthMonth.Items.Add("июн")
                cboBirthMonth2.Items.Add("июн")
                cboBirthMonth.Items.Add("июл")
                cboBirthMonth2.Items.Add("июл")
                cboBirthMonth.Items.Add("авг")
                cboBirthMonth2.Items.Add("авг")
                cboBirthMonth.Items.Add("сен")
                cboBirthMonth2.Items.Add("сен")
                cboBirthMonth.Items.Add("окт")
                cboBirthMonth2.Items.Add("окт")
                cboBirthMonth.Items.Add("ноя")
                cboBirthMonth2.Items.Add("ноя")
                cboBirthMonth.Items.Add("дек")
                cboBirthMonth2.Items.Add("дек")

            ' Index 3 here is "Abr", month 4.
            Case "pt"
                cboBirthMonth.Items.Add("Jan")
                cboBirthMonth2.Items.Add("Jan")
                cboBirthMonth.Items.Add("Fev")
                cboBirthMonth2.Items.Add("Fev")
                cboBirthMonth.Items.Add("Mar")
                cboBirthMonth2.Items.Add("Mar")
                cboBirthMonth.Items.Add("Abr")
                cboBirthMonth2.Items.Add("Abr")
                cboBirthMonth.Items.Add("Mai")
                cboBirthMonth2.Items.Add("Mai")
                cboBirthMonth.Items.Add("Jun")
                cboBirthMonth2.Items.Add("Jun")
                cboBirthMonth.Items.Add("Jul")
                cboBirthMonth2.Items.Add("Jul")
                cboBirthMonth.Items.Add("Ago")
                cboBirthMonth2.Items.Add("Ago")
                cboBirthMonth.Items.Add("Set")
                cboBirthMonth2.Items.Add("Set")
                cboBirthMonth.Items.Add("Out")
                cboBirthMonth2.Items.Add("Out")
                cboBirthMonth.Items.Add("Nov")
                cboBirthMonth2.Items.Add("Nov")
                cboBirthMonth.Items.Add("Dez")
                cboBirthMonth2.Items.Add("Dez")

            ' Index 0 here is "Ene", month 1.
            Case "es"
                cboBirthMonth.Items.Add("Ene")
                cboBirthMonth2.Items.Add("Ene")
                cboBirthMonth.Items.Add("Feb")
                cboBirthMonth2.Items.Add("Feb")
                cboBirthMonth.Items.Add("Mar")
                cboBirthMonth2.Items.Add("Mar")
                cboBirthMonth.Items.Add("Abr")
                cboBirthMonth2.Items.Add("Abr")
                cboBirthMonth.Items.Add("May")
                cboBirthMonth2.Items.Add("May")
                cboBirthMonth.Items.Add("Jun")
                cboBirthMonth2.Items.Add("Jun")
                cboBirthMonth.Items.Add("Jul")
                cboBirthMonth2.Items.Add("Jul")
                cboBirthMonth.Items.Add("Ago")
                cboBirthMonth2.Items.Add("Ago")
                cboBirthMonth.Items.Add("Sep")
                cboBirthMonth2.Items.Add("Sep")
                cboBirthMonth.Items.Add("Oct")
                cboBirthMonth2.Items.Add("Oct")
                cboBirthMonth.Items.Add("Nov")
                cboBirthMonth2.Items.Add("Nov")
                cboBirthMonth.Items.Add("Dic")
                cboBirthMonth2.Items.Add("Dic")

            ' Index 10 here is "नवंब", month 11.
            Case "hi"
                cboBirthMonth.Items.Add("जनव")
                cboBirthMonth2.Items.Add("जनव")
                cboBirthMonth.Items.Add("फरव")
                cboBirthMonth2.Items.Add("फरव")
                cboBirthMonth.Items.Add("मार्च")
                cboBirthMonth2.Items.Add("मार्च")
                cboBirthMonth.Items.Add("अप्रैल")
                cboBirthMonth2.Items.Add("अप्रैल")
                cboBirthMonth.Items.Add("मई")
                cboBirthMonth2.Items.Add("मई")
                cboBirthMonth.Items.Add("जून")
                cboBirthMonth2.Items.Add("जून")
                cboBirthMonth.Items.Add("जुलाई")
                cboBirthMonth2.Items.Add("जुलाई")
                cboBirthMonth.Items.Add("अगस्त")
                cboBirthMonth2.Items.Add("अगस्त")
                cboBirthMonth.Items.Add("सितंब")
                cboBirthMonth2.Items.Add("सितंब")
                cboBirthMonth.Items.Add("अक्टूब")
                cboBirthMonth2.Items.Add("अक्टूब")
                cboBirthMonth.Items.Add("नवंब")
                cboBirthMonth2.Items.Add("नवंब")
                cboBirthMonth.Items.Add("दिसंब")
                cboBirthMonth2.Items.Add("दिसंब")

            ' Index 7 here is "Ogo", month 8.
            Case "ml"
                cboBirthMonth.Items.Add("Jan")
                cboBirthMonth2.Items.Add("Jan")
                cboBirthMonth.Items.Add("Feb")
                cboBirthMonth2.Items.Add("Feb")
                cboBirthMonth.Items.Add("Mac")
                cboBirthMonth2.Items.Add("Mac")
                cboBirthMonth.Items.Add("Apr")
                cboBirthMonth2.Items.Add("Apr")
                cboBirthMonth.Items.Add("Mei")
                cboBirthMonth2.Items.Add("Mei")
                cboBirthMonth.Items.Add("Jun")
                cboBirthMonth2.Items.Add("Jun")
                cboBirthMonth.Items.Add("Jul")
                cboBirthMonth2.Items.Add("Jul")
                cboBirthMonth.Items.Add("Ogo")
                cboBirthMonth2.Items.Add("Ogo")
                cboBirthMonth.Items.Add("Sep")
                cboBirthMonth2.Items.Add("Sep")
                cboBirthMonth.Items.Add("Okt")
                cboBirthMonth2.Items.Add("Okt")
                cboBirthMonth.Items.Add("Nov")
                cboBirthMonth2.Items.Add("Nov")
                cboBirthMonth.Items.Add("Dis")
                cboBirthMonth2.Items.Add("Dis")

            ' Index 10 here is "十一月", month 11.
            Case "cn"
                cboBirthMonth.Items.Add("一月")
                cboBirthMonth2.Items.Add("一月")
                cboBirthMonth.Items.Add("二月")
                cboBirthMonth2.Items.Add("二月")
                cboBirthMonth.Items.Add("三月")
                cboBirthMonth2.Items.Add("三月")
                cboBirthMonth.Items.Add("四月")
                cboBirthMonth2.Items.Add("四月")
                cboBirthMonth.Items.Add("五月")
                cboBirthMonth2.Items.Add("五月")
                cboBirthMonth.Items.Add("六月")
                cboBirthMonth2.Items.Add("六月")
                cboBirthMonth.Items.Add("七月")
                cboBirthMonth2.Items.Add("七月")
                cboBirthMonth.Items.Add("八月")
                cboBirthMonth2.Items.Add("八月")
                cboBirthMonth.Items.Add("九月")
                cboBirthMonth2.Items.Add("九月")
                cboBirthMonth.Items.Add("十月")
                cboBirthMonth2.Items.Add("十月")
                cboBirthMonth.Items.Add("十一月")
                cboBirthMonth2.Items.Add("十一月")
                cboBirthMonth.Items.Add("十二月")
                cboBirthMonth2.Items.Add("十二月")

            ' Each label here carries its month number, from "1月" to "12月", and sits at that
            ' number minus one. For example, "12月" is at index 11.
            Case "jp"
                cboBirthMonth.Items.Add("1月")
                cboBirthMonth2.Items.Add("1月")
                cboBirthMonth.Items.Add("2月")
                cboBirthMonth2.Items.Add("2月")
                cboBirthMonth.Items.Add("3月")
                cboBirthMonth2.Items.Add("3月")
                cboBirthMonth.Items.Add("4月")
                cboBirthMonth2.Items.Add("4月")
                cboBirthMonth.Items.Add("5月")
                cboBirthMonth2.Items.Add("5月")
                cboBirthMonth.Items.Add("6月")
                cboBirthMonth2.Items.Add("6月")
                cboBirthMonth.Items.Add("7月")
                cboBirthMonth2.Items.Add("7月")
                cboBirthMonth.Items.Add("8月")
                cboBirthMonth2.Items.Add("8月")
                cboBirthMonth.Items.Add("9月")
                cboBirthMonth2.Items.Add("9月")
                cboBirthMonth.Items.Add("10月")
                cboBirthMonth2.Items.Add("10月")
                cboBirthMonth.Items.Add("11月")
                cboBirthMonth2.Items.Add("11月")
                cboBirthMonth.Items.Add("12月")
                cboBirthMonth2.Items.Add("12月")

            ' Index 5 here is "Ιούν", month 6.
            Case "gr"
                cboBirthMonth.Items.Add("Ιαν")
                cboBirthMonth2.Items.Add("Ιαν")
                cboBirthMonth.Items.Add("Φεβ")
                cboBirthMonth2.Items.Add("Φεβ")
                cboBirthMonth.Items.Add("Μάρ")
                cboBirthMonth2.Items.Add("Μάρ")
                cboBirthMonth.Items.Add("Απρ")
                cboBirthMonth2.Items.Add("Απρ")
                cboBirthMonth.Items.Add("Μάι")
                cboBirthMonth2.Items.Add("Μάι")
                cboBirthMonth.Items.Add("Ιούν")
                cboBirthMonth2.Items.Add("Ιούν")
                cboBirthMonth.Items.Add("Ιούλ")
                cboBirthMonth2.Items.Add("Ιούλ")
                cboBirthMonth.Items.Add("Αύγ")
                cboBirthMonth2.Items.Add("Αύγ")
                cboBirthMonth.Items.Add("Σεπ")
                cboBirthMonth2.Items.Add("Σεπ")
                cboBirthMonth.Items.Add("Οκτ")
                cboBirthMonth2.Items.Add("Οκτ")
                cboBirthMonth.Items.Add("Νοέ")
                cboBirthMonth2.Items.Add("Νοέ")
                cboBirthMonth.Items.Add("Δεκ")
                cboBirthMonth2.Items.Add("Δεκ")

            ' Index 8 here is "سبت", month 9.
            Case "ar"
                cboBirthMonth.Items.Add("ينا")
                cboBirthMonth2.Items.Add("ينا")
                cboBirthMonth.Items.Add("فبر")
                cboBirthMonth2.Items.Add("فبر")
                cboBirthMonth.Items.Add("مسي")
                cboBirthMonth2.Items.Add("مسي")
                cboBirthMonth.Items.Add("أبر")
                cboBirthMonth2.Items.Add("أبر")
                cboBirthMonth.Items.Add("قد")
                cboBirthMonth2.Items.Add("قد")
                cboBirthMonth.Items.Add("حزي")
                cboBirthMonth2.Items.Add("حزي")
                cboBirthMonth.Items.Add("يول")
                cboBirthMonth2.Items.Add("يول")
                cboBirthMonth.Items.Add("أغس")
                cboBirthMonth2.Items.Add("أغس")
                cboBirthMonth.Items.Add("سبت")
                cboBirthMonth2.Items.Add("سبت")
                cboBirthMonth.Items.Add("أكت")
                cboBirthMonth2.Items.Add("أكت")
                cboBirthMonth.Items.Add("شري")
                cboBirthMonth2.Items.Add("شري")
                cboBirthMonth.Items.Add("ديس")
                cboBirthMonth2.Items.Add("ديس")

            ' Index 11 here is "دسم", month 12.
            Case "ur"
                cboBirthMonth.Items.Add("جنو")
                cboBirthMonth2.Items.Add("جنو")
                cboBirthMonth.Items.Add("فر")
                cboBirthMonth2.Items.Add("فر")
                cboBirthMonth.Items.Add("مار")
                cboBirthMonth2.Items.Add("مار")
                cboBirthMonth.Items.Add("اپر")
                cboBirthMonth2.Items.Add("اپر")
                cboBirthMonth.Items.Add("مئی")
                cboBirthMonth2.Items.Add("مئی")
                cboBirthMonth.Items.Add("جون")
                cboBirthMonth2.Items.Add("جون")
                cboBirthMonth.Items.Add("جول")
                cboBirthMonth2.Items.Add("جول")
                cboBirthMonth.Items.Add("اگس")
                cboBirthMonth2.Items.Add("اگس")
                cboBirthMonth.Items.Add("ستم")
                cboBirthMonth2.Items.Add("ستم")
                cboBirthMonth.Items.Add("اکت")
                cboBirthMonth2.Items.Add("اکت")
                cboBirthMonth.Items.Add("نوم")
                cboBirthMonth2.Items.Add("نوم")
                cboBirthMonth.Items.Add("دسم")
                cboBirthMonth2.Items.Add("دسم")

            ' Index 2 here is "মার্চ", month 3.
            Case "bn"
                cboBirthMonth.Items.Add("জানুয়া")
                cboBirthMonth2.Items.Add("জানুয়া")
                cboBirthMonth.Items.Add("ফেব্রুয়া")
                cboBirthMonth2.Items.Add("ফেব্রুয়া")
                cboBirthMonth.Items.Add("মার্চ")
                cboBirthMonth2.Items.Add("মার্চ")
                cboBirthMonth.Items.Add("এপ্রিল")
                cboBirthMonth2.Items.Add("এপ্রিল")
                cboBirthMonth.Items.Add("মে")
                cboBirthMonth2.Items.Add("মে")
                cboBirthMonth.Items.Add("জুন")
                cboBirthMonth2.Items.Add("জুন")
                cboBirthMonth.Items.Add("জুলাই")
                cboBirthMonth2.Items.Add("জুলাই")
                cboBirthMonth.Items.Add("আগষ্ট")
                cboBirthMonth2.Items.Add("আগষ্ট")
                cboBirthMonth.Items.Add("সেপ্টেম্ব")
                cboBirthMonth2.Items.Add("সেপ্টেম্ব")
                cboBirthMonth.Items.Add("অক্টোব")
                cboBirthMonth2.Items.Add("অক্টোব")
                cboBirthMonth.Items.Add("নভেম্ব")
                cboBirthMonth2.Items.Add("নভেম্ব")
                cboBirthMonth.Items.Add("ডিসেম্ব")
                cboBirthMonth2.Items.Add("ডিসেম্ব")

            ' Index 9 here is "Paź", month 10.
            Case "pl"
                cboBirthMonth.Items.Add("Sty")
                cboBirthMonth2.Items.Add("Sty")
                cboBirthMonth.Items.Add("Lut")
                cboBirthMonth2.Items.Add("Lut")
                cboBirthMonth.Items.Add("Mar")
                cboBirthMonth2.Items.Add("Mar")
                cboBirthMonth.Items.Add("Kwi")
                cboBirthMonth2.Items.Add("Kwi")
                cboBirthMonth.Items.Add("Maj")
                cboBirthMonth2.Items.Add("Maj")
                cboBirthMonth.Items.Add("Cze")
                cboBirthMonth2.Items.Add("Cze")
                cboBirthMonth.Items.Add("Lip")
                cboBirthMonth2.Items.Add("Lip")
                cboBirthMonth.Items.Add("Sie")
                cboBirthMonth2.Items.Add("Sie")
                cboBirthMonth.Items.Add("Wrz")
                cboBirthMonth2.Items.Add("Wrz")
                cboBirthMonth.Items.Add("Paź")
                cboBirthMonth2.Items.Add("Paź")
                cboBirthMonth.Items.Add("Lis")
                cboBirthMonth2.Items.Add("Lis")
                cboBirthMonth.Items.Add("Gru")
                cboBirthMonth2.Items.Add("Gru")

            ' Index 3 here is "ápr", month 4.
            Case "hu"
                cboBirthMonth.Items.Add("Jan")
                cboBirthMonth2.Items.Add("Jan")
                cboBirthMonth.Items.Add("Feb")
                cboBirthMonth2.Items.Add("Feb")
                cboBirthMonth.Items.Add("Már")
                cboBirthMonth2.Items.Add("Már")
                cboBirthMonth.Items.Add("ápr")
                cboBirthMonth2.Items.Add("ápr")
                cboBirthMonth.Items.Add("Máj")
                cboBirthMonth2.Items.Add("Máj")
                cboBirthMonth.Items.Add("Jún")
                cboBirthMonth2.Items.Add("Jún")
                cboBirthMonth.Items.Add("Júl")
                cboBirthMonth2.Items.Add("Júl")
                cboBirthMonth.Items.Add("Aug")
                cboBirthMonth2.Items.Add("Aug")
                cboBirthMonth.Items.Add("Sze")
                cboBirthMonth2.Items.Add("Sze")
                cboBirthMonth.Items.Add("Okt")
                cboBirthMonth2.Items.Add("Okt")
                cboBirthMonth.Items.Add("Nov")
                cboBirthMonth2.Items.Add("Nov")
                cboBirthMonth.Items.Add("Dec")
                cboBirthMonth2.Items.Add("Dec")

            ' Index 10 here is "Noi", month 11.
            Case "ro"
                cboBirthMonth.Items.Add("Ian")
                cboBirthMonth2.Items.Add("Ian")
                cboBirthMonth.Items.Add("Feb")
                cboBirthMonth2.Items.Add("Feb")
                cboBirthMonth.Items.Add("Mar")
                cboBirthMonth2.Items.Add("Mar")
                cboBirthMonth.Items.Add("Apr")
                cboBirthMonth2.Items.Add("Apr")
                cboBirthMonth.Items.Add("Mai")
                cboBirthMonth2.Items.Add("Mai")
                cboBirthMonth.Items.Add("Iun")
                cboBirthMonth2.Items.Add("Iun")
                cboBirthMonth.Items.Add("Iul")
                cboBirthMonth2.Items.Add("Iul")
                cboBirthMonth.Items.Add("Aug")
                cboBirthMonth2.Items.Add("Aug")
                cboBirthMonth.Items.Add("Sep")
                cboBirthMonth2.Items.Add("Sep")
                cboBirthMonth.Items.Add("Oct")
                cboBirthMonth2.Items.Add("Oct")
                cboBirthMonth.Items.Add("Noi")
                cboBirthMonth2.Items.Add("Noi")
                cboBirthMonth.Items.Add("Dec")
                cboBirthMonth2.Items.Add("Dec")

            ' Index 6 here is "юли", month 7.
            Case "bg"
                cboBirthMonth.Items.Add("яну")
                cboBirthMonth2.Items.Add("яну")
                cboBirthMonth.Items.Add("фев")
                cboBirthMonth2.Items.Add("фев")
                cboBirthMonth.Items.Add("мар")
                cboBirthMonth2.Items.Add("мар")
                cboBirthMonth.Items.Add("Aпр")
                cboBirthMonth2.Items.Add("Aпр")
                cboBirthMonth.Items.Add("май")
                cboBirthMonth2.Items.Add("май")
                cboBirthMonth.Items.Add("юни")
                cboBirthMonth2.Items.Add("юни")
                cboBirthMonth.Items.Add("юли")
                cboBirthMonth2.Items.Add("юли")
                cboBirthMonth.Items.Add("Aвг")
                cboBirthMonth2.Items.Add("Aвг")
                cboBirthMonth.Items.Add("Cеп")
                cboBirthMonth2.Items.Add("Cеп")
                cboBirthMonth.Items.Add("Oкт")
                cboBirthMonth2.Items.Add("Oкт")
                cboBirthMonth.Items.Add("Hое")
                cboBirthMonth2.Items.Add("Hое")
                cboBirthMonth.Items.Add("дек")
                cboBirthMonth2.Items.Add("дек")


            ' As in the "jp" branch, each label carries its month number, so "10월" sits at index
            ' 9.
            Case "kr"
                cboBirthMonth.Items.Add("1월")
                cboBirthMonth2.Items.Add("1월")
                cboBirthMonth.Items.Add("2월")
                cboBirthMonth2.Items.Add("2월")
                cboBirthMonth.Items.Add("3월")
                cboBirthMonth2.Items.Add("3월")
                cboBirthMonth.Items.Add("4월")
                cboBirthMonth2.Items.Add("4월")
                cboBirthMonth.Items.Add("5월")
                cboBirthMonth2.Items.Add("5월")
                cboBirthMonth.Items.Add("6월")
                cboBirthMonth2.Items.Add("6월")
                cboBirthMonth.Items.Add("7월")
                cboBirthMonth2.Items.Add("7월")
                cboBirthMonth.Items.Add("8월")
                cboBirthMonth2.Items.Add("8월")
                cboBirthMonth.Items.Add("9월")
                cboBirthMonth2.Items.Add("9월")
                cboBirthMonth.Items.Add("10월")
                cboBirthMonth2.Items.Add("10월")
                cboBirthMonth.Items.Add("11월")
                cboBirthMonth2.Items.Add("11월")
                cboBirthMonth.Items.Add("12월")
                cboBirthMonth2.Items.Add("12월")

        End Select
        ' Both charts start on January.
        cboBirthMonth.SelectedIndex = 0
        ' Index 0 is the first month in every branch, so both charts default to month 1.
        cboBirthMonth2.SelectedIndex = 0

        ' The day lists are filled apart from the month lists, so choosing a different month later
        ' does not change how many days are offered.
        cboBirthDay.Items.Clear()
        cboBirthDay2.Items.Clear()
        ' Days 1 to 31 are added as Int16 values, not strings. SelectedItem is therefore a number
        ' here, while the hour and minute lists hold text. The index is day - 1, so index 0 is the
        ' 1st. All 31 days are offered whatever month is chosen.
        For i = 1 To 31
            ' Example: on the last pass, i = 31 is added at index 30. So day = SelectedIndex + 1,
            ' and SelectedItem is the Int16 value 31.
            cboBirthDay.Items.Add(i)
            cboBirthDay2.Items.Add(i)
        Next
        ' With January and the 1960 year default below, both charts start on 1 January 1960.
        cboBirthDay.SelectedIndex = 0
        cboBirthDay2.SelectedIndex = 0

        ' Only the two birth-year lists are cleared. cboProgressedYear is never cleared here,
        ' which is why the Count test in the loop guards what is added to it.
        cboBirthYear.Items.Clear()
        cboBirthYear2.Items.Clear()
        ' One loop fills two ranges. The progressed-year list gets every i from 1 to 131, which is
        ' 1920 to 2050. The birth-year lists get only i < 116, which is 1920 to 2034. The year is
        ' 1919 + i, and its list index is i - 1.
        For i = 1 To 131
            ' Example for the progressed list: on a first call Count is 0, so i = 1 adds "1920"
            ' and Count becomes 1. Each later i stays one ahead of Count, giving 131 entries. If
            ' the list already held 50 items, i = 1 to 50 add nothing and i = 51 to 131 append
            ' "1970" to "2050".
            If i < 116 Then
                ' Example: i = 1 adds "1920" at index 0. The last pass that meets the i < 116 test
                ' is i = 115, which adds "2034" at index 114.
                cboBirthYear.Items.Add(Trim(Str(1919 + i)))
                cboBirthYear2.Items.Add(Trim(Str(1919 + i)))
            End If
            ' A later call keeps the progressed-year list as it is, with its selection.
            If i > cboProgressedYear.Items.Count Then cboProgressedYear.Items.Add(Trim(Str(1919 + i)))
        Next
        ' Index 40 is 1919 + 41, so both charts start at 1960.
        cboBirthYear.SelectedIndex = 40
        ' Index 40 needs at least 41 items. The birth-year lists hold 115 after the loop, so the
        ' assignment is in range.
        cboBirthYear2.SelectedIndex = 40

        ' Cleared first, so each call leaves exactly two items in each list, whatever Language is.
        cboBirthEastWest.Items.Clear()
        cboBirthEastWest2.Items.Clear()
        ' Index 0 is East and index 1 is West in every branch. Unlike the accuracy and month
        ' switches, this one has a Case Else that falls back to English, so an unknown language
        ' still fills these lists.
        Select Case Language
            Case "en"
                ' Each label goes to both charts in turn, first chart then second, so both lists
                ' grow in step and their indexes always match.
                cboBirthEastWest.Items.Add("East")
                cboBirthEastWest2.Items.Add("East")
                cboBirthEastWest.Items.Add("West")
                cboBirthEastWest2.Items.Add("West")

            ' Index 0 here is "Osten" and index 1 is "West".
            Case "de"
                cboBirthEastWest.Items.Add("Osten")
                cboBirthEastWest2.Items.Add("Osten")
                cboBirthEastWest.Items.Add("West")
                cboBirthEastWest2.Items.Add("West")

            Case "fr"
                cboBirthEastWest.Items.Add("Est")
                cboBirthEastWest2.Items.Add("Est")
                cboBirthEastWest.Items.Add("l'Ouest")
                cboBirthEastWest2.Items.Add("l'Ouest")

            Case "nl"
                cboBirthEastWest.Items.Add("Oost")
                cboBirthEastWest2.Items.Add("Oost")
                cboBirthEastWest.Items.Add("West")
                cboBirthEastWest2.Items.Add("West")

            Case "it"
                cboBirthEastWest.Items.Add("Est")
                cboBirthEastWest2.Items.Add("Est")
                cboBirthEastWest.Items.Add("Ovest")
                cboBirthEastWest2.Items.Add("Ovest")

            Case "no"
                cboBirthEastWest.Items.Add("Øst")
                cboBirthEastWest2.Items.Add("Øst")
                cboBirthEastWest.Items.Add("Vest")
                cboBirthEastWest2.Items.Add("Vest")

            Case "se"
                cboBirthEastWest.Items.Add("Øst")
                cboBirthEastWest2.Items.Add("Øst")
                cboBirthEastWest.Items.Add("Väst")
                cboBirthEastWest2.Items.Add("Väst")

            Case "fi"
                cboBirthEastWest.Items.Add("Itään")
                cboBirthEastWest2.Items.Add("Itään")
                cboBirthEastWest.Items.Add("Länsi")
                cboBirthEastWest2.Items.Add("Länsi")

            Case "dk"
                cboBirthEastWest.Items.Add("Øst")
                cboBirthEastWest2.Items.Add("Øst")
                cboBirthEastWest.Items.Add("Vesten")
                cboBirthEastWest2.Items.Add("Vestent")

            Case "cz"
                cboBirthEastWest.Items.Add("Východ")
                cboBirthEastWest2.Items.Add("Východ")
                cboBirthEastWest.Items.Add("Západ")
                cboBirthEastWest2.Items.Add("Západ")

            ' Index 0 here is "Восток" and index 1 is "Запад".
            Case "ru"
                cboBirthEastWest.Items.Add("Восток")
                cboBirthEastWest2.Items.Add("Восток")
                cboBirthEastWest.Items.Add("Запад")
                cboBirthEastWest2.Items.Add("Запад")

            Case "pt"
                cboBirthEastWest.Items.Add("Leste")
                cboBirthEastWest2.Items.Add("Leste")
                cboBirthEastWest.Items.Add("Oeste")
                cboBirthEastWest2.Items.Add("Oeste")

            Case "es"
                cboBirthEastWest.Items.Add("Est")
                cboBirthEastWest2.Items.Add("Est")
                cboBirthEastWest.Items.Add("Ouest")
                cboBirthEastWest2.Items.Add("Ouest")

            Case "hi"
                cboBirthEastWest.Items.Add("पूर्व")
                cboBirthEastWest2.Items.Add("पूर्व")
                cboBirthEastWest.Items.Add("पश्चिम")
                cboBirthEastWest2.Items.Add("पश्चिम")

            Case "ml"
                cboBirthEastWest.Items.Add("Timur")
                cboBirthEastWest2.Items.Add("Timur")
                cboBirthEastWest.Items.Add("West")
                cboBirthEastWest2.Items.Add("West")

            ' Index 0 here is "东" and index 1 is "西", each a single-character label.
            Case "cn"
                cboBirthEastWest.Items.Add("东")
                cboBirthEastWest2.Items.Add("东")
                cboBirthEastWest.Items.Add("西")
                cboBirthEastWest2.Items.Add("西")

            Case "jp"
                cboBirthEastWest.Items.Add("東")
                cboBirthEastWest2.Items.Add("東")
                cboBirthEastWest.Items.Add("西")
                cboBirthEastWest2.Items.Add("西")

            Case "gr"
                cboBirthEastWest.Items.Add("Ανατολή")
                cboBirthEastWest2.Items.Add("Ανατολή")
                cboBirthEastWest.Items.Add("Δύση")
                cboBirthEastWest2.Items.Add("Δύση")

            Case "ar"
                cboBirthEastWest.Items.Add("الشرق")
                cboBirthEastWest2.Items.Add("الشرق")
                cboBirthEastWest.Items.Add("الغرب")
                cboBirthEastWest2.Items.Add("الغرب")

            Case "ur"
                cboBirthEastWest.Items.Add("مشرق")
                cboBirthEastWest2.Items.Add("مشرق")
                cboBirthEastWest.Items.Add("مغرب")
                cboBirthEastWest2.Items.Add("مغرب")

            Case "bn"
                cboBirthEastWest.Items.Add("ইস্ট")
                cboBirthEastWest2.Items.Add("ইস্ট")
                cboBirthEastWest.Items.Add("পশ্চিম")
                cboBirthEastWest2.Items.Add("পশ্চিম")

            Case "pl"
                cboBirthEastWest.Items.Add("Wschód")
                cboBirthEastWest2.Items.Add("Wschód")
                cboBirthEastWest.Items.Add("Zachód")
                cboBirthEastWest2.Items.Add("Zachód")

            Case "hu"
                cboBirthEastWest.Items.Add("Kelet")
                cboBirthEastWest2.Items.Add("Kelet")
                cboBirthEastWest.Items.Add("Nyugat")
                cboBirthEastWest2.Items.Add("Nyugat")

            Case "ro"
                cboBirthEastWest.Items.Add("Est")
                cboBirthEastWest2.Items.Add("Est")
                cboBirthEastWest.Items.Add("Vest")
                cboBirthEastWest2.Items.Add("Vest")

            Case "bg"
                cboBirthEastWest.Items.Add("изток")
                cboBirthEastWest2.Items.Add("изток")
                cboBirthEastWest.Items.Add("запад")
                cboBirthEastWest2.Items.Add("запад")


            ' This is the last listed code before Case Else.
            Case "kr"
                cboBirthEastWest.Items.Add("동쪽")
                cboBirthEastWest2.Items.Add("동쪽")
                cboBirthEastWest.Items.Add("서쪽")
                cboBirthEastWest2.Items.Add("서쪽")

            ' Any language code not listed above, including ones the earlier switches did not
            ' handle, gets the English labels here.
            Case Else
                ' The same two labels as the "en" branch, added in the same order, so index 1 is
                ' "West" here too.
                cboBirthEastWest.Items.Add("East")
                cboBirthEastWest2.Items.Add("East")
                cboBirthEastWest.Items.Add("West")
                cboBirthEastWest2.Items.Add("West")

        End Select
        ' Both charts default to index 1, which is West.
        cboBirthEastWest.SelectedIndex = 1
        ' Index 1 exists in every branch, Case Else included, so this assignment is always in
        ' range once the switch has run.
        cboBirthEastWest2.SelectedIndex = 1

        ' Cleared before filling, so a repeat call leaves 180 items, not 360.
        cboBirthLongitudeDegrees.Items.Clear()
        cboBirthLongitudeDegrees2.Items.Clear()
        ' Adds whole degrees 0 to 179 as Int16 values, so the index equals the degree.
        For i = 0 To 179
            ' Because i is Int16, the items are numbers rather than text. Index 179 holds 179, the
            ' largest whole degree offered.
            cboBirthLongitudeDegrees.Items.Add(i)
            cboBirthLongitudeDegrees2.Items.Add(i)
        Next
        ' Index 30 is 30 degrees. Together with the West default, both charts start at 30 degrees
        ' West.
        cboBirthLongitudeDegrees.SelectedIndex = 30
        ' Both charts get the same 30-degree default. With 180 items, any index from 0 to 179 is
        ' valid.
        cboBirthLongitudeDegrees2.SelectedIndex = 30

        ' Cleared first, as the degree lists are.
        cboBirthLongitudeMinutes.Items.Clear()
        cboBirthLongitudeMinutes2.Items.Clear()
        ' Adds 100 entries, "00" to "99", zero-padded below 10 in the same way as the birth-time
        ' minutes. The index equals the numeric value.
        For i = 0 To 99
            If i < 10 Then
                ' Example: i = 7 adds "07" at index 7 to each list.
                cboBirthLongitudeMinutes.Items.Add("0" + Trim(Str(i)))
                cboBirthLongitudeMinutes2.Items.Add("0" + Trim(Str(i)))
            Else
                ' Inside this Else, the second chart's list is filled before the first chart's.
                ' Both lists still receive identical items at identical indexes.
                cboBirthLongitudeMinutes2.Items.Add(Trim(Str(i)))
                ' Example: i = 99 adds "99" at index 99, the last entry.
                cboBirthLongitudeMinutes.Items.Add(Trim(Str(i)))
            End If
        Next
        ' The minute part of both birth longitudes starts at "00".
        cboBirthLongitudeMinutes.SelectedIndex = 0
        cboBirthLongitudeMinutes2.SelectedIndex = 0

        ' The current-location lists are filled apart from the birth ones, so each keeps its own
        ' selection.
        cboCurrentLongitudeDegrees.Items.Clear()
        cboCurrentLongitudeDegrees2.Items.Clear()
        ' Same 0 to 179 degree range as the birth longitude, with the same index-equals-degree
        ' rule.
        For i = 0 To 179
            ' The items are Int16 values, as in the birth degree lists, so SelectedItem is a
            ' number here too.
            cboCurrentLongitudeDegrees.Items.Add(i)
            cboCurrentLongitudeDegrees2.Items.Add(i)
        Next
        ' Index 30 is 30 degrees, the same start as the birth longitude.
        cboCurrentLongitudeDegrees.SelectedIndex = 30
        cboCurrentLongitudeDegrees2.SelectedIndex = 30

        cboCurrentLongitudeMinutes.Items.Clear()
        cboCurrentLongitudeMinutes2.Items.Clear()
        ' Same "00" to "99" range and padding as the birth longitude minutes.
        For i = 0 To 99
            If i < 10 Then
                ' Example: i = 3 adds "03" at index 3.
                cboCurrentLongitudeMinutes.Items.Add("0" + Trim(Str(i)))
                cboCurrentLongitudeMinutes2.Items.Add("0" + Trim(Str(i)))
            Else
                ' Example: i = 60 adds "60" at index 60, since these lists run to 99 and not 59.
                cboCurrentLongitudeMinutes.Items.Add(Trim(Str(i)))
                cboCurrentLongitudeMinutes2.Items.Add(Trim(Str(i)))
            End If
        Next
        ' Both current longitudes start at minute "00", so with the degree default the current
        ' position reads 30 degrees 00.
        cboCurrentLongitudeMinutes.SelectedIndex = 0
        cboCurrentLongitudeMinutes2.SelectedIndex = 0

        ' Cleared first, so a rebuild in a new language leaves exactly two labels in each list.
        cboCurrentEastWest.Items.Clear()
        cboCurrentEastWest2.Items.Clear()
        ' Same layout as the birth east/west switch: index 0 is East, index 1 is West, and Case
        ' Else falls back to English.
        Select Case Language
            ' Index 0 here is "East" and index 1 is "West", the same text the Case Else branch
            ' uses.
            Case "en"
                cboCurrentEastWest.Items.Add("East")
                cboCurrentEastWest2.Items.Add("East")
                cboCurrentEastWest.Items.Add("West")
                cboCurrentEastWest2.Items.Add("West")

            Case "de"
                cboCurrentEastWest.Items.Add("Osten")
                cboCurrentEastWest2.Items.Add("Osten")
                cboCurrentEastWest.Items.Add("West")
                cboCurrentEastWest2.Items.Add("West")

            Case "nl"
                cboCurrentEastWest.Items.Add("Oosten")
                cboCurrentEastWest2.Items.Add("Oosten")
                cboCurrentEastWest.Items.Add("West")
                cboCurrentEastWest2.Items.Add("West")

            Case "it"
                cboCurrentEastWest.Items.Add("Est")
                cboCurrentEastWest2.Items.Add("Est")
                cboCurrentEastWest.Items.Add("Ovest")
                cboCurrentEastWest2.Items.Add("Ovest")

            Case "fr"
                cboCurrentEastWest.Items.Add("Est")
                cboCurrentEastWest2.Items.Add("Est")
                cboCurrentEastWest.Items.Add("l'Ouest")
                cboCurrentEastWest2.Items.Add("l'Ouest")

            Case "no"
                cboCurrentEastWest.Items.Add("Øst")
                cboCurrentEastWest2.Items.Add("Øst")
                cboCurrentEastWest.Items.Add("Vest")
                cboCurrentEastWest2.Items.Add("Vest")

            Case "se"
                cboCurrentEastWest.Items.Add("Øst")
                cboCurrentEastWest2.Items.Add("Øst")
                cboCurrentEastWest.Items.Add("Väst")
                cboCurrentEastWest2.Items.Add("Väst")

            Case "fi"
                cboCurrentEastWest.Items.Add("Itään")
                cboCurrentEastWest2.Items.Add("Itään")
                cboCurrentEastWest.Items.Add("Länsi")
                cboCurrentEastWest2.Items.Add("Länsi")

            Case "dk"
                cboCurrentEastWest.Items.Add("Øst")
                cboCurrentEastWest2.Items.Add("Øst")
                cboCurrentEastWest.Items.Add("Vesten")
                cboCurrentEastWest2.Items.Add("Vestent")

            Case "cz"
                cboCurrentEastWest.Items.Add("Východ")
                cboCurrentEastWest2.Items.Add("Východ")
                cboCurrentEastWest.Items.Add("Západ")
                cboCurrentEastWest2.Items.Add("Západ")

            Case "ru"
                cboCurrentEastWest.Items.Add("восток")
                cboCurrentEastWest2.Items.Add("восток")
                cboCurrentEastWest.Items.Add("Запад")
                cboCurrentEastWest2.Items.Add("Запад")

            Case "pt"
                cboCurrentEastWest.Items.Add("Leste")
                cboCurrentEastWest2.Items.Add("Leste")
                cboCurrentEastWest.Items.Add("Oeste")
                cboCurrentEastWest2.Items.Add("Oeste")

            Case "es"
                cboCurrentEastWest.Items.Add("Est")
                cboCurrentEastWest2.Items.Add("Est")
                cboCurrentEastWest.Items.Add("Ouest")
                cboCurrentEastWest2.Items.Add("Ouest")

            Case "hi"
                cboCurrentEastWest.Items.Add("पूर्व")
                cboCurrentEastWest2.Items.Add("पूर्व")
                cboCurrentEastWest.Items.Add("पश्चिम")
                cboCurrentEastWest2.Items.Add("पश्चिम")

            Case "ml"
                cboCurrentEastWest.Items.Add("Timur")
                cboCurrentEastWest2.Items.Add("Timur")
                cboCurrentEastWest.Items.Add("West")
                cboCurrentEastWest2.Items.Add("West")

            Case "cn"
                cboCurrentEastWest.Items.Add("东")
                cboCurrentEastWest2.Items.Add("东")
                cboCurrentEastWest.Items.Add("西")
                cboCurrentEastWest2.Items.Add("西")

            Case "jp"
                cboCurrentEastWest.Items.Add("東")
                cboCurrentEastWest2.Items.Add("東")
                cboCurrentEastWest.Items.Add("西")
                cboCurrentEastWest2.Items.Add("西")

            Case "gr"
                cboCurrentEastWest.Items.Add("Ανατολή")
                cboCurrentEastWest2.Items.Add("Ανατολή")
                cboCurrentEastWest.Items.Add("Δύση")
                cboCurrentEastWest2.Items.Add("Δύση")

            Case "ar"
                cboCurrentEastWest.Items.Add("الشرق")
                cboCurrentEastWest2.Items.Add("الشرق")
                cboCurrentEastWest.Items.Add("الغرب")
                cboCurrentEastWest2.Items.Add("الغرب")

            Case "ur"
                cboCurrentEastWest.Items.Add("مشرق")
                cboCurrentEastWest2.Items.Add("مشرق")
                cboCurrentEastWest.Items.Add("مغرب")
                cboCurrentEastWest2.Items.Add("مغرب")

            Case "bn"
                cboCurrentEastWest.Items.Add("ইস্ট")
                cboCurrentEastWest2.Items.Add("ইস্ট")
                cboCurrentEastWest.Items.Add("পশ্চিম")
                cboCurrentEastWest2.Items.Add("পশ্চিম")

            Case "pl"
                cboCurrentEastWest.Items.Add("Wschód")
                cboCurrentEastWest2.Items.Add("Wschód")
                cboCurrentEastWest.Items.Add("Zachód")
                cboCurrentEastWest2.Items.Add("Zachód")

            Case "hu"
                cboCurrentEastWest.Items.Add("Kelet")
                cboCurrentEastWest2.Items.Add("Kelet")
                cboCurrentEastWest.Items.Add("Nyugat")
                cboCurrentEastWest2.Items.Add("Nyugat")

            Case "ro"
                cboCurrentEastWest.Items.Add("Est")
                cboCurrentEastWest2.Items.Add("Est")
                cboCurrentEastWest.Items.Add("Vest")
                cboCurrentEastWest2.Items.Add("Vest")

            Case "bg"
                cboCurrentEastWest.Items.Add("изток")
                cboCurrentEastWest2.Items.Add("изток")
                cboCurrentEastWest.Items.Add("запад")
                cboCurrentEastWest2.Items.Add("запад")


            Case "kr"
                cboCurrentEastWest.Items.Add("동쪽")
                cboCurrentEastWest2.Items.Add("동쪽")
                cboCurrentEastWest.Items.Add("서쪽")
                cboCurrentEastWest2.Items.Add("서쪽")

            Case Else
                ' Case Else adds the same two English labels in the same order, so index 1 is
                ' "West" in this branch too.
                cboCurrentEastWest.Items.Add("East")
                cboCurrentEastWest2.Items.Add("East")
                cboCurrentEastWest.Items.Add("West")
                cboCurrentEastWest2.Items.Add("West")

        End Select
        ' Current location also defaults to West. With a degree index of 30, that is 30 degrees
        ' West.
        cboCurrentEastWest.SelectedIndex = 1
        ' Index 1 exists in every branch here, Case Else included, so this assignment stays in
        ' range.
        cboCurrentEastWest2.SelectedIndex = 1

        ' Prevents a normal run from falling through into the error message below.
        Exit Sub

' Reached from any runtime error after On Error GoTo. It shows the error description with the
' fixed tag "Error 11", then the method ends. Lists filled before the failure keep their items,
' and the rest keep whatever they held before.
ErrorHandler:
        ' Err.Description holds the runtime's message for the step that failed, such as an
        ' index-out-of-range message when a name loop reads past the end of its split array. Once
        ' the box is closed the method ends without raising, so the caller carries on with
        ' whatever lists were filled and is not told that loading stopped early.
        MsgBox("*** Error 11  " & Err.Description)
    End Sub

End Class
