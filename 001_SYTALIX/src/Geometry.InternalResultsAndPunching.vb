' Exchanges files with external executables and reads their results back into the model. For each
' load case that is not a combination, GetInternalResults first settles the case's run flag
' through CheckIRUN. It then writes the point list beside the case input, copies `$run$` into
' SolverDirectory, runs the solver there and reads the results back per case.
' calculateBasicSteelMoment and startPunchAnalysis write a fixed-name input file in the
' application folder, run mcalc.exe or punchk.exe hidden, wait for it and parse its result file.
' Values are scaled by the childLength and childForce ConvFactor values on the way out and divided
' back on the way in. updateAlpha sets punching coefficients from `$ALPHA$` by design code and
' column type, and the menu handlers open modal dialogs.
Partial Public Class Geometry
    Inherits System.Windows.Forms.Form

#Region "Getting results"
    ''' <summary>
    ''' Runs the solver once for each load case that is not a combination, sending it the same point
    ''' list each time, and fills the points from that case's result files before moving on.
    ''' </summary>
    Public Sub GetInternalResults(ByVal InputFileName As String, ByVal points As List(Of Results.SmartPoint))

        ' An empty list returns here, before any dialog is created or any file or process is
        ' touched.
        If points.Count = 0 Then
            MsgBox("No internal points need to be solved")
            Exit Sub
        End If

        Dim solverdialog As New SolverDialog(Me, points.Count)

        For Each item As Results.LoadCase In Cases
            ' Combination cases are skipped, so no solver run or result reading happens for them.
            If item.IsaCombo Then Continue For
            CheckIRUN(item.InputPath)
            ' The point file has the case input's folder and base name with the extension .aip; an
            ' input of model\case1.in gives model\case1.aip.
            Dim inputfilename2 As String = IO.Path.GetDirectoryName(item.InputPath) & "\" & IO.Path.GetFileNameWithoutExtension(item.InputPath) & ".aip"
            Dim matrix As String = ""
            ' File layout is the point count on the first line, then one "X Y 0" line per point
            ' with Z fixed at zero; points (1.5,2) and (3,4) give "2", "1.5 2 0", "3 4 0".
            matrix &= points.Count & vbNewLine
            For Each rowpoint As Results.SmartPoint In points
                matrix &= rowpoint.X & " " & rowpoint.Y & " " & 0 & vbNewLine
            Next

            Dim filewriter2 As New System.IO.StreamWriter(inputfilename2)
            filewriter2.Write(matrix.ToCharArray)
            filewriter2.Close()

            ' The case's `$run$` file overwrites the one in the solver folder, so the next launch
            ' works on this case.
            IO.File.Copy(IO.Path.GetDirectoryName(item.InputPath) & "\" & "$run$", SolverDirectory & "\" & "$run$", True)
            Dim solverProcess As New Process
            ' No arguments are passed; the solver finds its input through the working directory
            ' set below.
            solverProcess.StartInfo.FileName = My.Settings.SolverPath

            solverProcess.StartInfo.WorkingDirectory = SolverDirectory

            solverProcess.StartInfo.UseShellExecute = False
            solverProcess.StartInfo.CreateNoWindow = True
            solverProcess.Start()
            ' The progress dialog is shown only when the current case is the first entry in Cases,
            ' while Monitor is called for every case that is solved.
            If Cases.IndexOf(item) = 0 Then solverdialog.Show()
            solverdialog.Monitor(item.InputPath)
            ' Waiting here makes sure the solver has finished before ReadIPS and ReadIPU open its
            ' output for this case.
            If Not solverProcess.HasExited Then
                solverProcess.WaitForExit()
            End If
            solverProcess.Close()
            solverProcess.Dispose()

            ReadIPS(points, item)
            ReadIPU(points, item)

        Next

    End Sub


    ''' <summary>
    ''' Reads the first character of the case's .run file. "1" means a preliminary solver run is
    ''' still needed, "2" means it has already been done.
    ''' </summary>
    Friend Sub CheckIRUN(ByVal filename As String)
        'this subroutine checks the run flag which needs to be set for design by the solver.

        Dim run As String = System.IO.Path.GetFileNameWithoutExtension(filename)
        ' The .run file sits beside the input with the same base name, e.g. model\case1.in gives
        ' model\case1.run.
        run = System.IO.Path.GetDirectoryName(filename) & "\" & run & ".run"
        Dim rreader As New FileIO.TextFieldParser(run)
        Dim reader As String = rreader.ReadToEnd
        rreader.Close()

        ' The solver runs to completion first, and only then is the flag rewritten, so a failed
        ' start leaves the flag at "1".
        If reader.StartsWith("1") Then
            Dim solverProcess As New Process
            solverProcess.StartInfo.FileName = My.Settings.SolverPath

            solverProcess.StartInfo.WorkingDirectory = SolverDirectory

            solverProcess.StartInfo.UseShellExecute = False
            solverProcess.StartInfo.CreateNoWindow = True
            solverProcess.Start()
            solverProcess.WaitForExit()
            ' Only the first character is replaced by "2"; the rest of the file is written back
            ' unchanged, so later calls take the exit branch.
            reader = reader.Remove(0, 1)
            reader = reader.Insert(0, "2")

            Dim filewriter As New System.IO.StreamWriter(run)
            filewriter.Write(reader.ToCharArray)
            filewriter.Close()

        ElseIf reader.StartsWith("2") Then
            Exit Sub
        Else
            ' Any other content, an empty file included, only shows this message; the caller still
            ' goes on to run the solver.
            MsgBox("error 505: Can't Determine IRun flag Status; please recheck the run file")
        End If

    End Sub


    ''' <summary>
    ''' Folder part of the configured solver path, used as the working directory of both solver
    ''' launches and as the destination of `$run$`.
    ''' </summary>
    Public ReadOnly Property SolverDirectory
        Get
            Return System.IO.Path.GetDirectoryName(My.Settings.SolverPath)
        End Get
    End Property

    ''' <summary>
    ''' Sends the slab area's section and steel data to mcalc.exe and stores the four capacity
    ''' results, or a message text for each, on the slab area.
    ''' </summary>
    Public Sub calculateBasicSteelMoment(ByVal mySlabArea As Results.DesignSlabArea)
        ' A false result from CDFExporter aborts before any file is written.
        If Not CDFExporter() Then Exit Sub
        Dim PROPPath As String = My.Application.Info.DirectoryPath
        PROPPath += "\$PROP$"
        ' mcalc reads `$PROP$` line by line in this order: thickness, cover, CoverD, the four
        ' steel areas (top major, top minor, bottom major, bottom minor), fy, fcu.
        Dim MWRITER As New IO.StreamWriter(PROPPath)

        ' Only the first design slab of the area supplies thickness and covers.
        MWRITER.WriteLine(mySlabArea.myDesignSlabs(0).Thickness * childLength.ConvFactor)
        MWRITER.WriteLine(mySlabArea.myDesignSlabs(0).Cover * childLength.ConvFactor)
        MWRITER.WriteLine(mySlabArea.myDesignSlabs(0).CoverD * childLength.ConvFactor)
        ' Steel area is pi*phi^2/4 times the bar count, scaled by the length factor squared; phi
        ' 12 with 5 bars gives about 565.5 before scaling.
        MWRITER.WriteLine(Math.PI * mySlabArea.PhiSteelTopMajor ^ 2 * mySlabArea.NoREQTopMajor * childLength.ConvFactor * childLength.ConvFactor / 4)
        MWRITER.WriteLine(Math.PI * mySlabArea.PhiTopSteelMinor ^ 2 * mySlabArea.NoREQTopMinor * childLength.ConvFactor * childLength.ConvFactor / 4)
        MWRITER.WriteLine(Math.PI * mySlabArea.PhiBotSteelMajor ^ 2 * mySlabArea.NoREQBotMajor * childLength.ConvFactor * childLength.ConvFactor / 4)
        MWRITER.WriteLine(Math.PI * mySlabArea.PhiBotSteelMinor ^ 2 * mySlabArea.NoREQBotMinor * childLength.ConvFactor * childLength.ConvFactor / 4)

        Dim FySteel As Double = mySlabArea.Material.fySteel
        ' Stresses are force over length squared, so they are multiplied by the force factor and
        ' divided by the length factor squared.
        FySteel *= childForce.ConvFactor
        FySteel /= childLength.ConvFactor * childLength.ConvFactor
        MWRITER.WriteLine(FySteel)

        Dim fcu As Double = mySlabArea.Material.fcuConcrete
        fcu *= childForce.ConvFactor
        fcu /= childLength.ConvFactor * childLength.ConvFactor
        MWRITER.WriteLine(fcu)

        MWRITER.Close()

        Dim CalcPath As String = My.Application.Info.DirectoryPath
        CalcPath += "\mcalc.exe"
        Dim start As New ProcessStartInfo(CalcPath)
        start.WindowStyle = ProcessWindowStyle.Hidden
        Dim mcalcProcess As Process = Process.Start(start)
        mcalcProcess.WaitForExit()

        Dim ReadPath As String = My.Application.Info.DirectoryPath
        ReadPath += "\$MCALCRES$"
        Dim MCALC As New IO.StreamReader(ReadPath)

        Dim CheckValue As Decimal
        Dim ShortCheckValue As Decimal
        ' `$MCALCRES$` holds four lines in the order major positive, major negative, minor
        ' positive, minor negative. Val turns a non-numeric line into 0.
        CheckValue = Val(MCALC.ReadLine)

        ' Only this first value is rounded before matching, so -1.4 selects the -1 message.
        ' Decimal rounding is to even, so -2.5 selects -2.
        ShortCheckValue = Math.Round(CheckValue, 0)

        Select Case ShortCheckValue
            Case -1
                mySlabArea.MMajorP = "Reinforcement mesh too small"
            Case -2
                mySlabArea.MMajorP = "Reinforcement mesh too large"
            Case -3
                mySlabArea.MMajorP = "Use larger cover values"
            Case -4
                mySlabArea.MMajorP = "Use larger cover values"
            Case Else
                ' Numeric results are converted back by dividing by force factor times length
                ' factor. The property receives either a message string or this number.
                mySlabArea.MMajorP = CDbl(CheckValue) / (childForce.ConvFactor * childLength.ConvFactor)
        End Select
        CheckValue = Val(MCALC.ReadLine)


        ' Here and for the next two values the match is exact, so -1.4 falls to Case Else and is
        ' stored as a number.
        Select Case CheckValue
            Case -1
                mySlabArea.MMajorN = "Reinforcement mesh too small"
            Case -2
                mySlabArea.MMajorN = "Reinforcement mesh too large"
            Case -3
                mySlabArea.MMajorN = "Use larger cover values"
            Case -4
                mySlabArea.MMajorN = "Use larger cover values"
            Case Else
                mySlabArea.MMajorN = CDbl(CheckValue) / (childForce.ConvFactor * childLength.ConvFactor)
        End Select

        CheckValue = Val(MCALC.ReadLine)


        Select Case CheckValue
            Case -1
                mySlabArea.MMinorP = "Reinforcement mesh too small"
            Case -2
                mySlabArea.MMinorP = "Reinforcement mesh too large"
            Case -3
                mySlabArea.MMinorP = "Use larger cover values"
            Case -4
                mySlabArea.MMinorP = "Use larger cover values"
            Case Else
                mySlabArea.MMinorP = CDbl(CheckValue) / (childForce.ConvFactor * childLength.ConvFactor)
        End Select

        CheckValue = Val(MCALC.ReadLine)


        Select Case CheckValue
            Case -1
                mySlabArea.MMinorN = "Reinforcement mesh too small"
            Case -2
                mySlabArea.MMinorN = "Reinforcement mesh too large"
            Case -3
                mySlabArea.MMinorN = "Use larger cover values"
            Case -4
                mySlabArea.MMinorN = "Use larger cover values"
            Case Else
                mySlabArea.MMinorN = CDbl(CheckValue) / (childForce.ConvFactor * childLength.ConvFactor)
        End Select

        MCALC.Close()
    End Sub

    ''' <summary>
    ''' Rewrites path.txt each call: "1", the path and the name when export is set, otherwise a
    ''' single "0". An omitted name is written as "dummy".
    ''' </summary>
    Public Sub exportcalcnotes(ByVal exportpath As String, ByVal export As Boolean, Optional ByVal Rname As String = "dummy")
        Dim PROPPath As String = My.Application.Info.DirectoryPath
        PROPPath += "\path.txt"
        Dim MWRITER As New IO.StreamWriter(PROPPath)

        If export Then
            MWRITER.WriteLine(1)
            MWRITER.WriteLine(exportpath)
            MWRITER.WriteLine(Rname)
        Else
            MWRITER.WriteLine(0)
        End If

        MWRITER.Close()
    End Sub
#End Region

#Region "Punching Shear Analysis"

    Private Sub ClosePlineButton_Click(sender As System.Object, e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Ends both punching-section drawing modes, hides the child form's Done button and opens the
    ''' punching dialog modally.
    ''' </summary>
    Private Sub DoneButton_Click(sender As System.Object, e As System.EventArgs) Handles DoneButton.Click
        DrawingPunchSection = False
        DrawingPunchSection2 = False
        MultipleFormsAccess.childform.DoneButton.Visible = False
        Punching_check.ShowDialog()
    End Sub
    ''' <summary>
    ''' Sends every assembly marked ToBeSolved to punchk.exe and stores the allowable value it
    ''' reports on the assembly with the matching name.
    ''' </summary>
    Public Sub startPunchAnalysis()

        If Not CDFExporter() Then Exit Sub
        Dim numpunchs As Integer
        numpunchs = 0

        ' The count is taken first because `$PUN$` must start with the number of records that
        ' follow.
        For Each punchasm As Results.PunchingAssembly In PunchAsms
            If punchasm.Status = Results.SolStatus.ToBeSolved Then numpunchs += 1
        Next

        Dim PROPPath As String = My.Application.Info.DirectoryPath
        PROPPath += "\$PUN$"
        Dim fcke As Double

        ' Reading the force factor serves as the units check. An exception shows a message and
        ' returns before `$PUN$` is written.
        Try
            fcke = MultipleFormsAccess.childform.childForce.ConvFactor
        Catch ex As Exception
            MsgBox("Please define model units.")
            Exit Sub
        End Try


        Dim PWRITER As New IO.StreamWriter(PROPPath)

        ' After the count, each record has nine lines: name, Beta, Bo, D, Alpha, fcu, Ro1, Ro2 and
        ' the axial value.
        PWRITER.WriteLine(numpunchs)
        Dim fcu As Double
        For Each punchasm As Results.PunchingAssembly In PunchAsms
            If punchasm.Status = Results.SolStatus.ToBeSolved Then
                PWRITER.WriteLine(punchasm.Name)
                PWRITER.WriteLine(punchasm.Beta)
                ' Bo and D are lengths and get the length factor; Beta, Alpha, Ro1 and Ro2 are
                ' written unscaled.
                PWRITER.WriteLine(punchasm.Bo * childLength.ConvFactor)
                PWRITER.WriteLine(punchasm.D * childLength.ConvFactor)
                PWRITER.WriteLine(punchasm.Alpha)
                fcu = punchasm.Material.fcuConcrete
                fcu *= childForce.ConvFactor
                fcu /= childLength.ConvFactor * childLength.ConvFactor
                PWRITER.WriteLine(fcu)
                PWRITER.WriteLine(punchasm.Ro1)
                PWRITER.WriteLine(punchasm.Ro2)
                ' The axial value is scaled like a stress (force over length squared), the same
                ' way as fcu.
                Dim shearaxial As Double = punchasm.SAxial
                shearaxial *= childForce.ConvFactor
                shearaxial /= childLength.ConvFactor * childLength.ConvFactor
                PWRITER.WriteLine(shearaxial)
            End If
        Next

        PWRITER.Close()

        Dim PunchPath As String = My.Application.Info.DirectoryPath
        PunchPath += "\punchk.exe"
        Dim start As New ProcessStartInfo(PunchPath)
        start.WindowStyle = ProcessWindowStyle.Hidden
        Dim punch As Process = Process.Start(start)
        punch.WaitForExit()

        Dim ReadPath As String = My.Application.Info.DirectoryPath
        ReadPath += "\$PUNR$"
        Dim PREPORT As New IO.StreamReader(ReadPath)
        Dim numres As Integer
        ' `$PUNR$` starts with a result count, followed by name and value lines.
        numres = Val(PREPORT.ReadLine)
        Dim punchnum As Integer
        punchnum = 0
        For i = 1 To numres
            Dim name As String
            name = PREPORT.ReadLine
            For Each punchasm As Results.PunchingAssembly In PunchAsms
                If punchasm.Name = name Then
                    ' The value line is read only for an assembly whose name matches. It is
                    ' converted back by multiplying by length squared and dividing by force, the
                    ' inverse of the stress scaling used on write.
                    punchasm.Qallowable = Val(PREPORT.ReadLine) * (childLength.ConvFactor * childLength.ConvFactor) / childForce.ConvFactor
                End If
            Next

        Next

        PREPORT.Close()
    End Sub

    ''' <summary>
    ''' Gives the point's coordinates in axes turned by theta radians. With theta = pi/2, (1,0)
    ''' becomes (0,-1).
    ''' </summary>
    Public Function UVPointF(ByVal apoint As PointF, ByVal theta As Double) As PointF
        Dim u As Double
        Dim v As Double
        u = Math.Cos(theta) * apoint.X + Math.Sin(theta) * apoint.Y
        v = -Math.Sin(theta) * apoint.X + Math.Cos(theta) * apoint.Y
        UVPointF = New PointF(u, v)
    End Function

    ''' <summary>
    ''' Inverse of UVPointF. With theta = pi/2, (0,-1) returns to (1,0); both results are narrowed
    ''' to Single by PointF.
    ''' </summary>
    Public Function XYPointF(ByVal apoint As PointF, ByVal theta As Double) As PointF
        Dim x As Double
        Dim y As Double
        x = Math.Cos(theta) * apoint.X + (-Math.Sin(theta)) * apoint.Y
        y = Math.Sin(theta) * apoint.X + Math.Cos(theta) * apoint.Y
        XYPointF = New PointF(x, y)
    End Function


#End Region

    ''' <summary>
    ''' Each menu handler below opens its dialog modally through the form's default instance.
    ''' </summary>
    Private Sub DesignCodesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DesignCodesToolStripMenuItem.Click
        Design_Codes.ShowDialog()
    End Sub

    Private Sub DefineUnitsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DefineUnitsToolStripMenuItem.Click
        Define_units.ShowDialog()
    End Sub

    Private Sub DesignMaterialsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DesignMaterialsToolStripMenuItem.Click
        Design_Materials.ShowDialog()
    End Sub


    Private Sub DesignSlabsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DesignSlabsToolStripMenuItem.Click
        Design_Slabs.ShowDialog()
    End Sub

    Private Sub DesignBeamsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DesignBeamsToolStripMenuItem.Click
        Design_Beams.ShowDialog()
    End Sub

    Private Sub PunchToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PunchToolStripMenuItem.Click
        Punching_check.ShowDialog()
    End Sub

    Private Sub DeflectionCheckToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DeflectionCheckToolStripMenuItem.Click
        Deflection_Strips_Manager.ShowDialog()

    End Sub


    ''' <summary>
    ''' Recomputes properties and then alpha for every assembly of the child form; PunchRefresh does
    ''' the same steps.
    ''' </summary>
    Public Sub PunchReset()

        For Each punchasmx As Results.PunchingAssembly In MultipleFormsAccess.childform.PunchAsms
            ' Properties are recomputed before updateAlpha runs for the same assembly.
            punchCalcprops(punchasmx)
            updateAlpha(punchasmx)
        Next

    End Sub

    Public Sub PunchRefresh()

        For Each punchasmx As Results.PunchingAssembly In MultipleFormsAccess.childform.PunchAsms
            punchCalcprops(punchasmx)
            updateAlpha(punchasmx)
        Next

    End Sub

    ''' <summary>
    ''' Rereads `$ALPHA$` on every call and sets the assembly's Alpha from the line chosen by code
    ''' name and column type.
    ''' </summary>
    Public Sub updateAlpha(ByVal apasm As Results.PunchingAssembly)
        Dim AlphaReader As New IO.StreamReader(My.Application.Info.DirectoryPath & "\$ALPHA$")

        Dim alphaLines As New List(Of String)
        ' $ALPHA$ holds three lines per code (ACI, EC2, ECP): interior, exterior, corner.
        For i = 1 To 9
            alphaLines.Add(AlphaReader.ReadLine)
        Next
        AlphaReader.Close()
        ' Any exception while reading the code name or assigning Alpha is discarded, and Alpha
        ' keeps its previous value.
        Try
            ' The code picks a block of three lines. Exterior X and Y share the exterior line, so
            ' EC2 with Corner uses index 5. A code or type not listed leaves Alpha unchanged.
            Select Case MultipleFormsAccess.childform.childCode.Name
                Case "ACI"
                    Select Case apasm.Type
                        Case "Interior"
                            apasm.Alpha = Val(alphaLines.Item(0))
                        Case "Exterior - X"
                            apasm.Alpha = Val(alphaLines.Item(1))
                        Case "Exterior - Y"
                            apasm.Alpha = Val(alphaLines.Item(1))
                        Case "Corner"
                            apasm.Alpha = Val(alphaLines.Item(2))
                    End Select
                Case "EC2"
                    Select Case apasm.Type
                        Case "Interior"
                            apasm.Alpha = Val(alphaLines.Item(3))
                        Case "Exterior - X"
                            apasm.Alpha = Val(alphaLines.Item(4))
                        Case "Exterior - Y"
                            apasm.Alpha = Val(alphaLines.Item(4))
                        Case "Corner"
                            apasm.Alpha = Val(alphaLines.Item(5))
                    End Select
                Case "ECP"
                    Select Case apasm.Type
                        Case "Interior"
                            apasm.Alpha = Val(alphaLines.Item(6))
                        Case "Exterior - X"
                            apasm.Alpha = Val(alphaLines.Item(7))
                        Case "Exterior - Y"
                            apasm.Alpha = Val(alphaLines.Item(7))
                        Case "Corner"
                            apasm.Alpha = Val(alphaLines.Item(8))
                    End Select
            End Select
        Catch ex As Exception
        End Try
    End Sub
End Class
