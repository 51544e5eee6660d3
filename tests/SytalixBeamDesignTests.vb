Imports System.Windows.Forms

' SYTALIX beam design through PLBD: Design beams > Read beam data (the example's .basm,
' $blog$, .drp), Define design regions, Edit design beam, Start beam design -> $CDF$, path.txt,
' $BDD$ -> plbd.exe -> $BDDR$ read back onto the regions.
Public Class SytalixBeamDesignTests

    ' The example is set up as the README says (Model setup: kN, m, here EC2, and the default
    ' material of kN and m, which the regions take when the beam data is read); the model's
    ' choices are put back after.
    Private Shared Sub InExampleUnits(ByVal model As SYTALIX.Geometry, ByVal action As Action)
        Dim code = model.childCode, force = model.childForce, length = model.childLength, material = model.DefaultMaterial
        WhenShown(Of SYTALIX.Model_setup)(Sub(setup)
                                              setup.ComboBox1.SelectedIndex = setup.ComboBox1.FindStringExact("EC2")
                                              setup.ComboBox2.SelectedIndex = setup.ComboBox2.FindStringExact("KN")
                                              setup.ComboBox3.SelectedIndex = setup.ComboBox3.FindStringExact("m")
                                              setup.Button1.PerformClick()
                                          End Sub)
        SYTALIX.My.MyProject.Forms.Model_setup.ShowDialog()
        Try
            action()
        Finally
            model.setcode(code)
            model.setunit(force, length)
            model.DefaultMaterial = material
        End Try
    End Sub

    ' Opens Design beams from the model's panel menu, reads the example's beam data the first
    ' time, runs edit (inside Design beams) and then Start beam design with no calculation notes;
    ' plbd.exe is started from the app folder (out/).
    Private Shared Function DesignBeam(ByVal model As SYTALIX.Geometry, ByVal edit As Action(Of SYTALIX.Design_Beams)) As SYTALIX.Results.DesignBeam
        WhenShown(Of SYTALIX.Design_Beams)(Sub(beams)
                                               If model.SmartBeams.Count = 0 Then
                                                   AnswerFileDialog(model.ImportFileDialog.Title, Path.Combine(ExampleFolder, "Example.basm"))
                                                   beams.Button1.PerformClick()
                                               End If
                                               model.SmartBeams(0).Status = SYTALIX.Results.SolStatus.ToBeSolved
                                               edit(beams)
                                               WhenShown(Of SYTALIX.ExportCalcNotes)(Sub(notes)
                                                                                         notes.CheckBox1.Checked = False
                                                                                         notes.Button1.PerformClick()
                                                                                     End Sub)
                                               beams.Button2.PerformClick()
                                               beams.Button4.PerformClick()
                                           End Sub)
        model.DesignBeamsToolStripMenuItem.PerformClick()
        Return model.SmartBeams(0)
    End Function

    ' Define design regions: the beam's region is marked singly reinforced.
    Private Shared Sub SinglyReinforced(ByVal beams As SYTALIX.Design_Beams)
        WhenShown(Of SYTALIX.Define_beam_design_regions)(Sub(regions)
                                                             regions.CheckBox1.Checked = True
                                                             regions.Button5.PerformClick()
                                                         End Sub)
        beams.Button5.PerformClick()
    End Sub

    Private Shared Function AppFile(ByVal name As String) As String()
        Return File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name))
    End Function

    ' The region shows the areas of $BDDR$ (mm² to the model's length unit squared); lines holds
    ' the region's record from its error code on.
    Private Shared Sub AssertShowsResults(ByVal region As SYTALIX.Results.BeamDesignRegion, ByVal l As Double, ByVal lines() As String)
        Assert.Equal("0", lines(0))
        Assert.Equal(Math.Round(Val(lines(1)) / l ^ 2, 7), region.BendingRFTTop)
        Assert.Equal(Math.Round(Val(lines(2)) / l ^ 2, 7), region.BendingRFTBottom)
        Assert.True(region.BendingRFTTop + region.BendingRFTBottom > 0)
    End Sub

    ' The region is marked singly reinforced in Define design regions; $BDD$ holds the forces of
    ' its beam element read from the case's .bfl (the end with the larger value) in N and mm, and
    ' the region shows PLBD's flexure and shear areas and, for torsion code -13, its message.
    <Fact>
    Public Sub BeamOfTheExampleIsDesignedByPlbd()
        OnUi(Sub()
                 Dim model = ImportedExample()
                 InExampleUnits(model, Sub()
                                           Dim beam = DesignBeam(model, AddressOf SinglyReinforced)
                                           Dim region = beam.DesignRegions(0)
                                           Assert.True(region.IsSinglyRFT)
                                           Dim bfl = File.ReadAllLines(model.Cases(0).InputPath & ".bfl").Select(Function(s) Val(s)).ToArray()
                                           Dim k = 6 * (region.DesignBeamElement - 1)
                                           Dim larger = Function(a As Double, b As Double) If(Math.Abs(a) > Math.Abs(b), a, b)
                                           Dim bdd = AppFile("$BDD$")
                                           Assert.Equal({"1", beam.Name, "250", "600", "1", region.Name, "25", "25", "1", "NF"}, bdd.Take(10).ToArray())
                                           Dim expected = {larger(bfl(k), bfl(k + 3)) * 1000000.0, larger(bfl(k + 2), bfl(k + 5)) * 1000, larger(bfl(k + 1), bfl(k + 4)) * 1000000.0}
                                           For i = 0 To 2
                                               Assert.Equal(expected(i), Val(bdd(15 + i)), Math.Abs(expected(i)) * 0.000001)
                                           Next
                                           Dim bddr = AppFile("$BDDR$")
                                           Assert.Equal({"1", beam.Name, "1", region.Name}, bddr.Take(4).ToArray())
                                           AssertShowsResults(region, 1000, bddr.Skip(4).ToArray())
                                           Assert.Equal({"0", "-13"}, {bddr(7), bddr(9)})
                                           Assert.Equal(Math.Round(Val(bddr(8)) / 1000 ^ 2, 7), region.ShearRFT)
                                           Assert.Equal("No errors in flexure design,no errors in shear design,Torsion reinforcement is not required.", region.ErrMsgMajor)
                                           Assert.Equal(SYTALIX.Results.SolStatus.Solved, beam.Status)
                                       End Sub)
             End Sub)
    End Sub

    ' Edit design beam sets an envelope of C1 x 1.4 and C2 x -1 (no screen makes envelopes, so it
    ' is added to the model's list here): moments of both signs go as "Envelope", the largest
    ' and the smallest factored moment, straight after fcu; the region shows PLBD's areas.
    <Fact>
    Public Sub EnvelopeDesignSendsBothMomentsToPlbd()
        OnUi(Sub()
                 Dim model = ImportedExample()
                 Dim envelope As New SYTALIX.Results.Envelope("E1")
                 envelope.Loadcases = New List(Of SYTALIX.Results.factoredcase) From {
                     New SYTALIX.Results.factoredcase With {.Lcase = model.Cases(0), .factor = 1.4},
                     New SYTALIX.Results.factoredcase With {.Lcase = model.Cases(1), .factor = -1}}
                 model.SmartEnvelopeList.Add(envelope)
                 InExampleUnits(model, Sub()
                                           Dim beam = DesignBeam(model, Sub(beams)
                                                                            SinglyReinforced(beams)
                                                                            WhenShown(Of SYTALIX.Edit_Design_Beam)(Sub(edit)
                                                                                                                       edit.CheckBox5.Checked = True
                                                                                                                       edit.ComboBox6.SelectedItem = envelope
                                                                                                                       edit.ValidateChildren()
                                                                                                                       edit.Button1.PerformClick()
                                                                                                                   End Sub)
                                                                            beams.Button3.PerformClick()
                                                                        End Sub)
                                           Try
                                               Assert.True(beam.IsEnvelopeDesign)
                                               Assert.Same(envelope, beam.Envelopee)
                                               Dim region = beam.DesignRegions(0)
                                               Dim moments = {0, 1}.Select(Function(c)
                                                                               region.LCMoment = model.Cases(c)
                                                                               Return region.Moment * 1000000.0 * envelope.Loadcases(c).factor
                                                                           End Function).ToArray()
                                               Dim bdd = AppFile("$BDD$")
                                               Assert.Equal("Envelope", bdd(15))
                                               Assert.Equal(moments.Max(), Val(bdd(16)), Math.Abs(moments.Max()) * 0.000001)
                                               Assert.Equal(moments.Min(), Val(bdd(17)), Math.Abs(moments.Min()) * 0.000001)
                                               Assert.True(moments.Max() > 0 And moments.Min() < 0)
                                               AssertShowsResults(region, 1000, AppFile("$BDDR$").Skip(4).ToArray())
                                           Finally
                                               beam.IsEnvelopeDesign = False
                                           End Try
                                       End Sub)
             End Sub)
    End Sub

    ' Define design regions > Reinforcement details: the number of bars typed into the layers grid
    ' (Tab to the next cell) is the region's layer; the region's lists are put back after.
    <Fact>
    Public Sub LayerTypedInReinforcementDetailsReachesTheRegion()
        OnUi(Sub()
                 Dim model = ImportedExample()
                 Dim region As SYTALIX.Results.BeamDesignRegion = Nothing
                 Dim layers, stirrups, bars As Object
                 Dim column As Integer
                 WhenShown(Of SYTALIX.Design_Beams)(Sub(beams)
                                                        If model.SmartBeams.Count = 0 Then
                                                            AnswerFileDialog(model.ImportFileDialog.Title, Path.Combine(ExampleFolder, "Example.basm"))
                                                            beams.Button1.PerformClick()
                                                        End If
                                                        region = model.SmartBeams(0).DesignRegions(0)
                                                        layers = region.ReinforcementLayers : stirrups = region.Stirrups : bars = region.LongBars
                                                        WhenShown(Of SYTALIX.Define_beam_design_regions)(Sub(regions)
                                                                                                             WhenShown(Of SYTALIX.Define_reinforcement_details)(Sub(details)
                                                                                                                                                                    Dim grid = details.DataGridView1
                                                                                                                                                                    grid.CurrentCell = grid(0, 0)
                                                                                                                                                                    grid.BeginEdit(True)
                                                                                                                                                                    grid.EditingControl.Text = "3"
                                                                                                                                                                    ' Tab to the next cell, as a user leaves the cell
                                                                                                                                                                    grid.GetType().GetMethod("ProcessTabKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, New Object() {Keys.Tab})
                                                                                                                                                                    Application.DoEvents()
                                                                                                                                                                    column = grid.CurrentCell.ColumnIndex
                                                                                                                                                                    details.Button3.PerformClick()
                                                                                                                                                                End Sub)
                                                                                                             regions.Button4.PerformClick()
                                                                                                             regions.Button5.PerformClick()
                                                                                                         End Sub)
                                                        beams.Button5.PerformClick()
                                                        beams.Button4.PerformClick()
                                                    End Sub)
                 model.DesignBeamsToolStripMenuItem.PerformClick()
                 Try
                     Assert.Equal(3, region.ReinforcementLayers(0).NoOfBars)
                     ' the next cell is current once the totals are re-read
                     Assert.Equal(1, column)
                 Finally
                     region.ReinforcementLayers = layers : region.Stirrups = stirrups : region.LongBars = bars
                 End Try
             End Sub)
    End Sub

End Class
