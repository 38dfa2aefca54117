Option Explicit On

Imports Microsoft.Win32
Imports System.Math
Imports System
Imports System.Drawing.Printing

Partial Public Class frmTaldeRa
	Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' From here the fields are Public rather than Friend, so code outside this assembly can reach
    ''' them. Narrowing them to Friend stops any such outside access from compiling.
    ''' </summary>
    Public WithEvents lblName1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Because each field is WithEvents, any handler in the class with a Handles clause naming it
    ''' attaches to whatever instance is assigned. Assigning a new control moves those handlers to
    ''' it, and assigning Nothing detaches them.
    ''' </summary>
    Public WithEvents imgEllipsesDS As System.Windows.Forms.PictureBox
    Public WithEvents lblCLongitude1 As System.Windows.Forms.Label
    Public WithEvents lblBLongitude1 As System.Windows.Forms.Label
    Public WithEvents lblBirthDate1 As System.Windows.Forms.Label
    Public WithEvents imgEllipsesBL As System.Windows.Forms.PictureBox
    Public WithEvents imgEllipsesCL As System.Windows.Forms.PictureBox
    Public WithEvents lblAccuracy1 As System.Windows.Forms.Label
    ''' <summary>
    ''' These fields are typed only as ComboBox, so their items and selection state come from
    ''' whatever code fills them, not from these declarations.
    ''' </summary>
    Public WithEvents cboCurrentEastWest As System.Windows.Forms.ComboBox
    Public WithEvents lblDaylight1 As System.Windows.Forms.Label
    Public WithEvents lblBirthTime1 As System.Windows.Forms.Label
    Public WithEvents cboCurrentLongitudeMinutes As System.Windows.Forms.ComboBox
    Public WithEvents cboBirthYear As System.Windows.Forms.ComboBox
    Public WithEvents cboAccuracy As System.Windows.Forms.ComboBox
    Public WithEvents cboBirthAMPM As System.Windows.Forms.ComboBox
    Public WithEvents cboCurrentLongitudeDegrees As System.Windows.Forms.ComboBox
    Public WithEvents cboDaylightSavings As System.Windows.Forms.ComboBox
    Public WithEvents cboBirthMinutes As System.Windows.Forms.ComboBox
    Public WithEvents cboBirthEastWest As System.Windows.Forms.ComboBox
    Public WithEvents cboBirthHours As System.Windows.Forms.ComboBox
    Public WithEvents cboBirthLongitudeMinutes As System.Windows.Forms.ComboBox
    Public WithEvents cboBirthLongitudeDegrees As System.Windows.Forms.ComboBox
    Public WithEvents cboBirthDay As System.Windows.Forms.ComboBox
    Public WithEvents cboBirthMonth As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' These two fields are typed as PictureBox, so handlers reach them only through PictureBox
    ''' members and events such as Click.
    ''' </summary>
    Public WithEvents btnLongitude1 As System.Windows.Forms.PictureBox
    Public WithEvents btnLongitude2 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Like every field here, these hold Nothing until initialization code assigns a Label, so
    ''' reading their members before then throws NullReferenceException.
    ''' </summary>
    Public WithEvents lblLongitude1 As System.Windows.Forms.Label
    Public WithEvents lblLongitude2 As System.Windows.Forms.Label
#End Region

End Class
