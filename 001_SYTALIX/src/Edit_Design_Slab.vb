''' <summary>
''' Dialog for editing the design areas of one slab region and splitting the current area's strip
''' into design spans. The region's area list feeds DesignSlabAreasListBindingSource, and the
''' current area's span list feeds MyDesignSlabsBindingSource. The envelope, material and load-case
''' lists come from childform. The updone flag links the pieces: changing ComboBox2 on a non-contour
''' area clears it, and Button1 then calls up() to rebuild the spans before rebinding and reloading
''' the form. Each rebind follows the same order: set the area source, reset it, read Current, then
''' point the span source at that area's myDesignSlabs.
''' </summary>
Public Class Edit_Design_Slab
    ''' <summary>
    ''' Guards the one-time filling of the three combo boxes; it is set only at the end of that
    ''' block, so the items are added once per dialog.
    ''' </summary>
    Dim isPloaded As Boolean = False
    Public myRegion As Results.DesignSlabRegion
    Public Sub New(ByVal myR As Results.DesignSlabRegion)

        ' This call is required by the designer.
        InitializeComponent()
        myRegion = myR
        DesignSlabAreasListBindingSource.DataSource = myRegion.myDesignAreas
        Try
            ' Any exception from reading childform here is swallowed; loads() sets this source
            ' again on Load, Activated and Shown.
            EnvelopeListBindingSource.DataSource = childform.SmartEnvelopeList
        Catch ex As Exception

        End Try

        ' Add any initialization after the InitializeComponent() call.
        DesignSlabAreasListBindingSource.ResetBindings(False)
        DesignSlabAreasListBindingSource.ResetCurrentItem()
        ' With an empty area list Current is Nothing, so the next line throws and the swallowed
        ' exception leaves the span list unbound.
        Dim myDS As Results.DesignSlabArea = CType(DesignSlabAreasListBindingSource.Current, Results.DesignSlabArea)
        Try
            MyDesignSlabsBindingSource.DataSource = myDS.myDesignSlabs
        Catch ex As Exception

        End Try
        Me.Label34.Text = myR.Name
        If isPloaded = False Then
            ' ComboBox1 offers the two solution states and starts on ToBeSolved.
            Me.ComboBox1.Items.Add(Results.SolStatus.ToBeSolved)
            Me.ComboBox1.Items.Add(Results.SolStatus.Solved)
            Me.ComboBox1.SelectedItem = Results.SolStatus.ToBeSolved


            ' ComboBox2 and ComboBox3 list the same eight moment results; up() maps each of these
            ' to a result column.
            Me.ComboBox2.Items.Add(Results.SmartPoint.AResult.Mxx)
            Me.ComboBox2.Items.Add(Results.SmartPoint.AResult.Myy)
            Me.ComboBox2.Items.Add(Results.SmartPoint.AResult.Mxxdes)
            Me.ComboBox2.Items.Add(Results.SmartPoint.AResult.Myydes)
            Me.ComboBox2.Items.Add(Results.SmartPoint.AResult.Mii)
            Me.ComboBox2.Items.Add(Results.SmartPoint.AResult.Mjj)
            Me.ComboBox2.Items.Add(Results.SmartPoint.AResult.Miides)
            Me.ComboBox2.Items.Add(Results.SmartPoint.AResult.Mjjdes)


            Me.ComboBox3.Items.Add(Results.SmartPoint.AResult.Mxx)
            Me.ComboBox3.Items.Add(Results.SmartPoint.AResult.Myy)
            Me.ComboBox3.Items.Add(Results.SmartPoint.AResult.Mxxdes)
            Me.ComboBox3.Items.Add(Results.SmartPoint.AResult.Myydes)
            Me.ComboBox3.Items.Add(Results.SmartPoint.AResult.Mii)
            Me.ComboBox3.Items.Add(Results.SmartPoint.AResult.Mjj)
            Me.ComboBox3.Items.Add(Results.SmartPoint.AResult.Miides)
            Me.ComboBox3.Items.Add(Results.SmartPoint.AResult.Mjjdes)


            isPloaded = True
        End If

    End Sub

    ''' <summary>
    ''' Handles Load, Activated and Shown together, so the bindings are refreshed every time the
    ''' form is reactivated, not only on first display.
    ''' </summary>
    Private Sub Edit_Design_Slab_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load, Me.Activated, Me.Shown
        loads()
        loads()
        loads()
        ' Mono's list box drops its selection on loads' resets; it shows the current area again.
        ListBox1.SelectedIndex = DesignSlabAreasListBindingSource.Position
    End Sub
    ''' <summary>
    ''' Rebinds every source to the current region and childform lists, then points the span source
    ''' at whichever area is current after the reset. A missing current area is skipped through the
    ''' swallowed exception, leaving the previous span source in place.
    ''' </summary>
    Public Sub loads()
        DesignSlabAreasListBindingSource.DataSource = myRegion.myDesignAreas
        EnvelopeListBindingSource.DataSource = childform.SmartEnvelopeList
        DesignMaterialListBindingSource.DataSource = childform.SmartMaterials
        LoadCasesListBindingSource.DataSource = childform.Cases
        Dim myDS As Results.DesignSlabArea = CType(DesignSlabAreasListBindingSource.Current, Results.DesignSlabArea)
        Try
            MyDesignSlabsBindingSource.DataSource = myDS.myDesignSlabs
        Catch ex As Exception

        End Try
        DesignSlabAreasListBindingSource.DataSource = myRegion.myDesignAreas
        DesignSlabAreasListBindingSource.ResetBindings(False)
        DesignSlabAreasListBindingSource.ResetCurrentItem()
        Dim myDS2 As Results.DesignSlabArea = CType(DesignSlabAreasListBindingSource.Current, Results.DesignSlabArea)
        Try
            MyDesignSlabsBindingSource.DataSource = myDS2.myDesignSlabs
        Catch ex As Exception

        End Try
        DesignSlabAreasListBindingSource.ResetBindings(False)
        DesignSlabAreasListBindingSource.ResetCurrentItem()
        MyDesignSlabsBindingSource.ResetBindings(False)
        MyDesignSlabsBindingSource.ResetCurrentItem()
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        Dim myCurrent As Results.DesignSlabArea = CType(Me.ListBox1.SelectedItem, Results.DesignSlabArea)
        ' Nothing while the bindings fill the dialog, before ListBox1 has a selection (Mono
        ' raises an exception from here out of the binding).
        If myCurrent IsNot Nothing AndAlso myCurrent.ContourBasedBool = False Then
            ' Marks the spans as stale; they are rebuilt by up() on the next Button1 click.
            updone = False
        End If
    End Sub
    ''' <summary>
    ''' True while the current area's spans match its settings; ComboBox2 clears it, and up() sets
    ''' it again when it finishes.
    ''' </summary>
    Dim updone As Boolean = True
    ''' <summary>
    ''' Rebuilds the current area's break points and design spans from its result points. A break is
    ''' recorded where the chosen moment changes sign, and each pair of consecutive breaks becomes
    ''' one quadrilateral span between two edge lines parallel to the strip.
    ''' </summary>
    Public Sub up()
        Try
            ' If either list is Nothing the exception is swallowed; the Add calls further down
            ' then create a fresh list.
            DesignSlabAreasListBindingSource.Current.myDesignSlabs.Clear()
            DesignSlabAreasListBindingSource.Current.breaks.Clear()
        Catch ex As Exception

        End Try
        Dim j As Integer = 0
        ' j is a result column offset by 4; the loop reads column j - 4, so Mxx (j = 7) reads
        ' column 3 and Mjjdes (j = 22) reads column 18.
        Select Case DesignSlabAreasListBindingSource.Current.MajorDesignParameterID
            Case Results.SmartPoint.AResult.Mxx
                j = 7
            Case Results.SmartPoint.AResult.Mxy
                j = 8
            Case Results.SmartPoint.AResult.Myy
                j = 9
            Case Results.SmartPoint.AResult.Mii
                j = 12
            Case Results.SmartPoint.AResult.Mij
                j = 13
            Case Results.SmartPoint.AResult.Mjj
                j = 14
            Case Results.SmartPoint.AResult.Mxxdes
                j = 19
            Case Results.SmartPoint.AResult.Myydes
                j = 20
            Case Results.SmartPoint.AResult.Miides
                j = 21
            Case Results.SmartPoint.AResult.Mjjdes
                j = 22
        End Select
        Dim oldm As Double = 0.0
        Dim currm As Double = 0.0
        Dim comp As Boolean = False
        Dim sp1x As Double = DesignSlabAreasListBindingSource.Current.Strip.StartPoint.X
        Dim sp1y As Double = DesignSlabAreasListBindingSource.Current.Strip.StartPoint.Y
        Dim ep1x As Double = DesignSlabAreasListBindingSource.Current.Strip.EndPoint.X
        Dim ep1y As Double = DesignSlabAreasListBindingSource.Current.Strip.EndPoint.Y
        Dim n1 As Integer
        Dim hmt As Boolean
        ' A StripList that cannot be counted (for example Nothing) selects the single-strip case,
        ' where both edges are derived from Strip and Width.
        Try
            n1 = CType(DesignSlabAreasListBindingSource.Current.StripList.Count, Integer)
            hmt = True
        Catch ex As Exception
            hmt = False
        End Try
        Dim sp0x As Double
        Dim sp0y As Double
        Dim ep0x As Double
        Dim ep0y As Double
        Dim slope As Double
        Dim perpslope As Double
        Dim perpang As Double
        Dim perpanga As Double
        Dim perpangs As Double
        If hmt = False Then
            Dim SW As Double = DesignSlabAreasListBindingSource.Current.Width
            slope = DesignSlabAreasListBindingSource.Current.Strip.Slope
            ' For a strip with slope 0, -1 / 0 evaluates to -Infinity in Double, so Atan returns
            ' -pi/2 and no exception is raised. A horizontal strip of width 2 then puts sp0 at
            ' ep1y - 1 and ep0 at sp1y - 1.
            perpslope = (-1) / slope
            perpang = Math.Atan(perpslope)
            perpanga = Math.Atan(perpslope) + Math.PI / 4
            perpangs = Math.Atan(perpslope) - Math.PI / 4
            ' Edge 0 is the strip shifted by +SW/2 along the perpendicular and runs end to start;
            ' sp1 and ep1 are shifted by -SW/2 to become edge 1, which runs start to end.
            sp0x = ep1x + SW / 2 * Math.Cos(perpang)
            sp0y = ep1y + SW / 2 * Math.Sin(perpang)
            ep0x = sp1x + SW / 2 * Math.Cos(perpang)
            ep0y = sp1y + SW / 2 * Math.Sin(perpang)
            ep1x = ep1x - SW / 2 * Math.Cos(perpang)
            ep1y = ep1y - SW / 2 * Math.Sin(perpang)
            sp1x = sp1x - SW / 2 * Math.Cos(perpang)
            sp1y = sp1y - SW / 2 * Math.Sin(perpang)
        Else
            If hmt = True Then
                ' With a strip list, StripList item 1 is edge 0 as given and item 0 is edge 1
                ' reversed, so at least two strips are needed.
                sp0x = DesignSlabAreasListBindingSource.Current.StripList.Item(1).StartPoint.X
                sp0y = DesignSlabAreasListBindingSource.Current.StripList.Item(1).StartPoint.Y
                ep0x = DesignSlabAreasListBindingSource.Current.StripList.Item(1).EndPoint.X
                ep0y = DesignSlabAreasListBindingSource.Current.StripList.Item(1).EndPoint.Y
                sp1x = DesignSlabAreasListBindingSource.Current.StripList.Item(0).EndPoint.X
                sp1y = DesignSlabAreasListBindingSource.Current.StripList.Item(0).EndPoint.Y
                ep1x = DesignSlabAreasListBindingSource.Current.StripList.Item(0).StartPoint.X
                ep1y = DesignSlabAreasListBindingSource.Current.StripList.Item(0).StartPoint.Y
            End If
        End If

        Dim dsp0x As Double = sp0x - sp1x
        Dim dep0x As Double = ep0x - sp1x
        Dim dsp0y As Double = sp0y - sp1y
        Dim dep0y As Double = ep0y - sp1y

        ' L scales break distances to fractions of the strip length.
        Dim L As Double = DesignSlabAreasListBindingSource.Current.Strip.Length
        For Each S As Results.SmartPoint In DesignSlabAreasListBindingSource.Current.DesSlabResult
            ' The load case index is the position of the area's LC in childform.Cases, so that LC
            ' must be in that list.
            currm = S.Result(j - 4, childform.Cases.IndexOf(DesignSlabAreasListBindingSource.Current.LC))
            ' oldm starts at 0, so for a nonzero first moment 0 / currm = 0 and the first point is
            ' always a break. A sign change gives a negative ratio, and the last point is always a
            ' break. For moments 5, 3, -2, -4, breaks fall on points 1, 3 and 4.
            If (comp = True) OrElse oldm / currm <= 0 OrElse DesignSlabAreasListBindingSource.Current.DesSlabResult.IndexOf(S) = DesignSlabAreasListBindingSource.Current.DesSlabResult.Count - 1 Then
                Dim followingpoint As New PointF(S.X, S.Y)
                Try
                    DesignSlabAreasListBindingSource.Current.breaks.Add(followingpoint)
                Catch ex As Exception
                    Dim myL As New List(Of PointF)
                    myL.Add(followingpoint)
                    DesignSlabAreasListBindingSource.Current.breaks = myL
                End Try
                ' From the second break on, each break closes a span that starts at the previous
                ' break. In the 5, 3, -2, -4 example, point 3 makes "Design span 1" and point 4
                ' makes "Design span 2".
                If (DesignSlabAreasListBindingSource.Current.breaks.Count > 1 OrElse DesignSlabAreasListBindingSource.Current.DesSlabResult.IndexOf(S) = DesignSlabAreasListBindingSource.Current.DesSlabResult.Count - 1) Then
                    Dim tit As String = "Design span " & (DesignSlabAreasListBindingSource.Current.breaks.Count - 1).ToString
                    ' x1 and x2 are straight-line distances from the strip start to the previous
                    ' break and to this break, divided by L. For a strip from (0,0) to (10,0) with
                    ' breaks at x = 0 and 4, they are 0 and 0.4.
                    Dim x1 As Double = Math.Sqrt((DesignSlabAreasListBindingSource.Current.breaks.Item(DesignSlabAreasListBindingSource.Current.breaks.Count - 2).X - DesignSlabAreasListBindingSource.Current.Strip.StartPoint.X) ^ 2 + (DesignSlabAreasListBindingSource.Current.breaks.Item(DesignSlabAreasListBindingSource.Current.breaks.Count - 2).Y - DesignSlabAreasListBindingSource.Current.Strip.StartPoint.Y) ^ 2) / L
                    Dim x2 As Double = Math.Sqrt((followingpoint.X - DesignSlabAreasListBindingSource.Current.Strip.StartPoint.X) ^ 2 + (followingpoint.Y - DesignSlabAreasListBindingSource.Current.Strip.StartPoint.Y) ^ 2) / L
                    Dim np0x As Double = x1 + dsp0x
                    Dim np1x As Double = x2 + dsp0x
                    Dim np0y As Double = x1 + dsp0y
                    Dim np1y As Double = x2 + dsp0y

                    ' P1 and P3 interpolate along edge 1 from sp1, and P2 and P4 along edge 0 from
                    ' ep0. In the single-strip case both edges therefore measure from the strip's
                    ' start end.
                    Dim P1 As New PointF(sp1x + x1 * (ep1x - sp1x), sp1y + x1 * (ep1y - sp1y))
                    Dim P2 As New PointF(ep0x + x1 * (sp0x - ep0x), ep0y + x1 * (sp0y - ep0y))
                    Dim P3 As New PointF(sp1x + x2 * (ep1x - sp1x), sp1y + x2 * (ep1y - sp1y))
                    Dim P4 As New PointF(ep0x + x2 * (sp0x - ep0x), ep0y + x2 * (sp0y - ep0y))

                    ' The corners are passed as P1, P2, P4, P3, which goes around the
                    ' quadrilateral instead of crossing it.
                    Dim dv As New Results.DesignSlab(tit, P1, P2, P4, P3)
                    Try
                        DesignSlabAreasListBindingSource.Current.myDesignSlabs.Add(dv)
                    Catch ex As Exception
                        Dim myL As New List(Of Results.DesignSlab)
                        myL.Add(dv)
                        DesignSlabAreasListBindingSource.Current.myDesignSlabs = myL
                    End Try

                End If
            End If
            oldm = currm
        Next
        ListBox1.Refresh()
        ListBox2.Refresh()
        Me.Refresh()
        updone = True
    End Sub
    Private Sub Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button.Click
        ' ListBox1 is bound to myDesignAreas, so its selected index addresses the same item. Areas
        ' flagged IsABasicAra are never removed.
        If ListBox1.SelectedIndex >= 0 AndAlso myRegion.myDesignAreas.Item(ListBox1.SelectedIndex).IsABasicAra = False Then
            myRegion.myDesignAreas.Remove(myRegion.myDesignAreas.Item(ListBox1.SelectedIndex))
        End If
        DesignSlabAreasListBindingSource.ResetBindings(False)
        DesignSlabAreasListBindingSource.ResetCurrentItem()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The spans are rebuilt only when a ComboBox2 change has marked them stale.
        If updone = False Then
            up()
        End If

        EnvelopeListBindingSource.DataSource = childform.SmartEnvelopeList
        DesignSlabAreasListBindingSource.DataSource = myRegion.myDesignAreas
        DesignMaterialListBindingSource.DataSource = childform.SmartMaterials
        LoadCasesListBindingSource.DataSource = childform.Cases
        Dim myDS As Results.DesignSlabArea = CType(DesignSlabAreasListBindingSource.Current, Results.DesignSlabArea)
        Try
            MyDesignSlabsBindingSource.DataSource = myDS.myDesignSlabs
        Catch ex As Exception

        End Try

        Me.Refresh()
        DesignSlabAreasListBindingSource.DataSource = myRegion.myDesignAreas
        DesignSlabAreasListBindingSource.ResetBindings(False)
        DesignSlabAreasListBindingSource.ResetCurrentItem()
        Dim myDS2 As Results.DesignSlabArea = CType(DesignSlabAreasListBindingSource.Current, Results.DesignSlabArea)
        Try
            MyDesignSlabsBindingSource.DataSource = myDS2.myDesignSlabs
        Catch ex As Exception

        End Try
        ' Hide and Show below reload the bindings through Activated on Windows; Mono raises no
        ' Activated there, so the rebuilt spans are loaded here.
        Edit_Design_Slab_Load(Me, EventArgs.Empty)
        ' Hiding and showing the form raises Activated and Shown again, which run the load handler
        ' once more.
        Me.Hide()
        MyBase.Show()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The moment calculation always uses the region's first area, whichever area is selected.
        childform.calculateBasicSteelMoment(Me.myRegion.myDesignAreas(0))
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' cont ends True only if reading all four moment properties of the first area raises no
        ' exception; an empty area list also clears it. Only then does the additional
        ' reinforcement dialog open, with this form passed to it.
        Dim cont As Boolean = True
        Try
            Dim x As Double = Me.myRegion.myDesignAreas(0).MMajorP
        Catch ex As Exception
            cont = False
        End Try
        Try
            Dim x As Double = Me.myRegion.myDesignAreas(0).MMajorN
        Catch ex As Exception
            cont = False
        End Try
        Try
            Dim x As Double = Me.myRegion.myDesignAreas(0).MMinorP
        Catch ex As Exception
            cont = False
        End Try
        Try
            Dim x As Double = Me.myRegion.myDesignAreas(0).MMinorN
        Catch ex As Exception
            cont = False
        End Try
        If cont = True Then
            Dim C As New Create_additional_reinforcement_areas(Me)
            C.ShowDialog()
        End If

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' Binds the span list to the area that became current; a Nothing area is skipped by the
        ' swallowed exception.
        Dim myDS As Results.DesignSlabArea = CType(DesignSlabAreasListBindingSource.Current, Results.DesignSlabArea)
        Try
            ' Mono keeps the span position over the rebind, past the end of a shorter span list.
            MyDesignSlabsBindingSource.Position = 0
            MyDesignSlabsBindingSource.DataSource = myDS.myDesignSlabs
        Catch ex As Exception

        End Try
    End Sub
End Class
