''' <summary>
''' World map: a click sets a longitude, 180 West at the left edge, Greenwich in the middle and
''' 180 East at the right edge. ThisPerson and CalculateGMT, taken when the map opens, choose the
''' birth or current longitude of person 1 or 2 on the main form.
''' </summary>
Public Class frmMap

    Private MapPerson As Integer
    Private MapBirthPlace As Boolean

    Private Sub frmMap_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        MapPerson = ThisPerson
        MapBirthPlace = CalculateGMT
    End Sub

    Private Sub picMap_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMap.MouseClick
        ' The left edge itself is 179 West 59, as the degree lists end at 179.
        Dim Longitude As Double = Math.Max(e.X / picMap.ClientSize.Width * 360 - 180, -179.99)
        Dim Degrees As Integer = Int(Math.Abs(Longitude))
        Dim Minutes As Integer = Int((Math.Abs(Longitude) - Degrees) * 60)
        Dim EastWest As Integer = IIf(Longitude < 0, 1, 0)

        With frmTaldeRa
            If MapPerson = 1 And MapBirthPlace Then
                .cboBirthLongitudeDegrees.SelectedIndex = Degrees
                .cboBirthLongitudeMinutes.SelectedIndex = Minutes
                .cboBirthEastWest.SelectedIndex = EastWest
                .lblLongitude1.Text = .lblBLongitude1.Text + ": " + .cboBirthLongitudeDegrees.Text + " " + .cboBirthEastWest.Text + " " + .cboBirthLongitudeMinutes.Text
            ElseIf MapBirthPlace Then
                .cboBirthLongitudeDegrees2.SelectedIndex = Degrees
                .cboBirthLongitudeMinutes2.SelectedIndex = Minutes
                .cboBirthEastWest2.SelectedIndex = EastWest
                .lblLongitude2.Text = .lblBLongitude2.Text + ": " + .cboBirthLongitudeDegrees2.Text + " " + .cboBirthEastWest2.Text + " " + .cboBirthLongitudeMinutes2.Text
            ElseIf MapPerson = 1 Then
                .cboCurrentLongitudeDegrees.SelectedIndex = Degrees
                .cboCurrentLongitudeMinutes.SelectedIndex = Minutes
                .cboCurrentEastWest.SelectedIndex = EastWest
            Else
                .cboCurrentLongitudeDegrees2.SelectedIndex = Degrees
                .cboCurrentLongitudeMinutes2.SelectedIndex = Minutes
                .cboCurrentEastWest2.SelectedIndex = EastWest
            End If
        End With
        Close()
    End Sub
End Class
