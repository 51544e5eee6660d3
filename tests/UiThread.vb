Imports System.Threading
Imports System.Windows.Forms

' SYTALIX runs in this test process on one UI thread for the whole run, started once the way
' the program starts it: My.Forms.Parent shown, Model_setup answered in its modal loop. (The
' program's modules bind to the first Parent, so every SYTALIX test shares it.)
Public Module UiThread

    Private ReadOnly Ready As New ManualResetEvent(False)
    Private Host As Control

    ' The choices made in Model_setup at start.
    Public Const StartCode As String = "EC2", StartForce As String = "KN", StartLength As String = "mm"

    ' Runs action on the UI thread, after the program has started.
    Public Sub OnUi(ByVal action As Action)
        SyncLock Ready
            If Host Is Nothing Then
                Dim thread As New Thread(AddressOf Start)
                thread.SetApartmentState(ApartmentState.STA)
                thread.IsBackground = True
                thread.Start()
                Ready.WaitOne()
            End If
        End SyncLock
        Dim failure As Exception = Nothing
        Host.Invoke(Sub()
                        Try
                            action()
                        Catch ex As Exception
                            failure = ex
                        End Try
                    End Sub)
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    Private Sub Start()
        Host = New Control()
        Host.CreateControl()
        WhenShown(Of SYTALIX.Model_setup)(Sub(setup)
                                              setup.ComboBox1.SelectedIndex = setup.ComboBox1.FindStringExact(StartCode)
                                              setup.ComboBox2.SelectedIndex = setup.ComboBox2.FindStringExact(StartForce)
                                              setup.ComboBox3.SelectedIndex = setup.ComboBox3.FindStringExact(StartLength)
                                              setup.Button1.PerformClick()
                                          End Sub)
        SYTALIX.My.MyProject.Forms.Parent.Show()
        Ready.Set()
        Application.Run()
    End Sub

    ' Answers the next dialog of type T once it shows (a modal dialog keeps the loop running).
    Public Sub WhenShown(Of T As Form)(ByVal answer As Action(Of T))
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim shown = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
                                   If shown Is Nothing Then Return
                                   timer.Stop()
                                   answer(shown)
                               End Sub
        timer.Start()
    End Sub

End Module
