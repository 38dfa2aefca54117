''' <summary>
''' Presents a menu of help topics and drives a second form, frmHelp, which is reused for every
''' topic. On load the menu centres itself on its parent and shows the translate caption in the
''' language held in the shared Language variable. Unknown codes are reset to "en". Each topic click
''' resets frmHelp's link labels, then writes that form's heading and body text and shows it. The
''' menu and frmHelp share state only through the frmHelp default instance and the HelpIsVisible
''' flag, which closing the menu sets to False. Two handlers open the same web help page, and one
''' forwards to a routine on frmTaldeRa.
''' </summary>
Public Class frmHelpMenu

    ''' <summary>
    ''' Runs whenever this form starts to close, whether from the close box or from code. It sets
    ''' the shared HelpIsVisible flag back to False, so any code reading it afterwards sees the menu
    ''' as no longer open.
    ''' </summary>
    Private Sub frmHelpMenu_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        HelpIsVisible = False
    End Sub

    Private Sub frmHelpMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Positions the menu over the centre of its parent form before it is first painted, so it
        ' appears centred rather than at its designer location.
        CenterToParent()

        ' Only the translate caption depends on the language code, and an exact match on the short
        ' code picks the phrase. The leading spaces in each string differ with the phrase's length
        ' and are part of the displayed text, so trimming them or editing a phrase changes how it
        ' sits inside the label.
        Select Case Language
            Case "en"
                lblTranslate.Text = "    Translate Help"
            Case "de"
                lblTranslate.Text = "   Übersetzen Hilfe"
            Case "fr"
                lblTranslate.Text = "     Traduire Aide"
            Case "it"
                lblTranslate.Text = "     Traduci Aiuto"
            Case "nl"
                lblTranslate.Text = "     Help Vertalen"
            Case "no"
                lblTranslate.Text = "    Oversett Hjelp"
            Case "se"
                lblTranslate.Text = "    Översätt Hjälp"
            Case "fi"
                lblTranslate.Text = "     Käännä Apua"
            Case "dk"
                lblTranslate.Text = "    Oversæt Hjælp"
            Case "cz"
                lblTranslate.Text = " Přeložit Nápověda"
            Case "es"
                lblTranslate.Text = "   Traducir Ayuda"
            Case "pt"
                lblTranslate.Text = "    Traduzir Ajuda"
            Case "ml"
                lblTranslate.Text = "  Terjemah Bantuan"
            Case "ru"
                lblTranslate.Text = "Перевести Помощь"
            Case "pl"
                lblTranslate.Text = "   Tłumacz Pomoc"
            Case "hu"
                lblTranslate.Text = "       Fordít Súgó"
            Case "ro"
                lblTranslate.Text = "   Traduceţi Ajutor"
            Case "bg"
                lblTranslate.Text = "   Превод Помощ"
            Case "kr"
                lblTranslate.Text = "      도움말 번역"
            Case "hi"
                lblTranslate.Text = "       मदद अनुवाद"
            Case "cn"
                lblTranslate.Text = "         翻译帮助"
            Case "jp"
                lblTranslate.Text = "      ヘルプ翻訳"
            Case "gr"
                lblTranslate.Text = "Μετάφραση Βοήθεια"
            Case "ar"
                lblTranslate.Text = "    ترجمة التعليمات"
            Case "ur"
                lblTranslate.Text = "        ترجمہ مدد"
            Case "bn"
                lblTranslate.Text = "   সাহায্য অনুবাদ"
            ' Any code not listed above, including an empty string, falls here. Both the stored
            ' setting and the in-memory Language are forced to "en", but the label text is not
            ' assigned, so the caption keeps whatever the designer gave it. The "en" case above
            ' sets the text explicitly; this branch does not.
            Case Else
                My.Settings.Language = "en"
                Language = "en"
        End Select

    End Sub

    ''' <summary>
    ''' Every topic handler follows the same order: set the link-label visibility, then the heading,
    ''' then rebuild the body from a fresh assignment, and only then call Show. The form is filled
    ''' before it appears, so it never briefly shows the previous topic's text.
    ''' </summary>
    Private Sub lblHow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblHow.Click
        ' frmHelp is the form's default instance and is shared by all topics. Each handler
        ' therefore sets all five optional labels, because any it skipped would keep the
        ' visibility left by the previously chosen topic.
        With frmHelp
            .lblUrl.Visible = False
            .lblUrl1.Visible = False
            .lblUrl2.Visible = False
            .lblUrl3.Visible = False
            .lblDaylightSavings.Visible = False
            .lblHeading.Text = "How it Works"
            ' The body starts with a plain assignment, then is built one display line at a time
            ' with +=. Each vbCrLf ends a line, and a double vbCrLf leaves a blank line between
            ' paragraphs.
            .lblMsg.Text = "Planets aspecting those in other people's birthcharts are one of the main reasons why we " & vbCrLf
            .lblMsg.Text += "find that we instantly like some people and find others less appealing. In addition, the more " & vbCrLf
            .lblMsg.Text += "good aspects we share with another person, the greater the bonds that are formed. " & vbCrLf & vbCrLf
            .lblMsg.Text += "While bad aspects can initially make another person seem more interesting, over time these " & vbCrLf
            .lblMsg.Text += "will enhance the relationship less and often end up as a source of irritation. " & vbCrLf & vbCrLf
            .lblMsg.Text += "The interaction of aspects between people's birth charts is known as synastry. It indicates " & vbCrLf
            .lblMsg.Text += "the general nature of all our relationships with others and is a highly reliable method of " & vbCrLf
            .lblMsg.Text += "determining compatibility in love affairs as well as long-term relationships." & vbCrLf & vbCrLf
            .lblMsg.Text += "Since it forms a foundation-stone of a relationship, it can be as complicated as the " & vbCrLf
            .lblMsg.Text += "relationship itself. One can experience feelings of attraction in one sense yet find other " & vbCrLf
            .lblMsg.Text += "areas rather unattractive. For instance, one can feel very much in love with someone else " & vbCrLf
            .lblMsg.Text += "on an intellectual and emotional level, yet find them completely physically unattractive." & vbCrLf & vbCrLf
            .lblMsg.Text += "If you are new to this, start off by just following the first three rows of the report, the " & vbCrLf
            .lblMsg.Text += "Love, Physical and Intellectual compatibilities. These are generally the most important ones " & vbCrLf
            .lblMsg.Text += "in a relationship as they form the basis of each person's everyday interaction with the other. " & vbCrLf & vbCrLf
            .lblMsg.Text += "Please note that this is just a simple tool that attempts to describe an extremely complex " & vbCrLf
            .lblMsg.Text += "area of our lives. Aspects to the MC, ascendant, nodes and asteroids are not taken into account." & vbCrLf
            .lblMsg.Text += "As a result, you should only use this as a general guide for the basic compatibility of two people." & vbCrLf
            ' Show is non-modal: the handler returns at once, and the menu stays usable while the
            ' help form is open. If frmHelp is already on screen, the new heading and text replace
            ' the old in place.
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Shows the explanation of the two graphs, using the same reset-then-fill pattern with all
    ''' optional labels hidden.
    ''' </summary>
    Private Sub lblReading_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblReading.Click
        With frmHelp
            .lblUrl.Visible = False
            .lblUrl1.Visible = False
            .lblUrl2.Visible = False
            .lblUrl3.Visible = False
            .lblDaylightSavings.Visible = False
            .lblHeading.Text = "How to Read the Graphs"
            ' The plain assignment discards whatever body text the previous topic left. Every
            ' later line appends, so changing any of the += lines to = would wipe the preceding
            ' paragraphs.
            .lblMsg.Text = "Your birthchart is simply a record of the positions of the planets when you were born." & vbCrLf & vbCrLf
            .lblMsg.Text += "The graph on the left is calculated by evaluating the aspects between the planets in each birthchart." & vbCrLf & vbCrLf
            .lblMsg.Text += "The graph on the right-hand side shows the aspects that are currently affecting both partners." & vbCrLf & vbCrLf
            .lblMsg.Text += "Although it is hard to define what is 'good' and 'bad', especially long-term, it is generally accepted that" & vbCrLf
            .lblMsg.Text += "planets 60 and 120 degrees apart (sextiles and trines) as well as many of the conjunctions (0 degrees) " & vbCrLf
            .lblMsg.Text += "help to build-up and enhance relationships. The effects of conjunctions vary with the planets involved." & vbCrLf
            .lblMsg.Text += "For example, someone's Venus conjunct your natal Sun is very good, whilst Saturn-Sun is often difficult." & vbCrLf & vbCrLf
            .lblMsg.Text += "The 'bad' aspects are the squares and oppositions, as well as the difficult conjunctions." & vbCrLf & vbCrLf
            .lblMsg.Text += "The closeness of the aspects to these angles of 0, 60, 90, 120 (etc) degrees is known as the orb." & vbCrLf
            ' The figures given here, such as the orb size, are literal text. Nothing in this form
            ' reads them from any calculation, so they must be edited by hand if that behaviour
            ' changes.
            .lblMsg.Text += "The program currently uses a simplistic orb of up to 5 degrees off exact. This will be refined in the future." & vbCrLf & vbCrLf
            .lblMsg.Text += "Our birthcharts continue to move (progress) as we age, bringing new influences that affect our relationships." & vbCrLf & vbCrLf
            .lblMsg.Text += "These are shown on the right in the combined 'Natal-to-Progressed' and 'Progressed-to-Natal' graph." & vbCrLf & vbCrLf
            .lblMsg.Text += "They reflect the compatibility aspects calculated using the 'progressed' (day-for-a-year) charts." & vbCrLf & vbCrLf
            .lblMsg.Text += "These progressed aspects affect both partners at the same time and should be seen as one complex effect." & vbCrLf
            ' Appends one extra empty line after the last paragraph, leaving space at the bottom
            ' of the label.
            .lblMsg.Text += vbCrLf
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Explains the rating scale. This topic hides all optional labels, like the other explanatory
    ''' topics.
    ''' </summary>
    Private Sub lblRating_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRating.Click
        With frmHelp
            .lblUrl.Visible = False
            .lblUrl1.Visible = False
            .lblUrl2.Visible = False
            .lblUrl3.Visible = False
            .lblDaylightSavings.Visible = False
            .lblHeading.Text = "The Compatibility 'Rating'"
            .lblMsg.Text = "These are very rudimentary ratings of the nature and strengths of the aspects calculated by the program." & vbCrLf & vbCrLf
            .lblMsg.Text += "The rating is not calculated by the number of good aspects, but rather the ratio of 'good' to 'bad' ones." & vbCrLf
            .lblMsg.Text += "This form of rating is very simplistic since hard aspects can often help the positive growth of a relationship." & vbCrLf & vbCrLf
            .lblMsg.Text += "Please note that the some of the important birth chart points like the Ascendant and Nodes are not included." & vbCrLf & vbCrLf
            ' The rating names are listed from best to worst, one per line. They are plain strings
            ' typed here rather than taken from a shared list, so a renamed or added rating has to
            ' be reflected in this list manually.
            .lblMsg.Text += "Excellent!!" & vbCrLf
            .lblMsg.Text += "Excellent!" & vbCrLf
            .lblMsg.Text += "Excellent" & vbCrLf
            .lblMsg.Text += "Extremely Compatible" & vbCrLf
            .lblMsg.Text += "Very Compatible" & vbCrLf
            .lblMsg.Text += "Nicely Compatible" & vbCrLf
            .lblMsg.Text += "Compatible" & vbCrLf
            .lblMsg.Text += "Reasonably compatible" & vbCrLf
            .lblMsg.Text += "Slightly compatible" & vbCrLf
            .lblMsg.Text += "Neutral" & vbCrLf
            .lblMsg.Text += "Incompatible" & vbCrLf
            .lblMsg.Text += "Not at all Compatible" & vbCrLf
            .lblMsg.Text += "Very Incompatible" & vbCrLf
            .lblMsg.Text += "Highly Incompatible" & vbCrLf & vbCrLf
            ' Refers the reader to buttons on the main screen by colour and position. This wording
            ' has to follow any layout change there, because nothing links it to those controls.
            .lblMsg.Text += "For a detailed interpretation of the aspects click the white button on left hand side of the screen " & vbCrLf
            .lblMsg.Text += "to display the Natal to Natal aspects and the ones on the right for the Progressed aspects." & vbCrLf & vbCrLf
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Explains progressed charts, again with every optional label hidden before the text is
    ''' rebuilt.
    ''' </summary>
    Private Sub lblProgressed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblProgressed.Click
        With frmHelp
            .lblUrl.Visible = False
            .lblUrl1.Visible = False
            .lblUrl2.Visible = False
            .lblUrl3.Visible = False
            .lblDaylightSavings.Visible = False
            .lblDaylightSavings.Visible = False
            .lblHeading.Text = "Progressed Planets"
            ' The worked example in the text below matches day counts to years of age (30 days to
            ' 30 years), which is the day-for-a-year rule the text describes.
            .lblMsg.Text = "Progressed planet influences work on a 'day for a year' basis from the day of your birth." & vbCrLf
            .lblMsg.Text += "This is because a planet forming an aspect to your birth chart during the early days of your life " & vbCrLf
            .lblMsg.Text += "influences you in the same manner when you are the same number of years old. " & vbCrLf & vbCrLf
            .lblMsg.Text += "For example, if the planet Venus forms a conjunction with your Sun when you are 30 days old, " & vbCrLf
            .lblMsg.Text += "you can expect the same beneficial influence when you are 30 years old." & vbCrLf & vbCrLf
            .lblMsg.Text += "The closer the aspect is to 'exact' the stronger the influence, especially during the months " & vbCrLf
            .lblMsg.Text += "or years when it is still approaching the exact aspect degree." & vbCrLf & vbCrLf
            .lblMsg.Text += "An orb of one degree is generally used when calculating progressed aspects. This software however" & vbCrLf
            .lblMsg.Text += "treats the progressed birthchart like an actual birthchart and evaluates compatibility accordingly." & vbCrLf & vbCrLf
            .lblMsg.Text += "Nobody really knows why they work, but they work well and with uncanny accuracy." & vbCrLf
            .lblMsg.Text += "Extra-ordinary events can often occur when a progressed aspect is near its peak. " & vbCrLf
            .lblMsg.Text += "Progressions can therefore be used as a reliable method of prediction. " & vbCrLf & vbCrLf
            .lblMsg.Text += "When your progressed planets form aspects to planets in another person's birth chart the " & vbCrLf
            .lblMsg.Text += "influences are much the same for both of you as when they form aspects to your own chart." & vbCrLf & vbCrLf
            .lblMsg.Text += "The averages for the 'natal to progressed' and 'progressed to natal' graphs are shown on the right." & vbCrLf
            .lblMsg.Text += "The individual graph calculations can be viewed by clicking the 'Aspects' button." & vbCrLf
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' This is the only topic that shows lblUrl and lblUrl2; the other two optional labels and the
    ''' daylight-savings label are hidden. Two sentences in the body end with "click " followed by
    ''' blank lines, so the text only reads sensibly while those two labels are visible.
    ''' </summary>
    Private Sub lblLucky_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblLucky.Click
        With frmHelp
            .lblUrl.Visible = True
            .lblUrl1.Visible = False
            .lblUrl2.Visible = True
            .lblUrl3.Visible = False
            .lblDaylightSavings.Visible = False
            .lblHeading.Text = "MideVo"
            ' The trailing "click " and the double line break after it are part of this sentence's
            ' layout with the visible link labels. Removing the blank lines changes where the rest
            ' of the text falls relative to them.
            .lblMsg.Text = "For a free 3-month lucky day astrological report please click " & vbCrLf & vbCrLf
            .lblMsg.Text += "This report shows the planetary movements as they form aspects to the planets in your birth chart." & vbCrLf & vbCrLf
            .lblMsg.Text += "Luck often occurs on days when you have good aspects and a last bad aspect ends." & vbCrLf & vbCrLf
            .lblMsg.Text += "The lucky day report identifies these days for you and you can use them for all kinds of situations" & vbCrLf
            .lblMsg.Text += "when you could do with a bit of luck to win money, achieve a goal or simply plan for a good day." & vbCrLf & vbCrLf
            .lblMsg.Text += "If you would like to install the lucky day software, click " & vbCrLf & vbCrLf
            .lblMsg.Text += "You can use it to look back at any past dates to see how the planets were affecting you at the time." & vbCrLf
            .lblMsg.Text += "It also contains some free features such as a 'progressed Moon' and 'progressed planet' report." & vbCrLf & vbCrLf
            .lblMsg.Text += "These reports give an indication of the nature of some of the important periods in your life." & vbCrLf
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Shows only lblUrl3, which accompanies the list of guide titles at the end of the body; the
    ''' other optional labels are hidden.
    ''' </summary>
    Private Sub lblMan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMan.Click
        With frmHelp
            .lblUrl.Visible = False
            .lblUrl1.Visible = False
            .lblUrl2.Visible = False
            .lblUrl3.Visible = True
            .lblDaylightSavings.Visible = False
            .lblHeading.Text = "13 Of The Worst Things A Man Can Do When Dating"
            ' The body opens with a single space and a line break, giving a blank first line above
            ' the first sub-heading.
            .lblMsg.Text = " " & vbCrLf
            .lblMsg.Text += "  On The First Date:" & vbCrLf & vbCrLf
            ' Single-digit items carry a leading space and one more space after the dot than
            ' two-digit items. For example, " 1.   " and "10.  " are both six characters, so the
            ' item texts start at the same column.
            .lblMsg.Text += " 1.   Don't say the words 'I love you'!" & vbCrLf
            .lblMsg.Text += " 2.   Don’t stare at other women. " & vbCrLf
            .lblMsg.Text += " 3.   Don’t talk about yourself too much. " & vbCrLf
            .lblMsg.Text += " 4.   Don’t drink too much. " & vbCrLf
            .lblMsg.Text += " 5.   Don’t get physical. " & vbCrLf
            .lblMsg.Text += " 6.   Don’t answer your cell phone. " & vbCrLf
            .lblMsg.Text += " 7.   Don’t be late. " & vbCrLf
            .lblMsg.Text += " 8.   Don’t brag or tell lies. " & vbCrLf
            .lblMsg.Text += " 9.   Don’t complain. " & vbCrLf
            .lblMsg.Text += "10.  Don’t over-compliment her or try and be too much of a 'nice guy'. " & vbCrLf & vbCrLf
            .lblMsg.Text += "  As the Relationship Progresses:" & vbCrLf & vbCrLf
            .lblMsg.Text += "11.  Don't 'suck up' by always agreeing with her or trying to buy her attention and approval." & vbCrLf
            .lblMsg.Text += "12.  Don't be a wussy and display no backbone. Be strong and supportive." & vbCrLf
            .lblMsg.Text += "13.  Be faithful - both of you. Your relationship is worth more than a passing fling." & vbCrLf & vbCrLf
            .lblMsg.Text += vbCrLf
            ' These guide titles are plain text. The link shown beside them comes from lblUrl3,
            ' which this handler made visible above.
            .lblMsg.Text += "Some Of The Most Popular Guides On The Internet: " & vbCrLf
            .lblMsg.Text += "The Magic Of Making Up  | How To Get Your Ex Girlfriend Back" & vbCrLf
            .lblMsg.Text += "Save My Marriage Today! | After Divorce Dating Tips" & vbCrLf
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Mirrors the previous handler with a different heading and list, and uses the same label
    ''' visibility: lblUrl3 only.
    ''' </summary>
    Private Sub lblWoman_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblWoman.Click
        With frmHelp
            .lblUrl.Visible = False
            .lblUrl1.Visible = False
            .lblUrl2.Visible = False
            .lblUrl3.Visible = True
            .lblDaylightSavings.Visible = False
            .lblHeading.Text = "13 Of The Worst Things A Woman Can Do When Dating"
            .lblMsg.Text = " " & vbCrLf
            .lblMsg.Text += " When Looking for a Partner:" & vbCrLf & vbCrLf
            ' Here the prefixes " 1.  " and "10.  " are both five characters, one shorter than in
            ' the previous topic, so the two lists are not indented identically.
            .lblMsg.Text += " 1.  Don't be seen on too many unproductive dates with your girlfriends in the hope of meeting guys." & vbCrLf
            .lblMsg.Text += " 2.  Don't drink too much or display crude manners or language." & vbCrLf
            .lblMsg.Text += " 3.  Don't forget your body language, lean forward too much or stand with elbows/legs too far apart." & vbCrLf
            .lblMsg.Text += " 4.  Don't act immaturely or giddy-headed when having fun." & vbCrLf
            .lblMsg.Text += " 5.  Don't behave in a desperate manner or overdo ways to get the attention of guys." & vbCrLf
            .lblMsg.Text += " 6.  Don't express your feelings at the first possible moment." & vbCrLf
            .lblMsg.Text += " 7.  Don't not let the guy talk enough." & vbCrLf
            .lblMsg.Text += " 8.  Don't 'overshare' on the early dates by removing the mystery and revealing too much about yourself." & vbCrLf
            .lblMsg.Text += " 9.  Don't be always totally available at short notice. Reserve is a good thing in the early days." & vbCrLf
            .lblMsg.Text += "10.  Don't get 'caught' too easily and take away the excitement of the chase." & vbCrLf & vbCrLf
            .lblMsg.Text += " As the Relationship Progresses:" & vbCrLf & vbCrLf
            .lblMsg.Text += "11.  Don't flirt with others. Same goes with your partner. Be aware of how much this can hurt them." & vbCrLf
            .lblMsg.Text += "12.  Don't get too clingy, possessive or act jealously, making your partner feel tied down." & vbCrLf
            .lblMsg.Text += "13.  Don't tactlessly complain if your partner is failing in a certain area." & vbCrLf
            ' Two line breaks leave a blank line between item 13 and the guide titles, matching
            ' the spacing the previous topic gets from its extra vbCrLf.
            .lblMsg.Text += vbCrLf & vbCrLf
            .lblMsg.Text += "Some Of The Most Popular Guides On The Internet: " & vbCrLf
            .lblMsg.Text += "The Magic Of Making Up  | How To Get Your Ex Boyfriend Back" & vbCrLf
            .lblMsg.Text += "Save My Marriage Today! | After Divorce Dating Tips" & vbCrLf
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Passing a web address to Process.Start hands it to the shell, which opens it in the default
    ''' browser. The picture-box handler below opens the same address, so the two must be kept in
    ''' step if it changes.
    ''' </summary>
    Private Sub lblTranslate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblTranslate.Click
        System.Diagnostics.Process.Start("http://www.astro-help.example/talderahelp.html")
    End Sub

    ''' <summary>
    ''' The picture box is a second click target for the translate help page, next to the label, and
    ''' opens the identical address.
    ''' </summary>
    Private Sub PictureBox11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click
        System.Diagnostics.Process.Start("http://www.astro-help.example/talderahelp.html")
    End Sub

    ''' <summary>
    ''' Forwards the click to a routine on frmTaldeRa through that form's default instance, passing
    ''' no arguments. Its effects apply to that form's current state, not to this menu.
    ''' </summary>
    Private Sub lblMajor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMajor.Click
        frmTaldeRa.btnMajor1_Click()
    End Sub

End Class
