Imports System.Windows.Forms

' SYTALIX slab design regions solved through the pl.exe stand-in, design codes and units, and
' the results manager with its .tsv export.
Public Class SytalixSlabRegionTests

    ' Messages shown by MsgBox since the last call, answered (closed) as they show.
    Private Shared ReadOnly Shown As New List(Of String)

    ''' <summary>
    ''' Installs a 50 ms WinForms timer that is not stopped, so from this call on, each tick records
    ''' the text of every visible form whose type name is MessageBoxForm into Shown and closes it.
    ''' The tick runs on the UI thread, so it also fires while a modal MsgBox runs its own loop.
    ''' Each call adds one more such timer.
    ''' </summary>
    Friend Shared Sub AnswerMessages()
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   ' ToList copies the matching forms first, because closing a
                                   ' form removes it from Application.OpenForms and that would
                                   ' change the collection while it is being enumerated.
                                   For Each box In Application.OpenForms.OfType(Of Form)().Where(Function(f) f.Visible And f.GetType().Name = "MessageBoxForm").ToList()
                                       ' The message text is read from the form's non-public
                                       ' instance field msgbox_text by reflection, because the box
                                       ' exposes no public property for it.
                                       Shown.Add(CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)))
                                       box.Close()
                                   Next
                               End Sub
        timer.Start()
    End Sub

    ' Design_Slabs > Create new region from the model's panel menu: a strip region (one strip each
    ' way) or, with contour, a basic + additional areas region over the corners given, solved
    ' through the solver SYTALIX is set to (started from out/).
    Friend Shared Function StripRegion(ByVal model As SYTALIX.Geometry, ByVal corners As Single(,), Optional ByVal contour As Boolean = False) As SYTALIX.Results.DesignSlabRegion
        AsStartedFromOut()
        ' Both answers are registered before the menu click, because that click does not return
        ' until Design_Slabs closes, and the timers fire inside its modal loop. The inner
        ' WhenShown is set up only once Design_Slabs shows and before Button6 is clicked, so it is
        ' waiting for the Create_slab_design_region dialog that click brings up.
        WhenShown(Of SYTALIX.Design_Slabs)(Sub(slabs)
                                               WhenShown(Of SYTALIX.Create_slab_design_region)(Sub(region)
                                                                                                   ' Row i of corners gives X in grid column 1 and Y in
                                                                                                   ' column 2 of grid row i, so corners needs four rows
                                                                                                   ' of two values. For example, {0.5F, 1.6F} in row 0
                                                                                                   ' becomes the cells "0.5" and "1.6".
                                                                                                   For i = 0 To 3
                                                                                                       region.DataGridView1.Item(1, i).Value = corners(i, 0).ToString()
                                                                                                       region.DataGridView1.Item(2, i).Value = corners(i, 1).ToString()
                                                                                                   Next
                                                                                                   If contour Then
                                                                                                       region.RadioButton2.Checked = True
                                                                                                   Else
                                                                                                       region.RadioButton1.Checked = True
                                                                                                       region.TextBox1.Text = "1"
                                                                                                       region.TextBox2.Text = "1"
                                                                                                   End If
                                                                                                   region.TextBox3.Text = "0.5"
                                                                                                   ' Button2 is clicked last, after the grid, the
                                                                                                   ' option and all three text boxes are filled, so the
                                                                                                   ' dialog acts on the values set above.
                                                                                                   region.Button2.PerformClick()
                                                                                               End Sub)
                                               ' Button6 blocks while the region dialog is open and
                                               ' is answered by the inner timer. Button5 is clicked
                                               ' only after that dialog has closed.
                                               slabs.Button6.PerformClick()
                                               slabs.Button5.PerformClick()
                                           End Sub)
        model.DesignSlabsToolStripMenuItem.PerformClick()
        ' The menu click has returned, so the dialogs and the solve are over. The region just made
        ' is taken to be the last one in SmartSlabRegions.
        Return model.SmartSlabRegions.Last()
    End Function

    <Fact>
    Public Sub StripRegionIsSolvedByTheStandInAndItsPointsHoldTheIpsValues()
        OnUi(Sub()
                 Dim model = ImportedExample()
                 AnswerMessages()
                 Dim region = StripRegion(model, {{0.5F, 1.6F}, {5.5F, 1.6F}, {5.5F, 2.4F}, {0.5F, 2.4F}})
                 ' Checks that the main window is enabled again once the modal dialogs and the
                 ' solve have finished.
                 Assert.True(SYTALIX.My.MyProject.Forms.Parent.Enabled)
                 For Each c As SYTALIX.Results.LoadCase In model.Cases
                     ' Combinations are skipped. Only basic cases are checked against the .aip,
                     ' .ips and .ipu files next to their input file.
                     If c.IsaCombo Then Continue For
                     ' This drops the extension but keeps the folder. For example, dir/Case.in
                     ' gives dir/Case, and the files read are dir/Case.aip, .ips and .ipu.
                     Dim stem = Path.Combine(Path.GetDirectoryName(c.InputPath), Path.GetFileNameWithoutExtension(c.InputPath))
                     Dim aip = File.ReadAllLines(stem & ".aip")
                     Dim ips = File.ReadAllLines(stem & ".ips")
                     Dim ipu = File.ReadAllLines(stem & ".ipu")
                     For Each area In region.myDesignAreas
                         Assert.Equal(SYTALIX.Results.SolStatus.Solved, area.Strip.Status)
                         For Each p In area.Strip.Points.Where(Function(q) q.IsInside)
                             Dim k = Array.IndexOf(aip, p.X & " " & p.Y & " 0")
                             ' RemoveEmptyEntries drops the empty fields that repeated spaces
                             ' between columns would otherwise leave.
                             Dim f = ips(k - 1).Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
                             Dim u = ipu(k - 1).Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
                             ' The expected mapping is: .ips column 1 to Result row 3, .ips column
                             ' 3 to row 5, and .ipu column 3 to row 2. The second index is the
                             ' case's position in the full model.Cases list, combinations
                             ' included. Val reads "." decimals whatever the culture, and CSng
                             ' matches the Single that is stored.
                             Assert.Equal(CSng(Val(f(1))), p.Result(3, model.Cases.IndexOf(c)))
                             Assert.Equal(CSng(Val(f(3))), p.Result(5, model.Cases.IndexOf(c)))
                             Assert.Equal(CSng(Val(u(3))), p.Result(2, model.Cases.IndexOf(c)))
                         Next
                     Next
                 Next
             End Sub)
    End Sub

    ' Results manager (panel menu): the solved strip exported for C1 to a .tsv, one row a point.
    <Fact>
    Public Sub ResultsManagerExportsTheRowsOfTheSolvedStrip()
        OnUi(Sub()
                 Dim model = ImportedExample()
                 AnswerMessages()
                 ' Index 1 is used, so the region must have at least two design areas.
                 Dim strip = StripRegion(model, {{0.5F, 2.6F}, {5.5F, 2.6F}, {5.5F, 2.8F}, {0.5F, 2.8F}}).myDesignAreas(1).Strip
                 Dim tsv = Path.Combine(ExampleFolder, "strip.tsv")
                 ' Same nesting as in StripRegion. The export dialog's answer is registered before
                 ' manager.ExportButton is clicked. Inside it, the "Save As" answer is set up
                 ' before export.ExportButton is clicked, so each one is ready while the click
                 ' that opens its dialog is still running.
                 WhenShown(Of SYTALIX.Results_Manager)(Sub(manager)
                                                           WhenShown(Of SYTALIX.ExportResultsDialog)(Sub(export)
                                                                                                         export.addButton.PerformClick()
                                                                                                         AnswerFileDialog("Save As", tsv)
                                                                                                         export.ExportButton.PerformClick()
                                                                                                     End Sub)
                                                           ' The strip is selected by its index in
                                                           ' model.SmartStrips, so the binding source must list
                                                           ' strips in that same order.
                                                           manager.StripsListBindingSource.Position = model.SmartStrips.IndexOf(strip)
                                                           manager.ExportButton.PerformClick()
                                                           ' OK closes the manager, which lets the context-menu
                                                           ' click below return.
                                                           manager.OK_Button.PerformClick()
                                                       End Sub)
                 model.ResultsContextMenuItem.PerformClick()
                 ' Skip(1) drops the header line. Each line is split on tabs and every field is
                 ' trimmed.
                 Dim rows = File.ReadAllLines(tsv).Skip(1).Select(Function(l) l.Split(ControlChars.Tab).Select(Function(f) f.Trim()).ToArray()).ToArray()
                 ' There is one row for each point of the strip, not only for the points marked
                 ' IsInside.
                 Assert.Equal(strip.Points.Count, rows.Length)
                 For i = 0 To rows.Length - 1
                     ' Only columns 0, 1, 2 and 6 are compared: the case name, X and Y as
                     ' Single.ToString text, and Result(3, 0) for the first case.
                     Assert.Equal({"C1", strip.Points(i).X.ToString(), strip.Points(i).Y.ToString(), strip.Points(i).Result(3, 0).ToString()}, {rows(i)(0), rows(i)(1), rows(i)(2), rows(i)(6)})
                 Next
                 ' The fifth row must carry a non-zero value, so an export of all zeros fails. The
                 ' strip therefore needs at least five points.
                 Assert.NotEqual("0", rows(4)(6))
             End Sub)
    End Sub

    ' Design codes from the panel menu: the code picked reaches $CDF$.
    <Fact>
    Public Sub CodeFromThePanelMenuReachesTheExchangeValues()
        OnUi(Sub()
                 Dim model = ImportedExample()
                 ' The current code is kept so it can be put back with setcode after the check.
                 Dim before = model.childCode
                 Dim listed As Object() = Nothing
                 WhenShown(Of SYTALIX.Design_Codes)(Sub(codes)
                                                        codes.ListBox2.SelectedIndex = codes.ListBox2.FindStringExact("ACI")
                                                        ' ListBox1 is read after ACI is selected and before
                                                        ' Button1 is clicked, so it holds the list as it
                                                        ' stands for the picked code.
                                                        listed = codes.ListBox1.Items.Cast(Of Object)().ToArray()
                                                        codes.Button1.PerformClick()
                                                    End Sub)
                 model.DesignCodesToolStripMenuItem.PerformClick()
                 Dim picked = model.childCode
                 model.CDFExporter()
                 Dim cdf = File.ReadAllLines(Path.Combine(SYTALIX.My.MyProject.Application.Info.DirectoryPath, "$CDF$"))
                 Assert.Equal("2", cdf(0))
                 Assert.Equal(model.childCode.myParams(0).paramVAL.ToString(), cdf(1))
                 ' The other tests share this model: its code goes back to the one chosen at start.
                 model.setcode(before)
                 Assert.True(SYTALIX.My.MyProject.Forms.Parent.Enabled)
                 ' the parameter list showed the picked code's parameters
                 Assert.Equal(picked.myParams.Cast(Of Object)(), listed)
             End Sub)
    End Sub

    ' CheckIRUN starts the solver for a run flag "1" and sets it to "2", even when the solver
    ' folder has no $run$ (the stand-in then writes nothing and exits with 1); any other flag
    ' gives the program's own message.
    <Fact>
    Public Sub RunFlagIsSetAfterASolverRunWithoutRunFileAndABadFlagIsReported()
        OnUi(Sub()
                 Dim model = ImportedExample()
                 AnswerMessages()
                 ' Copies pl.exe into a fresh folder under the example. Overwrite is True so the
                 ' copy works when the folder already exists from an earlier run.
                 Dim folder = Path.Combine(ExampleFolder, "solver")
                 Directory.CreateDirectory(folder)
                 File.Copy(Path.Combine(OutDir, "pl.exe"), Path.Combine(folder, "pl.exe"), True)
                 ' The relative path "./pl.exe" resolves against the current directory, which is
                 ' why that directory is moved to the folder.
                 SYTALIX.My.MySettings.Default.SolverPath = "./pl.exe"
                 Environment.CurrentDirectory = folder
                 Dim input = Path.Combine(folder, "Case.in")
                 ' Case.run sits beside Case.in and has the same stem. Only its first line should
                 ' change. The second line and the final line break must come back as they were.
                 File.WriteAllText(Path.Combine(folder, "Case.run"), "1" & vbCrLf & "x" & vbCrLf)
                 model.CheckIRUN(input)
                 Assert.Equal("2" & vbCrLf & "x" & vbCrLf, File.ReadAllText(Path.Combine(folder, "Case.run")))
                 Assert.Empty(Directory.GetFiles(folder, "*.ip*"))
                 ' Shown is cleared so that only the message from the second call is compared.
                 ' Earlier timers may already have recorded boxes.
                 Shown.Clear()
                 File.WriteAllText(Path.Combine(folder, "Case.run"), "0" & vbCrLf)
                 model.CheckIRUN(input)
                 Application.DoEvents()
                 Assert.Equal({"error 505: Can't Determine IRun flag Status; please recheck the run file"}, Shown.ToArray())
                 ' The current directory goes back to OutDir, because the tests share one process.
                 Environment.CurrentDirectory = OutDir
             End Sub)
    End Sub

    ' Define units and Design materials from the panel menu: the units picked in the lists (under
    ' Mono they were empty) and the material added become the model's.
    <Fact>
    Public Sub UnitsAndMaterialPickedFromThePanelMenuBecomeTheModels()
        OnUi(Sub()
                 Dim model = ImportedExample()
                 ' The units and material are saved so they can be restored once the dialogs have
                 ' changed them.
                 Dim force = model.childForce, length = model.childLength, material = model.DefaultMaterial
                 WhenShown(Of SYTALIX.Define_units)(Sub(units)
                                                        units.ComboBox1.SelectedIndex = units.ComboBox1.FindStringExact("N")
                                                        units.ComboBox2.SelectedIndex = units.ComboBox2.FindStringExact("mm")
                                                        units.Button1.PerformClick()
                                                    End Sub)
                 model.DefineUnitsToolStripMenuItem.PerformClick()
                 Dim picked = {model.childForce.UnitName, model.childLength.UnitName}
                 ' A material of the list (a design file opened by another test replaces the list).
                 model.DefaultMaterial = model.SmartMaterials.Cast(Of SYTALIX.Results.DesignMaterial)().First(Function(m) m.MatName = "Default KN-m")
                 Dim copied = model.DefaultMaterial
                 WhenShown(Of SYTALIX.Design_Materials)(Sub(materials)
                                                            materials.Button1.PerformClick()
                                                            materials.Button3.PerformClick()
                                                        End Sub)
                 model.DesignMaterialsToolStripMenuItem.PerformClick()
                 ' Button1 then Button3 leave a new material as DefaultMaterial. It is read here
                 ' before anything is restored.
                 Dim added = model.DefaultMaterial
                 ' The other tests share this model: its units and material go back.
                 model.SmartMaterials.Remove(added)
                 model.setunit(force, length)
                 model.DefaultMaterial = material
                 ' The asserts come after the restore, so a failing check does not leave the
                 ' shared model changed. After removal the count is the original one. For example,
                 ' with 3 materials, the added one must be named "Material 4" and carry the copied
                 ' material's fcuConcrete.
                 Assert.Equal({"N", "mm"}, picked)
                 Assert.Equal("Material " & model.SmartMaterials.Count + 1, added.MatName)
                 Assert.Equal(copied.fcuConcrete, added.fcuConcrete)
             End Sub)
    End Sub

    ' Results manager, column plot: checking it reads the cases' .T files (ReaddotT) and the max
    ' and min boxes show the reactions' range; a box left without typing keeps the range automatic.
    <Fact>
    Public Sub ColumnPlotReadsTheReactionsAndAnUntouchedBoxKeepsTheRangeAutomatic()
        OnUi(Sub()
                 Dim model = ImportedExample()
                 ' The fourth space-separated field of each line in C1's .T file is taken as
                 ' Single. Split does not drop empty entries, so fields are expected to be
                 ' separated by single spaces.
                 Dim fz = File.ReadAllLines(Path.Combine(ExampleFolder, "C1", "Example.C1.T")).Select(Function(l) CSng(Val(l.Split(" "c)(3))))
                 WhenShown(Of SYTALIX.Results_Manager)(Sub(manager)
                                                           manager.EnabledCheckBox2.Checked = True
                                                           ' Checking the box must fill MaxTextBox1 with the
                                                           ' largest value as Single.ToString text.
                                                           Assert.Equal(fz.Max().ToString(), manager.MaxTextBox1.Text)
                                                           ' The box is validated as when the focus leaves it (Mono validates every box of the group).
                                                           GetType(Control).GetMethod("OnValidating", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(manager.MaxTextBox1, {New System.ComponentModel.CancelEventArgs()})
                                                           manager.OK_Button.PerformClick()
                                                       End Sub)
                 model.ResultsContextMenuItem.PerformClick()
                 ' Validating without typing must leave the maximum automatic, while the minimum
                 ' holds the smallest reaction.
                 Assert.False(model.myColumnPlot.MaxIsUserdefined)
                 Assert.Equal(fz.Min(), model.myColumnPlot.min)
                 ' The plot is switched off again for the tests that share this model.
                 model.myColumnPlot.Enabled = False
             End Sub)
    End Sub

End Class
