Imports System.Threading

''' <summary>
''' Runs the program as Sub Main does, on a thread of its own, once for the whole test run. Tests
''' reach its forms through UI, which runs their code on that thread, where the default form
''' instances live.
''' </summary>
Public Class App
    Private Shared Started As Boolean
    Private Shared MainForm As Form

    Public Shared Sub Start()
        If Started Then Exit Sub
        Started = True
        Dim ready As New ManualResetEvent(False)
        Dim ui As New Thread(Sub()
                                 Global.TaldeRa.My.MySettings.Default.Language = "en"
                                 AddHandler Application.Idle, Sub()
                                                                  If MainForm Is Nothing Then MainForm = Global.TaldeRa.My.MyProject.Forms.frmTaldeRa : ready.Set()
                                                              End Sub
                                 modMideVo.Main()
                             End Sub)
        ui.IsBackground = True
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        Assert.True(ready.WaitOne(60000), "the main window did not open")
    End Sub

    ''' <summary>Runs f on the program's thread and returns its result.</summary>
    Public Shared Function UI(Of T)(ByVal f As Func(Of T)) As T
        Start()
        Return CType(MainForm.Invoke(f), T)
    End Function

    Public Shared Sub UI(ByVal a As Action)
        Start()
        MainForm.Invoke(a)
    End Sub

    ''' <summary>Closes every open form of type F; on the program's thread.</summary>
    Public Shared Sub CloseAll(Of F As Form)()
        For Each open As Form In Application.OpenForms.OfType(Of F)().ToList()
            open.Close()
        Next
    End Sub

    ''' <summary>
    ''' Runs a on the program's thread; when a form of type F opens modally meanwhile, answer is
    ''' run on it, and it must close the form. Forms open before a are left alone.
    ''' </summary>
    Public Shared Sub Answering(Of F As Form)(ByVal a As Action, ByVal answer As Action(Of F))
        UI(Sub()
               Dim before As List(Of Form) = Application.OpenForms.Cast(Of Form)().ToList()
               Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
               AddHandler timer.Tick, Sub()
                                          For Each open As Form In Application.OpenForms
                                              If TypeOf open Is F AndAlso open.Visible AndAlso Not before.Contains(open) Then timer.Stop() : answer(CType(open, F)) : Exit For
                                          Next
                                      End Sub
               timer.Start()
               Try
                   a()
               Finally
                   timer.Stop()
               End Try
           End Sub)
    End Sub
End Class
