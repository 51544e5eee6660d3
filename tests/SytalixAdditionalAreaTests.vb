Imports System.Drawing
Imports ClosedXML.Excel
Imports SYTALIX.Results

' A "Basic + Additional reinforcement areas" region of the example model with an additional area
' (Edit design slab > Add additional reinforcement batches), designed through plsd.exe: the
' additional area gets the steel it needs beyond the region's basic mesh.
Public Class SytalixAdditionalAreaTests

    ' Design slabs (panel menu) with answer run on the slab manager, which is closed afterwards.
    Private Shared Sub InDesignSlabs(ByVal model As SYTALIX.Geometry, ByVal answer As Action(Of SYTALIX.Design_Slabs))
        ' The handler is registered before the menu click so it is already waiting when the click
        ' shows the slab manager; after answer runs, Button5 closes the manager.
        WhenShown(Of SYTALIX.Design_Slabs)(Sub(slabs)
                                               answer(slabs)
                                               slabs.Button5.PerformClick()
                                           End Sub)
        model.DesignSlabsToolStripMenuItem.PerformClick()
    End Sub

    <Fact>
    Public Sub AdditionalAreaIsDesignedForTheSteelBeyondTheBasicMesh()
        ' Every model change below is undone before the first assert, so a failing check does not
        ' leave the example model altered.
        SytalixSlabDesignTests.InExampleUnits(Sub(model)
                           ' The additional area's corners, x 2.0 to 4.0 and y 2.2 to 3.0, lie
                           ' inside the region's 0.5 to 5.5 by 1.5 to 3.5 rectangle.
                           Dim corners = {{0.5F, 1.5F}, {5.5F, 1.5F}, {5.5F, 3.5F}, {0.5F, 3.5F}}, added = {{2.0F, 2.2F}, {4.0F, 2.2F}, {4.0F, 3.0F}, {2.0F, 3.0F}}
                           ' Create new region: corners typed, basic + additional areas, OK (pl.exe)
                           Dim region = SytalixSlabRegionTests.StripRegion(model, corners, True), basic = region.myDesignAreas(0)
                           ' The basic mesh: 2 bars of 8 mm at the bottom, 3 of 8 mm at the top, both directions.
                           basic.PhiBotSteelMajor = 0.008 : basic.NoREQBotMajor = 2 : basic.PhiBotSteelMinor = 0.008 : basic.NoREQBotMinor = 2
                           basic.PhiSteelTopMajor = 0.008 : basic.NoREQTopMajor = 3 : basic.PhiTopSteelMinor = 0.008 : basic.NoREQTopMinor = 3
                           ' Mesh areas in square metres: 2 × π × 0.008² / 4 ≈ 1.005e-4 (about
                           ' 100.5 mm²) at the bottom, 3 bars ≈ 1.508e-4 (about 150.8 mm²) at the
                           ' top; the asserts multiply by 1e6 to compare in mm².
                           Dim meshBot = 2 * Math.PI * 0.008 ^ 2 / 4, meshTop = 3 * Math.PI * 0.008 ^ 2 / 4
                           ' Edit > Add additional reinforcement batches: corners typed, spacing 0.25, OK (pl.exe)
                           InDesignSlabs(model, Sub(slabs)
                                                    ' The handlers nest in the order the windows open:
                                                    ' the add-areas handler is registered inside the
                                                    ' Edit handler, before Button4 shows that window.
                                                    WhenShown(Of SYTALIX.Edit_Design_Slab)(Sub(edit)
                                                                                               WhenShown(Of SYTALIX.Create_additional_reinforcement_areas)(Sub(add)
                                                                                                                                                               For i = 0 To 3
                                                                                                                                                                   ' Only grid columns 1 and 2 (x and y) are filled,
                                                                                                                                                                   ' one row per corner.
                                                                                                                                                                   add.DataGridView1.Item(1, i).Value = added(i, 0).ToString()
                                                                                                                                                                   add.DataGridView1.Item(2, i).Value = added(i, 1).ToString()
                                                                                                                                                               Next
                                                                                                                                                               add.TextBox1.Text = "0.25"
                                                                                                                                                               add.Button2.PerformClick()
                                                                                                                                                           End Sub)
                                                                                               edit.Button4.PerformClick()
                                                                                               edit.Button2.PerformClick()
                                                                                           End Sub)
                                                    ' The list box index is taken from SmartSlabRegions,
                                                    ' so this relies on the manager listing regions in
                                                    ' that same order.
                                                    slabs.ListBox2.SelectedIndex = model.SmartSlabRegions.IndexOf(region)
                                                    slabs.Button7.PerformClick()
                                                End Sub)
                           ' The additional area is appended after the basic one, so Last picks
                           ' it; the assert further down checks that its name is Area 2.
                           Dim area = region.myDesignAreas.Last()
                           For Each s In region.myDesignAreas.SelectMany(Function(a) a.myDesignSlabs)
                               ' Thickness 0.2 with covers 0.025 and 0.03 gives the effective
                               ' depths 175 (bottom) and 170 (top) used in the PLSD tests; every
                               ' span is set singly.
                               s.Thickness = 0.2 : s.Cover = 0.025 : s.CoverD = 0.03 : s.SinglyRFdBool = True
                           Next
                           ' Start slab design with calculation notes
                           Dim notes = SytalixSlabDesignTests.Design(model, True)
                           ' Edit: Area 2 and its Span 2 picked, then Area 1 and its span; the span list follows the area
                           Dim listed As String() = Nothing
                           ' An exception inside the Edit handler is stored here rather than
                           ' thrown, so Button2 still closes the window and the cleanup still
                           ' runs; it is asserted null only at the end.
                           Dim failure As Exception = Nothing
                           ' closing Edit after a design shows the program's "Number of rebars can not be less than required"
                           SytalixSlabRegionTests.AnswerMessages()
                           InDesignSlabs(model, Sub(slabs)
                                                    WhenShown(Of SYTALIX.Edit_Design_Slab)(Sub(edit)
                                                                                               Try
                                                                                                   ' Selecting Area 2 and its second span, then going
                                                                                                   ' back to Area 1, must leave ListBox2 holding Area
                                                                                                   ' 1's spans; the last assert compares them with the
                                                                                                   ' basic area's span names.
                                                                                                   edit.ListBox1.SelectedIndex = 1
                                                                                                   edit.ListBox2.SelectedIndex = 1
                                                                                                   edit.ListBox1.SelectedIndex = 0
                                                                                                   edit.ListBox2.SelectedIndex = 0
                                                                                                   listed = edit.ListBox2.Items.Cast(Of DesignSlab)().Select(Function(s) s.Name).ToArray()
                                                                                               Catch ex As Exception
                                                                                                   failure = ex
                                                                                               End Try
                                                                                               edit.Button2.PerformClick()
                                                                                           End Sub)
                                                    slabs.ListBox2.SelectedIndex = model.SmartSlabRegions.IndexOf(region)
                                                    slabs.Button7.PerformClick()
                                                End Sub)
                           ' Removes the region, the edit window added last and both areas'
                           ' contours, taking back what this test added to the model.
                           model.SmartSlabRegions.Remove(region)
                           model.EditSlabWindows.RemoveAt(model.EditSlabWindows.Count - 1)
                           model.SmartContours.Remove(basic.Contour)
                           model.SmartContours.Remove(area.Contour)

                           Assert.Equal("Area 2", area.Name)
                           Dim span = area.myDesignSlabs.Last()
                           Assert.Equal(SolStatus.Solved, span.Status)
                           Assert.Equal("No errors.", span.ErrMsgMajor)
                           ' PLSD's note: the additional area's largest sagging Mxx, and the area it needs (mm2 per m)
                           Dim note = Function(moment As String)
                                          ' The note's file name joins the area and span names
                                          ' with a space, the same form in which PLSD names its
                                          ' notes elsewhere (S1:1 gives "S1 1").
                                          Using book As New XLWorkbook(Path.Combine(notes, "Single-" & moment & "-" & area.Name & " " & span.Name & ".xlsx"))
                                              Dim sheet = book.Worksheet("sheet1")
                                              ' Cell (19, 4) holds the note's design moment; row
                                              ' 62 holds the required area (column 4 per the PLSD
                                              ' tests), and the larger of columns 4 and 9 is
                                              ' taken.
                                              Return {sheet.Cell(19, 4).GetDouble(), Math.Max(sheet.Cell(62, 4).GetDouble(), sheet.Cell(62, 9).GetDouble())}
                                          End Using
                                      End Function
                           ' Min over the result points inside the span picks the most negative
                           ' Mxx; the note stores its magnitude, so the value is negated and
                           ' scaled by 1e6 before comparing to whole units.
                           Dim mxx = area.DesSlabResult.Where(Function(p) model.isInside(p.X, p.Y, span)).Min(Function(p) p.Result(3, 0))
                           Assert.Equal(-mxx * 1000000.0, note("mxx")(0), 0)
                           ' required less the basic mesh
                           Assert.True(note("mxx")(1) > meshBot * 1000000.0)
                           ' The span stores, in square metres, only what the basic mesh does not
                           ' supply; the check is to 0.1 mm².
                           Assert.Equal(note("mxx")(1) - meshBot * 1000000.0, span.BotSteelAreaMajor * 1000000.0, 1)
                           ' In the minor direction the mesh may already suffice, so the expected
                           ' addition is clamped at zero.
                           Assert.Equal(Math.Max(note("myy")(1) - meshBot * 1000000.0, 0), span.BotSteelAreaMinor * 1000000.0, 1)
                           Assert.Equal(0.0, span.TopSteelAreaMajor)
                           ' The basic area holds the basic mesh and is not designed.
                           Assert.Equal(meshBot, basic.myDesignSlabs(0).BotSteelAreaMajor, 9)
                           ' The basic area keeps exactly the mesh areas set above, compared to 9
                           ' decimals in square metres, and stays ToBeSolved.
                           Assert.Equal(meshTop, basic.myDesignSlabs(0).TopSteelAreaMajor, 9)
                           Assert.Equal(SolStatus.ToBeSolved, basic.myDesignSlabs(0).Status)
                           ' Checked after the other asserts, so a list-box failure is reported
                           ' even when the design checks pass.
                           Assert.Null(failure)
                           Assert.Equal(basic.myDesignSlabs.Select(Function(s) s.Name), listed)
                       End Sub)
    End Sub

End Class
