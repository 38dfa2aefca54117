' Windows Forms dialog whose controls come from the designer: it declares the buttons, panels,
' labels, check boxes, print document and save dialog that the form's layout code creates, plus
' private fields that hold working values for the form's other members. Dispose releases the
' designer's component container before handing off to the base form. The WithEvents declarations
' let handlers attach to these controls through Handles clauses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmLoveDays
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base form release its own handle and child controls even if
        ' disposing the container throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left untouched; components stays Nothing if the designer never needed a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets other code in the assembly reach each control, and assigning a new
    ''' instance to a field moves its Handles-based handlers to that instance.
    ''' </summary>
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnReport As System.Windows.Forms.Button
    Friend WithEvents btnPrevious As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    ''' <summary>
    ''' PrintDocument1 raises its printing events only once a print is started on it, so any
    ''' handlers wired to it run only then.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents pnlLeft As System.Windows.Forms.Panel
    Friend WithEvents pnlLoveDays2 As System.Windows.Forms.Panel
    Friend WithEvents lblName2 As System.Windows.Forms.Label
    Friend WithEvents lblMonth4 As System.Windows.Forms.Label
    Friend WithEvents lblMonth3 As System.Windows.Forms.Label
    Friend WithEvents lblYear4 As System.Windows.Forms.Label
    Friend WithEvents lblYear3 As System.Windows.Forms.Label
    Friend WithEvents pnlControl As System.Windows.Forms.Panel
    Friend WithEvents pnlLoveDays As System.Windows.Forms.Panel
    Friend WithEvents lblYear2 As System.Windows.Forms.Label
    Friend WithEvents lblYear1 As System.Windows.Forms.Label
    Friend WithEvents lblMonth2 As System.Windows.Forms.Label
    Friend WithEvents lblMonth1 As System.Windows.Forms.Label
    Friend WithEvents lblName1 As System.Windows.Forms.Label
    Friend WithEvents lblLoveDate As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnReport2 As System.Windows.Forms.Button
    Friend WithEvents lblSexy As System.Windows.Forms.Label
    Friend WithEvents lblExciting As System.Windows.Forms.Label
    Friend WithEvents lblLoving As System.Windows.Forms.Label
    Friend WithEvents lblCommunicative As System.Windows.Forms.Label
    Friend WithEvents lblSaturnOrb As System.Windows.Forms.Label
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents lblFreeDays2 As System.Windows.Forms.Label
    Friend WithEvents pnlRemainingDays As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lblSexy2 As System.Windows.Forms.Label
    Friend WithEvents pnlRight As System.Windows.Forms.Panel
    Friend WithEvents lblExciting2 As System.Windows.Forms.Label
    Friend WithEvents lblLoving2 As System.Windows.Forms.Label
    Friend WithEvents lblCommunicative2 As System.Windows.Forms.Label
    Friend WithEvents chkRecommend As System.Windows.Forms.CheckBox
    Friend WithEvents lblFreeDays3 As System.Windows.Forms.Label
    Friend WithEvents lblFreeDays4 As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents chkAspects As System.Windows.Forms.CheckBox
    Friend WithEvents lblSextile As System.Windows.Forms.Label
    Friend WithEvents lblTrine As System.Windows.Forms.Label
    Friend WithEvents pnlAspects As System.Windows.Forms.Panel
    Friend WithEvents lblConjunct As System.Windows.Forms.Label

    ''' <summary>
    ''' Private working fields shared by the form's members. Short fields hold -32768 to 32767 and
    ''' start at zero, Boolean fields start False, and String fields start as Nothing rather than an
    ''' empty string.
    ''' </summary>
    Private SignArr As String
    Private DegreeDiff As Double
    Private strAspect As String
    Private OffExact As Double
    Private AboveLine As Boolean
    Private nDay As Short
    Private nLine As Short
    Private strTPlanet As String
    Private strNPlanet As String
    Private strAccuracy As String
    Private MaxRows As Short
    Private MaxDays As Short
    Private MiddleLine As Short
    Private GoodCount As Short
    Private BadCount As Short
    Private PreviousDayCount As Short
    Private PreviousDayWasABeak As Boolean
    Private BeakDate As String
    Private DisplayAspect As String
    Private InputFile As String
    Private Century As String
    Private CharDate As String
    Private StopRun As Boolean

    ''' <summary>
    ''' Because these four are declared As Object, any operations on them are resolved at run time
    ''' against whatever value they hold, and they start as Nothing.
    ''' </summary>
    Private STOREXDEGREE1 As Object
    Private STOREXDEGREE2 As Object
    Private STOREXDEGREE3 As Object
    Private STOREXDEGREE4 As Object

    Private Recommended As Boolean
    Private StoreAspect As String

End Class
