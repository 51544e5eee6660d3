''' <summary>
''' Shows the progress of the plate solver while it computes the internal points of each basic
''' load case. Progress is the number of result lines the solver has written to the case's .ips
''' file, out of the number of points.
''' </summary>
Public Class SolverDialog
    Private myModel As Geometry
    Private myNpoints As Integer
    ''' <summary>
    ''' Result files written after the dialog was made belong to this run, since the dialog is
    ''' made before the first solver start.
    ''' </summary>
    Private myStart As Date = Now

    Public Sub New(ByVal model As Geometry, ByVal npoints As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        myModel = model
        myNpoints = npoints
        ProgressBar1.Maximum = npoints
        Label2.Text = npoints & " internal points"
    End Sub

    ''' <summary>
    ''' Waits, keeping the window drawn, until the solver has written both result files of the
    ''' case with a line per point, or until the user closes the window. After the last basic case
    ''' the window closes itself.
    ''' </summary>
    Public Sub Monitor(ByVal inputPath As String)
        Dim stem As String = IO.Path.GetDirectoryName(inputPath) & "\" & IO.Path.GetFileNameWithoutExtension(inputPath)
        Label1.Text = "Solving " & IO.Path.GetFileNameWithoutExtension(inputPath)
        ProgressBar1.Value = 0
        Do While Me.Visible
            Dim done As Integer = ResultLines(stem & ".ips")
            ProgressBar1.Value = Math.Min(done, myNpoints)
            Label3.Text = ProgressBar1.Value & " of " & myNpoints
            If done >= myNpoints And ResultLines(stem & ".ipu") >= myNpoints Then Exit Do
            Application.DoEvents()
            Threading.Thread.Sleep(100)
        Loop

        ' The last basic case ends the run. The window is disposed, not closed: Mono ignores Close
        ' while a modal dialog (Create slab design region) is the active form.
        Dim lastcase As Results.LoadCase = Nothing
        For Each acase As Results.LoadCase In myModel.Cases
            If Not acase.IsaCombo Then lastcase = acase
        Next
        If lastcase Is Nothing OrElse lastcase.InputPath = inputPath Then
            Me.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Number of lines in a result file written during this run; 0 for a missing or older file
    ''' or one the solver still holds open.
    ''' </summary>
    Private Function ResultLines(ByVal filename As String) As Integer
        If Not IO.File.Exists(filename) OrElse IO.File.GetLastWriteTime(filename) < myStart Then Return 0
        Try
            Return IO.File.ReadAllText(filename).Split(New Char() {ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries).Length
        Catch ex As IO.IOException
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Closing the window by hand only hides it and stops the waiting; the model window still
    ''' waits for the solver itself, and later cases are followed unseen.
    ''' </summary>
    Private Sub SolverDialog_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        e.Cancel = True
        Me.Hide()
    End Sub
End Class
