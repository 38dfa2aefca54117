Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>The yearly ephemeris files the build writes, and the charts read from them.</summary>
<Collection("App")>
Public Class EphemerisTests

    ''' <summary>
    ''' Each year has its own file, named after the year with the ".N" extension, in an "ephemeris"
    ''' folder beside the test assembly.
    ''' </summary>
    Private Shared Function Lines(ByVal year As Integer) As String()
        Return File.ReadAllLines(Path.Combine(Path.GetDirectoryName(GetType(App).Assembly.Location), "ephemeris", year & ".N"))
    End Function

    <Fact>
    Public Sub FilesHoldOneRecordADayInTheParsersLayout()
        ' A record is month/day/year, each two characters space-padded, then ten groups. Each
        ' group is a space, degrees 00 to 29, a sign abbreviation, and minutes 00 to 59.
        Dim record As New Regex("^[ 1]\d/[ 123]\d/[ \d]\d( [0-2]\d(Ar|Ta|Ge|Cn|Le|Vi|Li|Sc|Sg|Cp|Aq|Pi)[0-5]\d){10}$")
        For Each year As Integer In {1919, 2000, 2024, 2051}
            Dim days As String() = Lines(year)
            ' Each file is one heading line plus one line per day: 366 lines, or 367 in a leap
            ' year.
            Assert.Equal(If(Date.IsLeapYear(year), 367, 366), days.Length)
            ' The first line is the heading, not a record.
            Assert.DoesNotMatch(record, days(0))
            Assert.All(days.Skip(1), Sub(d) Assert.Matches(record, d))
        Next
        ' Years are written with two digits and space-padded, so 2000 appears as " 0".
        Assert.StartsWith(" 1/ 1/ 0 ", Lines(2000)(1))
        Assert.StartsWith("12/31/51 ", Lines(2051).Last())
    End Sub

    <Fact>
    Public Sub SunStandsAtTheEquinoxAndSolsticePoints()
        Dim days As String() = Lines(2024)
        ' The March equinox of 2024 fell at 03:06 GMT on the 20th, the June solstice at 20:51 on the 20th.
        Assert.Equal(" 3/20/24 00Ar", days(80).Substring(0, 13))
        Assert.Equal(" 3/19/24 29Pi", days(79).Substring(0, 13))
        ' 31 + 29 + 31 + 30 + 31 + 20 = 172, so index 172 is 20 June 2024 and index 173 is 21
        ' June.
        Assert.Equal(" 6/20/24 29Ge", days(172).Substring(0, 13))
        Assert.Equal(" 6/21/24 00Cn", days(173).Substring(0, 13))
    End Sub

    <Fact>
    Public Sub AspectsPanelShowsPositionsReadFromThem()
        ' The panel is opened, read and closed again in a single call on the program's thread, so
        ' the window is left as it was found.
        Dim charts As String = App.UI(Function()
                                          Dim f = Global.TaldeRa.My.MyProject.Forms.frmTaldeRa
                                          f.cboName.SelectedIndex = f.cboName.FindStringExact("Barack Obama")
                                          f.cboName2.SelectedIndex = f.cboName2.FindStringExact("Michelle Obama")
                                          f.btnAspects.PerformClick()
                                          Dim shown As String = f.txtChart1.Text & "|" & f.txtChart2.Text
                                          f.btnAspects.PerformClick()
                                          Return shown
                                      End Function)
        ' 4 Aug 1961, Sun in Leo; 17 Jan 1964, Sun in Capricorn.
        Assert.Matches("Sun\s+1[12]deg\d\d\s+Leo", charts)
        ' The degree ranges leave room of one degree for where the day's record falls.
        Assert.Matches("Sun\s+2[67]deg\d\d\s+Cap", charts)
    End Sub
End Class
