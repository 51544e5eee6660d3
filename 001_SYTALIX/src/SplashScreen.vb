''' <summary>
''' The program's title window, used as the About box. Label1 holds the version and copyright;
''' it starts hidden and the Help menu shows it. A click anywhere closes the window.
''' </summary>
Public Class SplashScreen

    Private Sub SplashScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label2.Text = My.Application.Info.Title
        Label1.Text = "Version " & My.Application.Info.Version.ToString & vbCrLf & My.Application.Info.Copyright & vbCrLf & vbCrLf & "Click to close."
    End Sub

    Private Sub SplashScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click, Label1.Click, Label2.Click
        Me.Close()
    End Sub
End Class
