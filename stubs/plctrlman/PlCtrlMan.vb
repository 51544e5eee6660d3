' Stand-in for plctrlman.exe, the PL controls manager that SYTALIX starts from Help > PL
' controls (Parent.ViewAndPrint.vb ControlsButton_Click), which can't be had here. It is a plain window
' saying so, and closes when the user closes it.
Public Class PlCtrlMan
    Inherits Form

    Public Sub New()
        Dim note As New Label()
        note.Text = "PL controls manager (stand-in): the real manager is not available here."
        note.AutoSize = True
        note.Location = New Point(12, 12)
        Controls.Add(note)
        Text = "PL controls manager"
        ClientSize = New Size(460, 60)
    End Sub

    Shared Sub Main()
        Application.Run(New PlCtrlMan())
    End Sub

End Class
