Imports System.Xml.Linq
Imports System.Windows.Forms

' SYTALIX tests share one UI thread; a test waiting in a modal dialog runs the others' calls in
' its loop, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The README's example model (example/), imported once into a model window the way a user
' imports it: a copy of the folder (the import rewrites its run files), File > Import LC, the
' file dialog answered with the copy's Example.LC. Every SYTALIX test that needs a model calls
' ImportedExample().
Public Module ExampleModel

    Private Model As SYTALIX.Geometry
    Public ExampleFolder As String

    ' Imports the example on the first call; every call makes its model window the current one
    ' again and returns it. Call it on the UI thread (inside OnUi).
    Public Function ImportedExample() As SYTALIX.Geometry
        If Model Is Nothing Then
            ExampleFolder = Path.Combine(Path.GetTempPath(), "example-" & Guid.NewGuid().ToString("N"))
            CopyFolder(Path.Combine(OutDir, "..", "example"), ExampleFolder)
            ' The window the import goes to is made the active one first, as a user's click on it
            ' does: the program follows the active window (MdiChildActivate sets childform).
            ' The program's first window (a test's File > New may have opened others).
            Dim window As SYTALIX.Geometry = SYTALIX.MultipleFormsAccess.childForms(0)
            window.Activate()
            SYTALIX.MultipleFormsAccess.childform = window
            AnswerFileDialog(window.ImportFileDialog.Title, Path.Combine(ExampleFolder, "Example.LC"))
            SYTALIX.My.MyProject.Forms.Parent.ImportToolStripMenuItem.PerformClick()
            Model = window
        End If
        Model.Activate()
        SYTALIX.MultipleFormsAccess.childform = Model
        Return Model
    End Function

    ' SYTALIX as a user started from out/ has it: the solver setting of SYTALIX.exe.config (the
    ' tests run in Tests.exe) and out/ as the current folder.
    Public Sub AsStartedFromOut()
        SYTALIX.My.MySettings.Default.SolverPath = XDocument.Load(Path.Combine(OutDir, "SYTALIX.exe.config")).Descendants("setting").First(Function(s) s.@name = "SolverPath").Value
        Environment.CurrentDirectory = OutDir
    End Sub

    ' Types fileName into the next file dialog titled title (any file dialog when title is
    ' Nothing) and presses its Open button (Mono shows a file dialog as a form of its own).
    Public Sub AnswerFileDialog(ByVal title As String, ByVal fileName As String)
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim shown = Application.OpenForms.OfType(Of Form)().FirstOrDefault(Function(f) f.Visible And If(title Is Nothing, f.GetType().Namespace = "System.Windows.Forms" And f.AcceptButton IsNot Nothing And f.Controls.OfType(Of ComboBox)().Any(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown), f.Text = title))
                                   If shown Is Nothing Then Return
                                   timer.Stop()
                                   shown.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                                   shown.AcceptButton.PerformClick()
                               End Sub
        timer.Start()
    End Sub

    Private Sub CopyFolder(ByVal source As String, ByVal target As String)
        Directory.CreateDirectory(target)
        For Each file In Directory.GetFiles(source)
            System.IO.File.Copy(file, Path.Combine(target, Path.GetFileName(file)))
        Next
        For Each folder In Directory.GetDirectories(source)
            CopyFolder(folder, Path.Combine(target, Path.GetFileName(folder)))
        Next
    End Sub

End Module
