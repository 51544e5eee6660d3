Imports System.Drawing
Imports System.Windows.Forms
Imports SYTALIX.Results

' SYTALIX design file, assemblies, beams results, paths, deflection strips and design data
' export on the example model.
Public Class SytalixFilesAndExportsTests

    ''' <summary>
    ''' A region R1 with two spans, a design beam on cells 5, 6 and 7 and a combination 1.4 C1 + 1.6
    ''' C2 are added to the example, saved with File &gt; Save, removed, and read back with the
    ''' design file open item; the checks show the reopened objects are new instances with the same
    ''' names, corners, cells and case links.
    ''' </summary>
    <Fact>
    Public Sub DesignFileRoundTripKeepsRegionsSpansBeamsAndCombinations()
        OnUi(Sub()
                 Dim model = ImportedExample()
                 Dim parent = SYTALIX.My.MyProject.Forms.Parent
                 Dim strip As New Strip(New PointF(0.5F, 2), New PointF(5.5F, 2), "R1 - Area 1", model.Cases, 6)
                 Dim area As New DesignSlabArea(False, "Area 1", strip, 0.8)
                 ' The two spans split the 0.5 to 5.5 run at x = 3, and both cover the band from y
                 ' 1.6 to 2.4, which is the region's own outline below.
                 area.myDesignSlabs = New List(Of DesignSlab) From {New DesignSlab("Span 1", New PointF(0.5F, 1.6F), New PointF(3, 1.6F), New PointF(3, 2.4F), New PointF(0.5F, 2.4F)),
                                                                    New DesignSlab("Span 2", New PointF(3, 1.6F), New PointF(5.5F, 1.6F), New PointF(5.5F, 2.4F), New PointF(3, 2.4F))}
                 Dim region As New DesignSlabRegion("R1", New PointF(0.5F, 1.6F), New PointF(5.5F, 1.6F), New PointF(5.5F, 2.4F), New PointF(0.5F, 2.4F))
                 region.myDesignAreas = New List(Of DesignSlabArea) From {area}
                 model.SmartSlabRegions.Add(region)
                 ' The names are taken after R1 is added, so the expected order is the model's
                 ' existing regions first and R1 last.
                 Dim names = model.SmartSlabRegions.Select(Function(r) r.Name).ToList()
                 model.SmartBeams.Add(New DesignBeam("B1", New List(Of Integer) From {5, 6, 7}))
                 Dim combo As New LoadCase With {.Name = "C1+C2", .IsaCombo = True}
                 combo.ComboEntries.Add(New ComboEntry(model.Cases(0), 1.4))
                 combo.ComboEntries.Add(New ComboEntry(model.Cases(1), 1.6))
                 model.Cases.Add(combo)
                 Dim file = Path.Combine(ExampleFolder, "Example.des0")
                 ' The answer is queued before the click, so the Save dialog that the menu item
                 ' opens gets this path.
                 AnswerFileDialog(Nothing, file)
                 parent.SaveToolStripMenuItem.PerformClick()

                 ' Reopened into the window with its design taken away again.
                 model.Cases.Remove(combo)
                 ' Everything the assertions see after this point must come from the file, because
                 ' the combination, the regions and the beams are all taken out first.
                 model.SmartSlabRegions.Clear()
                 model.SmartBeams.Clear()
                 AnswerFileDialog(Nothing, file)
                 parent.Opendes0ToolStripMenuItem.PerformClick()
                 ' Design beams' read button is enabled again, so the other tests in this document
                 ' that read the beam data through it can still click it.
                 SYTALIX.My.MyProject.Forms.Design_Beams.Button1.Enabled = True

                 ' The model's main region comes back first and stays the window's main region.
                 Assert.Equal(names, model.SmartSlabRegions.Select(Function(r) r.Name))
                 Assert.Same(model.SmartSlabRegions(0), model.MainModelSlabRegion)
                 Dim reopened = model.SmartSlabRegions.Single(Function(r) r.Name = "R1")
                 ' NotSame shows that R1 was rebuilt from the file and is not the instance that
                 ' was added before saving.
                 Assert.NotSame(region, reopened)
                 Assert.Equal({"Span 1", "Span 2"}, reopened.myDesignAreas.Single().myDesignSlabs.Select(Function(s) s.Name))
                 Assert.Equal(New PointF(5.5F, 2.4F), reopened.myDesignAreas(0).myDesignSlabs(1).Point3)
                 Assert.Equal({5, 6, 7}, model.SmartBeams.Last().CellsNumbers)
                 ' The combination comes back and its entries point at the window's own cases.
                 Dim loaded = model.Cases.Last()
                 Assert.True(loaded.IsaCombo)
                 Assert.Same(model.Cases(0), loaded.ComboEntries(0).Loadcase)
                 Assert.Same(model.Cases(1), loaded.ComboEntries(1).Loadcase)
                 ' The reopened combination, region, edit window and beam are removed so the later
                 ' tests start from the example as imported.
                 model.Cases.Remove(loaded)
                 ' The reopened file gave every region its edit window, in the regions' order.
                 model.EditSlabWindows.RemoveAt(model.SmartSlabRegions.IndexOf(reopened))
                 model.SmartSlabRegions.Remove(reopened)
                 model.SmartBeams.RemoveAt(model.SmartBeams.Count - 1)
             End Sub)
    End Sub

    ' A design file that names a type of no results file is refused before any object is built.
    <Fact>
    Public Sub DesignFileNamingAnotherTypeIsRefused()
        OnUi(Sub()
                 Dim model = ImportedExample()
                 Dim file = Path.Combine(ExampleFolder, "Other.des0")
                 ' The file holds a valid binary-serialized Collection whose only item is a
                 ' Version, so it deserializes as data but is not a design file.
                 Dim col As New Collection
                 col.Add(New Version(1, 0))
                 Using stream = IO.File.Create(file)
                     Dim formatter As New Runtime.Serialization.Formatters.Binary.BinaryFormatter
                     formatter.Serialize(stream, col)
                 End Using
                 Dim regions = model.SmartSlabRegions.Count
                 AnswerFileDialog(Nothing, file)
                 ' The exception escapes the menu click itself, and the unchanged region count
                 ' shows that no region was added before the refusal.
                 Assert.Throws(Of Runtime.Serialization.SerializationException)(Sub() SYTALIX.My.MyProject.Forms.Parent.Opendes0ToolStripMenuItem.PerformClick())
                 Assert.Equal(regions, model.SmartSlabRegions.Count)
             End Sub)
    End Sub

    ''' <summary>
    ''' Assembly manager loads Example.asm and closes with OK; each assembly's Fz is checked against
    ''' its columns' reactions, and two ad hoc assemblies check Mx from offsets and the
    ''' principal-axis rotation.
    ''' </summary>
    <Fact>
    Public Sub AssembliesLoadedFromAFileGetTheColumnsForces()
        OnUi(Sub()
                 Dim model = ImportedExample()
                 ' The list is cleared so that the loaded file's assemblies are the only ones,
                 ' which makes the IDs exactly "1" and "2".
                 model.Assemblies.Clear()
                 WhenShown(Of SYTALIX.Assembly_Manager)(Sub(manager)
                                                            AnswerFileDialog(Nothing, Path.Combine(ExampleFolder, "Example.asm"))
                                                            manager.LoadButton.PerformClick()
                                                            manager.OK_Button.PerformClick()
                                                        End Sub)
                 SYTALIX.My.MyProject.Forms.Parent.ToolStripButton5.PerformClick()
                 ' Example.asm: assembly 1 = columns 1, 2 about (3, 1); 2 = columns 3, 4 about (3, 3).
                 ' The window's case's .T gives them fz per m2 on 0.4 m x 0.4 m (C1: 250.625 and
                 ' 288.125, C2: 130.625 and 149.375).
                 Dim fz = {{250.625, 288.125}, {130.625, 149.375}}
                 ' c selects the row of fz, 0 for C1 and 1 for C2. For C1, assembly 1 gives 2 ×
                 ' 250.625 × 0.16 = 80.2 and assembly 2 gives 2 × 288.125 × 0.16 = 92.2.
                 Dim c = model.Cases.IndexOf(model.CurrentCase)
                 Assert.Equal({"1", "2"}, model.Assemblies.Select(Function(a) a.ID))
                 Assert.Equal(2 * fz(c, 0) * 0.16, model.Assemblies(0).Fz, 2)
                 Assert.Equal(2 * fz(c, 1) * 0.16, model.Assemblies(1).Fz, 2)
                 Assert.Equal("3,4", model.Assemblies(1).Assemblycells)
                 Assert.Equal(3.0, model.Assemblies(1).CG.y)
                 ' Columns 1 and 3, one above the other (y 1 and 3): the axial forces' moment about x
                 ' comes from their y offsets. Columns 1 and 4 lie on a diagonal: the principal axes
                 ' leave no product of inertia.
                 Dim stacked As New SYTALIX.Results.ResultsAssembly("Stacked", "1,3", model.SmartColumns, model.CurrentCase, model.Cases)
                 Dim columns = {model.SmartColumns(0), model.SmartColumns(2)}
                 ' The assembly's centroid lies at y = 2, midway between columns at y 1 and 3.
                 ' Each column adds its own MX plus FZ times its offset 2 − y, so the two axial
                 ' terms have opposite signs.
                 Dim expected = columns.Sum(Function(k) k.Reaction(SYTALIX.Results.ValueName.MX, c) * k.Area - k.Reaction(SYTALIX.Results.ValueName.FZ, c) * k.Area * (k.CG.y - 2))
                 Assert.Equal(expected, stacked.Mx, 1)
                 Dim diagonal As New SYTALIX.Results.ResultsAssembly("Diagonal", "1,4", model.SmartColumns, model.CurrentCase, model.Cases)
                 ' Before UsePrincipal the diagonal pair has a product of inertia. After it,
                 ' InertiaXYL relative to InertiaX must be zero to 4 places.
                 Assert.NotEqual(0.0, diagonal.InertiaXY)
                 diagonal.UsePrincipal()
                 Assert.Equal(0.0, diagonal.InertiaXYL / diagonal.InertiaX, 4)
             End Sub)
    End Sub

    <Fact>
    Public Sub PathFileLoadedHasItsPointsAndIsSaved()
        OnUi(Sub()
                 ImportedExample()
                 Dim saved = Path.Combine(ExampleFolder, "saved.pth")
                 ' first is read before loading, so the new path's points are found from this
                 ' index whatever other tests have already put in the shared arrays.
                 Dim first = SYTALIX.MultipleFormsAccess.totalPTno
                 WhenShown(Of SYTALIX.PathForm)(Sub(paths)
                                                    AnswerFileDialog(Nothing, Path.Combine(ExampleFolder, "Example.pth"))
                                                    paths.LoadPathButton.PerformClick()
                                                    ' Trapezoids over the four 1 m intervals.
                                                    Assert.Equal("11.3", paths.TotalValueTextBox.Text)
                                                    Assert.Equal("6", paths.MaxValueTextBox.Text)
                                                    AnswerFileDialog(Nothing, saved)
                                                    paths.Button1.PerformClick()
                                                    ' Saving through Button1 turns path drawing on;
                                                    ' unticking Enabled must turn it off again.
                                                    Assert.True(SYTALIX.MultipleFormsAccess.DrawPathsFlag)
                                                    ' Unticked, the path is no longer drawn (the other tests' drawings stay as they were).
                                                    paths.EnabledCheckBox.Checked = False
                                                    Assert.False(SYTALIX.MultipleFormsAccess.DrawPathsFlag)
                                                    paths.PTcloseButton.PerformClick()
                                                End Sub)
                 ' The menu item shows PathForm, and the handler above runs while it is open.
                 SYTALIX.My.MyProject.Forms.Parent.PathsManagerToolStripMenuItem.PerformClick()
                 Dim points = SYTALIX.MultipleFormsAccess.AllDataArray
                 Assert.Equal(first + 5, SYTALIX.MultipleFormsAccess.totalPTno)
                 ' In AllDataArray, row 1 holds x, row 2 holds y and row 3 holds the value. The
                 ' loaded file has five points, and its first and third points are checked.
                 Assert.Equal({1.0F, 2.0F, -3.1F}, {points(1, first), points(2, first), points(3, first)})
                 Assert.Equal({3.0F, 2.0F, 6.0F}, {points(1, first + 2), points(2, first + 2), points(3, first + 2)})
                 Dim lines = File.ReadAllLines(saved)
                 ' The saved file holds the first point as tab-separated x, y and value on its
                 ' sixth line.
                 Assert.Equal("1" & vbTab & "2" & vbTab & "-3.1", lines(5))
             End Sub)
    End Sub

    <Fact>
    Public Sub DeflectionStripShowsItsLargestDeflectionAndEffectiveLength()
        OnUi(Sub()
                 Dim model = ImportedExample()
                 AsStartedFromOut()
                 Dim strip As New Strip(New PointF(0.5F, 2), New PointF(5.5F, 2), "Deflection y=2", model.Cases, 11)
                 model.SmartStrips.Add(strip)
                 ' Only this strip is solved, which fills its points' results. Result(2, 0) is
                 ' read as Uz and Result(3, 0) as Mxx below.
                 model.Solve(New StripsList From {strip})
                 Dim uz = strip.Points.Select(Function(p) p.Result(2, 0)).ToList()
                 Dim shown, length As String
                 WhenShown(Of SYTALIX.Deflection_Strips_Manager)(Sub(manager)
                                                                     WhenShown(Of SYTALIX.Add_a_deflection_check_strip)(Sub(add)
                                                                                                                             add.ListBox1.ClearSelected()
                                                                                                                             add.ListBox1.SelectedItem = strip
                                                                                                                             add.Button1.PerformClick()
                                                                                                                         End Sub)
                                                                     ' Button1 opens Add a deflection check strip, whose
                                                                     ' handler picks the strip. The new check is then
                                                                     ' selected last in the manager so that its labels
                                                                     ' can be read.
                                                                     manager.Button1.PerformClick()
                                                                     manager.ListBox1.SelectedIndex = manager.ListBox1.Items.Count - 1
                                                                     shown = manager.Label3.Text
                                                                     length = manager.Label4.Text
                                                                     manager.Button3.PerformClick()
                                                                 End Sub)
                 SYTALIX.My.MyProject.Forms.Parent.DeflectionStripsButton.PerformClick()
                 Dim check = model.SmartDefinitionCheckStrips.Last()
                 Assert.Same(strip, check.Strip)
                 ' the largest deflection, along the load: the most negative Uz
                 Assert.Equal(-uz.Max(Function(u) Math.Abs(u)), check.CRDeflection, 6)
                 ' Comparing the label to 12 places shows that the value is displayed without
                 ' rounding.
                 Assert.Equal(check.CRDeflection, CDbl(shown), 12)
                 ' Moment based (the default, on Mxx): the points where Mxx is negative, at the points' spacing.
                 Dim counted = strip.Points.Where(Function(p) p.Result(3, 0) < 0).Count()
                 Assert.True(counted > 0)
                 ' The strip runs from x 0.5 to 5.5, so Length / 10 is 0.5. For example, four
                 ' points with negative Mxx would give an effective length of 2.0.
                 Assert.Equal(counted * strip.Length / 10, check.EffectiveLength, 4)
                 Assert.Equal(check.EffectiveLength, CDbl(length), 12)
                 ' The check and the strip are removed so that later tests see the example's own
                 ' strips.
                 model.SmartDefinitionCheckStrips.Remove(check)
                 model.SmartStrips.Remove(strip)
             End Sub)
    End Sub

    ' File > Export design data: the model's main region (no design areas yet) and a region with
    ' one span of 5 bars of 0.012 on top, major direction. The Revit slab file holds the span's
    ' corners and bars in feet (model length to mm, / 304.8) and the larger covers; the slab
    ' table, a copy of the template beside the program (an .xlsx named .xls), one row per span
    ' from row 15.
    <Fact>
    Public Sub DesignDataExportWritesTheRevitSlabFileAndTheSlabTable()
        OnUi(Sub()
                 Dim model = ImportedExample()
                 Dim span As New DesignSlab("Span 1", New PointF(0.5F, 1.5F), New PointF(3, 1.5F), New PointF(3, 2.5F), New PointF(0.5F, 2.5F)) With {.PhiSteelTopMajor = 0.012, .NoUserTopMajor = 5, .Cover = 0.025, .CoverD = 0.03}
                 Dim area As New DesignSlabArea(False, "Area 1", New Strip(New PointF(0.5F, 2), New PointF(3, 2), "R9 - Area 1", model.Cases, 6), 0.8)
                 area.myDesignSlabs = New List(Of DesignSlab) From {span}
                 Dim region As New DesignSlabRegion("R9") With {.myDesignAreas = New List(Of DesignSlabArea) From {area}}
                 model.SmartSlabRegions.Add(region)
                 Dim file = Path.Combine(ExampleFolder, "Level 1")
                 WhenShown(Of SYTALIX.Export_to_revit)(Sub(export)
                                                           export.ListBox1.ClearSelected()
                                                           ' The main region at index 0 and R9 are both
                                                           ' exported. ListBox2 is cleared and both check boxes
                                                           ' are off, so nothing else is added.
                                                           export.ListBox1.SetSelected(0, True)
                                                           export.ListBox1.SetSelected(export.ListBox1.Items.IndexOf(region), True)
                                                           export.ListBox2.ClearSelected()
                                                           export.CheckBox1.Checked = False
                                                           export.CheckBox3.Checked = False
                                                           export.TextBox1.Text = "Level 1"
                                                           AnswerFileDialog(Nothing, file)
                                                           ' Each of the two buttons asks for a file, and both
                                                           ' are answered with the same base name. The
                                                           ' assertions read the .SRFMT and -Slabs.xls files
                                                           ' made from it.
                                                           export.Button7.PerformClick()
                                                           AnswerFileDialog(Nothing, file)
                                                           export.Button6.PerformClick()
                                                       End Sub)
                 SYTALIX.My.MyProject.Forms.Parent.ExportDesignDataToRevitToolStripMenuItem.PerformClick()
                 model.SmartSlabRegions.Remove(region)
                 ' ft turns a model length into feet through millimetres. For metres that is 1000
                 ' / 304.8, about 3.2808, so 0.5 becomes about 1.6404.
                 Dim ft = model.childLength.ConvFactor / 304.8
                 ' Only index 8 (the 1) and indices 11 to 13 (the zeros) are kept as written. The
                 ' corners, the 0.012 diameter, the 1/5 value and both covers are scaled by ft.
                 Dim expected = {0.5, 1.5, 3, 1.5, 3, 2.5, 0.5, 2.5, 1, 0.012, 1 / 5, 0, 0, 0, 0.025, 0.03}.Select(Function(v, i) If(i = 8 Or i > 10 And i < 14, v, v * ft))
                 Dim lines = IO.File.ReadAllLines(file & ".SRFMT")
                 Assert.Equal({"Level 1", "1"}, lines.Take(2))
                 ' Both sides are rounded to 12 places, so the values parsed by Val can match the
                 ' computed doubles.
                 Assert.Equal(expected.Select(Function(v) Math.Round(v, 12)), lines.Skip(2).Select(Function(l) Math.Round(Val(l), 12)))
                 ' The workbook is opened from its bytes rather than its path, so the .xls name
                 ' does not stop ClosedXML from reading the .xlsx content.
                 Using book As New ClosedXML.Excel.XLWorkbook(New MemoryStream(IO.File.ReadAllBytes(file & "-Slabs.xls")))
                     Dim sheet = book.Worksheet("sheet1")
                     ' Row 15 is the first span row. Columns 1, 2, 4 and 5 hold the region, the
                     ' area, the span and the top bars written as count Φ diameter.
                     Assert.Equal({"R9", "Area 1", "Span 1", "5 Φ 0.012"}, {1, 2, 4, 5}.Select(Function(c) sheet.Cell(15, c).GetString()))
                 End Using
             End Sub)
    End Sub

    ' Beams manager (panel menu > Beams): the grid lists the design beams read from the example's
    ' beam data, and ticking ShowResult there shows the beam's results on the model.
    <Fact>
    Public Sub BeamsManagerGridShowsAndSetsTheDesignBeams()
        OnUi(Sub()
                 Dim model = ImportedExample()
                 ' read records whether this test had to load the beam data itself. If it did, the
                 ' beams are cleared at the end so other tests find the count they started with.
                 Dim read = model.SmartBeams.Count = 0
                 If read Then
                     WhenShown(Of SYTALIX.Design_Beams)(Sub(beams)
                                                            AnswerFileDialog(model.ImportFileDialog.Title, Path.Combine(ExampleFolder, "Example.basm"))
                                                            beams.Button1.PerformClick()
                                                            beams.Button4.PerformClick()
                                                        End Sub)
                     model.DesignBeamsToolStripMenuItem.PerformClick()
                 End If
                 Dim beam = model.SmartBeams(0)
                 Dim shown As Object = Nothing
                 WhenShown(Of SYTALIX.BeamsManager)(Sub(manager)
                                                        ' Cell 0 of the first row holds the beam's name.
                                                        ' Setting cell 1 to True before OK is what sets
                                                        ' ShowResult on the beam.
                                                        shown = manager.DataGridView1.Rows(0).Cells(0).Value
                                                        manager.DataGridView1.Rows(0).Cells(1).Value = True
                                                        manager.OK_Button.PerformClick()
                                                    End Sub)
                 model.ToolStripMenuBeams.PerformClick()
                 Assert.Equal(beam.Name, shown)
                 Assert.True(beam.ShowResult)
                 ' ShowResult is turned off again so that the beam's results are not left shown
                 ' for later tests.
                 beam.ShowResult = False
                 If read Then model.SmartBeams.Clear()
             End Sub)
    End Sub

End Class
