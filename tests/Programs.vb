' Runs one of the suite's batch programs as its own executable in a folder of the test's,
' the way SYTALIX starts it: the exchange files beside the executable.
Public Module Programs

    Public ReadOnly OutDir As String = Path.GetFullPath(AppDomain.CurrentDomain.BaseDirectory)

    Public Function NewRunFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "suite-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        For Each file In Directory.GetFiles(OutDir)
            System.IO.File.Copy(file, Path.Combine(folder, Path.GetFileName(file)))
        Next
        Return folder
    End Function

    Public Sub WriteLines(ByVal folder As String, ByVal fileName As String, ParamArray lines() As Object)
        System.IO.File.WriteAllLines(Path.Combine(folder, fileName), lines.Select(Function(l) Convert.ToString(l, Globalization.CultureInfo.InvariantCulture)))
    End Sub

    Public Sub Run(ByVal folder As String, ByVal exeName As String)
        Dim info As New ProcessStartInfo("mono", exeName) With {.WorkingDirectory = folder, .UseShellExecute = False}
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        Using p = Process.Start(info)
            Assert.True(p.WaitForExit(120000), exeName & " did not finish")
            Assert.Equal(0, p.ExitCode)
        End Using
    End Sub

    Public Function ReadLines(ByVal folder As String, ByVal fileName As String) As String()
        Return System.IO.File.ReadAllLines(Path.Combine(folder, fileName))
    End Function

End Module
