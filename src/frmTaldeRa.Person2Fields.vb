' Declares a group of public WithEvents controls for the form: three picture boxes, six labels and
' five combo boxes, each name ending in 2.
Partial Public Class frmTaldeRa
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one moves any Handles-clause
    ''' event handlers from the old control to the new one.
    ''' </summary>
    Public WithEvents imgEllipsesCL2 As System.Windows.Forms.PictureBox
    Public WithEvents imgEllipsesBL2 As System.Windows.Forms.PictureBox
    Public WithEvents imgEllipsesDS2 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Being Public fields, these combo boxes can be read or changed directly by code outside the
    ''' form.
    ''' </summary>
    Public WithEvents cboBirthMonth2 As System.Windows.Forms.ComboBox
    Public WithEvents lblCLongitude2 As System.Windows.Forms.Label
    Public WithEvents lblBLongitude2 As System.Windows.Forms.Label
    Public WithEvents lblBirthDate2 As System.Windows.Forms.Label
    Public WithEvents lblAccuracy2 As System.Windows.Forms.Label
    Public WithEvents lblDaylight2 As System.Windows.Forms.Label
    Public WithEvents lblBirthTime2 As System.Windows.Forms.Label
    Public WithEvents cboDaylightSavings2 As System.Windows.Forms.ComboBox
    Public WithEvents cboAccuracy2 As System.Windows.Forms.ComboBox
    Public WithEvents cboBirthAMPM2 As System.Windows.Forms.ComboBox
    Public WithEvents cboBirthMinutes2 As System.Windows.Forms.ComboBox

#End Region

End Class
