' Drives the Love Days form: on load it records or checks a stored end date, shows the remaining
' days, fills the combos and works out the date range to display. AddPluto must run before any
' date math; if it fails it sets Pluto to 1 and closes the form, and Load stops there. SetupDates
' turns the month, day and year combos into a start date and fills the shared fields strDateFrom,
' strDateTo, strGraphicDateTo, dtDateFrom and dtDateTo, then writes the range label. The day-count
' labels open the purchase dialog and redisplay PlutoDays. GetBadCount scores a five-letter
' transit code, and the check boxes set Recommended and repaint.
Imports System.Threading
Imports System.Globalization
Partial Public Class frmLoveDays
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' English text replaces whatever lblMsg already holds. Other languages open a web page
    ''' instead of frmHelp.
    ''' </summary>
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        ' The message is built by appending to lblMsg.Text line by line, so each later line
        ' depends on the earlier ones already being in place.
        If Language = "en" Then
            ' Of the four URL labels, only lblUrl1 stays visible for this topic, and the daylight
            ' savings note is hidden.
            frmHelp.lblUrl.Visible = False
            frmHelp.lblUrl1.Visible = True
            frmHelp.lblUrl2.Visible = False
            frmHelp.lblUrl3.Visible = False
            frmHelp.lblDaylightSavings.Visible = False
            frmHelp.lblHeading.Text = "How To Read The Love Days Calendar"
            frmHelp.lblMsg.Text = "The Love Days calendar displays a two-month period for the people selected on the main TaldeRa screen." & vbNewLine & vbNewLine
            frmHelp.lblMsg.Text = frmHelp.lblMsg.Text & "It shows those days where Mercury, Venus and Mars are either forming good aspects to the other planets" & vbNewLine
            frmHelp.lblMsg.Text = frmHelp.lblMsg.Text & "in your birthchart or are being well-aspected by other planets. " & vbNewLine & vbNewLine
            frmHelp.lblMsg.Text = frmHelp.lblMsg.Text & "Light Blue blocks involve Mercury, which enhances communications, conversations, meetings and short trips." & vbNewLine & vbNewLine
            frmHelp.lblMsg.Text = frmHelp.lblMsg.Text & "The Pink blocks involve good aspects for Venus, which brings love, money, pleasure, beauty and harmony." & vbNewLine & vbNewLine
            frmHelp.lblMsg.Text = frmHelp.lblMsg.Text & "The Red blocks specifically involve Venus and Mars, which increases our energy and passion levels." & vbNewLine & vbNewLine
            frmHelp.lblMsg.Text = frmHelp.lblMsg.Text & "Violet blocks indicate days where Uranus is well-aspected and can bring excitement and surprizes." & vbNewLine & vbNewLine
            frmHelp.lblMsg.Text = frmHelp.lblMsg.Text & "Display preference is given to the above planets in the following order: Mars, Uranus, Venus and Mercury." & vbNewLine
            frmHelp.lblMsg.Text = frmHelp.lblMsg.Text & "Where more than one planet is aspected on a day the other aspects are shown as smaller blocks but are" & vbNewLine
            frmHelp.lblMsg.Text = frmHelp.lblMsg.Text & "still equally important.  Click the 'Better Days' box to remove days with minor bad aspects to these planets." & vbNewLine & vbNewLine
            frmHelp.lblMsg.Text = frmHelp.lblMsg.Text & "You should look for good days to do common activities by checking the calendar for each person and trying" & vbNewLine
            frmHelp.lblMsg.Text = frmHelp.lblMsg.Text & "to find days where both persons are well aspected." & vbNewLine & vbNewLine
            frmHelp.lblMsg.Text = frmHelp.lblMsg.Text & "To view all the major transits for each person click on the 'Transits' buttons near the bottom of the screen." & vbNewLine & vbNewLine
            frmHelp.lblMsg.Text = frmHelp.lblMsg.Text & "The Love Days module is free to use for the first 4 months. At any time an unlock code ($7.95) can be" & vbNewLine
            frmHelp.lblMsg.Text = frmHelp.lblMsg.Text & "purchased to add another year to the remaining days." & vbNewLine & vbNewLine
            frmHelp.lblMsg.Text = frmHelp.lblMsg.Text & vbNewLine
            frmHelp.Show()
        Else
            System.Diagnostics.Process.Start("http://www.vendor.example/lovedayshelp.html")
        End If
    End Sub
    


    Private Sub frmLoveDays_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadLoveHeadings()
        ' A new setup is assumed only when both the settings value is empty and the registry value
        ' is missing; if either one exists, the stored dates are reconciled instead.
        If My.Settings.BirthDate = "" And My.Computer.Registry.GetValue("HKEY_CURRENT_USER\System32\BirthDate", "BirthDate", Nothing) Is Nothing Then AddPluto("N") Else AddPluto("O")
        ' AddPluto sets Pluto to 1 when it fails and has already closed the form, so nothing below
        ' may run.
        If Pluto = 1 Then Exit Sub
        ' PlutoDays counts days from today to the stored date. On the first run that date is 122
        ' days ahead, so it starts at 122 and goes negative once the date has passed.
        PlutoDays = DateDiff(DateInterval.Day, Today, CDate(My.Settings.BirthDate))
        ' Negative counts are shown as 0, so the label never displays a minus sign.
        If PlutoDays < 0 Then lblSaturnOrb.Text = "0" Else lblSaturnOrb.Text = PlutoDays
        LoadCombos()
        SetupDates()
        ' The two names are copied from the main form's name combos when the form loads, and are
        ' not updated later.
        lblName1.Text = frmTaldeRa.cboName.Text
        lblName2.Text = frmTaldeRa.cboName2.Text
    End Sub

    Private Sub AddPluto(ByVal WhichDate As String)
        ' Any failure below, such as registry access or a CDate call on an unparsable string,
        ' jumps to L0.
        On Error GoTo L0
        Pluto = 0
        Dim HiveMind As Object
        Dim HiveMindValue As Object
        Dim Result As String = ""
        HiveMind = "HKEY_CURRENT_USER\System32\BirthDate"
        HiveMindValue = "BirthDate"

        If WhichDate = "N" Then
            ' The new end date is 122 days from today. Any time part after the first space is cut
            ' off, so only the date text is stored.
            strDateTo = CStr(DateAdd(DateInterval.Day, 122, Today.Date))
            If InStr(strDateTo, " ") Then strDateTo = Mid(strDateTo, 1, InStr(strDateTo, " ") - 1)
            Result = strDateTo
            ' The same date is written to both the registry and My.Settings, and Save persists the
            ' settings copy.
            My.Computer.Registry.SetValue(HiveMind, HiveMindValue, Result)
            My.Settings.BirthDate = CStr(strDateTo)
            My.Settings.Save()
        Else
            ' GetValue returns Nothing when the key or value is missing, and CDate below would
            ' then fail into L0.
            strDateFrom = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\System32\BirthDate", "BirthDate", Nothing)
            If InStr(strDateFrom, " ") Then strDateFrom = Mid(strDateFrom, 1, InStr(strDateFrom, " ") - 1)
            strDateTo = My.Settings.BirthDate
            If InStr(strDateTo, " ") Then strDateTo = Mid(strDateTo, 1, InStr(strDateTo, " ") - 1)
            ' The earlier of the two stored dates wins and is written back to the registry. The
            ' settings copy is left unchanged here, and Load reads that copy for PlutoDays.
            If CDate(strDateFrom) < CDate(strDateTo) Then
                Result = strDateFrom
            Else
                Result = strDateTo
            End If

            My.Computer.Registry.SetValue(HiveMind, HiveMindValue, Result)
        End If

        Exit Sub
L0:
        Pluto = 1
        Me.Close()

    End Sub
    Private Sub SetupDates()
        
        ' Sets the culture of the whole UI thread, not just this method, so every later CDate and
        ' CStr call on this thread parses and prints US-style.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US", False)
        Dim USDateTimeFormat As New System.Globalization.CultureInfo("en-US", False)

        USDateTimeFormat.DateTimeFormat.ShortDatePattern = "MM/dd/yy"

        Dim strDate As String = ""
        Dim strDTFormat As String = ""

        Try
            ' Month index 0 to 11 maps to "01" to "12". For February the day index is capped at
            ' 27, and for the 30-day months at 29, so an impossible day such as the 31st cannot be
            ' built.
            If cboMonth.SelectedIndex = 0 Then
                strDate = "01"


            ElseIf cboMonth.SelectedIndex = 1 Then
                strDate = "02"
                If cboDay.SelectedIndex > 27 Then
                    cboDay.SelectedIndex = 27
                End If
            ElseIf cboMonth.SelectedIndex = 2 Then
                strDate = "03"

            ElseIf cboMonth.SelectedIndex = 3 Then
                strDate = "04"
                If cboDay.SelectedIndex > 29 Then
                    cboDay.SelectedIndex = 29
                End If
            ElseIf cboMonth.SelectedIndex = 4 Then
                strDate = "05"

            ElseIf cboMonth.SelectedIndex = 5 Then
                strDate = "06"
                If cboDay.SelectedIndex > 29 Then
                    cboDay.SelectedIndex = 29
                End If
            ElseIf cboMonth.SelectedIndex = 6 Then
                strDate = "07"

            ElseIf cboMonth.SelectedIndex = 7 Then
                strDate = "08"

            ElseIf cboMonth.SelectedIndex = 8 Then
                strDate = "09"
                If cboDay.SelectedIndex > 29 Then
                    cboDay.SelectedIndex = 29
                End If
            ElseIf cboMonth.SelectedIndex = 9 Then
                strDate = "10"

            ElseIf cboMonth.SelectedIndex = 10 Then
                strDate = "11"
                If cboDay.SelectedIndex > 29 Then
                    cboDay.SelectedIndex = 29
                End If
            ElseIf cboMonth.SelectedIndex = 11 Then
                strDate = "12"

            Else
                strDate = Today.Month
            End If

            ' An empty day combo skips the combos entirely, and today's date becomes the start.
            If cboDay.Text = "" Then
                strDate = Today.Date
            Else

                ' Formatting a known date and checking its first characters reveals the current
                ' short-date order: "7" or "07" means month-first, "99" or "1999" means
                ' year-first, and anything else is treated as day-first.
                strDTFormat = CStr(CDate("1 Jul 1999"))
                If strDTFormat.Substring(0, 1) = "7" Or strDTFormat.Substring(0, 2) = "07" Then
                    strDate = strDate & "/" & LTrim(cboDay.Text) & "/" & Trim(cboYear.Text)
                ElseIf strDTFormat.Substring(0, 2) = "99" Or strDTFormat.Substring(0, 4) = "1999" Then
                    strDate = LTrim(cboYear.Text) & "/" & strDate & "/" & LTrim(cboDay.Text)
                Else
                    strDate = LTrim(cboDay.Text) & "/" & strDate & "/" & LTrim(cboYear.Text)
                End If


            End If

            ' The assembled string is parsed and reformatted in the same detected order, so later
            ' CDate calls read it back as the intended date.
            strDTFormat = CStr(CDate("1 Jul 1999"))
            Try

                If strDTFormat.Substring(0, 1) = "7" Or strDTFormat.Substring(0, 2) = "07" Then
                    strDate = String.Format("{0:MM/dd/yyyy}", CDate(strDate))
                ElseIf strDTFormat.Substring(0, 2) = "99" Or strDTFormat.Substring(0, 4) = "1999" Then
                    strDate = String.Format("{0:yy/MM/dd}", CDate(strDate))

                Else
                    strDate = String.Format("{0:dd/MM/yy}", CDate(strDate))
                End If
            Catch ex As Exception
                ' If parsing fails, the start falls back to today, formatted month-first, and the
                ' user is asked to change the system date format.
                strDate = String.Format("{0:MM/dd/yyyy}", Today.Date)
                MsgBox("*** Error 70  Please will you change your system date format to a more standard one like mm-dd-yyyy" & _
                     "to run this system." & vbNewLine & vbNewLine & _
                       "To do this, go to Start, Control Panel | Clock, Language and Region | Customize this Format | Date | Short date format" & vbNewLine & _
                    "and enter either mm/dd/yyyy, m/d/yy or dd/mm/yyyy. Thanks!" & vbNewLine)

            End Try
            ' Working from OLE Automation day numbers, the range starts one day before the chosen
            ' date and ends 92 days after it. For a start on the 10th, dtDateFrom is the 9th and
            ' dtDateTo is 92 days after the 10th.
            dtDateFrom = DateTime.FromOADate(CDate(strDate).ToOADate - 1)
            dtDateTo = DateTime.FromOADate(CDate(strDate).ToOADate + 92)
            ' strDateFrom keeps the chosen start, while strDate is reassigned to the day before it
            ' and becomes the base for the graphic end date.
            strDateFrom = strDate
            strDate = String.Format("{0:MM/dd/yyyy}", dtDateFrom)
            strDTFormat = CStr(CDate("1 Jul 1999"))

            If strDTFormat.Substring(0, 1) = "7" Or strDTFormat.Substring(0, 2) = "07" Then
                ' strDateTo uses a two-digit year in the detected order. strGraphicDateTo is
                ' always month-first with a four-digit year, 63 days after the day before the
                ' start.
                strDateTo = dtDateTo.ToString("MM/dd/yy")
                If ReportType = "L" Then
                    strGraphicDateTo = DateTime.FromOADate(CDate(strDate).ToOADate + 63).ToString("MM/dd/yyyy")
                Else
                    strGraphicDateTo = DateTime.FromOADate(CDate(strDate).ToOADate + 63).ToString("MM/dd/yyyy")
                End If
            ElseIf strDTFormat.Substring(0, 2) = "99" Or strDTFormat.Substring(0, 4) = "1999" Then
                strDateTo = dtDateTo.ToString("yy/MM/dd")
                If ReportType = "L" Then
                    strGraphicDateTo = DateTime.FromOADate(CDate(strDate).ToOADate + 63).ToString("MM/dd/yyyy")
                Else
                    strGraphicDateTo = DateTime.FromOADate(CDate(strDate).ToOADate + 63).ToString("MM/dd/yyyy")
                End If
            Else
                strDateTo = dtDateTo.ToString("dd/MM/yy")
                If ReportType = "L" Then
                    strGraphicDateTo = DateTime.FromOADate(CDate(strDate).ToOADate + 63).ToString("MM/dd/yyyy")
                Else
                    strGraphicDateTo = DateTime.FromOADate(CDate(strDate).ToOADate + 62).ToString("MM/dd/yyyy")
                End If
            End If
        Catch ex As Exception
            MsgBox("*** Error 59  Please will you change your system date format to a more standard one like mm-dd-yyyy" & _
              "to run this system." & vbNewLine & vbNewLine & _
                "To do this, go to Start, Control Panel | Clock, Language and Region | Customize this Format | Date | Short date format" & vbNewLine & _
              "and enter either mm/dd/yyyy, m/d/yy or dd/mm/yyyy. Thanks!" & vbNewLine)
        End Try

        ' The label always shows four-digit years. MMDD chooses month-first or day-first, whatever
        ' culture order was detected above.
        If MMDD = True Then
            lblLoveDate.Text = DateTime.FromOADate(CDate(strDateFrom).ToOADate).ToString("MM/dd/yyyy") & " - " & DateTime.FromOADate(CDate(strGraphicDateTo).ToOADate).ToString("MM/dd/yyyy")
        Else
            lblLoveDate.Text = DateTime.FromOADate(CDate(strDateFrom).ToOADate).ToString("dd/MM/yyyy") & " - " & DateTime.FromOADate(CDate(strGraphicDateTo).ToOADate).ToString("dd/MM/yyyy")

        End If


    End Sub

    ''' <summary>
    ''' If the default frmPurchase instance is already open, it is brought forward. Otherwise a new
    ''' instance is shown modally, so the caller resumes only after it closes.
    ''' </summary>
    Private Sub Purchase()

        If frmPurchase.Visible Then
            frmPurchase.BringToFront()
        Else
            Dim frm2 As New frmPurchase
            frm2.ShowDialog()
        End If
    End Sub

    Private Sub lblSaturnOrb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSaturnOrb.Click

        ' After the dialog closes, the label is refreshed from PlutoDays. PlutoDays is not
        ' recomputed here, so the value shown is the one set in Load.
        Purchase()
        If PlutoDays < 0 Then
            lblSaturnOrb.Text = "0"
        Else
            lblSaturnOrb.Text = PlutoDays
        End If
        
    End Sub

 

    Private Sub lblFreeDays1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Purchase()
        If PlutoDays < 0 Then
            lblSaturnOrb.Text = "0"
        Else
            lblSaturnOrb.Text = PlutoDays
        End If
    End Sub

    Private Sub lblFreeDays2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFreeDays2.Click
        
        Purchase()
        If PlutoDays < 0 Then
            lblSaturnOrb.Text = "0"
        Else
            lblSaturnOrb.Text = PlutoDays
        End If
    End Sub

    ''' <summary>
    ''' Reads the transit code by position: characters 1 to 2 are the first planet, character 3 is
    ''' the aspect letter and characters 4 to 5 are the second planet, all upper-cased so case does
    ''' not matter. It also sets the shared strAspect field as a side effect.
    ''' </summary>
    Private Function GetBadCount(ByVal Transit As String) As Integer

        Dim Planet1 As String = ""
        Dim Planet2 As String = ""
        Dim Count As Integer = 0

        Planet1 = UCase(Mid(Transit, 1, 2))
        strAspect = UCase(Mid(Transit, 3, 1))
        Planet2 = UCase(Mid(Transit, 4, 2))

        ' The three rule blocks are checked independently, so one code can score more than once.
        ' For example, "SAOVE" gets 1 here and 1 in the last block, for a total of 2.
        If Planet1 = "MA" Or Planet1 = "SA" Or Planet1 = "UR" Then
            If strAspect = "O" Or strAspect = "S" Then
                If Planet2 = "ME" Or Planet2 = "VE" Or Planet2 = "MA" Then
                    Count = Count + 1
                End If
            End If
            If Planet1 = "SA" Then
                If strAspect = "C" Then
                    If Planet2 = "VE" Then
                        Count = Count + 1
                    End If
                End If
            End If
        End If
        ' For example, "MASSA" scores nothing in the first block because SA is not ME, VE or MA,
        ' but scores 1 here, for a total of 1.
        If Planet1 = "SU" Or _
            Planet1 = "MO" Or _
            Planet1 = "VE" Or _
            Planet1 = "MA" Then

            If strAspect = "O" Or strAspect = "S" Then
                If Planet2 = "MA" Or Planet2 = "SA" Or Planet2 = "UR" Or Planet2 = "NE" Or Planet2 = "PL" Then

                    Count = Count + 1
                End If
            End If
            If strAspect = "C" Then
                If Planet2 = "SA" Then

                    Count = Count + 1
                End If
            End If
        End If

        If Planet1 = "SA" Then
            If strAspect = "O" Or strAspect = "S" Or strAspect = "C" Then
                If Planet2 = "SU" Or Planet2 = "MO" Or Planet2 = "VE" Or Planet2 = "ME" Or Planet2 = "MA" Then

                    Count = Count + 1
                End If
            End If
        End If
        ' A code shorter than five characters leaves some parts empty, because Mid returns "" past
        ' the end, and so matches no rule.
        Return Count
    End Function

    ''' <summary>
    ''' Both check boxes are handled here, but Recommended follows only chkRecommend. Refresh forces
    ''' an immediate repaint so that drawing which reads Recommended picks up the new value.
    ''' </summary>
    Private Sub chkRecommend_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRecommend.CheckedChanged, chkAspects.CheckedChanged

        If chkRecommend.Checked Then
            Recommended = True

        Else
            Recommended = False

        End If
        Me.Refresh()

        
    End Sub

End Class
