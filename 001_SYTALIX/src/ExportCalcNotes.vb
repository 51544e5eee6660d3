''' <summary>
''' Asks before a slab or beam design run whether calculation notes are exported, and to which
''' folder. The design managers show it until IsClosed is set, read IsExport and TextBox1, then
''' clear IsClosed for the next run.
''' </summary>
Public Class ExportCalcNotes
    Public IsClosed As Boolean = False
    Public IsExport As Boolean = False

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        TextBox1.Enabled = CheckBox1.Checked
        Button2.Enabled = CheckBox1.Checked
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        FolderBrowserDialog1.SelectedPath = TextBox1.Text
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            TextBox1.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' The notes are written into the folder, so export needs one that exists; until then the
    ''' dialog stays open.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If CheckBox1.Checked And Not IO.Directory.Exists(TextBox1.Text) Then
            MsgBox("Please choose an existing folder for the calculation notes.")
            Exit Sub
        End If
        IsExport = CheckBox1.Checked
        IsClosed = True
        Me.Close()
    End Sub
End Class
