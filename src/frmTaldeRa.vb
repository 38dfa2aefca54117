' Partial definition of a Windows Forms form that declares its child controls and the form-level
' state that its other partial parts work on. The controls come in parallel groups: four sets of
' ten category panels, plus edit, detail and result panels with matching labels, check boxes,
' radio buttons, text boxes and picture boxes. Every control field is WithEvents, so handlers
' elsewhere in the class can bind to it with Handles clauses. The Variables region holds
' calculation scratch values and two parallel sets of per-category report totals, all of which
' persist between calls. The class ends with two user32 imports.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmTaldeRa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the form's non-control components. As a field it starts as Nothing and only becomes a
    ''' container once it is assigned, so any code that uses it must allow for Nothing.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control instance to one moves any
    ''' Handles-bound handlers from the old instance to the new one. Setting a field to Nothing
    ''' unhooks those handlers.
    ''' </summary>
    Friend WithEvents pnlLove As System.Windows.Forms.Panel
    Friend WithEvents pnlInterests As System.Windows.Forms.Panel
    Friend WithEvents pnlSpirituality As System.Windows.Forms.Panel
    Friend WithEvents pnlExcitement As System.Windows.Forms.Panel
    Friend WithEvents pnlLeft As System.Windows.Forms.Panel
    Friend WithEvents pnlCareer As System.Windows.Forms.Panel
    Friend WithEvents pnlSex As System.Windows.Forms.Panel
    Friend WithEvents pnlAesthetics As System.Windows.Forms.Panel
    Friend WithEvents lblComment1 As System.Windows.Forms.Label
    Friend WithEvents pnlFinances As System.Windows.Forms.Panel
    Friend WithEvents pnlIntellectual As System.Windows.Forms.Panel
    Friend WithEvents pnlSports As System.Windows.Forms.Panel
    ''' <summary>
    ''' Second set of the ten category panels, covering the same categories as the first set above.
    ''' The third and fourth sets that follow use the same ten categories again, with suffixes 3 and
    ''' 4.
    ''' </summary>
    Friend WithEvents pnlLove2 As System.Windows.Forms.Panel
    Friend WithEvents pnlInterests2 As System.Windows.Forms.Panel
    Friend WithEvents pnlSports2 As System.Windows.Forms.Panel
    Friend WithEvents pnlSpirituality2 As System.Windows.Forms.Panel
    Friend WithEvents pnlIntellectual2 As System.Windows.Forms.Panel
    Friend WithEvents pnlExcitement2 As System.Windows.Forms.Panel
    Friend WithEvents pnlFinances2 As System.Windows.Forms.Panel
    Friend WithEvents pnlCareer2 As System.Windows.Forms.Panel
    Friend WithEvents pnlSex2 As System.Windows.Forms.Panel
    Friend WithEvents pnlAesthetics2 As System.Windows.Forms.Panel
    Friend WithEvents pnlResults As System.Windows.Forms.Panel
    Friend WithEvents lblNatalToNatal As System.Windows.Forms.Label
    Friend WithEvents lblCompatibility3 As System.Windows.Forms.Label
    Friend WithEvents lblGood1 As System.Windows.Forms.Label
    Friend WithEvents lblHeading1 As System.Windows.Forms.Label
    Friend WithEvents lblIntellectual1 As System.Windows.Forms.Label
    Friend WithEvents lblPhysical1 As System.Windows.Forms.Label
    Friend WithEvents lblSports1 As System.Windows.Forms.Label
    Friend WithEvents lblFinancial1 As System.Windows.Forms.Label
    Friend WithEvents lblExcitement1 As System.Windows.Forms.Label
    Friend WithEvents lblArtistic1 As System.Windows.Forms.Label
    Friend WithEvents lblCommon1 As System.Windows.Forms.Label
    Friend WithEvents lblCareer1 As System.Windows.Forms.Label
    Friend WithEvents lblSpirituality1 As System.Windows.Forms.Label
    Friend WithEvents lblLove1 As System.Windows.Forms.Label
    Friend WithEvents pnlRight As System.Windows.Forms.Panel
    Friend WithEvents pnlLove3 As System.Windows.Forms.Panel
    Friend WithEvents pnlInterests3 As System.Windows.Forms.Panel
    Friend WithEvents pnlSpirituality3 As System.Windows.Forms.Panel
    Friend WithEvents pnlExcitement3 As System.Windows.Forms.Panel
    Friend WithEvents pnlCareer3 As System.Windows.Forms.Panel
    Friend WithEvents pnlSex3 As System.Windows.Forms.Panel
    Friend WithEvents pnlAesthetics3 As System.Windows.Forms.Panel
    Friend WithEvents pnlFinances3 As System.Windows.Forms.Panel
    Friend WithEvents pnlIntellectual3 As System.Windows.Forms.Panel
    Friend WithEvents pnlSports3 As System.Windows.Forms.Panel
    Friend WithEvents pnlLove4 As System.Windows.Forms.Panel
    Friend WithEvents pnlInterests4 As System.Windows.Forms.Panel
    Friend WithEvents pnlSports4 As System.Windows.Forms.Panel
    Friend WithEvents pnlSpirituality4 As System.Windows.Forms.Panel
    Friend WithEvents pnlIntellectual4 As System.Windows.Forms.Panel
    Friend WithEvents pnlExcitement4 As System.Windows.Forms.Panel
    Friend WithEvents pnlFinances4 As System.Windows.Forms.Panel
    Friend WithEvents pnlCareer4 As System.Windows.Forms.Panel
    Friend WithEvents pnlAesthetics4 As System.Windows.Forms.Panel
    Friend WithEvents pnlSex4 As System.Windows.Forms.Panel
    Friend WithEvents lblNatalToProgressed As System.Windows.Forms.Label
    Friend WithEvents btnCancel2 As System.Windows.Forms.Button
    Friend WithEvents pnlSimple2 As System.Windows.Forms.Panel
    Friend WithEvents lblCloseEdit2 As System.Windows.Forms.Label
    Friend WithEvents pnlEdit As System.Windows.Forms.Panel
    Friend WithEvents pnlPerson1 As System.Windows.Forms.Panel
    Friend WithEvents lblCloseEdit1 As System.Windows.Forms.Label
    Friend WithEvents pnlSimple1 As System.Windows.Forms.Panel
    Friend WithEvents btnCancel1 As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents txtName1 As System.Windows.Forms.TextBox
    Friend WithEvents lblBad2 As System.Windows.Forms.Label
    Friend WithEvents lblBad1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chkAdvanced2 As System.Windows.Forms.CheckBox
    Friend WithEvents lblAdvanced2 As System.Windows.Forms.Label
    Friend WithEvents chkAdvanced As System.Windows.Forms.CheckBox
    Friend WithEvents lblAdvanced As System.Windows.Forms.Label
    Friend WithEvents lblCurrentSmall As System.Windows.Forms.Label
    Friend WithEvents lblBasic As System.Windows.Forms.Label
    Friend WithEvents pnlSimple11 As System.Windows.Forms.Panel
    Friend WithEvents pnlSimple22 As System.Windows.Forms.Panel
    Friend WithEvents pnlDetails As System.Windows.Forms.Panel
    Friend WithEvents lblDetailsHelp As System.Windows.Forms.Label
    Friend WithEvents lblAge1 As System.Windows.Forms.Label
    Friend WithEvents lblDetailsClose As System.Windows.Forms.Label
    Friend WithEvents txtChart2 As System.Windows.Forms.TextBox
    Friend WithEvents lblAge2 As System.Windows.Forms.Label
    Friend WithEvents optProgressedToNatal As System.Windows.Forms.RadioButton
    Friend WithEvents txtChart1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAspects As System.Windows.Forms.TextBox
    Friend WithEvents optNatalToProgressed As System.Windows.Forms.RadioButton
    Friend WithEvents optNatalToNatal As System.Windows.Forms.RadioButton
    Friend WithEvents lblPerson2Age As System.Windows.Forms.Label
    Friend WithEvents lblPerson1Age As System.Windows.Forms.Label
    Friend WithEvents btnReportNatal As System.Windows.Forms.Button
    Friend WithEvents btnReportProgressed As System.Windows.Forms.Button
    Friend WithEvents pnlEdit2 As System.Windows.Forms.Panel
    Friend WithEvents lblBirth2 As System.Windows.Forms.Label
    Friend WithEvents lblBirth1 As System.Windows.Forms.Label
    Friend WithEvents btnReportProgressed2 As System.Windows.Forms.Button
    Friend WithEvents imgWarningSmall As System.Windows.Forms.PictureBox
    Friend WithEvents imgAngel As System.Windows.Forms.PictureBox
    Friend WithEvents imgWarning As System.Windows.Forms.PictureBox
    Friend WithEvents imgAngel2 As System.Windows.Forms.PictureBox
    Friend WithEvents imgWarning2 As System.Windows.Forms.PictureBox
    Friend WithEvents imgBurst As System.Windows.Forms.PictureBox
    Friend WithEvents imgCross As System.Windows.Forms.PictureBox
    Friend WithEvents SunMatch1 As System.Windows.Forms.Label
    Friend WithEvents SunMatch2 As System.Windows.Forms.Label
    Friend WithEvents imgJackpot As System.Windows.Forms.PictureBox

#Region "Variables"


    ''' <summary>
    ''' Class-level Dim fields are Private and keep their values for the life of the form instance.
    ''' The result of one calculation stays visible to the next call until something reassigns it.
    ''' </summary>
    Dim SignArr As String

    Dim NatalArr As String
    Dim NatalArr2 As String

    Dim TodayArr As String
    Dim ChkArr As String
    Dim iNatalPos As Integer
    Dim iCheckPos As Integer
    ''' <summary>
    ''' Single keeps about seven significant digits. A value such as 359.5 is stored to roughly
    ''' 0.00003, so differences and offsets computed from it carry that rounding.
    ''' </summary>
    Dim DegreeDiff As Single
    Dim strAspect As String
    Dim OffExact As Single
    Dim AboveLine As Boolean
    Dim nDay As Short
    Dim nLine As Short
    Dim strTPlanet As String
    Dim strNPlanet As String
    Dim strChkPlanet As String
    Dim MiddleLine As Short
    ''' <summary>
    ''' GoodCount and BadCount are Short. Incrementing either past 32767 raises an OverflowException
    ''' under the default integer overflow checking.
    ''' </summary>
    Dim GoodCount As Short
    Dim BadCount As Short
    Dim PreviousDayCount As Short
    Dim PreviousDayWasABeak As Boolean
    'Date a beak appears: DD.MM.YY
    Dim BeakDate As String
    Dim DisplayAspect As String
    Dim InputFile As String
    Dim Century As String
    Dim CharDate As String
    Dim StopRun As Boolean
    ''' <summary>
    ''' These four fields have no As clause, so each is an Object and operations on it are
    ''' late-bound. That compiles only with Option Strict Off.
    ''' </summary>
    Dim STOREXDEGREE1
    Dim STOREXDEGREE2
    Dim STOREXDEGREE3
    Dim STOREXDEGREE4

    Dim CheckDeg As Single
    Dim NatalDeg As Single
    ''' <summary>
    ''' These loop counters live at form level, so every method of the form that uses them shares
    ''' the same variables. A method that calls another while looping on one of them sees the value
    ''' the callee leaves behind.
    ''' </summary>
    Dim i As Integer
    Dim j As Integer
    Dim k As Integer
    Dim strLine As String
    ''' <summary>
    ''' Until it is assigned, a Date field holds its default value: midnight on 1 January of year 1.
    ''' </summary>
    Dim dtTempDate As Date

    'report counts
    Dim SignMatch As Double
    Dim YearMatch As Double
    Dim SignClash As Double
    Dim YearClash As Double

    ''' <summary>
    ''' Ten category totals for the first result set, one for each category that the panel groups
    ''' are named after. They are typed Double, so accumulated values are not limited to whole
    ''' numbers.
    ''' </summary>
    Dim Intellectual As Double
    Dim Love As Double
    Dim Sex As Double
    Dim Sport As Double
    Dim Excitement As Double
    Dim Spirituality As Double
    Dim Interests As Double
    Dim Aesthetics As Double
    Dim Career As Double
    Dim Finances As Double

    ''' <summary>
    ''' Second set of totals, mirroring the first. The clash counters have no matching 2 variants.
    ''' </summary>
    Dim SignMatch2 As Double
    Dim YearMatch2 As Double

    Dim Intellectual2 As Double
    Dim Love2 As Double
    Dim Sex2 As Double
    Dim Sport2 As Double
    Dim Excitement2 As Double
    Dim Spirituality2 As Double
    Dim Interests2 As Double
    Dim Aesthetics2 As Double
    Dim Career2 As Double
    Dim Finances2 As Double

    Dim a As Integer
    Dim max As Integer

    Dim first As String
    Dim second As String
    Dim aspect As String
    Dim intensity As Double

    ''' <summary>
    ''' Like the STOREXDEGREE fields, this is an untyped Object, so it can later hold an array or
    ''' any other value and is indexed late-bound.
    ''' </summary>
    Dim AspectArr

    ''' <summary>
    ''' Starts as False, the Boolean default, until some code of the form sets it.
    ''' </summary>
    Private Editing As Boolean

#End Region

    'This allows me to drag the form or move the form
    Public Declare Auto Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
    ''' <summary>
    ''' Declared without Auto because the function has no ANSI or Unicode variants. It releases the
    ''' mouse capture held by a window in the calling thread, and its Boolean result reports whether
    ''' that succeeded. The SendMessage import above uses Auto so the character-set variant is
    ''' chosen at run time, and its IntPtr arguments keep it pointer-sized in both 32-bit and 64-bit
    ''' processes.
    ''' </summary>
    Public Declare Function ReleaseCapture Lib "user32.dll" () As Boolean


End Class
