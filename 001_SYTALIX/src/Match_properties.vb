' Copies chosen design properties from one source item onto many target items, for slabs, beam
' breaks and regions, beam regions, and punching assemblies. The load routine binds the form's
' list controls to the slab regions, beams and punching assemblies held by childform. The combo
' handler rebinds two region lists to the design regions of the selected beams. Each copy button
' reads one source from a single-selection list, walks the selected targets in a second list, and
' writes only the fields whose check boxes are ticked. For beams, breaks are handled before
' regions because new regions look up their breaks on the target by name.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Collections.Generic
Imports SYTALIX.MultipleFormsAccess

Partial Public Class Match_properties
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each list control gets its own BindingSource over the same collection, so every control
    ''' keeps a separate current position and selection instead of all moving together. Six sources
    ''' point at the beams, and two each point at the slab regions and the punching assemblies.
    ''' </summary>
    Private Sub Match_properties_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DesignSlabRegionBindingSource.DataSource = childform.SmartSlabRegions
        Me.DesignSlabRegionBindingSource1.DataSource = childform.SmartSlabRegions

        Me.DesignBeamListBindingSource.DataSource = childform.SmartBeams
        Me.DesignBeamListBindingSource1.DataSource = childform.SmartBeams
        Me.DesignBeamListBindingSource2.DataSource = childform.SmartBeams
        Me.DesignBeamListBindingSource3.DataSource = childform.SmartBeams
        Me.DesignBeamListBindingSource4.DataSource = childform.SmartBeams
        Me.DesignBeamListBindingSource5.DataSource = childform.SmartBeams

        Me.PunchingAssembliesBindingSource.DataSource = childform.PunchAsms
        Me.PunchingAssembliesBindingSource1.DataSource = childform.PunchAsms

        ' If ComboBox1 has no selection, x is Nothing and reading DesignRegions throws. The empty
        ' Catch then leaves DesignRegionsBindingSource unbound until a combo selection change
        ' rebinds it. ComboBox2 is handled the same way below.
        Dim x As Results.DesignBeam = ComboBox1.SelectedItem

        Try
            Me.DesignRegionsBindingSource.DataSource = x.DesignRegions
        Catch ex As Exception

        End Try
        Dim y As Results.DesignBeam = ComboBox2.SelectedItem
        Try
            Me.DesignRegionsBindingSource1.DataSource = y.DesignRegions
        Catch ex As Exception

        End Try


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies slab properties from the slab selected in ListBox1 to every slab selected in
    ''' ListBox2. Nothing happens when no source is selected. A source that is also selected as a
    ''' target simply gets its own values back.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim sourceslab As Results.DesignSlab = ListBox1.SelectedItem
        If sourceslab Is Nothing Then Exit Sub
        For Each lb1item As Results.DesignSlab In ListBox2.SelectedItems

            ' Each value is read into a typed local and written only when its box is ticked, so
            ' unticked fields on the targets keep their values.
            Dim varnum As Double = sourceslab.Thickness
            If Me.CheckBox1.Checked Then
                lb1item.Thickness = varnum
            End If
            varnum = sourceslab.Cover
            If Me.CheckBox2.Checked Then
                lb1item.Cover = varnum
            End If
            varnum = sourceslab.CoverD
            If Me.CheckBox3.Checked Then
                lb1item.CoverD = varnum
            End If
            ' One check box covers both AlphaMajor and AlphaMinor, so the two are always copied
            ' together.
            If Me.CheckBox7.Checked Then
                varnum = sourceslab.AlphaMajor
                lb1item.AlphaMajor = varnum
                varnum = sourceslab.AlphaMinor
                lb1item.AlphaMinor = varnum
            End If
            Dim varbool As Boolean = sourceslab.IsForcedDouble
            If Me.CheckBox8.Checked Then
                lb1item.IsForcedDouble = varbool
            End If
            varbool = sourceslab.SinglyRFdBool
            If Me.CheckBox9.Checked Then
                lb1item.SinglyRFdBool = varbool
            End If
            varnum = sourceslab.PhiSteelTopMajor
            If Me.CheckBox10.Checked Then
                lb1item.PhiSteelTopMajor = varnum
            End If
            ' Bar counts go through an Integer local, while diameters and covers go through a
            ' Double.
            Dim varint As Integer = sourceslab.NoUserTopMajor
            If Me.CheckBox11.Checked Then
                lb1item.NoUserTopMajor = varint
            End If
            varnum = sourceslab.PhiTopSteelMinor
            If Me.CheckBox45.Checked Then
                lb1item.PhiTopSteelMinor = varnum
            End If
            varint = sourceslab.NoUserTopMinor
            If Me.CheckBox46.Checked Then
                lb1item.NoUserTopMinor = varint
            End If
            varnum = sourceslab.PhiBotSteelMajor
            If Me.CheckBox47.Checked Then
                lb1item.PhiBotSteelMajor = varnum
            End If
            varint = sourceslab.NoUserBotMajor
            If Me.CheckBox48.Checked Then
                lb1item.NoUserBotMajor = varint
            End If
            varnum = sourceslab.PhiBotSteelMinor
            If Me.CheckBox49.Checked Then
                lb1item.PhiBotSteelMinor = varnum
            End If
            varint = sourceslab.NoUserBotMinor
            If Me.CheckBox50.Checked Then
                lb1item.NoUserBotMinor = varint
            End If
        Next
    End Sub

    ''' <summary>
    ''' Each of the three cascade boxes reruns refreshchecks, so the enabled state of every level
    ''' follows any change.
    ''' </summary>
    Private Sub CheckBox28_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox28.CheckedChanged
        refreshchecks()
    End Sub

    Private Sub CheckBox12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox12.CheckedChanged
        refreshchecks()
    End Sub

    Private Sub CheckBox29_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox29.CheckedChanged
        refreshchecks()
    End Sub

    ''' <summary>
    ''' Copies breaks and design regions from the beam selected in ListBox4 to each beam selected in
    ''' ListBox3. For each target the order is fixed: optional clearing, then breaks under
    ''' CheckBox28, then regions under CheckBox12. Each new region looks up its start and end breaks
    ''' by name in the target's Breaks, which the break step has just filled.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        'Copy regions and breaks...for quad, general and random. 
        'first select the beam...
        Dim sourcebeam As Results.DesignBeam = ListBox4.SelectedItem
        Dim varnum As Double
        Dim varbool As Boolean
        Dim varstring As String

        'copy beam breaks...

        For Each lb1item As Results.DesignBeam In ListBox3.SelectedItems
            ' In replace mode the target's existing breaks and regions are removed first, so the
            ' copy is not merged with them. The source beam is excluded, since clearing it would
            ' empty the lists this loop is about to read. Each Clear has its own Try, so a Nothing
            ' Breaks list does not stop DesignRegions from being cleared.
            If Me.RadioButton5.Checked AndAlso lb1item IsNot sourcebeam Then
                Try
                    lb1item.Breaks.Clear()
                Catch ex As Exception

                End Try
                Try
                    lb1item.DesignRegions.Clear()
                Catch ex As Exception

                End Try
            End If

            If Me.CheckBox28.Checked Then
                ' Breaks are matched by Name only. A source break whose name already exists on the
                ' target is skipped, so copying onto the source beam itself, or repeating the
                ' copy, adds nothing.
                For Each othersourcebreak As Results.BeamBreak In sourcebeam.Breaks
                    Dim isin As Integer = 0
                    If lb1item.Breaks IsNot Nothing Then
                        For Each othertargetbreak As Results.BeamBreak In lb1item.Breaks
                            If othersourcebreak.Name = othertargetbreak.Name Then
                                isin = 1
                            End If
                        Next
                    End If
                    'add break
                    If isin = 0 Then
                        ' The break keeps its relative position along the beam, not its absolute
                        ' coordinates: it is placed by linear interpolation between the target's
                        ' start and end points. Example: a target from (0,0) to (10,4) with
                        ' RelDistance 0.25 gives (0 + 0.25·10, 0 + 0.25·4) = (2.5, 1).
                        Dim newrelx As Double = lb1item.BeamStartPtX + othersourcebreak.RelDistance * (lb1item.BeamEndPtX - lb1item.BeamStartPtX)
                        Dim newrely As Double = lb1item.BeamStartPtY + othersourcebreak.RelDistance * (lb1item.BeamEndPtY - lb1item.BeamStartPtY)
                        varnum = lb1item.BeamStartPtX
                        ' The target's start and end points are also passed to the new break as
                        ' PointF values, which narrows them from Double to Single.
                        Dim rngsptn As PointF
                        rngsptn.X = varnum
                        varnum = lb1item.BeamStartPtY
                        rngsptn.Y = varnum
                        varnum = lb1item.BeamEndPtX
                        Dim rngeptn As PointF
                        rngeptn.X = varnum
                        varnum = lb1item.BeamEndPtY
                        rngeptn.Y = varnum
                        Dim mybreak As New Results.BeamBreak(othersourcebreak.Name, newrelx, newrely, rngsptn, rngeptn)
                        ' If Add throws, for example when the target's Breaks is Nothing, a new
                        ' list holding just this break replaces it. Later breaks are then added to
                        ' that list normally.
                        Try
                            lb1item.Breaks.Add(mybreak)
                        Catch ex As Exception
                            Dim mybreaklist As New List(Of Results.BeamBreak)
                            mybreaklist.Add(mybreak)
                            lb1item.Breaks = mybreaklist
                        End Try
                    End If
                Next

            End If

            If Me.CheckBox12.Checked Then
                ' An existing target region with the same name keeps all its own properties,
                ' because this branch only creates regions and never edits existing ones.
                For Each othersourceregion As Results.BeamDesignRegion In sourcebeam.DesignRegions
                    Dim isin As Integer = 0
                    'break的问题--同名？---如果regions用的是同一条break，就会同名；如果不同名，就不存在是否不在了。
                    'break in target???
                    If lb1item.DesignRegions IsNot Nothing Then
                        For Each othertargetregion As Results.BeamDesignRegion In lb1item.DesignRegions
                            ' A region is skipped when the target already has a region whose
                            ' Name equals the source region's Name.
                            If othersourceregion.Name = othertargetregion.Name Then
                                isin = 1
                            End If
                        Next
                    End If
                    'add region
                    If isin = 0 Then
                        ' md and pl receive the last target break whose Name matches the source
                        ' region's start or end break. If none matches, they stay Nothing and are
                        ' passed to the constructor as such.
                        Dim md As Results.BeamBreak
                        Dim pl As Results.BeamBreak
                        For Each othertargetbreak As Results.BeamBreak In lb1item.Breaks
                            If othertargetbreak.Name = othersourceregion.StartBreak.Name Then
                                md = othertargetbreak
                            End If
                            If othertargetbreak.Name = othersourceregion.EndBreak.Name Then
                                pl = othertargetbreak
                            End If
                        Next
                        ' The new region takes the source's name and RelativeLength but the
                        ' target's own break objects, so it is tied to the target beam's geometry.
                        Dim newregion As New Results.BeamDesignRegion(othersourceregion.Name, md, pl, othersourceregion.RelativeLength, False)

                        ' Detail properties are applied only under CheckBox29, and each is also
                        ' gated by its own box. Without CheckBox29 the new region keeps whatever
                        ' its constructor set.
                        If Me.CheckBox29.Checked Then
                            If Me.CheckBox14.Checked = True Then newregion.Cover = othersourceregion.Cover
                            If Me.CheckBox15.Checked = True Then newregion.CoverD = othersourceregion.CoverD
                            If Me.CheckBox51.Checked = True Then newregion.CoverLeft = othersourceregion.CoverLeft
                            If Me.CheckBox52.Checked = True Then newregion.CoverRight = othersourceregion.CoverRight
                            If Me.CheckBox25.Checked = True Then newregion.IsSinglyRFT = othersourceregion.IsSinglyRFT
                            If Me.CheckBox26.Checked = True Then newregion.IsForcedDouble = othersourceregion.IsForcedDouble
                            If Me.CheckBox27.Checked = True Then newregion.Alpha = othersourceregion.Alpha
                            If Me.CheckBox17.Checked = True Then newregion.Material = othersourceregion.Material
                            If Me.CheckBox18.Checked = True Then newregion.LCMoment = othersourceregion.LCMoment
                            If Me.CheckBox13.Checked = True Then newregion.LCShear = othersourceregion.LCShear
                            If Me.CheckBox16.Checked = True Then newregion.LCTorsion = othersourceregion.LCTorsion
                            If Me.CheckBox19.Checked = True Then
                                Try

                                    ' Each layer is rebuilt field by field into a new
                                    ' ReinforcementLayer, so the target region never holds the
                                    ' source's layer objects. The inner Catch creates the list
                                    ' when ReinforcementLayers is Nothing. The outer Catch
                                    ' swallows failures while reading the source, such as a
                                    ' Nothing source list, and keeps the layers copied so far.
                                    For Each reinforcementlayerr In othersourceregion.ReinforcementLayers
                                        Dim reinfm As New Results.ReinforcementLayer
                                        reinfm.NoOfBars = reinforcementlayerr.NoOfBars
                                        reinfm.BarDiameter = reinforcementlayerr.BarDiameter
                                        reinfm.depth = reinforcementlayerr.depth
                                        reinfm.IsBottomLayer = reinforcementlayerr.IsBottomLayer
                                        Try
                                            newregion.ReinforcementLayers.Add(reinfm)
                                        Catch ex As Exception
                                            Dim rinforcementlayerlist As New List(Of Results.ReinforcementLayer)
                                            rinforcementlayerlist.Add(reinfm)
                                            newregion.ReinforcementLayers = rinforcementlayerlist
                                        End Try
                                    Next
                                Catch ex As Exception

                                End Try

                            End If
                            If Me.CheckBox20.Checked = True Then
                                Try
                                    ' Stirrups follow the same pattern: Width, BarDiameter,
                                    ' NoOfLegs and BarSpacing are copied into a new Stirrup, and a
                                    ' list is created on the first Add if needed.
                                    For Each stullp In othersourceregion.Stirrups
                                        Dim stull As New Results.Stirrup
                                        stull.Width = stullp.Width
                                        stull.BarDiameter = stullp.BarDiameter
                                        stull.NoOfLegs = stullp.NoOfLegs
                                        stull.BarSpacing = stullp.BarSpacing
                                        Try
                                            newregion.Stirrups.Add(stull)
                                        Catch ex As Exception
                                            Dim stirrupslist As New List(Of Results.Stirrup)
                                            stirrupslist.Add(stull)
                                            newregion.Stirrups = stirrupslist
                                        End Try
                                    Next
                                Catch ex As Exception

                                End Try

                            End If
                            If Me.CheckBox21.Checked = True Then
                                Try
                                    ' Long bars are copied the same way, carrying their Xbar and
                                    ' Ybar positions and BarDiameter into new LongitudinalBar
                                    ' objects.
                                    For Each longbarp In othersourceregion.LongBars
                                        Dim longbarq As New Results.LongitudinalBar
                                        longbarq.Xbar = longbarp.Xbar
                                        longbarq.BarDiameter = longbarp.BarDiameter
                                        longbarq.Ybar = longbarp.Ybar
                                        Try
                                            newregion.LongBars.Add(longbarq)
                                        Catch ex As Exception
                                            Dim longbarslist As New List(Of Results.LongitudinalBar)
                                            longbarslist.Add(longbarq)
                                            newregion.LongBars = longbarslist
                                        End Try
                                    Next
                                Catch ex As Exception

                                End Try

                            End If
                        End If
                        ' The region is added even when no detail box is ticked. As with breaks, a
                        ' Nothing list is replaced by a new one holding this region.
                        Try
                            lb1item.DesignRegions.Add(newregion)
                        Catch ex As Exception
                            Dim designregionlist As New List(Of Results.BeamDesignRegion)
                            designregionlist.Add(newregion)
                            lb1item.DesignRegions = designregionlist
                        End Try
                    End If
                Next
            End If

        Next
    End Sub

    ''' <summary>
    ''' Copies properties between existing beam design regions: the region selected in ListBox6 is
    ''' the source, and each region selected in ListBox5 is a target.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        'first selected
        'select region to take properties from
        Dim sourceregion As Results.BeamDesignRegion = ListBox6.SelectedItem


        For Each lb1item As Results.BeamDesignRegion In ListBox5.SelectedItems
            ' Replace mode wipes the target's reinforcement, stirrups and long bars before
            ' copying. Without it, copied items are appended after the existing ones, so running
            ' the copy twice doubles them. No target is skipped for being the source, so in
            ' replace mode a source that is also selected as a target is left with empty lists.
            If Me.RadioButton7.Checked Then
                ' These three Clears share one Try. A list that is Nothing is skipped, so the
                ' others are still cleared.
                Try
                    If lb1item.ReinforcementLayers IsNot Nothing Then lb1item.ReinforcementLayers.Clear()
                    If lb1item.Stirrups IsNot Nothing Then lb1item.Stirrups.Clear()
                    lb1item.LongBars.Clear()
                Catch ex As Exception
                End Try
            End If
            ' Scalar properties are assigned straight from the source, each only if its box is
            ' ticked. Unticked properties keep the target's value.
            If Me.CheckBox43.Checked = True Then lb1item.Cover = sourceregion.Cover
            If Me.CheckBox44.Checked = True Then lb1item.CoverD = sourceregion.CoverD
            If Me.CheckBox33.Checked = True Then lb1item.CoverLeft = sourceregion.CoverLeft
            If Me.CheckBox34.Checked = True Then lb1item.CoverRight = sourceregion.CoverRight

            If Me.CheckBox30.Checked = True Then lb1item.IsSinglyRFT = sourceregion.IsSinglyRFT
            If Me.CheckBox31.Checked = True Then lb1item.IsForcedDouble = sourceregion.IsForcedDouble
            If Me.CheckBox32.Checked = True Then lb1item.Alpha = sourceregion.Alpha
            If Me.CheckBox42.Checked = True Then lb1item.Material = sourceregion.Material

            If Me.CheckBox39.Checked = True Then lb1item.LCMoment = sourceregion.LCMoment
            If Me.CheckBox40.Checked = True Then lb1item.LCShear = sourceregion.LCShear
            If Me.CheckBox41.Checked = True Then lb1item.LCTorsion = sourceregion.LCTorsion
            ' The same field-by-field copy as in Button3, so the target gets new layer objects. A
            ' Nothing target list is replaced on the first Add, and any error while reading the
            ' source silently ends this copy.
            If Me.CheckBox23.Checked = True Then
                'reinforcementlayers
                Try
                    For Each reinforcementlayerr In sourceregion.ReinforcementLayers
                        Dim reinfm As New Results.ReinforcementLayer
                        reinfm.NoOfBars = reinforcementlayerr.NoOfBars
                        reinfm.BarDiameter = reinforcementlayerr.BarDiameter
                        reinfm.depth = reinforcementlayerr.depth
                        reinfm.IsBottomLayer = reinforcementlayerr.IsBottomLayer
                        Try
                            lb1item.ReinforcementLayers.Add(reinfm)
                        Catch ex As Exception
                            Dim rinforcementlayerlist As New List(Of Results.ReinforcementLayer)
                            rinforcementlayerlist.Add(reinfm)
                            lb1item.ReinforcementLayers = rinforcementlayerlist
                        End Try
                    Next
                Catch ex As Exception

                End Try

            End If
            ' Stirrups are copied into new objects with the same fallback for a Nothing list.
            If Me.CheckBox24.Checked = True Then
                Try
                    For Each stullp In sourceregion.Stirrups
                        Dim stull As New Results.Stirrup
                        stull.Width = stullp.Width
                        stull.BarDiameter = stullp.BarDiameter
                        stull.NoOfLegs = stullp.NoOfLegs
                        stull.BarSpacing = stullp.BarSpacing
                        Try
                            lb1item.Stirrups.Add(stull)
                        Catch ex As Exception
                            Dim stirrupslist As New List(Of Results.Stirrup)
                            stirrupslist.Add(stull)
                            lb1item.Stirrups = stirrupslist
                        End Try
                    Next
                Catch ex As Exception

                End Try

            End If
            ' Long bars are copied into new objects with the same fallback for a Nothing list.
            If Me.CheckBox22.Checked = True Then
                Try
                    For Each longbarp In sourceregion.LongBars
                        Dim longbarq As New Results.LongitudinalBar
                        longbarq.Xbar = longbarp.Xbar
                        longbarq.BarDiameter = longbarp.BarDiameter
                        longbarq.Ybar = longbarp.Ybar
                        Try
                            lb1item.LongBars.Add(longbarq)
                        Catch ex As Exception
                            Dim longbarslist As New List(Of Results.LongitudinalBar)
                            longbarslist.Add(longbarq)
                            lb1item.LongBars = longbarslist
                        End Try
                    Next
                Catch ex As Exception

                End Try

            End If
        Next

    End Sub

    ''' <summary>
    ''' This sets up the cascade breaks → regions → region properties. Regions need breaks, and
    ''' region properties are only applied while regions are being copied. Regions are unchecked
    ''' when breaks are off; otherwise only Enabled is changed here.
    ''' </summary>
    Private Sub refreshchecks()
        If Me.CheckBox28.Checked = True Then
            Me.CheckBox12.Enabled = True
        Else
            Me.CheckBox12.Enabled = False
            ' When CheckBox12 was checked, setting Checked to False raises its CheckedChanged,
            ' which calls refreshchecks again. That nested pass finishes the cascade before this
            ' one continues, so the result is the same.
            Me.CheckBox12.Checked = False
            Me.CheckBox29.Enabled = False
        End If
        ' CheckBox29 is only disabled, never unchecked, so it can stay checked while greyed out.
        ' Button3 reads it only inside the CheckBox12 branch, so that state has no effect until
        ' regions are copied again.
        If Me.CheckBox12.Checked = True Then
            Me.CheckBox29.Enabled = True

        Else
            Me.CheckBox29.Enabled = False
        End If
        ' These are the fourteen property boxes that Button3 reads under CheckBox29. Disabled
        ' boxes keep their Checked state but are only consulted when CheckBox29 is ticked.
        If Me.CheckBox29.Checked = True Then
            Me.CheckBox14.Enabled = True
            Me.CheckBox15.Enabled = True
            Me.CheckBox25.Enabled = True
            Me.CheckBox26.Enabled = True
            Me.CheckBox27.Enabled = True
            Me.CheckBox17.Enabled = True
            Me.CheckBox18.Enabled = True
            Me.CheckBox13.Enabled = True
            Me.CheckBox16.Enabled = True
            Me.CheckBox19.Enabled = True
            Me.CheckBox20.Enabled = True
            Me.CheckBox21.Enabled = True
            Me.CheckBox51.Enabled = True
            Me.CheckBox52.Enabled = True
        Else
            Me.CheckBox14.Enabled = False
            Me.CheckBox15.Enabled = False
            Me.CheckBox25.Enabled = False
            Me.CheckBox26.Enabled = False
            Me.CheckBox27.Enabled = False
            Me.CheckBox17.Enabled = False
            Me.CheckBox18.Enabled = False
            Me.CheckBox13.Enabled = False
            Me.CheckBox16.Enabled = False
            Me.CheckBox19.Enabled = False
            Me.CheckBox20.Enabled = False
            Me.CheckBox21.Enabled = False
            Me.CheckBox51.Enabled = False
            Me.CheckBox52.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Handles both combos, and any change rebinds both region lists using the same steps as the
    ''' load routine. A combo with no selection yields a Nothing beam, the exception is swallowed,
    ''' and that list keeps its previous binding.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged, ComboBox1.SelectedIndexChanged
        Dim x As Results.DesignBeam = ComboBox1.SelectedItem

        Try
            Me.DesignRegionsBindingSource.DataSource = x.DesignRegions
        Catch ex As Exception

        End Try
        Dim y As Results.DesignBeam = ComboBox2.SelectedItem
        Try
            Me.DesignRegionsBindingSource1.DataSource = y.DesignRegions
        Catch ex As Exception

        End Try
    End Sub

    Public Sub updatesize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim sourceregion As Results.DesignSlabArea = ListBox6.SelectedItem

    End Sub

    ''' <summary>
    ''' Copies punching-assembly properties from the assembly selected in ListBox8 to each assembly
    ''' selected in ListBox7, with one check box per property. Each value passes through a local of
    ''' the matching type before assignment.
    ''' </summary>
    Private Sub Button5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim sourceregion As Results.PunchingAssembly = ListBox8.SelectedItem
        For Each lb1item As Results.PunchingAssembly In ListBox7.SelectedItems
            Dim varnum As Double
            Dim varbool As Boolean
            Dim varstring As String
            If (Me.CheckBox6.Checked) Then
                varnum = sourceregion.a
                lb1item.a = varnum
            End If
            If (Me.CheckBox35.Checked) Then
                varnum = sourceregion.b
                lb1item.b = varnum
            End If
            If (Me.CheckBox5.Checked) Then
                varnum = sourceregion.Beta
                lb1item.Beta = varnum
            End If
            ' IsBetaUser and IsBoUser have their own boxes, separate from Beta and Bo, so a value
            ' can be copied without its flag and the other way round.
            If (Me.CheckBox66.Checked) Then
                varbool = sourceregion.IsBetaUser
                lb1item.IsBetaUser = varbool
            End If
            If (Me.CheckBox36.Checked) Then
                varnum = sourceregion.B1
                lb1item.B1 = varnum
            End If
            If (Me.CheckBox37.Checked) Then
                varnum = sourceregion.B2
                lb1item.B2 = varnum
            End If
            If (Me.CheckBox55.Checked) Then
                varnum = sourceregion.Bo
                lb1item.Bo = varnum
            End If
            If (Me.CheckBox4.Checked) Then
                varbool = sourceregion.IsBoUser
                lb1item.IsBoUser = varbool
            End If
            If (Me.CheckBox38.Checked) Then
                varnum = sourceregion.D
                lb1item.D = varnum
            End If
            If (Me.CheckBox53.Checked) Then
                ' Alpha passes through an Integer local, so a fractional source value would be
                ' rounded to a whole number before it reaches the target.
                Dim varint As Integer = sourceregion.Alpha
                lb1item.Alpha = varint
            End If
            If (Me.CheckBox54.Checked) Then
                varstring = sourceregion.Type
                lb1item.Type = varstring
            End If

            If (Me.CheckBox60.Checked) Then
                ' Material, Status, LC and Envelopee are assigned as the source returns them,
                ' without building new objects as the beam code does for bars.
                Dim varmat As Results.DesignMaterial = sourceregion.Material
                lb1item.Material = varmat
            End If
            If (Me.CheckBox59.Checked) Then
                Dim varstat As Results.SolStatus = sourceregion.Status
                lb1item.Status = varstat
            End If
            If (Me.CheckBox58.Checked) Then
                Dim varLC As Results.LoadCase = sourceregion.LC
                lb1item.LC = varLC
            End If
            If (Me.CheckBox56.Checked) Then
                varbool = sourceregion.IsEnvelopeDesign
                lb1item.IsEnvelopeDesign = varbool
            End If
            If (Me.CheckBox62.Checked) Then
                Dim varenvel As Results.Envelope = sourceregion.Envelopee
                lb1item.Envelopee = varenvel
            End If
            If (Me.CheckBox61.Checked) Then
                varbool = sourceregion.CheckMode
                lb1item.CheckMode = varbool
            End If
            If (Me.CheckBox57.Checked) Then
                varnum = sourceregion.Spacing
                lb1item.Spacing = varnum
            End If
            If (Me.CheckBox67.Checked) Then
                varnum = sourceregion.BERedFact
                lb1item.BERedFact = varnum
            End If
            If (Me.CheckBox63.Checked) Then
                varnum = sourceregion.SAxial
                lb1item.SAxial = varnum
            End If

            If (Me.CheckBox64.Checked) Then
                varnum = sourceregion.Ro1
                lb1item.Ro1 = varnum
            End If
            If (Me.CheckBox65.Checked) Then
                varnum = sourceregion.Ro2
                lb1item.Ro2 = varnum
            End If
        Next

    End Sub


End Class
