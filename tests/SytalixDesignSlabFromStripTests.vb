Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms
Imports SYTALIX.Results

' SYTALIX design slab made from a result strip: Design slabs > Add strip to main model
' > From strips, on the strip of a solved strip based region of the example model (kN, m).
Public Class SytalixDesignSlabFromStripTests

    ' The model window painted the way its Paint event does: its pixels between corners a and b.
    Private Shared Function Painted(ByVal model As SYTALIX.Geometry, ByVal a As Point, ByVal b As Point) As Integer()
        Using picture As New Bitmap(model.Panel1.Width, model.Panel1.Height), g = Graphics.FromImage(picture)
            GetType(Control).GetMethod("OnPaint", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(model, New Object() {New PaintEventArgs(g, model.ClientRectangle)})
            model.myBuffer.Render(g)
            Return Enumerable.Range(Math.Min(a.X, b.X), Math.Abs(b.X - a.X) + 1).SelectMany(Function(x) Enumerable.Range(Math.Min(a.Y, b.Y), Math.Abs(b.Y - a.Y) + 1).Select(Function(y) picture.GetPixel(x, y).ToArgb())).ToArray()
        End Using
    End Function

    <Fact>
    Public Sub DesignSlabFromAResultStripGetsItsSpansIsDrawnAndDesigned()
        SytalixSlabDesignTests.InExampleUnits(Sub(model)
                 Dim main = model.MainModelSlabRegion, areas = main.myDesignAreas
                 Dim region As DesignSlabRegion = Nothing
                 Try
                     ' Create new region: strip based, y 1.5 to 2.5, one strip each way, solved on OK.
                     region = SytalixSlabRegionTests.StripRegion(model, {{0.5F, 1.5F}, {5.5F, 1.5F}, {5.5F, 2.5F}, {0.5F, 2.5F}})
                     Dim strip = region.myDesignAreas(1).Strip
                     Dim solved = strip.Status
                     ' Add strip to main model > From strips > the region's strip along x (y = 2) > OK,
                     ' 1.2 wide (out of the region's band); then, with the slabs shown, Edit on the main
                     ' model, the new area picked, Close.
                     Dim listed As New List(Of String)
                     Dim closed As Boolean
                     WhenShown(Of SYTALIX.Design_Slabs)(Sub(slabs)
                                                            WhenShown(Of SYTALIX.Create_a_design_slab)(Sub(choose)
                                                                                                           WhenShown(Of SYTALIX.Create_a_design_slab_from_strips)(Sub(strips)
                                                                                                                                                                      WhenShown(Of SYTALIX.Create_a_design_slab_from_strips_definition)(Sub(definition)
                                                                                                                                                                                                                                             definition.TextBox1.Text = "DS A4"
                                                                                                                                                                                                                                             definition.TextBox2.Text = "1.2"
                                                                                                                                                                                                                                             definition.Button1.PerformClick()
                                                                                                                                                                                                                                         End Sub)
                                                                                                                                                                      strips.ListBox1.SelectedItem = strip
                                                                                                                                                                      strips.Button1.PerformClick()
                                                                                                                                                                  End Sub)
                                                                                                           choose.Button2.PerformClick()
                                                                                                       End Sub)
                                                            slabs.Button1.PerformClick()
                                                            SYTALIX.My.MyProject.Forms.Parent.SlabsShowButton.PerformClick()
                                                            WhenShown(Of SYTALIX.Edit_Design_Slab)(Sub(edit)
                                                                                                       edit.ListBox1.SelectedIndex = edit.ListBox1.Items.Count - 1
                                                                                                       listed.Add(edit.ListBox1.Text)
                                                                                                       listed.AddRange(edit.ListBox2.Items.Cast(Of DesignSlab)().Select(Function(s) s.Name))
                                                                                                       edit.Button2.PerformClick()
                                                                                                   End Sub)
                                                            slabs.ListBox2.SelectedIndex = 0
                                                            slabs.Button7.PerformClick()
                                                            closed = Not model.EditSlabWindows(0).Visible
                                                            slabs.Button5.PerformClick()
                                                        End Sub)
                     model.DesignSlabsToolStripMenuItem.PerformClick()
                     Dim area = main.myDesignAreas.Last(), spans = area.myDesignSlabs
                     ' Drawn: the model window's pixels over the spans change when the area is hidden.
                     Dim a = New Point(model.Xof(spans(0).Point1.X), model.Yof(spans(0).Point1.Y)), b = New Point(model.Xof(spans.Last().Point4.X), model.Yof(spans.Last().Point4.Y))
                     Dim shown = Painted(model, a, b)
                     area.Enabled = False
                     Dim hidden = Painted(model, a, b)
                     area.Enabled = True
                     ' Singly reinforced with covers (Edit's fields), then Start slab design, no notes.
                     For Each span In spans
                         span.Cover = 0.025
                         span.CoverD = 0.03
                         span.SinglyRFdBool = True
                     Next
                     SytalixSlabDesignTests.Design(model, False)
                     Dim regionSpans = region.myDesignAreas(1).myDesignSlabs.Select(Function(s) s.Name).ToList()
                     Assert.Equal(SolStatus.Solved, solved)
                     ' Split as the region's own area on that strip is, 1.2 wide across the strip.
                     Assert.Equal("DS A4", listed(0))
                     Assert.NotEmpty(regionSpans)
                     Assert.Equal(regionSpans, listed.Skip(1))
                     Assert.Equal(1.2, Math.Abs(spans(0).Point2.Y - spans(0).Point1.Y), 5)
                     Assert.True(closed)
                     Assert.NotEqual(hidden, shown)
                     ' Sagging moments: bottom steel from PLSD.
                     Assert.All(spans, Sub(s)
                                           Assert.Equal(SolStatus.Solved, s.Status)
                                           Assert.Equal("No errors.", s.ErrMsgMajor)
                                           Assert.True(s.BotSteelAreaMajor > 0)
                                       End Sub)
                 Finally
                     ' Left to the next tests as found: the main region's areas, no new region or
                     ' strips, slabs not shown.
                     main.myDesignAreas = areas
                     If region IsNot Nothing Then
                         model.EditSlabWindows.RemoveAt(model.SmartSlabRegions.IndexOf(region))
                         model.SmartSlabRegions.Remove(region)
                         For Each regionArea In region.myDesignAreas
                             model.SmartStrips.Remove(regionArea.Strip)
                         Next
                     End If
                     If model.SlabShowbool Then SYTALIX.My.MyProject.Forms.Parent.SlabsShowButton.PerformClick()
                 End Try
             End Sub)
    End Sub

End Class
