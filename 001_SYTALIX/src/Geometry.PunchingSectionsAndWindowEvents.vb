' Builds the punching-shear critical sections for a punching assembly and handles this drawing
' window's keyboard, mouse and closing events. punchCalcprops finds four corner points of the
' loaded area, either from the drawn column lines or from a cell in childform.MyDataset. It then
' offsets them outward by a code-dependent factor times apasm.D, once into PrimaryCriticalSection
' and once, using apasm.DistFactor, into SecondaryCriticalSection. Circular areas instead get a
' pair of arcs. The event handlers share the form's shift, scalefactor and scaledelta state with
' the zoom, pan and cancel routines they call.
Imports SYTALIX.GraphicsObjects
Partial Public Class Geometry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets apasm.a, apasm.b, B1 and B2, marks circular areas through apasm.iscircular, and
    ''' replaces or extends both critical-section polylines. It does nothing unless
    ''' apasm.canCalcProps is true.
    ''' </summary>
    Sub punchCalcprops(ByVal apasm As Results.PunchingAssembly)
        If apasm.canCalcProps Then
            Dim pointbot As New PointF()
            Dim pointtop As New PointF()
            Dim pointleft As New PointF()
            Dim pointright As New PointF()

            ' Sentinels for the corner searches. Any real Y below 10^9 becomes the first top
            ' candidate, and any X above -10^9 becomes the first right candidate. Unary minus
            ' binds looser than ^ in VB, so -10 ^ 9 is -1e9.
            pointtop.Y = 10 ^ 9
            pointright.X = -10 ^ 9
            pointbot.X = 10 ^ 9
            pointleft.Y = -10 ^ 9

            Select Case apasm.IsSupport
                Case True
                    ' Only a support drawn as a single column polyline is examined. For any other
                    ' count the four points keep their sentinel values.
                    If apasm.Asm.Columns.Count = 1 Then
                        Dim l1 = CType(apasm.Asm.Columns(0).Lines(0), GraphicsObjects.Line)
                        Dim l2 = CType(apasm.Asm.Columns(0).Lines(1), GraphicsObjects.Line)
                        ' A positive bulge on the first segment marks an arc outline. Exit Select
                        ' skips the corner search, and the circular branch in the loop below uses
                        ' the segment's radius instead.
                        If l1.bulge > 0 Then
                            apasm.iscircular = True
                            Exit Select
                        Else
                            ' The first two segment lengths are taken as the two side lengths,
                            ' shorter in a and longer in b. This relies on those two segments
                            ' being adjacent sides.
                            apasm.a = Math.Min(l1.Length, l2.Length)
                            apasm.b = Math.Max(l1.Length, l2.Length)
                        End If
                        ' Top is the segment start with the smallest Y. Ties keep the first one
                        ' found.
                        For Each l As Line In apasm.Asm.Columns(0).Lines
                            If l.StartPointF.Y < pointtop.Y Then
                                pointtop = l.StartPointF
                            End If
                        Next
                        ' Bot is the smallest-X start that is not right of top and is not top
                        ' itself. It stays at the sentinel if no such start exists.
                        For Each l As Line In apasm.Asm.Columns(0).Lines
                            If l.StartPointF.X < pointbot.X And l.StartPointF.X <= pointtop.X And l.StartPointF <> pointtop Then
                                pointbot = l.StartPointF
                            End If
                        Next

                        ' Left is the last start whose Y is at least bot.Y, excluding top and bot.
                        ' The running pointleft.Y makes each later match need a Y no smaller than
                        ' the previous one.
                        For Each l As Line In apasm.Asm.Columns(0).Lines
                            If l.StartPointF.Y >= pointleft.Y And l.StartPointF.Y >= pointbot.Y And l.StartPointF <> pointtop And l.StartPointF <> pointbot Then
                                pointleft = l.StartPointF
                            End If
                        Next
                        ' Right is whichever remaining start comes last in the segment order. This
                        ' takes no coordinate test, so it relies on exactly four distinct starts.
                        For Each l As Line In apasm.Asm.Columns(0).Lines
                            If l.StartPointF <> pointleft And l.StartPointF <> pointbot And l.StartPointF <> pointtop Then
                                pointright = l.StartPointF
                            End If
                        Next
                        ' Swapping keeps pointtop at the smaller X of the pair. The baseline drawn
                        ' from pointtop to pointright then runs toward increasing X.
                        If pointright.X < pointtop.X Then
                            Dim temp As New PointF
                            temp = pointright
                            pointright = pointtop
                            pointtop = temp
                        End If

                    End If

                Case False

                    If apasm.LAsm.Cells.Count = 1 Then
                        Dim rowNumber As Integer

                        ' AssemblyCells holds the cell number with commas, for example "12," which
                        ' Val turns into 12. That number indexes a row of MyDataset.Cells.
                        rowNumber = CInt(Val(apasm.LAsm.AssemblyCells.Replace(",", "")))

                        ' A row whose first two entries are both -1 describes a circle rather than
                        ' a four-vertex cell. Its entries 2 and 3 are read later as the centre and
                        ' a rim vertex.
                        If childform.MyDataset.Cells(rowNumber)(0) = -1 And childform.MyDataset.Cells(rowNumber)(1) = -1 Then
                            apasm.iscircular = True
                            Exit Select
                        Else
                            ' The four row entries are 1-based vertex numbers. Hence the v - 1
                            ' when indexing Extreme_Points, whose column 0 is X and column 1 is Y.
                            Dim v1, v2, v3, v4 As Integer
                            v1 = CInt(childform.MyDataset.Cells(rowNumber)(0))
                            v2 = CInt(childform.MyDataset.Cells(rowNumber)(1))
                            v3 = CInt(childform.MyDataset.Cells(rowNumber)(2))
                            v4 = CInt(childform.MyDataset.Cells(rowNumber)(3))
                            Dim x1, x2, x3, x4, y1, y2, y3, y4 As Double
                            x1 = CDbl(childform.MyDataset.Extreme_Points(v1 - 1)(0))
                            x2 = CDbl(childform.MyDataset.Extreme_Points(v2 - 1)(0))
                            x3 = CDbl(childform.MyDataset.Extreme_Points(v3 - 1)(0))
                            x4 = CDbl(childform.MyDataset.Extreme_Points(v4 - 1)(0))
                            y1 = CDbl(childform.MyDataset.Extreme_Points(v1 - 1)(1))
                            y2 = CDbl(childform.MyDataset.Extreme_Points(v2 - 1)(1))
                            y3 = CDbl(childform.MyDataset.Extreme_Points(v3 - 1)(1))
                            y4 = CDbl(childform.MyDataset.Extreme_Points(v4 - 1)(1))

                            ' sl1 is the length of edge p1-p2 and sl2 of edge p2-p3. For vertices
                            ' (0,0), (4,0), (4,2), (0,2), a = 2 and b = 4.
                            Dim sl1 As Double = Math.Sqrt((y2 - y1) ^ 2 + (x2 - x1) ^ 2)
                            Dim sl2 As Double = Math.Sqrt((y3 - y2) ^ 2 + (x3 - x2) ^ 2)
                            apasm.a = Math.Min(sl1, sl2)
                            apasm.b = Math.Max(sl1, sl2)
                            Dim p1, p2, p3, p4 As PointF
                            p1 = New PointF(CSng(x1), CSng(y1))
                            p2 = New PointF(CSng(x2), CSng(y2))
                            p3 = New PointF(CSng(x3), CSng(y3))
                            p4 = New PointF(CSng(x4), CSng(y4))
                            Dim allpoints As New List(Of PointF)
                            allpoints.Add(p1)
                            allpoints.Add(p2)
                            allpoints.Add(p3)
                            allpoints.Add(p4)
                            ' With the same vertices the searches give top (0,0) first by the
                            ' strict < test, then right (4,0), bot (0,2) and left (4,2). The names
                            ' follow these tests, not the on-screen position.
                            For Each p As PointF In allpoints
                                If p.Y < pointtop.Y Then
                                    pointtop = p
                                End If
                            Next

                            For Each p As PointF In allpoints
                                ' Right must not lie left of top. With X ties the first one found
                                ' wins, because the test is strict.
                                If p.X > pointright.X And p.X >= pointtop.X Then
                                    pointright = p
                                End If
                            Next
                            For Each p As PointF In allpoints
                                If p.X < pointbot.X And p.X <= pointtop.X And p <> pointtop Then
                                    pointbot = p
                                End If
                            Next

                            For Each p As PointF In allpoints
                                ' Left needs a Y at least that of both bot and right, and must
                                ' differ from both of them.
                                If p.Y >= pointleft.Y And p.Y >= pointbot.Y And p.Y >= pointright.Y And p <> pointright And p <> pointbot Then
                                    pointleft = p
                                End If
                            Next
                        End If

                    End If
            End Select

            ' The edge from top to right fixes the rotation of the local frame used below. angle
            ' is the arctangent of that edge's slope.
            Dim baseLine As New Line(pointtop, pointright, 0)
            Dim angle As Double = Math.Atan(baseLine.Slope)
            Dim facts As New List(Of String)
            Dim myreader As New IO.StreamReader(My.Application.Info.DirectoryPath & "\$CRSF$")
            For i As Integer = 1 To 6
                facts.Add(myreader.ReadLine())
            Next
            myreader.Close()
            Dim columnfactor As Double
            Dim supportfactor As Double
            ' For any other code name both factors stay at their Double default of 0.
            Select Case childform.childCode.Name
                Case "ACI"
                    columnfactor = Val(facts(0))
                    supportfactor = Val(facts(1))

                Case "EC2"
                    columnfactor = Val(facts(2))
                    supportfactor = Val(facts(3))
                Case "ECP"
                    columnfactor = Val(facts(4))
                    supportfactor = Val(facts(5))
            End Select
            ' Pass 1 builds the primary section with the code's column factor. Pass 2 overwrites
            ' columnfactor with apasm.DistFactor and builds the secondary section. Both passes
            ' share the corner points and angle found above.
            For i As Integer = 1 To 2
                If i = 1 Then
                    columnfactor = columnfactor
                Else
                    columnfactor = apasm.DistFactor
                End If

                If apasm.iscircular Then
                    Select Case apasm.IsSupport
                        Case False
                            Dim rowNumber As Integer
                            ' The same cell row as above is parsed again. Entry 2 gives the centre
                            ' vertex and entry 3 a vertex on the rim, so r0 is the column radius.
                            rowNumber = CInt(Val(apasm.LAsm.AssemblyCells.Replace(",", "")))
                            Dim v1, v2 As Integer
                            v1 = CInt(childform.MyDataset.Cells(rowNumber)(2))
                            v2 = CInt(childform.MyDataset.Cells(rowNumber)(3))
                            Dim x0, y0 As Double
                            x0 = childform.MyDataset.Extreme_Points(v1 - 1)(0)
                            y0 = childform.MyDataset.Extreme_Points(v1 - 1)(1)
                            Dim r0 As Double = Math.Sqrt((childform.MyDataset.Extreme_Points(v1 - 1)(0) - childform.MyDataset.Extreme_Points(v2 - 1)(0)) ^ 2 + (childform.MyDataset.Extreme_Points(v1 - 1)(1) - childform.MyDataset.Extreme_Points(v2 - 1)(1)) ^ 2)

                            ' The two points sit on the horizontal diameter at radius r0 +
                            ' D*factor. For example, r0 = 0.3, D = 0.2 and factor 0.5 give 0.4
                            ' either side of the centre.
                            Dim ppnt1 As New PointF(CSng(x0 + r0 + apasm.D * columnfactor), CSng(y0))
                            Dim ppnt2 As New PointF(CSng(x0 - r0 - apasm.D * columnfactor), CSng(y0))
                            ' Two bulge-1 lines, one in each direction between the same endpoints,
                            ' make up the full circle as two half arcs.
                            Dim p1 As New Line(ppnt1, ppnt2, 1)
                            Dim p2 As New Line(ppnt2, ppnt1, 1)
                            If i = 1 Then
                                apasm.PrimaryCriticalSection.Lines.Add(p1)
                                apasm.PrimaryCriticalSection.Lines.Add(p2)
                                Dim applicatedl As New Line(ppnt1, ppnt2, 0)

                                ' Only the primary pass stores dimensions. a and b both become the
                                ' critical diameter, 0.8 in the example above.
                                apasm.a = applicatedl.Length
                                apasm.b = apasm.a
                            Else
                                apasm.SecondaryCriticalSection.Lines.Add(p1)
                                apasm.SecondaryCriticalSection.Lines.Add(p2)
                            End If


                        Case True
                            If True Then
                                Dim l1 = CType(apasm.Asm.Columns(0).Lines(0), Line)
                                Dim l2 = CType(apasm.Asm.Columns(0).Lines(1), Line)
                                ' The centre is taken as the midpoint of the first arc's chord.
                                ' That assumes the arc spans a half circle, as the two-arc layout
                                ' built here does.
                                Dim x0 As Double = (l1.StartPointF.X + l1.EndPointF.X) / 2
                                Dim y0 As Double = (l1.StartPointF.Y + l1.EndPointF.Y) / 2
                                ' The support's own radius grows by D times the pass factor, and
                                ' the new arcs reuse the original bulge.
                                Dim radius = l1.Radius + apasm.D * columnfactor
                                Dim ppnt1 As New PointF(x0 + radius, y0)
                                Dim ppnt2 As New PointF(x0 - radius, y0)
                                Dim p1 As New Line(ppnt1, ppnt2, l1.bulge)
                                Dim p2 As New Line(ppnt2, ppnt1, l1.bulge)
                                If i = 1 Then
                                    apasm.PrimaryCriticalSection.Lines.Add(p1)
                                    apasm.PrimaryCriticalSection.Lines.Add(p2)
                                    Dim applicatedl As New Line(ppnt1, ppnt2, 0)
                                    apasm.a = applicatedl.Length
                                    apasm.b = apasm.a
                                Else
                                    apasm.SecondaryCriticalSection.Lines.Add(p1)
                                    apasm.SecondaryCriticalSection.Lines.Add(p2)
                                End If

                            End If
                    End Select
                Else
                    ' Each corner is mapped into a frame rotated by angle. In that frame every
                    ' corner is pushed outward by d = columnfactor * D along the two local axes,
                    ' and the results are mapped back with XYPointF.
                    Dim UV1 As PointF = childform.UVPointF(pointbot, angle)
                    Dim UV2 As PointF = childform.UVPointF(pointleft, angle)
                    Dim UV3 As PointF = childform.UVPointF(pointright, angle)
                    Dim UV4 As PointF = childform.UVPointF(pointtop, angle)

                    ' Each corner gets two side-offset points. For bot at UV (0,2) with d = 0.1,
                    ' these are (0,2.1) and (-0.1,2).
                    Dim upnt1 As New PointF(UV1.X, CSng(UV1.Y + columnfactor * apasm.D))
                    Dim upnt2 As New PointF(CSng(UV1.X - columnfactor * apasm.D), UV1.Y)
                    Dim ppnt1 As PointF = childform.XYPointF(upnt1, angle)
                    Dim ppnt2 As PointF = childform.XYPointF(upnt2, angle)

                    Dim upnt3 As New PointF(CSng(UV2.X + columnfactor * apasm.D), UV2.Y)
                    Dim upnt4 As New PointF(UV2.X, CSng(UV2.Y + columnfactor * apasm.D))
                    Dim ppnt3 As PointF = childform.XYPointF(upnt3, angle)
                    Dim ppnt4 As PointF = childform.XYPointF(upnt4, angle)

                    Dim upnt5 As New PointF(UV3.X, CSng(UV3.Y - columnfactor * apasm.D))
                    Dim upnt6 As New PointF(CSng(UV3.X + columnfactor * apasm.D), UV3.Y)
                    Dim ppnt5 As PointF = childform.XYPointF(upnt5, angle)
                    Dim ppnt6 As PointF = childform.XYPointF(upnt6, angle)

                    Dim upnt7 As New PointF(UV4.X, CSng(UV4.Y - columnfactor * apasm.D))
                    Dim upnt8 As New PointF(CSng(UV4.X - columnfactor * apasm.D), UV4.Y)
                    Dim ppnt7 As PointF = childform.XYPointF(upnt7, angle)
                    Dim ppnt8 As PointF = childform.XYPointF(upnt8, angle)

                    ' The underscore points combine both offsets into a single outer corner. For
                    ' the example above that is (-0.1,2.1).
                    Dim upnt1_ As New PointF(upnt2.X, upnt1.Y)
                    Dim ppnt1_ As PointF = childform.XYPointF(upnt1_, angle)
                    Dim upnt3_ As New PointF(upnt3.X, upnt4.Y)
                    Dim ppnt3_ As PointF = childform.XYPointF(upnt3_, angle)
                    Dim upnt5_ As New PointF(upnt6.X, upnt5.Y)
                    Dim ppnt5_ As PointF = childform.XYPointF(upnt5_, angle)
                    Dim upnt7_ As New PointF(upnt8.X, upnt7.Y)
                    Dim ppnt7_ As PointF = childform.XYPointF(upnt7_, angle)
                    If i = 1 Then

                        ' A support factor of 0 gives a rectangle through the four combined
                        ' corners. A factor of 1 gives an eight-sided outline joining the
                        ' side-offset points, which cuts off each corner. Any other value leaves
                        ' the section unchanged.
                        Select Case supportfactor
                            Case 0

                                Dim l1 As New Line(ppnt1_, ppnt3_, 0)
                                Dim l2 As New Line(ppnt3_, ppnt5_, 0)
                                Dim l3 As New Line(ppnt5_, ppnt7_, 0)
                                Dim l4 As New Line(ppnt7_, ppnt1_, 0)
                                ' Clearing first means a repeated call replaces the primary
                                ' outline instead of stacking another one onto it.
                                apasm.PrimaryCriticalSection.Lines.Clear()
                                apasm.PrimaryCriticalSection.Lines.Add(l1)
                                apasm.PrimaryCriticalSection.Lines.Add(l2)
                                apasm.PrimaryCriticalSection.Lines.Add(l3)
                                apasm.PrimaryCriticalSection.Lines.Add(l4)
                            Case 1
                                ' The order bot, left, right, top and back to bot walks the points
                                ' around the outline so that consecutive lines share endpoints.
                                Dim l1 As New Line(ppnt1, ppnt4, 0)
                                Dim l2 As New Line(ppnt4, ppnt3, 0)
                                Dim l3 As New Line(ppnt3, ppnt6, 0)
                                Dim l4 As New Line(ppnt6, ppnt5, 0)
                                Dim l5 As New Line(ppnt5, ppnt7, 0)
                                Dim l6 As New Line(ppnt7, ppnt8, 0)
                                Dim l7 As New Line(ppnt8, ppnt2, 0)
                                Dim l8 As New Line(ppnt2, ppnt1, 0)
                                apasm.PrimaryCriticalSection.Lines.Clear()
                                apasm.PrimaryCriticalSection.Lines.Add(l1)
                                apasm.PrimaryCriticalSection.Lines.Add(l2)
                                apasm.PrimaryCriticalSection.Lines.Add(l3)
                                apasm.PrimaryCriticalSection.Lines.Add(l4)
                                apasm.PrimaryCriticalSection.Lines.Add(l5)
                                apasm.PrimaryCriticalSection.Lines.Add(l6)
                                apasm.PrimaryCriticalSection.Lines.Add(l7)
                                apasm.PrimaryCriticalSection.Lines.Add(l8)
                        End Select
                    Else

                        Select Case supportfactor
                            Case 0

                                Dim l1 As New Line(ppnt1_, ppnt3_, 0)
                                Dim l2 As New Line(ppnt3_, ppnt5_, 0)
                                Dim l3 As New Line(ppnt5_, ppnt7_, 0)
                                Dim l4 As New Line(ppnt7_, ppnt1_, 0)
                                ' The secondary section is rebuilt the same way. The only
                                ' difference is the DistFactor-based offset set at the top of this
                                ' pass.
                                apasm.SecondaryCriticalSection.Lines.Clear()
                                apasm.SecondaryCriticalSection.Lines.Add(l1)
                                apasm.SecondaryCriticalSection.Lines.Add(l2)
                                apasm.SecondaryCriticalSection.Lines.Add(l3)
                                apasm.SecondaryCriticalSection.Lines.Add(l4)
                            Case 1

                                Dim l1 As New Line(ppnt1, ppnt4, 0)
                                Dim l2 As New Line(ppnt4, ppnt3, 0)
                                Dim l3 As New Line(ppnt3, ppnt6, 0)
                                Dim l4 As New Line(ppnt6, ppnt5, 0)
                                Dim l5 As New Line(ppnt5, ppnt7, 0)
                                Dim l6 As New Line(ppnt7, ppnt8, 0)
                                Dim l7 As New Line(ppnt8, ppnt2, 0)
                                Dim l8 As New Line(ppnt2, ppnt1, 0)
                                apasm.SecondaryCriticalSection.Lines.Clear()
                                apasm.SecondaryCriticalSection.Lines.Add(l1)
                                apasm.SecondaryCriticalSection.Lines.Add(l2)
                                apasm.SecondaryCriticalSection.Lines.Add(l3)
                                apasm.SecondaryCriticalSection.Lines.Add(l4)
                                apasm.SecondaryCriticalSection.Lines.Add(l5)
                                apasm.SecondaryCriticalSection.Lines.Add(l6)
                                apasm.SecondaryCriticalSection.Lines.Add(l7)
                                apasm.SecondaryCriticalSection.Lines.Add(l8)
                        End Select

                    End If

                End If

            Next
            ' B1 and B2 copy the final side lengths. For circular areas these are the critical
            ' diameter from pass 1, and otherwise the cell or column side lengths found above.
            apasm.B1 = apasm.a
            apasm.B2 = apasm.b

        End If


    End Sub

    ''' <summary>
    ''' The centre is the midpoint of the first segment's endpoints, and the radius is the distance
    ''' from there to its start point. A point exactly on the rim returns False because the test is
    ''' strict.
    ''' </summary>
    Function IsInsideCircle(ByVal myCircle As Polyline, ByVal myPoint As PointF) As Boolean
        Dim l1 = CType(myCircle.Lines(0), Line)
        Dim center As New PointF((l1.StartPointF.X + l1.EndPointF.X) / 2, (l1.StartPointF.Y + l1.EndPointF.Y) / 2)
        Dim dist As Double = GraphicsObjects.Geometry.Distancebet(center, myPoint)
        Dim radius As Double = GraphicsObjects.Geometry.Distancebet(center, l1.StartPointF)
        Dim res As Boolean = False
        If dist < radius Then
            res = True
        End If
        Return res
    End Function

    ''' <summary>
    ''' F3 and Ctrl+A both zoom to extents, F8 pans, F2 starts a window zoom, F11 only repaints and
    ''' Escape cancels the running command. The tests are independent, so one key event can trigger
    ''' more than one action.
    ''' </summary>
    Private Sub Geometry_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F3 Then
            zoomextents()
        End If
        If e.KeyCode = Keys.F8 Then
            Pan()
        End If
        If e.KeyCode = Keys.F2 Then
            zoomwindow()
        End If

        If e.KeyCode = Keys.F11 Then
            Invalidate()
        End If
        If e.Control And e.KeyCode = Keys.A Then
            zoomextents()
        End If
        ' The shift flag is held only while Shift is down. KeyUp clears it on the next key release
        ' of any kind.
        If e.Shift Then
            shift = True
        End If

        If e.KeyCode = Keys.Escape Then
            CancelCommands()
        End If

    End Sub

    Private Sub Geometry_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyUp
        If shift Then
            shift = False
        End If

    End Sub
    Private Sub Geometry_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseClick
        ' A right click cancels the current command, just as Escape does.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            CancelCommands()
        End If
    End Sub
    Private Sub Geometry_MouseWheel(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseWheel

        ' One wheel notch (Delta 120) multiplies scalefactor by 1.06, and one notch back
        ' multiplies it by 0.94. One notch each way leaves the scale at 0.9964 of its start value,
        ' not exactly where it began. getoffsets then recomputes the view offsets before the
        ' repaint.
        scaledelta = 1 + e.Delta / 2000
        scalefactor = scalefactor * scaledelta

        getoffsets()

        Me.Invalidate()

    End Sub

    Private Sub Geometry_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Outside an MDI parent shutdown, the last open drawing window refuses to close. The save
        ' prompt is then never shown.
        If Not e.CloseReason = CloseReason.MdiFormClosing Then
            If theparentform.GetCount = 1 Then
                e.Cancel = True
                MsgBox("At Least one Window must be opened")
                Exit Sub
            End If
        End If

        ' Yes saves only if the file dialog returns OK. Dismissing that dialog still lets the
        ' window close without saving. Cancel keeps the window open.
        Select Case MsgBox("Would you like to save the .des file?", MsgBoxStyle.YesNoCancel, "Save Prompt")
            Case MsgBoxResult.Yes
                If theparentform.SaveFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then

                    childform.SaveResults(theparentform.SaveFileDialog.FileName)

                End If


            Case MsgBoxResult.No


            Case MsgBoxResult.Cancel
                e.Cancel = True

        End Select

        ' The window leaves childForms only when it really closes on its own. During an MDI parent
        ' shutdown it stays in the list.
        If Not e.Cancel AndAlso Not e.CloseReason = CloseReason.MdiFormClosing Then
            childForms.Remove(Me)
        End If

    End Sub

End Class
