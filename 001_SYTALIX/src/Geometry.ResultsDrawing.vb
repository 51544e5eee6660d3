' Draws result overlays onto a form's Graphics during a paint pass: beam-strip envelope diagrams,
' path diagrams, filled contour bands with their legends, and plain node markers. Every routine
' maps model coordinates to pixels through Xof, Yof or ScPoint, so it relies on the view transform
' current at the time of the call. Beam envelopes read per-element end results for each factored
' load case of the current envelope and draw the governing minimum and maximum as offsets
' perpendicular to each element. Contour bands are filled with raw GDI calls on the Graphics'
' device context, clipped to the contour outline minus its openings and intersected with the slab
' outline. DrawLegend reads the same contour objects, only once their contours are calculated.
Imports System.Math
Imports SYTALIX.GraphicsObjects
Imports SYTALIX.Results

Partial Public Class Geometry
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Draws node dots and numbers, then, for each DesignBeam flagged ShowResult, keeps only the
    ''' elements lying along the strip from StratBreak to EndBreak. For each kept element it draws
    ''' its line, number, direction arrow and the envelope ordinates at both ends, for whichever of
    ''' these the plot's Show flags enable.
    ''' </summary>
    Friend Sub DrawBeamsResultsEnvelope(ByVal mygraph As System.Drawing.Graphics)
        Dim outnode As Pointd
        For Each outnode In Me.myBeamsPlot.Nodes
            If Me.myBeamsPlot.Show_Nodes Then
                For j = 0 To N - 1
                    Dim x As Single = Xof(outnode.x)
                    Dim y As Single = Yof(outnode.y)
                    mygraph.FillEllipse(NodesBrush, x - 3, y - 3, 6, 6)

                Next
            End If
            If Me.myBeamsPlot.Show_NodesNos Then
                Dim x As Single = Xof(outnode.x)
                Dim y As Single = Yof(outnode.y)
                ' The label is the node's one-based position in Nodes, found by a linear IndexOf
                ' search, and VB converts the integer to text for DrawString.
                mygraph.DrawString(Me.myBeamsPlot.Nodes.IndexOf(outnode) + 1, Me.myFont, NodesBrush, x, y)
            End If
        Next

        Dim Ncols As Integer = 0
        For Each Column In childform.MyDataset.Columns
            If Column.Ibeta >= 0 Then
                Ncols = Ncols + 1
            End If
        Next




        Dim DesBeam As DesignBeam
        For Each DesBeam In SmartBeams

            If DesBeam.ShowResult Then
                For Each inElement As Element In Me.myBeamsPlot.Elements
                    ' Starts False; only the collinearity test below can set it True, and the two
                    ' end-node tests after it can only clear it.
                    Dim includeElement As Boolean = False
                    'Must determine if linear interpolation
                    Dim elmidx As Double = (inElement.FromNode.x + inElement.ToNode.x) / 2
                    Dim elmidy As Double = (inElement.FromNode.y + inElement.ToNode.y) / 2
                    ' Both midpoint offsets from the start break must be no larger than the
                    ' strip's extent on that axis. For a strip from (0,0) to (10,0) this allows x
                    ' offsets up to 10 but requires the y offset to be exactly 0.
                    If Math.Abs(elmidx - DesBeam.StratBreak.BreakPtX) <= Math.Abs(DesBeam.EndBreak.BreakPtX - DesBeam.StratBreak.BreakPtX) And _
                        Math.Abs(elmidy - DesBeam.StratBreak.BreakPtY) <= Math.Abs(DesBeam.EndBreak.BreakPtY - DesBeam.StratBreak.BreakPtY) Then
                        ' Cross-product test: equal products mean the element midpoint lies on the
                        ' line through both breaks. For breaks (0,0) and (10,5) with midpoint
                        ' (4,2), mz = 5*4 = 20 and mx = 2*10 = 20, so the element is included; the
                        ' tolerance is an absolute 0.001.
                        Dim mz As Double = (DesBeam.EndBreak.BreakPtY - DesBeam.StratBreak.BreakPtY) * (elmidx - DesBeam.StratBreak.BreakPtX)
                        Dim mx As Double = (elmidy - DesBeam.StratBreak.BreakPtY) * (DesBeam.EndBreak.BreakPtX - DesBeam.StratBreak.BreakPtX)
                        If Math.Abs(mz - mx) < 0.001 Or mz = mx Then
                            includeElement = True
                        End If
                    End If
                    'End Linear Interpoation member code; this routine ensure that members that are perpendicular to the strip to 
                    'not included as part of fdths strip.
                    If (-Math.Abs(inElement.FromNode.x - DesBeam.StratBreak.BreakPtX) + Math.Abs(DesBeam.EndBreak.BreakPtX - DesBeam.StratBreak.BreakPtX)) > (-0.01 * DesBeam.Length) And _
                    (-Math.Abs(inElement.FromNode.y - DesBeam.StratBreak.BreakPtY) + Math.Abs(DesBeam.EndBreak.BreakPtY - DesBeam.StratBreak.BreakPtY)) > (-0.01 * DesBeam.Length) Then
                    Else
                        ' The FromNode must also fall within the strip extent on both axes, with
                        ' slack of 1% of the beam length. With Length 10 and an x extent of 10, an
                        ' offset of 10.05 gives -0.05 > -0.1 and passes, while 10.2 gives -0.2 and
                        ' clears the flag.
                        includeElement = False
                    End If
                    If (-Math.Abs(inElement.ToNode.x - DesBeam.StratBreak.BreakPtX) + Math.Abs(DesBeam.EndBreak.BreakPtX - DesBeam.StratBreak.BreakPtX)) > (-0.01 * DesBeam.Length) And _
                    (-Math.Abs(inElement.ToNode.y - DesBeam.StratBreak.BreakPtY) + Math.Abs(DesBeam.EndBreak.BreakPtY - DesBeam.StratBreak.BreakPtY)) > (-0.01 * DesBeam.Length) Then
                    Else
                        ' Same extent check for the ToNode, so an element is kept only if both
                        ' ends and its midpoint lie along the strip.
                        includeElement = False
                    End If



                    If includeElement Then


                        ' Coordinates are converted to screen pixels before drawing, as in every
                        ' drawing call here.
                        If Me.myBeamsPlot.Show_Elements Then
                            Dim x As Single = Xof(inElement.FromNode.x)
                            Dim y As Single = Yof(inElement.FromNode.y)
                            Dim x2 As Single = Xof(inElement.ToNode.x)
                            Dim y2 As Single = Yof(inElement.ToNode.y)
                            mygraph.DrawLine(ElementsPen, x, y, x2, y2)
                        End If
                        If Me.myBeamsPlot.Show_ElementsNos Then
                            Dim x As Single = Xof(inElement.FromNode.x)
                            Dim y As Single = Yof(inElement.FromNode.y)
                            Dim x2 As Single = Xof(inElement.ToNode.x)
                            Dim y2 As Single = Yof(inElement.ToNode.y)
                            ' The element number is placed at the screen midpoint of the element.
                            mygraph.DrawString(Me.myBeamsPlot.Elements.IndexOf(inElement) + 1, Me.myFont, ElementsPen.Brush, (x + x2) / 2, (y + y2) / 2)
                        End If
                        'Show Direciton
                        If Me.myBeamsPlot.Show_Directions Then
                            Dim directionFont As New Font("Arial", 16)
                            Dim DirectionBrush As New SolidBrush(Color.FromArgb(128, 0, 0, 0))
                            ' Semi-transparent (alpha 128) black pen, 7 pixels wide, with an arrow
                            ' end cap, so the arrow points from FromNode toward ToNode.
                            Dim directionPen As New Pen(DirectionBrush, 7)
                            directionPen.EndCap = Drawing2D.LineCap.ArrowAnchor
                            Dim p1 As New PointF
                            Dim p2 As New PointF
                            p1.X = inElement.FromNode.x
                            p1.Y = inElement.FromNode.y
                            p2.X = inElement.ToNode.x
                            p2.Y = inElement.ToNode.y
                            ' The difference is taken in screen space, so the arrow follows the
                            ' drawn orientation even if Yof flips the vertical axis.
                            Dim dx As Single = Xof(p2.X) - Xof(p1.X)
                            Dim dy As Single = Yof(p2.Y) - Yof(p1.Y)
                            Dim p3 As New PointF
                            Dim p4 As New PointF

                            ' The arrow covers the middle 60% of the element, from 20% to 80% of
                            ' its length, leaving the end node dots uncovered.
                            p3.X = Xof(p1.X) + 0.2 * dx
                            p3.Y = Yof(p1.Y) + 0.2 * dy
                            p4.X = Xof(p1.X) + 0.8 * dx
                            p4.Y = Yof(p1.Y) + 0.8 * dy
                            mygraph.DrawLine(directionPen, p3, p4)
                            ' These GDI objects are created once per element, so they are released
                            ' right after use.
                            directionPen.Dispose()
                            DirectionBrush.Dispose()
                            directionFont.Dispose()
                        End If
                        'End show direction
                        'Now show results
                        If Me.myBeamsPlot.Show_Result Then
                            ' idx selects the result component. ordmax is the plot's scale value
                            ' for that component in the current case, and pixfactr maps it to
                            ' maxordpixels: with maxordpixels 50 and ordmax 200, pixfactr is 0.25,
                            ' so a result of 80 draws 20 pixels.
                            Dim idx As Integer = Me.myBeamsPlot.result
                            Dim ordmax As Single = Me.myBeamsPlot.Value(idx, Cases.IndexOf(Me.CurrentCase))
                            ' A zero scale value ends the whole method here, so nothing further is
                            ' drawn for any element or beam, and the division below never sees
                            ' zero.
                            If ordmax = 0 Then Exit Sub
                            Dim pixfactr As Single = Me.myBeamsPlot.maxordpixels / ordmax
                            ' The element angle gives the unit direction (cos, sin). Offsets below
                            ' use (-sin, cos), the direction turned 90 degrees, so ordinates stand
                            ' normal to the element; for angle 0 the offset is purely vertical.
                            Dim inLines As New Line(inElement.FromNode, inElement.ToNode, 0)
                            Dim cosa As Single = Cos(inLines.Angle) 'uv.X
                            Dim sina As Single = Sin(inLines.Angle) 'uv.Y
                            ' The sentinels make the first load case replace both extremes. buffer
                            ' and buffer1 hold the case index and factor of the minimum; buffer2
                            ' and buffer12 hold those of the maximum. With no load cases they stay
                            ' 0, so every ordinate comes out as zero length.
                            Dim MinVal As Double = 1.0E+18
                            Dim buffer As Integer
                            Dim buffer1 As Double = 0
                            Dim MaxVal As Double = -(1.0E+18)
                            Dim buffer2 As Integer
                            Dim buffer12 As Double = 0
                            For Each lcase As factoredcase In childform.currentEnvelope.Loadcases
                                Dim val As Double = 0
                                ' The default indexer gives the result at FromNode and ToResult
                                ' the one at ToNode. The end with the larger magnitude represents
                                ' the element, keeping its sign: from -30 and to 20 gives -30,
                                ' which with factor 1.5 becomes -45.
                                If Math.Abs(inElement(idx, Cases.IndexOf(lcase.Lcase))) > Math.Abs(inElement.ToResult(idx, Cases.IndexOf(lcase.Lcase))) Then
                                    val = inElement(idx, Cases.IndexOf(lcase.Lcase))
                                Else
                                    val = inElement.ToResult(idx, Cases.IndexOf(lcase.Lcase))
                                End If

                                ' Strict comparisons mean that when cases tie, the earlier one in
                                ' the envelope stays governing.
                                If val * lcase.factor < MinVal Then
                                    MinVal = val * lcase.factor
                                    buffer = Cases.IndexOf(lcase.Lcase)
                                    buffer1 = lcase.factor
                                End If

                                If val * lcase.factor > MaxVal Then
                                    MaxVal = val * lcase.factor
                                    buffer2 = Cases.IndexOf(lcase.Lcase)
                                    buffer12 = lcase.factor
                                End If
                            Next
                            ' Minimum curve: both end ordinates come from the case governing the
                            ' minimum, times its factor. Assigning to an Integer rounds to the
                            ' nearest pixel, so 0.25 * -45 = -11.25 gives -11.
                            Dim valeursing As Single = (inElement(idx, buffer) * buffer1)
                            Dim finval As Integer = pixfactr * valeursing

                            Dim xr As Integer = -(finval * sina)
                            Dim yr As Integer = finval * cosa
                            Dim xinit As Single = Xof(inElement.FromNode.X)
                            Dim xfin As Single = xinit + xr
                            Dim yinit As Single = Yof(inElement.FromNode.Y)
                            Dim yfin As Single = yinit + yr
                            ' A stem from the node to the ordinate tip, plus a 4-pixel blue square
                            ' centred on the tip.
                            mygraph.DrawLine(Pens.Black, xinit, yinit, xfin, yfin)
                            mygraph.DrawRectangle(Pens.Blue, xfin - 2, yfin - 2, 4, 4)

                            Dim valeursing2 As Single = (inElement.ToResult(idx, buffer) * buffer1)
                            finval = pixfactr * valeursing2

                            xr = -(finval * sina)
                            yr = finval * cosa
                            xinit = Xof(inElement.ToNode.X)
                            Dim xfin2 As Single = xinit + xr
                            yinit = Yof(inElement.ToNode.Y)
                            Dim yfin2 As Single = yinit + yr


                            mygraph.DrawLine(Pens.Black, xinit, yinit, xfin2, yfin2)
                            mygraph.DrawRectangle(Pens.Blue, xfin2 - 2, yfin2 - 2, 4, 4)

                            ' Joining the two tips closes the diagram into a trapezoid over the
                            ' element.
                            mygraph.DrawLine(Pens.Black, xfin, yfin, xfin2, yfin2)

                            ' The polygon runs min-start, min-end, max-end, max-start, so its
                            ' edges do not cross. The opaque gray fill covers the minimum stems
                            ' drawn above, and the black outline redraws its edges; the maximum
                            ' curve is drawn afterwards, on top.
                            If childform.ShadeEnvelopeBool Then
                                Dim shade(3) As PointF

                                xinit = Xof(inElement.FromNode.X)
                                yinit = Yof(inElement.FromNode.Y)
                                ' Same ordinate as the minimum curve at FromNode, recomputed
                                ' because finval was overwritten at the ToNode.
                                finval = pixfactr * inElement(idx, buffer) * buffer1

                                xr = -(finval * sina)
                                yr = finval * cosa
                                shade(0).X = xinit + xr
                                shade(0).Y = yinit + yr
                                finval = pixfactr * inElement(idx, buffer2) * buffer12

                                xr = -(finval * sina)
                                yr = finval * cosa
                                shade(3).X = xinit + xr
                                shade(3).Y = yinit + yr


                                xinit = Xof(inElement.ToNode.X)
                                yinit = Yof(inElement.ToNode.Y)
                                finval = pixfactr * inElement.ToResult(idx, buffer) * buffer1

                                xr = -(finval * sina)
                                yr = finval * cosa
                                shade(1).X = xinit + xr
                                shade(1).Y = yinit + yr
                                finval = pixfactr * inElement.ToResult(idx, buffer2) * buffer12

                                xr = -(finval * sina)
                                yr = finval * cosa
                                shade(2).X = xinit + xr
                                shade(2).Y = yinit + yr

                                mygraph.FillPolygon(Brushes.Gray, shade)
                                mygraph.DrawPolygon(Pens.Black, shade)

                            End If

                            If Me.myBeamsPlot.Show_ResultValue Then
                                ' Labels sit at 20% and 80% along the segment between tips, so
                                ' each value appears near its own end. g3 formatting keeps three
                                ' significant digits.
                                mygraph.DrawString(String.Format("{0:g3}", valeursing), Me.myFont, ElementsPen.Brush, 0.8 * xfin + 0.2 * xfin2, 0.8 * yfin + 0.2 * yfin2)
                                mygraph.DrawString(String.Format("{0:g3}", valeursing2), Me.myFont, ElementsPen.Brush, 0.2 * xfin + 0.8 * xfin2, 0.2 * yfin + 0.8 * yfin2)
                            End If


                            'MoM
                            valeursing = (inElement(idx, buffer2) * buffer12)
                            ' Maximum curve: the same drawing as the minimum, using the index and
                            ' factor of the maximum-governing case. Reusing xfin, yfin, xfin2 and
                            ' yfin2 places the labels below on these tips.
                            finval = pixfactr * valeursing

                            xr = -(finval * sina)
                            yr = finval * cosa
                            xinit = Xof(inElement.FromNode.X)
                            xfin = xinit + xr
                            yinit = Yof(inElement.FromNode.Y)
                            yfin = yinit + yr
                            mygraph.DrawLine(Pens.Black, xinit, yinit, xfin, yfin)
                            mygraph.DrawRectangle(Pens.Blue, xfin - 2, yfin - 2, 4, 4)

                            valeursing2 = (inElement.ToResult(idx, buffer2) * buffer12)
                            finval = pixfactr * valeursing2

                            xr = -(finval * sina)
                            yr = finval * cosa
                            xinit = Xof(inElement.ToNode.X)
                            xfin2 = xinit + xr
                            yinit = Yof(inElement.ToNode.Y)
                            yfin2 = yinit + yr


                            mygraph.DrawLine(Pens.Black, xinit, yinit, xfin2, yfin2)
                            mygraph.DrawRectangle(Pens.Blue, xfin2 - 2, yfin2 - 2, 4, 4)

                            mygraph.DrawLine(Pens.Black, xfin, yfin, xfin2, yfin2)
                            If Me.myBeamsPlot.Show_ResultValue Then
                                mygraph.DrawString(String.Format("{0:g3}", valeursing), Me.myFont, ElementsPen.Brush, 0.8 * xfin + 0.2 * xfin2, 0.8 * yfin + 0.2 * yfin2)
                                mygraph.DrawString(String.Format("{0:g3}", valeursing2), Me.myFont, ElementsPen.Brush, 0.2 * xfin + 0.8 * xfin2, 0.2 * yfin + 0.8 * yfin2)
                            End If

                        End If
                    End If
                Next
            Else

            End If
        Next
    End Sub

    ''' <summary>
    ''' For each path i flagged by GuideArray(3, i) = 1, walks the points GuideArray(1, i) to
    ''' GuideArray(2, i) in AllDataArray, whose rows 1 and 2 are coordinates and row 3 the value. It
    ''' draws segments, point dots, perpendicular ordinates and the line joining their tips, and
    ''' labels the value at point GuideArray(4, i).
    ''' </summary>
    Friend Sub DrawPaths(mygraph As System.Drawing.Graphics)
        For i = 0 To totalPathsNo - 1
            If GuideArray(3, i) = 1 Then
                Dim firstn As Integer = GuideArray(1, i)
                Dim endn As Integer = GuideArray(2, i)

                Dim X_init As Single, Y_init As Single
                Dim X_fin As Single, Y_fin As Single
                Dim X_f1 As Single, Y_f1 As Single
                Dim X_ref As Single, Yfref As Single
                Dim X_f2 As Single, Y_f2 As Single
                Dim X_f3 As Single, Y_f3 As Single
                For p = firstn To endn
                    ' At the first point the previous point is the point itself, so the first
                    ' segment has zero length.
                    If p = firstn Then
                        X_init = Xof(AllDataArray(1, firstn))
                        Y_init = Yof(AllDataArray(2, firstn))
                    Else
                        X_init = Xof(AllDataArray(1, p - 1))
                        Y_init = Yof(AllDataArray(2, p - 1))
                    End If
                    X_fin = Xof(AllDataArray(1, p))
                    Y_fin = Yof(AllDataArray(2, p))

                    ' At the last point the next point is the point itself. The direction below is
                    ' taken from the previous to the next point, so interior ordinates are normal
                    ' to the chord spanning both neighbours.
                    If p = endn Then
                        X_f1 = Xof(AllDataArray(1, endn))
                        Y_f1 = Yof(AllDataArray(2, endn))
                    Else
                        X_f1 = Xof(AllDataArray(1, p + 1))
                        Y_f1 = Yof(AllDataArray(2, p + 1))
                    End If
                    mygraph.FillEllipse(NodesBrush, X_fin - 3, Y_fin - 3, 6, 6)

                    Dim val1 As Single = AllDataArray(3, p)

                    mygraph.DrawLine(ElementsPen, X_init, Y_init, X_fin, Y_fin)
                    Dim val0 As Single = ValArray(1, i)
                    ' Computed in screen pixels: a neighbour chord from (0,0) to (6,8) gives lg
                    ' 10, cosa 0.6 and sina 0.8.
                    Dim lg As Single = Sqrt((X_f1 - X_init) ^ 2 + (Y_f1 - Y_init) ^ 2)
                    Dim cosa As Single = (X_f1 - X_init) / lg
                    Dim sina As Single = (Y_f1 - Y_init) / lg
                    ' The ratio ValArray(3, i) / ValArray(1, i) scales values to pixels: with 40
                    ' and 200, a value of 100 gives a 20-pixel ordinate.
                    Dim Fact As Single = ValArray(3, i) / val0
                    Dim valb As Single = Fact * val1

                    Dim dx As Single = -valb * sina 'uv.X
                    Dim dy As Single = valb * cosa 'uv.Y

                    X_f2 = X_fin + dx
                    Y_f2 = Y_fin + dy
                    ' Records the tip at the designated point so the label at the end of the path
                    ' is placed there.
                    If p = GuideArray(4, i) Then
                        X_ref = X_f2
                        Yfref = Y_f2
                    End If
                    mygraph.DrawLine(Pens.Black, X_fin, Y_fin, X_f2, Y_f2)
                    mygraph.DrawRectangle(Pens.Blue, X_f2 - 2, Y_f2 - 2, 4, 4)
                    ' X_f3 and Y_f3 hold the previous tip; at the first point there is no earlier
                    ' tip on this path to join.
                    If p > firstn Then
                        mygraph.DrawLine(Pens.Black, X_f3, Y_f3, X_f2, Y_f2)
                    End If
                    X_f3 = X_f2
                    Y_f3 = Y_f2

                Next
                ' The label shows the raw value from AllDataArray, not the scaled pixel length,
                ' with three significant digits.
                mygraph.DrawString(String.Format("{0:g3}", AllDataArray(3, GuideArray(4, i))), myFont, ElementsPen.Brush, X_ref, Yfref)

            End If
        Next
    End Sub

    ''' <summary>
    ''' Each enabled contour has its outline drawn with GDI+ and, if solved but not yet calculated,
    ''' its bands computed for the current case. It then has its band triangles filled through GDI,
    ''' clipped to the outline minus openings and intersected with the slab outline.
    ''' </summary>
    Friend Sub DrawContours(mygraph As System.Drawing.Graphics)

        Dim idx As Integer = Cases.IndexOf(CurrentCase)

        For Each plotContour As Contour In SmartContours
            If plotContour.Enabled Then
                For Each edgeLine As Line In plotContour.MainPolygon.Lines
                    mygraph.DrawLine(Pens.Black, ScPoint(edgeLine.StartPointF), ScPoint(edgeLine.EndPointF))
                Next
                ' Calculation runs once per contour; later paints reuse the bands until
                ' ContoursCalcuated is reset.
                If plotContour.Status = SolStatus.Solved Then If Not plotContour.ContoursCalcuated Then plotContour.Calculate(idx, Cases)
                Dim p(2) As Point
                ' While the HDC is held, GDI+ drawing calls on mygraph fail, so everything up to
                ' ReleaseHdc works on the device context only.
                Dim dc As IntPtr = mygraph.GetHdc
                ' Each vertex is the start point of one edge line; a polygon region closes itself,
                ' so the end points are not repeated.
                Dim mainpoints(plotContour.MainPolygon.Lines.Count - 1) As Point
                For i = 0 To plotContour.MainPolygon.Lines.Count - 1
                    mainpoints(i) = ScPoint(plotContour.MainPolygon.Lines(i).StartPointF)
                Next
                ' ALTERNATE is the even-odd fill rule for the polygon region.
                Dim rgn1 As Integer = oldGDI.CreatePolygonRgn(mainpoints, mainpoints.Length, oldGDI.ALTERNATE)
                For Each opening As Polyline In plotContour.Openings
                    Dim OpeningPoints(opening.Lines.Count - 1) As Point
                    For i = 0 To opening.Lines.Count - 1
                        OpeningPoints(i) = ScPoint(opening.Lines(i).StartPointF)
                    Next
                    Dim rgn As Integer = oldGDI.CreatePolygonRgn(OpeningPoints, OpeningPoints.Length, oldGDI.ALTERNATE)
                    ' RGN_DIFF cuts each opening out of rgn1. The result is stored in rgn1, so the
                    ' opening's own handle can be deleted immediately.
                    oldGDI.CombineRgn(rgn1, rgn1, rgn, oldGDI.CombineRgnStyles.RGN_DIFF)
                    oldGDI.DeleteObject(rgn)
                Next

                Dim slabpoints(SlabPolygon.Lines.Count - 1) As Point
                For i = 0 To SlabPolygon.Lines.Count - 1
                    slabpoints(i) = ScPoint(SlabPolygon.Lines(i).StartPointF)
                Next
                Dim rgnSlab As Integer = oldGDI.CreatePolygonRgn(slabpoints, slabpoints.Length, oldGDI.ALTERNATE)
                ' RGN_AND keeps only the part inside the slab outline, so bands never spill past
                ' the slab.
                oldGDI.CombineRgn(rgn1, rgn1, rgnSlab, oldGDI.CombineRgnStyles.RGN_AND)
                oldGDI.DeleteObject(rgnSlab)
                ' The null pen suppresses triangle outlines. The stock DC brush lets
                ' SetDCBrushColor change the fill per band without creating brush objects.
                oldGDI.SelectObject(dc, oldGDI.GetStockObject(oldGDI.NULL_PEN))
                oldGDI.SelectObject(dc, oldGDI.GetStockObject(oldGDI.DC_BRUSH))
                ' The DC takes a copy of the region, which is why rgn1 can be deleted once the
                ' bands are drawn.
                oldGDI.SelectClipRgn(dc, rgn1)
                For Each Band As ContourBand In plotContour.Bands
                    ' Triangles are flattened into one point array with a vertex count of 3 each,
                    ' so PolyPolygon fills a whole band in one call: two triangles give six points
                    ' and counts {3, 3}.
                    Dim pts(Band.Tris.Count * 3 - 1) As Point
                    Dim pc(Band.Tris.Count - 1) As Integer
                    ' VB's RGB packs the colour with red in the low byte, the order GDI colour
                    ' values use.
                    oldGDI.SetDCBrushColor(dc, RGB(Band.Color.R, Band.Color.G, Band.Color.B))
                    For i = 0 To Band.Tris.Count - 1
                        pts(3 * i) = ScPoint(Band.Tris(i).Points(0).Center)
                        pts(3 * i + 1) = ScPoint(Band.Tris(i).Points(1).Center)
                        pts(3 * i + 2) = ScPoint(Band.Tris(i).Points(2).Center)
                        pc(i) = 3
                    Next
                    oldGDI.PolyPolygon(dc, pts, pc, Band.Tris.Count)
                Next
                mygraph.ReleaseHdc()
                oldGDI.DeleteObject(rgn1)

            End If
        Next
    End Sub

    ''' <summary>
    ''' Legend boxes are drawn for each enabled, calculated contour at the top right and for the
    ''' column plot at the top left. Each box holds band swatches stacked from y = 20, contour-line
    ''' strokes with values, and the plotted variable's name near the bottom. The pen and brush are
    ''' shared and recoloured per entry.
    ''' </summary>
    Friend Sub DrawLegend(mygraph As System.Drawing.Graphics)
        Dim gridpen As New Pen(Color.Black, 2)
        Dim gridbrush As New SolidBrush(Color.White)

        For Each plotContour As Contour In SmartContours
            If plotContour.Enabled And plotContour.ContoursCalcuated Then
                Dim x1, y1, x2 As Integer
                ' Height grows 20 pixels per band plus 40 for margins and the variable name; every
                ' contour uses the same position, so several enabled contours draw over each
                ' other.
                Dim rect As Rectangle = New Rectangle(Panel1.Width - 130, 10, 120, plotContour.Bands.Count * 20 + 40)
                mygraph.DrawString(plotContour.CurrentVariable.ToString, myFont, Brushes.Black, Panel1.Width - 110, plotContour.Bands.Count * 20 + 25)
                mygraph.DrawRectangle(gridpen, rect)
                gridbrush.Color = Color.FromArgb(128, 255, 255, 255)
                ' The fill is half-transparent white, drawn over the border, so the plot stays
                ' faintly visible behind the legend.
                mygraph.FillRectangle(gridbrush, rect)
                For i = 0 To plotContour.Bands.Count - 1
                    Dim band As ContourBand = plotContour.Bands(i)
                    gridbrush.Color = plotContour.GetBandColor(band.Value)
                    x1 = Panel1.Width - 120
                    ' Swatch i spans y = (i+1)*20 to (i+2)*20, so band 0 starts at 20 and band 2
                    ' at 60.
                    y1 = (i + 1) * 20
                    mygraph.FillRectangle(gridbrush, New Rectangle(x1, y1, 30, 20))
                Next
                For i = 0 To plotContour.Lines.Count - 1
                    Dim legendLine As ContourLine = plotContour.Lines(i)
                    gridpen.Color = plotContour.GetColor(legendLine.value)
                    x1 = Panel1.Width - 120
                    x2 = Panel1.Width - 80
                    ' Line i is drawn at y = (i+2)*20, the bottom edge of swatch i, so each value
                    ' marks a boundary between adjacent swatches.
                    y1 = (i + 2) * 20
                    mygraph.DrawLine(gridpen, x1, y1, x2, y1)
                    ' Subtracting half the font height centres the text vertically on the stroke.
                    mygraph.DrawString(String.Format("{0:g3}", legendLine.value), myFont, Brushes.Black, x2 + 10, y1 - myFont.Height / 2)

                Next

            End If
        Next
        ' The column plot's legend uses the same layout at the left edge, 10 pixels narrower.
        If myColumnPlot.Enabled And myColumnPlot.IsCalculated Then
            Dim x1, y1, x2 As Integer
            Dim rect As Rectangle = New Rectangle(10, 10, 110, myColumnPlot.Bands.Count * 20 + 40)
            mygraph.DrawString(myColumnPlot.CurrentVariable.ToString, myFont, Brushes.Black, 30, myColumnPlot.Bands.Count * 20 + 25)
            mygraph.DrawRectangle(gridpen, rect)
            gridbrush.Color = Color.FromArgb(128, 255, 255, 255)
            mygraph.FillRectangle(gridbrush, rect)
            For i = 0 To myColumnPlot.Bands.Count - 1
                Dim band As ContourBand = myColumnPlot.Bands(i)
                gridbrush.Color = myColumnPlot.GetBandColor(band.Value)
                x1 = 20
                y1 = (i + 1) * 20
                mygraph.FillRectangle(gridbrush, New Rectangle(x1, y1, 30, 20))
            Next
            For i = 0 To myColumnPlot.Lines.Count - 1
                Dim legendLine As ContourLine = myColumnPlot.Lines(i)
                gridpen.Color = myColumnPlot.GetColor(legendLine.value)
                x1 = 20
                x2 = 60
                y1 = (i + 2) * 20
                mygraph.DrawLine(gridpen, x1, y1, x2, y1)
                ' Unlike the contour legend, values are rounded to three decimal places rather
                ' than three significant digits, so 0.00012 shows as 0.
                mygraph.DrawString(Math.Round(legendLine.value, 3).ToString, myFont, Brushes.Black, x2 + 10, y1 - myFont.Height / 2)


            Next

        End If
        ' Released once, after every legend entry has used them.
        gridpen.Dispose()
        gridbrush.Dispose()
    End Sub

    ''' <summary>
    ''' Sets the shared count N to the number of node rows, which DrawBeamsResultsEnvelope also uses
    ''' as a loop bound, then draws a 6-pixel dot centred on each node, taking x from column 0 and y
    ''' from column 1.
    ''' </summary>
    Friend Sub DrawNodes(ByVal mygraph As System.Drawing.Graphics)

        N = MyDataset.Nodes.Rows.Count
        Dim x As Single
        Dim y As Single
        For i = 0 To N - 1
            x = Xof(MyDataset.Nodes(i)(0))
            y = Yof(MyDataset.Nodes(i)(1))
            mygraph.FillEllipse(NodesBrush, x - 3, y - 3, 6, 6)

        Next
    End Sub

End Class
