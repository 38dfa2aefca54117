Imports System.Reflection

''' <summary>The help menu's topics and the daylight-saving help, each shown in frmHelp.</summary>
<Collection("App")>
Public Class HelpTests

    ''' <summary>
    ''' Labels and picture boxes have no PerformClick, so the protected OnClick is invoked by
    ''' reflection.
    ''' </summary>
    Private Shared Sub Click(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>The open help window's heading, its shown links and its text; then it is closed.</summary>
    Private Shared Function ShownAndClosed() As String
        ' Single fails if the topic opened no help window, or if an earlier one was left open.
        Dim help As frmHelp = Application.OpenForms.OfType(Of frmHelp)().Single()
        ' Only the link labels that are visible are kept, by control name and joined with commas.
        ' The result records which links the topic showed.
        Dim links As String = String.Join(",", {help.lblUrl, help.lblUrl1, help.lblUrl2, help.lblUrl3, help.lblDaylightSavings}.Where(Function(l) l.Visible).Select(Function(l) l.Name))
        ' The result reads heading|links|message. An empty middle part means no links showed.
        Dim shown As String = help.lblHeading.Text & "|" & links & "|" & help.lblMsg.Text
        ' Closing the window keeps exactly one help window open per topic, so Single holds on the
        ' next call.
        help.Close()
        Return shown
    End Function

    <Fact>
    Public Sub EachTopicOpensItsOwnHelpOneAfterAnother()
        Dim shown As New List(Of String)
        ' The help button opens frmHelpMenu modally, so every topic is clicked from the answer,
        ' while that menu is open.
        App.Answering(Of frmHelpMenu)(Sub() Global.TaldeRa.My.MyProject.Forms.frmTaldeRa.btnHelp.PerformClick(),
                                      Sub(menu)
                                          ' lblHow comes first and last, so its second showing can
                                          ' be compared with its first.
                                          For Each topic As Label In {menu.lblHow, menu.lblReading, menu.lblRating, menu.lblProgressed, menu.lblLucky, menu.lblMan, menu.lblWoman, menu.lblHow}
                                              Click(topic)
                                              shown.Add(ShownAndClosed())
                                          Next
                                          ' A topic picked while another is still showing replaces it.
                                          Click(menu.lblReading)
                                          ' Only one help window may remain after the switch.
                                          ' Otherwise ShownAndClosed's Single fails.
                                          Click(menu.lblHow)
                                          shown.Add(ShownAndClosed())
                                          menu.Close()
                                      End Sub)
        Assert.StartsWith("How it Works||Planets aspecting", shown(0))
        Assert.StartsWith("How to Read the Graphs||Your birthchart", shown(1))
        Assert.StartsWith("The Compatibility 'Rating'||These are very rudimentary", shown(2))
        Assert.StartsWith("Progressed Planets||Progressed planet influences", shown(3))
        ' The lucky topic shows two links, lblUrl and lblUrl2.
        Assert.StartsWith("MideVo|lblUrl,lblUrl2|For a free", shown(4))
        ' The two dating topics show only lblUrl3, and their text starts with a space.
        Assert.StartsWith("13 Of The Worst Things A Man Can Do When Dating|lblUrl3| ", shown(5))
        Assert.StartsWith("13 Of The Worst Things A Woman Can Do When Dating|lblUrl3| ", shown(6))
        ' The second time a topic opens, its text is there once, not after the first copy.
        Assert.Equal(shown(0), shown(7))
        ' shown(8) is the topic that replaced another one still showing. It matches the first
        ' showing too.
        Assert.Equal(shown(0), shown(8))
    End Sub

    <Fact>
    Public Sub DaylightSavingHelpShowsItsTextOnlyLabel()
        Dim shown As String = App.UI(Function()
                                         ' The daylight-saving help opens without a modal loop, so
                                         ' its window can be read right after the click, in the
                                         ' same call.
                                         Click(Global.TaldeRa.My.MyProject.Forms.frmTaldeRa.imgEllipsesDS2)
                                         Return ShownAndClosed()
                                     End Function)
        Assert.StartsWith("Daylight Savings|lblDaylightSavings|Please note", shown)
    End Sub
End Class
