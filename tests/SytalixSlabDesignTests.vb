Imports System.Drawing
Imports ClosedXML.Excel
Imports SYTALIX.Results

' SYTALIX slab design through plsd.exe and the basic steel moment through mcalc.exe, on a
' region of the example model, in the example's units (kN, m).
Public Class SytalixSlabDesignTests

    ' Runs test in kN and m with the programs SYTALIX starts beside it in its folder (out/)
    ' and the solver setting of SYTALIX.exe.config, as a user started from out/ has them.
    Friend Shared Sub InExampleUnits(ByVal test As Action(Of SYTALIX.Geometry))
        OnUi(Sub()
                 Dim model = ImportedExample()
                 Dim force = model.childForce, length = model.childLength, material = model.DefaultMaterial
                 Dim solver = SYTALIX.My.MySettings.Default.SolverPath, folder = Environment.CurrentDirectory
                 model.setunit(model.SmartUnits(0).myForceList.First(Function(u) u.UnitName = "KN"), model.SmartUnits(0).myLengthList.First(Function(u) u.UnitName = "m"))
                 model.DefaultMaterial = model.SmartMaterials.First(Function(m) m.MatName = "Default KN-m")
                 AsStartedFromOut()
                 Try
                     test(model)
                 Finally
                     model.setunit(force, length)
                     model.DefaultMaterial = material
                     SYTALIX.My.MySettings.Default.SolverPath = solver
                     Environment.CurrentDirectory = folder
                 End Try
             End Sub)
    End Sub

    ' A strip region y 1.5 to 2.5 across the slab with its x strip as Create slab design region
    ' builds it (strip between the midpoints of two edges, edges as its width), solved through
    ' GetInternalResults (pl.exe), spans from Edit_Design_Slab.up(): one span, h, covers, singly.
    Private Shared Function SolvedArea(ByVal model As SYTALIX.Geometry, ByVal h As Double) As DesignSlabArea
        Dim region As New DesignSlabRegion("Region " & (model.SmartSlabRegions.Count + 1))
        Dim edges As New List(Of Strip) From {New Strip(New PointF(0.5, 1.5), New PointF(0.5, 2.5), "AUX STRIP", model.Cases, 30), New Strip(New PointF(5.5, 1.5), New PointF(5.5, 2.5), "AUX STRIP", model.Cases, 30)}
        Dim strip As New Strip(New PointF(0.5, 2), New PointF(5.5, 2), region.Name & " - Area 1", model.Cases, 11)
        strip.Enabled = False
        model.SmartStrips.Add(strip)
        region.myDesignAreas = New List(Of DesignSlabArea) From {New DesignSlabArea(False, "Area 1", strip, edges)}
        model.SmartSlabRegions.Add(region)
        model.GetInternalResults(model.ImportFileDialog.FileName, strip.Points)
        strip.Status = SolStatus.Solved
        Dim edit As New SYTALIX.Edit_Design_Slab(region)
        model.EditSlabWindows.Add(edit)
        edit.up()
        Dim span = region.myDesignAreas(0).myDesignSlabs.Single()
        span.Thickness = h
        span.Cover = 0.025
        span.CoverD = 0.03
        span.SinglyRFdBool = True
        Return region.myDesignAreas(0)
    End Function

    ' Design slabs > Start slab design, the calculation notes dialog answered; returns the notes
    ' folder (Nothing: notes off).
    Friend Shared Function Design(ByVal model As SYTALIX.Geometry, ByVal notes As Boolean) As String
        Dim folder As String = Nothing
        If notes Then
            folder = Path.Combine(Path.GetTempPath(), "notes-" & Guid.NewGuid().ToString("N"))
            Directory.CreateDirectory(folder)
        End If
        WhenShown(Of SYTALIX.Design_Slabs)(Sub(slabs)
                                               WhenShown(Of SYTALIX.ExportCalcNotes)(Sub(dialog)
                                                                                         dialog.CheckBox1.Checked = notes
                                                                                         dialog.TextBox1.Text = folder
                                                                                         dialog.Button1.PerformClick()
                                                                                     End Sub)
                                               slabs.Button4.PerformClick()
                                               slabs.Button5.PerformClick()
                                           End Sub)
        model.DesignSlabsToolStripMenuItem.PerformClick()
        Return folder
    End Function

    ' PLSD's note for one moment: the moment it designed and its area (at least the minimum), in
    ' N.mm and mm2 per m.
    Private Shared Function Note(ByVal folder As String, ByVal moment As String) As Double()
        Using book As New XLWorkbook(Path.Combine(folder, "Single-" & moment & "-Area 1 Design span 1.xlsx"))
            Dim sheet = book.Worksheet("sheet1")
            Return {sheet.Cell(19, 4).GetDouble(), Math.Max(sheet.Cell(62, 4).GetDouble(), sheet.Cell(62, 9).GetDouble())}
        End Using
    End Function

    ' The span's points as $SDD$ holds them: the strip's points inside the span.
    Private Shared Function Moments(ByVal model As SYTALIX.Geometry, ByVal area As DesignSlabArea, ByVal result As Integer, ByVal factors As Double()) As IEnumerable(Of Double)
        Return area.DesSlabResult.Where(Function(p) model.isInside(p.X, p.Y, area.myDesignSlabs(0))).SelectMany(Function(p) factors.Select(Function(f, c) p.Result(result, c) * f * 1000000.0))
    End Function

    <Fact>
    Public Sub SpansTakePlsdAreasForTheirLargestMomentsAndTheNotesLandInTheFolder()
        InExampleUnits(Sub(model)
                           Dim area = SolvedArea(model, 0.12)
                           Dim notes = Design(model, True)
                           Dim span = area.myDesignSlabs(0)
                           Assert.Equal(SolStatus.Solved, span.Status)
                           Assert.Equal("No errors.", span.ErrMsgMajor)
                           ' Mxx major, Myy minor of the load case C1; sagging (negative) moments put steel at the bottom
                           Dim major = Note(notes, "mxx"), minor = Note(notes, "myy")
                           Assert.Equal(-Moments(model, area, 3, {1}).Min(), major(0), 0)
                           Assert.Equal(-Moments(model, area, 5, {1}).Min(), minor(0), 0)
                           Assert.Equal(major(1), span.BotSteelAreaMajor * 1000000.0, 1)
                           Assert.Equal(minor(1), span.BotSteelAreaMinor * 1000000.0, 1)
                           Assert.Equal(0.0, span.TopSteelAreaMajor)
                           Assert.Equal(2, Directory.GetFiles(notes).Length)
                       End Sub)
    End Sub

    <Fact>
    Public Sub EnvelopeDesignsItsExtremesAsMajorAndMinor()
        InExampleUnits(Sub(model)
                           Dim area = SolvedArea(model, 0.12)
                           Dim factors = {1.35, 1.5}
                           area.Envelopee = New Envelope("ULS") With {.Loadcases = model.Cases.Cast(Of LoadCase)().Select(Function(c, i) New factoredcase With {.Lcase = c, .factor = factors(i)}).ToList()}
                           area.IsEnvelopeDesign = True
                           Dim notes = Design(model, True)
                           Dim span = area.myDesignSlabs(0)
                           ' values 1 and 3 are designed as major, 2 and 4 as minor
                           Assert.Equal(Math.Abs(Moments(model, area, 3, factors).Max()), Note(notes, "mxx")(0), 0)
                           Assert.Equal(Math.Abs(Moments(model, area, 5, factors).Max()), Note(notes, "myy")(0), 0)
                           Assert.Equal(Math.Abs(Moments(model, area, 3, factors).Min()), Note(notes, "mxx2")(0), 0)
                           Assert.Equal(Math.Abs(Moments(model, area, 5, factors).Min()), Note(notes, "myy2")(0), 0)
                           ' all sagging: both extremes at the bottom
                           Assert.Equal(Math.Max(Note(notes, "mxx")(1), Note(notes, "mxx2")(1)), span.BotSteelAreaMajor * 1000000.0, 1)
                           Assert.Equal(Math.Max(Note(notes, "myy")(1), Note(notes, "myy2")(1)), span.BotSteelAreaMinor * 1000000.0, 1)
                       End Sub)
    End Sub

    <Fact>
    Public Sub TooThinASlabGetsPlsdsMessageAndStaysToBeSolved()
        InExampleUnits(Sub(model)
                           Dim area = SolvedArea(model, 0.05)
                           Design(model, False)
                           Dim span = area.myDesignSlabs(0)
                           Assert.Equal("Bending moment is too high, please increse slab thickness or use a doubly reinforced section.", span.ErrMsgMajor)
                           Assert.True(span.HasErrorMajor)
                           Assert.Equal(0.0, span.TopSteelAreaMajor)
                           Assert.Equal(SolStatus.ToBeSolved, span.Status)
                           span.Status = SolStatus.Solved
                       End Sub)
    End Sub

    ' Design slabs > Edit on the designed region: the dialog shows the area selected and its span's
    ' PLSD area; a new major parameter and Refresh rebuild the span, and the dialog shows the new one.
    <Fact>
    Public Sub EditDesignSlabShowsTheDesignedSpanAndAfterRefreshTheRebuiltOne()
        InExampleUnits(Sub(model)
                           Dim area = SolvedArea(model, 0.12)
                           Design(model, False)
                           Dim region = model.SmartSlabRegions.Last(), edit = model.EditSlabWindows.Last()
                           Dim shown As New List(Of String)
                           WhenShown(Of SYTALIX.Design_Slabs)(Sub(slabs)
                                                                  WhenShown(Of SYTALIX.Edit_Design_Slab)(Sub(dialog)
                                                                                                             shown.AddRange({dialog.ListBox1.Text, dialog.TextBox2.Text, dialog.Label14.Text})
                                                                                                             dialog.ComboBox2.SelectedItem = SmartPoint.AResult.Myy
                                                                                                             dialog.Button1.PerformClick()
                                                                                                             shown.AddRange({dialog.TextBox2.Text, dialog.Label14.Text})
                                                                                                             dialog.Button2.PerformClick()
                                                                                                         End Sub)
                                                                  slabs.ListBox2.SelectedIndex = model.SmartSlabRegions.IndexOf(region)
                                                                  slabs.Button7.PerformClick()
                                                                  slabs.Button5.PerformClick()
                                                              End Sub)
                           Dim designed = area.myDesignSlabs(0).TopSteelAreaMajor
                           model.DesignSlabsToolStripMenuItem.PerformClick()
                           model.SmartSlabRegions.Remove(region)
                           model.EditSlabWindows.Remove(edit)
                           model.SmartStrips.Remove(area.Strip)
                           Assert.Equal({"Area 1", designed.ToString(), "No errors.", "0", ""}, shown)
                           Assert.Equal(SolStatus.ToBeSolved, area.myDesignSlabs(0).Status)
                       End Sub)
    End Sub

    <Fact>
    Public Sub CalculateMomentShowsTheCapacitiesOfTheBasicMesh()
        InExampleUnits(Sub(model)
                           Dim area = SolvedArea(model, 0.2)
                           area.IsABasicAra = True
                           area.PhiSteelTopMajor = 0.012
                           area.NoREQTopMajor = 5
                           area.PhiTopSteelMinor = 0.01
                           area.NoREQTopMinor = 5
                           area.PhiBotSteelMajor = 0.012
                           area.NoREQBotMajor = 4
                           area.PhiBotSteelMinor = 0.01
                           area.NoREQBotMinor = 4
                           ' Edit_Design_Slab's Calculate moment (Button3) makes this call on the region's first area
                           model.calculateBasicSteelMoment(area)
                           ' EC2 singly: As fyd = fcd b a, M = As fyd (d - a / 2), in kN.m per m
                           Dim fyd = area.Material.fySteel / 1000 / 1.15, fcd = area.Material.fcuConcrete / 1000 / 1.5
                           Dim capacity = Function(phi As Double, n As Double, d As Double) Math.PI * phi ^ 2 / 4 * n * fyd * (d - Math.PI * phi ^ 2 / 4 * n * fyd / (fcd * 1000) / 2) / 1000000.0
                           Assert.Equal(capacity(12, 5, 170), CDbl(area.MMajorP), 4)
                           Assert.Equal(capacity(12, 4, 175), CDbl(area.MMajorN), 4)
                           Assert.Equal(capacity(10, 5, 170), CDbl(area.MMinorP), 4)
                           Assert.Equal(capacity(10, 4, 175), CDbl(area.MMinorN), 4)
                       End Sub)
    End Sub

End Class
