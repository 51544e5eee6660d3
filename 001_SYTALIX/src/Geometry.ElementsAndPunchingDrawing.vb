' Draws the geometry and result overlays of a slab model on a GDI+ Graphics surface: axes, element
' direction and normal arrows, curved elements, pass/fail markers at slab and punching check
' points, punching critical sections, and filled contour bands clipped to the slab. Model
' coordinates reach the screen through Xof/Yof or ScPoint, together with scalefactor for lengths.
' The element routines share the NE count and the MyDataset tables, which use 1-based point
' numbers. DrawPunchCRS calls DrawBlueAndRedPunch for each non-circular assembly.
' DrawContoursPunch switches to raw GDI through the device context and releases it again before it
' returns.
Imports System.Drawing
Imports System.Windows.Forms

Partial Public Class Geometry
    Inherits System.Windows.Forms.Form

#Region "Drawing Operations"
    ''' <summary>
    ''' Places the axis arrows at the screen position of model point (0,0). Each arrow starts 20 px
    ''' behind the origin and ends 80 px past it. The Y arrow runs toward smaller screen Y, which is
    ''' upward on screen, and each label sits about 20 px beyond its arrow tip.
    ''' </summary>
    Friend Sub DrawAxes(ByVal mygraph)
        Dim myfont As New Font("Arial", 16)
        'Arrows and pens
        Dim myBrush As New SolidBrush(Color.FromArgb(128, 0, 0, 0))
        Dim myArrowPen As New Pen(myBrush, 6.0)
        myArrowPen.EndCap = Drawing2D.LineCap.ArrowAnchor

        Dim Xaxis As Single = Xof(0)
        Dim Yaxis As Single = Yof(0)
        ' X arrow: from Xaxis-20 to Xaxis+80 at constant Yaxis, so it is 100 px long.
        mygraph.DrawLine(myArrowPen, Xaxis - 20, Yaxis, Xaxis + 80, Yaxis)
        mygraph.DrawLine(myArrowPen, Xaxis, Yaxis + 20, Xaxis, Yaxis - 80)
        mygraph.DrawString("X", myfont, Brushes.Black, Xaxis + 100, Yaxis - 10)
        mygraph.DrawString("Y", myfont, Brushes.Black, Xaxis - 10, Yaxis - 110)
        ' The pen, brush and font are created on every call and disposed here so that repeated
        ' repaints do not leak GDI+ handles.
        myArrowPen.Dispose()
        myBrush.Dispose()
        myfont.Dispose()

    End Sub
    Friend Sub DrawElementsDir(ByVal mygraph)
        ' Refreshes the shared element count NE from the connectivity table before it is used as
        ' the loop bound.
        NE = MyDataset.Element_Connectivity.Count
        Dim StartPoint, EndPoint, NormStartPoint, NormEndPoint As PointF
        Dim dX, dY As Single
        'Arrows and pens
        Dim myBrush As New SolidBrush(Color.FromArgb(128, 0, 0, 0))
        Dim myArrowPen As New Pen(myBrush, 7.0)
        myArrowPen.EndCap = Drawing2D.LineCap.ArrowAnchor
        Dim j, k As Integer

        ' For each element, columns 0 and 1 of the connectivity row are 1-based indices into
        ' Extreme_Points, so j-1 and k-1 give the row of the start point and the end point.
        For i = 0 To NE - 1
            j = MyDataset.Element_Connectivity(i)(0)
            k = MyDataset.Element_Connectivity(i)(1)
            StartPoint.X = CSng(MyDataset.Extreme_Points(j - 1)(0))
            StartPoint.Y = CSng(MyDataset.Extreme_Points(j - 1)(1))
            EndPoint.X = CSng(MyDataset.Extreme_Points(k - 1)(0))
            EndPoint.Y = CSng(MyDataset.Extreme_Points(k - 1)(1))
            ' dX and dY are measured in screen pixels, after the transform, so the arrow fractions
            ' below apply to the drawn length.
            dX = (Xof(EndPoint.X) - Xof(StartPoint.X))
            dY = (Yof(EndPoint.Y) - Yof(StartPoint.Y))

            ' The arrow covers the middle 60% of the element, from 20% to 80% of its length. For
            ' example, with dX=100 and dY=0 it runs from start+20 px to start+80 px, and the
            ' arrowhead gives the element direction.
            NormStartPoint.X = CSng(Xof(StartPoint.X) + 0.2 * dX)
            NormStartPoint.Y = CSng(Yof(StartPoint.Y) + 0.2 * dY)
            NormEndPoint.X = CSng(Xof(StartPoint.X) + 0.8 * dX)
            NormEndPoint.Y = CSng(Yof(StartPoint.Y) + 0.8 * dY)
            mygraph.DrawLine(myArrowPen, NormStartPoint, NormEndPoint)
        Next
        myArrowPen.Dispose()
        myBrush.Dispose()

    End Sub
    Friend Sub DrawElementsNormals(ByVal mygraph)
        ' Same element loop as DrawElementsDir, with the same 1-based point lookup.
        NE = MyDataset.Element_Connectivity.Count
        Dim StartPoint, EndPoint, NormStartPoint, NormEndPoint As PointF
        Dim dX, dY As Single
        'Arrows and pens
        Dim myBrush As New SolidBrush(Color.FromArgb(128, 0, 0, 0))
        Dim myArrowPen As New Pen(myBrush, 5.0)
        myArrowPen.EndCap = Drawing2D.LineCap.ArrowAnchor
        Dim j, k As Integer
        Dim PLeftX, PLeftY As Single

        For i = 0 To NE - 1
            j = MyDataset.Element_Connectivity(i)(0)
            k = MyDataset.Element_Connectivity(i)(1)
            StartPoint.X = CSng(MyDataset.Extreme_Points(j - 1)(0))
            StartPoint.Y = CSng(MyDataset.Extreme_Points(j - 1)(1))
            EndPoint.X = CSng(MyDataset.Extreme_Points(k - 1)(0))
            EndPoint.Y = CSng(MyDataset.Extreme_Points(k - 1)(1))
            dX = (Xof(EndPoint.X) - Xof(StartPoint.X))
            dY = (Yof(EndPoint.Y) - Yof(StartPoint.Y))
            ' (-dY/2, dX/2) is the screen vector of the element rotated by 90 degrees and scaled
            ' to half its length. For example, dX=100 and dY=0 give (0, 50).
            PLeftX = dY * (-0.5)
            PLeftY = dX * 0.5
            ' The normal arrow starts at the element midpoint, so with the example above it runs
            ' 50 px from the midpoint.
            NormStartPoint.X = CSng(Xof(StartPoint.X) + 0.5 * dX)
            NormStartPoint.Y = CSng(Yof(StartPoint.Y) + 0.5 * dY)
            NormEndPoint.X = NormStartPoint.X + PLeftX
            NormEndPoint.Y = NormStartPoint.Y + PLeftY
            mygraph.DrawLine(myArrowPen, NormStartPoint, NormEndPoint)
        Next
        myArrowPen.Dispose()
        myBrush.Dispose()

    End Sub

    Friend Sub drawBlueAndRed(ByVal mygraph As Graphics)
        ' Takes the slab design area that is currently selected in the parent window's binding
        ' source. The cast fails at run time if Current holds some other type.
        Dim slab As Results.DesignSlabArea = currAddW.parentW.DesignSlabAreasListBindingSource.Current
        Dim Mp, Mn, MPm, Mnm As Double
        Mp = slab.MMajorP
        ' The negative capacities are negated so that each result is checked against a signed
        ' range [Mn, Mp]. For example, MMajorP=50 and MMajorN=30 accept values from -30 to 50.
        Mn = -1 * slab.MMajorN
        Mpm = slab.MMinorP
        Mnm = -1 * slab.MMinorN
        ' ResultMajor and ResultMinor are row indices into each point's Result table, and LCindex
        ' selects the load case column.
        Dim iri As Integer = slab.ResultMajor
        Dim irim As Integer = slab.ResultMinor
        Dim icase As Integer = slab.LCindex
        For Each ppt As Results.SmartPoint In slab.Contour.Points
            Dim pt As New PointF(ppt.X, ppt.Y)
            Dim ppp As Point = ScPoint(pt)
            Dim isRed As Boolean = False
            Dim isRedm As Boolean = False

            ' A point fails when its major result lies outside its range. The minor result is
            ' tested separately below.
            If ppt.Result(iri, icase) > Mp Or ppt.Result(iri, icase) < Mn Then
                isRed = True
            End If
            If ppt.Result(irim, icase) > Mpm Or ppt.Result(irim, icase) < Mnm Then
                isRedm = True
            End If
            Dim s As Single = 0.2 * scalefactor
            ' The half-diagonal of each diamond is half the contour grid spacing in pixels. For
            ' example, a spacing of 0.5 with scalefactor 40 gives 10 px, so diamonds on
            ' neighbouring grid points meet at their corners.
            Dim spacing As Single = slab.Contour.Spacing * scalefactor / 2
            ' The four points form a diamond (rotated square) centred on the screen position of
            ' the grid point.
            Dim rect(3) As PointF
            Dim up As New PointF(ppp.X, ppp.Y - spacing)
            Dim left As New PointF(ppp.X - spacing, ppp.Y)
            Dim down As New PointF(ppp.X, ppp.Y + spacing)
            Dim right As New PointF(ppp.X + spacing, ppp.Y)
            rect(0) = up
            rect(1) = left
            rect(2) = down
            rect(3) = right
            mygraph.DrawPolygon(Pens.Black, rect)
            ' A point is blue only when both its major and minor checks pass. Otherwise it is red.
            If isRed = False And isRedm = False Then
                mygraph.FillPolygon(Brushes.Blue, rect)
            Else
                mygraph.FillPolygon(Brushes.Red, rect)
            End If
        Next

    End Sub

    Friend Sub DrawPunchCRS(ByVal mygraph)
        Dim myPen As New Pen(Color.Black, 1)
        ' An exception anywhere in this outer Try stops the drawing of all the remaining
        ' assemblies and is discarded. The marker loop after it still runs.
        Try
            For Each punch As Results.PunchingAssembly In PunchAsms
                Dim Punchpath As New Drawing2D.GraphicsPath
                For Each li As GraphicsObjects.Line In punch.InnerCriticalSection.Lines
                    ' A bulge of zero marks a straight segment. Any other value is drawn as a
                    ' circular arc.
                    If li.bulge = 0 Then
                        Punchpath.AddLine(ScPoint(li.StartPointF), ScPoint(li.EndPointF))
                    Else
                        Dim CornerPointF As New PointF
                        ' The corner of the arc's bounding square is the centre offset by -Radius
                        ' in X and +Radius in Y in model coordinates, and ScPoint then moves it to
                        ' the screen.
                        CornerPointF.X = li.ArcCenter.X - li.Radius
                        CornerPointF.Y = li.ArcCenter.Y + li.Radius
                        CornerPointF = CType(ScPoint(CornerPointF), PointF)
                        ' The Size constructor rounds the width to an integer, so Width and Height
                        ' are set again just below to the exact float size.
                        Dim boundRect As New RectangleF(CornerPointF, New Size(CInt(li.Radius * 2 * scalefactor), CInt(li.Radius * 2 * scalefactor)))
                        boundRect.Width = li.Radius * 2 * scalefactor
                        boundRect.Height = li.Radius * 2 * scalefactor
                        Dim Startangle As Single = CSng(li.ArcStartAngle)
                        ' Theta is converted from radians to degrees and negated. For example,
                        ' Theta=π/2 gives a sweep of -90, which GDI+ draws counterclockwise from
                        ' Startangle.
                        Dim SweepAngle As Single = CSng(-li.Theta * 180 / Math.PI)
                        Punchpath.AddArc(boundRect, Startangle, SweepAngle)
                    End If
                Next
                ' The inner critical section is drawn dashed and the outer one solid, both with
                ' the same 1 px pen.
                myPen.DashStyle = Drawing2D.DashStyle.Dash
                mygraph.DrawPath(myPen, Punchpath)
                Punchpath.Dispose()
                ' A failure while drawing the outer section affects only that assembly, and the
                ' loop carries on with the next one.
                Try
                    Dim Outerpath As New Drawing2D.GraphicsPath
                    For Each li As GraphicsObjects.Line In punch.OuterCriticalSection.Lines
                        If li.bulge = 0 Then
                            Outerpath.AddLine(ScPoint(li.StartPointF), ScPoint(li.EndPointF))
                        Else
                            Dim CornerPointF As New PointF
                            CornerPointF.X = li.ArcCenter.X - li.Radius
                            CornerPointF.Y = li.ArcCenter.Y + li.Radius
                            CornerPointF = CType(ScPoint(CornerPointF), PointF)
                            Dim boundRect As New RectangleF(CornerPointF, New Size(CInt(li.Radius * 2 * scalefactor), CInt(li.Radius * 2 * scalefactor)))

                            boundRect.Width = li.Radius * 2 * scalefactor
                            boundRect.Height = li.Radius * 2 * scalefactor
                            Dim Startangle As Single = CSng(li.ArcStartAngle)
                            Dim SweepAngle As Single = CSng(-li.Theta * 180 / Math.PI)
                            Outerpath.AddArc(boundRect, Startangle, SweepAngle)

                        End If

                    Next

                    myPen.DashStyle = Drawing2D.DashStyle.Solid
                    mygraph.DrawPath(myPen, Outerpath)
                    Outerpath.Dispose()
                Catch ee As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
        myPen.Dispose()
        ' Pass/fail markers are drawn only for non-circular assemblies. An exception for one
        ' assembly is ignored and the loop goes on.
        For Each punch In PunchAsms
            If punch.iscircular = False Then
                Try
                    DrawBlueAndRedPunch(mygraphics, punch)
                Catch ex As Exception

                End Try

            End If
        Next
    End Sub
    Friend Sub DrawBlueAndRedPunch(mygraph As Graphics, apasm As Results.PunchingAssembly)
        For Each ppt As Results.SmartPoint In apasm.Contour.Points
            Dim PointF As New PointF(ppt.X, ppt.Y)
            ' Points outside the slab outline are skipped, so no marker is drawn past the slab
            ' edge.
            If isInside(PointF.X, PointF.Y, SlabPolygon) = False Then
                Continue For
            End If
            Dim ppp As Point = ScPoint(PointF)
            ' The design value is the larger absolute value of result rows 6 and 7 for the
            ' assembly's load case, found by its position in the child form's case list.
            Dim MEd As Double = Math.Max(Math.Abs(ppt.Result(6, MultipleFormsAccess.childform.Cases.IndexOf(apasm.LC))), Math.Abs(ppt.Result(7, MultipleFormsAccess.childform.Cases.IndexOf(apasm.LC))))
            ' nUD = 1.5·MEd / D. For example, MEd=20 and D=0.25 give nUD=120.
            Dim nUD As Double = MEd * 3 / (2 * apasm.D)
            Dim s As Single = 0.2 * scalefactor
            ' The marker size is one tenth of the half contour spacing used in drawBlueAndRed,
            ' because the factor 0.1 is applied.
            Dim spacing As Single = apasm.Contour.Spacing * 0.1 * scalefactor / 2
            Dim rect(3) As PointF
            Dim up As New PointF(ppp.X, ppp.Y - spacing)
            Dim left As New PointF(ppp.X - spacing, ppp.Y)
            Dim down As New PointF(ppp.X, ppp.Y + spacing)
            Dim right As New PointF(ppp.X + spacing, ppp.Y)
            rect(0) = up
            rect(1) = left
            rect(2) = down
            rect(3) = right
            mygraph.DrawPolygon(Pens.Black, rect)
            ' The filled square of side 2·spacing is drawn over the diamond's bounding box. It is
            ' blue when nUD is below Qallowable and red otherwise, including when the two are
            ' equal.
            If nUD < apasm.Qallowable Then
                mygraph.DrawRectangle(Pens.Black, ppp.X - spacing, ppp.Y - spacing, spacing * 2, spacing * 2)
                mygraph.FillRectangle(Brushes.Blue, ppp.X - spacing, ppp.Y - spacing, spacing * 2, spacing * 2)
            Else
                mygraph.DrawRectangle(Pens.Black, ppp.X - spacing, ppp.Y - spacing, spacing * 2, spacing * 2)
                mygraph.FillRectangle(Brushes.Red, ppp.X - spacing, ppp.Y - spacing, spacing * 2, spacing * 2)
            End If
        Next

    End Sub
    Friend Sub DrawContoursPunch(ByVal mygraph As Graphics, apasm As Results.PunchingAssembly)
        ' IndexOf returns -1 when CurrentCase is not in Cases, and that value is then passed to
        ' Calculate.
        Dim icase As Integer = Cases.IndexOf(CurrentCase)
        Dim ct As Results.Contour = apasm.Contour

        ' A disabled contour draws nothing, and it leaves before the device context is taken.
        If ct.Enabled = False Then Exit Sub
        For Each li As GraphicsObjects.Line In ct.MainPolygon.Lines

            mygraph.DrawLine(Pens.Black, ScPoint(li.StartPointF), ScPoint(li.EndPointF))
        Next
        ' Contours are calculated only once, on the first draw after the contour is solved. The
        ' ContoursCalcuated flag keeps repaints from repeating the work.
        If ct.Status = Results.SolStatus.Solved Then
            If ct.ContoursCalcuated = False Then
                ct.Calculate(icase, Cases)
            End If
        End If

        Dim contourPoints(2) As Point
        Dim OuterRgn As Integer
        ' From here until ReleaseHdc, drawing goes through GDI on the raw device context. The
        ' Graphics object must not be used for drawing in that span.
        Dim myWindowHandle = mygraph.gethdc
        ' Each polygon is built from the start point of every line, so the polyline is taken as
        ' closed.
        Dim Allpoints(ct.MainPolygon.Lines.Count - 1) As Point
        For i = 0 To ct.MainPolygon.Lines.Count - 1
            Allpoints(i) = ScPoint(ct.MainPolygon.Lines(i).StartPointF)
        Next
        ' Each polygon is built from the start point of every line, so the polyline is taken as
        ' closed.
        OuterRgn = GraphicsObjects.oldGDI.CreatePolygonRgn(Allpoints, Allpoints.Length, GraphicsObjects.oldGDI.ALTERNATE)
        For Each po As GraphicsObjects.Polyline In ct.Openings
            Dim pointsOp(po.Lines.Count - 1) As Point
            For i = 0 To po.Lines.Count - 1
                pointsOp(i) = ScPoint(po.Lines(i).StartPointF)
            Next
            ' RGN_XOR cuts each opening out of the contour area when it lies inside the main
            ' polygon.
            Dim OpRgn As Integer = GraphicsObjects.oldGDI.CreatePolygonRgn(pointsOp, pointsOp.Length, GraphicsObjects.oldGDI.ALTERNATE)
            GraphicsObjects.oldGDI.CombineRgn(OuterRgn, OuterRgn, OpRgn, GraphicsObjects.oldGDI.RGN_XOR)
            GraphicsObjects.oldGDI.DeleteObject(OpRgn)
        Next

        Dim BoundPoints(SlabPolygon.Lines.Count - 1) As Point
        For i = 0 To SlabPolygon.Lines.Count - 1
            BoundPoints(i) = ScPoint(SlabPolygon.Lines(i).StartPointF)
        Next
        ' RGN_AND trims the contour area to the slab outline so bands never spill past the slab
        ' edge.
        Dim BoundRgn As Integer = GraphicsObjects.oldGDI.CreatePolygonRgn(BoundPoints, BoundPoints.Length, GraphicsObjects.oldGDI.ALTERNATE)
        GraphicsObjects.oldGDI.CombineRgn(OuterRgn, OuterRgn, BoundRgn, GraphicsObjects.oldGDI.CombineRgnStyles.RGN_AND)
        GraphicsObjects.oldGDI.DeleteObject(BoundRgn)
        ' With NULL_PEN the band triangles are filled with no outline and adjacent ones show no
        ' seams.
        GraphicsObjects.oldGDI.SelectObject(myWindowHandle, GraphicsObjects.oldGDI.GetStockObject(GraphicsObjects.oldGDI.NULL_PEN))
        ' DC_BRUSH is what makes SetDCBrushColor below change the fill colour of each band.
        GraphicsObjects.oldGDI.SelectObject(myWindowHandle, GraphicsObjects.oldGDI.GetStockObject(GraphicsObjects.oldGDI.DC_BRUSH))
        ' SelectClipRgn copies the region into the context, so every band fill below is limited to
        ' the contour area minus the openings, within the slab.
        GraphicsObjects.oldGDI.SelectClipRgn(CInt(myWindowHandle), OuterRgn)
        For Each band As Results.ContourBand In ct.Bands
            ' Each band is sent as one PolyPolygon call of triangles. For example, 2 triangles
            ' give 6 points and the count array {3, 3}.
            Dim stripBoundaryPoints(band.Tris.Count * 3 - 1) As Point
            Dim stripboundaryNumbers(band.Tris.Count - 1) As Integer
            ' VB's RGB packs R + 256·G + 65536·B, which is the COLORREF layout that
            ' SetDCBrushColor expects.
            GraphicsObjects.oldGDI.SetDCBrushColor(myWindowHandle, RGB(band.Color.R, band.Color.G, band.Color.B))
            For j = 0 To band.Tris.Count - 1
                stripBoundaryPoints(3 * j) = ScPoint(band.Tris(j).Points(0).Center)
                stripBoundaryPoints(3 * j + 1) = ScPoint(band.Tris(j).Points(1).Center)
                stripBoundaryPoints(3 * j + 2) = ScPoint(band.Tris(j).Points(2).Center)
                stripboundaryNumbers(j) = 3
            Next
            GraphicsObjects.oldGDI.PolyPolygon(CInt(myWindowHandle), stripBoundaryPoints, stripboundaryNumbers, band.Tris.Count)
        Next
        ' The clip was copied into the context, so the region handle can be freed here. ReleaseHdc
        ' must follow before GDI+ draws on this Graphics again.
        GraphicsObjects.oldGDI.DeleteObject(OuterRgn)
        mygraph.ReleaseHdc()
    End Sub
    Friend Sub Drawelements(ByVal mygraph)
        ' Each element is drawn as a curve through three points: its two end points from
        ' Extreme_Points and its middle node from column 1 of Elements_Nodes, all 1-based.
        NE = MyDataset.Element_Connectivity.Count
        Dim xm, xu, xl As Single
        Dim ym, yu, yl As Single
        Dim j, k, l As Integer
        For i = 0 To NE - 1
            j = MyDataset.Element_Connectivity(i)(0)
            k = MyDataset.Element_Connectivity(i)(1)

            l = MyDataset.Elements_Nodes(i)(1)
            xm = Xof(MyDataset.Extreme_Points(j - 1)(0))
            ym = Yof(MyDataset.Extreme_Points(j - 1)(1))

            xu = Xof(MyDataset.Extreme_Points(k - 1)(0))
            yu = Yof(MyDataset.Extreme_Points(k - 1)(1))

            xl = Xof(MyDataset.Nodes(l - 1)(0))
            yl = Yof(MyDataset.Nodes(l - 1)(1))


            Dim curve(2) As PointF
            curve(0) = (New PointF(xm, ym))
            curve(1) = (New PointF(xl, yl))
            curve(2) = (New PointF(xu, yu))

            ' DrawCurve fits a cardinal spline through start, middle and end, so the element bends
            ' to pass exactly through its middle node.
            mygraph.DrawCurve(ElementsPen, curve)
        Next

    End Sub

#End Region


End Class
