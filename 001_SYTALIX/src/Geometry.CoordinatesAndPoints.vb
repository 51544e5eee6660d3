' Maps between the drawing's real coordinates and Panel1 pixels, and paints slab and beam results
' over the panel. Mouse moves drive the interactive overlays: a rounded coordinate readout, a
' reversible rubber-band rectangle for zoom windows and rectangular contours, and a reversible
' line for panning and strips, both kept in screen coordinates and clipped to the panel. Xof/Yof
' and their Real inverses share scalefactor, offsetX and offsetY, so pan and zoom only need to
' change those fields. The Draw routines convert each dataset or result coordinate through Xof/Yof
' before drawing points, direction crosses, strips and beam force diagrams, and per-case results
' use the load case selected in casedialog.
#Region "Imports"

Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports System.Windows.Forms
Imports Microsoft.Office.Interop
Imports System.Drawing.Printing
#End Region
Partial Public Class Geometry
    Inherits Form
#Region " Fields "

#End Region


#Region "New Graphics"


    ''' <summary>
    ''' On each move the coordinate readout is redrawn over a fresh render of the buffer, and any
    ''' reversible frame or line is updated; the mode flags decide which of these blocks run.
    ''' </summary>
    Private Sub Panel1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseMove
        If shift Then
            Dim tippoint As PointF
            ' Both coordinates are rounded to two decimals for the readout, so 3.14159 shows as
            ' 3.14.
            tippoint.X = Math.Round(mypoint(Control.MousePosition).x, 2)
            tippoint.Y = Math.Round(mypoint(Control.MousePosition).y, 2)
            Dim tiptext As String = myToolTip.GetToolTip(Panel1)
            ' Rendering the buffer first wipes the previous readout, so text from earlier moves
            ' does not pile up.
            myBuffer.Render()
            TextRenderer.DrawText(mygraphics, tippoint.ToString, myFont, New Rectangle(0, 10, 150, 16), Color.DarkBlue)
        End If

        If zoomingwindow Or DrawingRecContour Then
            If rubberband Then
                Dim graypen As New Pen(Color.Black, 3)
                graypen.DashStyle = Drawing2D.DashStyle.Dot
                graypen.Dispose()
                ' mylastPoint keeps the panel-client position, while lastPoint stays in screen
                ' coordinates because DrawReversibleFrame works in screen space.
                mylastPoint = Panel1.PointToClient(Control.MousePosition)
                lastPoint = ClipLastPoint(Control.MousePosition)
                mywidth = Math.Abs(lastPoint.X - originalPoint.X)
                myheight = Math.Abs(lastPoint.Y - originalPoint.Y)

                ' Drawing the same reversible frame a second time inverts the pixels back, so this
                ' call erases the rectangle drawn on the previous move before it is recomputed.
                ControlPaint.DrawReversibleFrame(rubberbandrect, Color.Black, FrameStyle.Dashed)

                ' Taking the minimum corner lets the user drag in any direction; origin (200,150)
                ' and mouse (120,180) give X 120, Y 150, width 80, height 30.
                rubberbandrect.X = Math.Min(originalPoint.X, lastPoint.X)
                rubberbandrect.Y = Math.Min(originalPoint.Y, lastPoint.Y)

                rubberbandrect.Height = myheight
                rubberbandrect.Width = mywidth

                ControlPaint.DrawReversibleFrame(rubberbandrect, Color.Black, FrameStyle.Dashed)
            End If
        End If

        If panning Or DrawingStrip Then
            If panningline Then
                Dim deltax As Integer
                Dim deltay As Integer
                ' Redrawing the old line erases it by inversion, in the same way as the frame
                ' above.
                ControlPaint.DrawReversibleLine(originalPoint, lastPoint, Color.Black)
                lastPoint = ClipLastPoint(Control.MousePosition)
                ' With Shift held while drawing a strip, the line snaps to the dominant axis: a
                ' drag of (30,10) keeps Y at the origin and gives a horizontal line, while a tie
                ' such as (10,10) falls to the Else and gives a vertical one.
                If DrawingStrip And My.Computer.Keyboard.ShiftKeyDown Then
                    deltax = lastPoint.X - originalPoint.X
                    deltay = lastPoint.Y - originalPoint.Y
                    If Math.Abs(deltax) > Math.Abs(deltay) Then
                        lastPoint.Y = originalPoint.Y
                    Else
                        lastPoint.X = originalPoint.X
                    End If
                End If
                ControlPaint.DrawReversibleLine(originalPoint, lastPoint, Color.Black)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Clamps a screen point to the panel's screen rectangle, from its client origin to (Width-2,
    ''' Height-2), so rubber-band shapes stay inside the panel. With the client origin at screen
    ''' (100,200), size 300x200 and the mouse at (50,450), the result is (100,398).
    ''' </summary>
    Private Function ClipLastPoint(ByVal ScreenPoint) As Point
        Dim TopleftCorner As Point = New Point(Panel1.PointToScreen(New Point(0, 0)))
        Dim BottomRightCorner As Point = New Point(Panel1.PointToScreen(New Point(Panel1.Width - 2, Panel1.Height - 2)))
        ' if inside the panel, returns Point as is
        If ScreenPoint.X > TopleftCorner.X And
           ScreenPoint.X < BottomRightCorner.X And
           ScreenPoint.y > TopleftCorner.Y And
           ScreenPoint.y < BottomRightCorner.Y Then
            Return ScreenPoint
        End If


        ' Each axis is clamped on its own, so a point beyond a corner snaps to that corner.
        If ScreenPoint.X < TopleftCorner.X Then ScreenPoint.X = TopleftCorner.X
        If ScreenPoint.X > BottomRightCorner.X Then ScreenPoint.X = BottomRightCorner.X
        If ScreenPoint.y < TopleftCorner.Y Then ScreenPoint.y = TopleftCorner.Y
        If ScreenPoint.y > BottomRightCorner.Y Then ScreenPoint.y = BottomRightCorner.Y
        Return ScreenPoint
    End Function

#End Region




#Region " Coords "
    ''' <summary>
    ''' Maps a real X to a panel pixel column, rounded to Integer: x 2.5 with scalefactor 40 and
    ''' offsetX 10 gives 110.
    ''' </summary>
    Public Function Xof(ByVal x) As Integer
        Xof = x * scalefactor + offsetX
    End Function

    ''' <summary>
    ''' Y is negated because pixel rows grow downward while real Y grows upward: Y 5 with
    ''' scalefactor 20 and offsetY 400 gives row 300.
    ''' </summary>
    Public Function Yof(ByVal Y) As Integer
        Yof = -Y * scalefactor + offsetY
    End Function
    ''' <summary>
    ''' Same mapping as Xof, shifted by the screen position of client pixel (1,1), so it gives a
    ''' screen column rather than a panel column.
    ''' </summary>
    Private Function Xofscreen(ByVal RealX As Single) As Integer
        Dim panelcorner As PointF = Panel1.PointToScreen(New Point(1, 1))
        Dim screenX As Single = RealX * scalefactor + offsetX + panelcorner.X

        Return screenX
    End Function

    ''' <summary>
    ''' Screen-space counterpart of Yof, with the same Y flip.
    ''' </summary>
    Private Function Yofscreen(ByVal RealY As Single) As Integer
        Dim panelcorner As PointF = Panel1.PointToScreen(New Point(1, 1))
        Dim screenY As Single = -RealY * scalefactor + offsetY + panelcorner.Y

        Return screenY
    End Function
    ''' <summary>
    ''' Builds a screen-coordinate point from Xofscreen and Yofscreen; ScPoint below gives
    ''' panel-client coordinates instead.
    ''' </summary>
    Private Function ScPointg(ByVal RealPoint As PointF) As Point
        ScPointg = New Point(Xofscreen(RealPoint.X), Yofscreen(RealPoint.Y))
    End Function

    Private Function ScPoint(ByVal RealPoint As PointF) As Point
        ScPoint = New Point(Xof(RealPoint.X), Yof(RealPoint.Y))
    End Function
    ''' <summary>
    ''' Inverse of Xof: with scalefactor 40 and offsetX 10, pixel 110 gives 2.5; precision lost to
    ''' Xof's rounding is not recovered.
    ''' </summary>
    Private Function RealXof(ByVal ScreenX As Integer) As Single
        RealXof = (ScreenX - offsetX) / scalefactor
    End Function

    ''' <summary>
    ''' Inverse of Yof, with the operands swapped to undo the negation: offsetY 400, row 300 and
    ''' scalefactor 20 give 5.
    ''' </summary>
    Private Function RealYof(ByVal ScreenY As Integer) As Single
        RealYof = (offsetY - ScreenY) / scalefactor
    End Function

    Private Function RealPoint(ByVal ScreenPoint As Point) As PointF
        RealPoint = New PointF(RealXof(ScreenPoint.X), RealYof(ScreenPoint.Y))
    End Function

#End Region

    ''' <summary>
    ''' Draws each extreme point as a 10-pixel circle centred on it; each entry holds X at index 0
    ''' and Y at index 1, and NEX is set to the count.
    ''' </summary>
    Friend Sub DrawExtremepoints(ByVal mygraph)
        NEX = MyDataset.Extreme_Points.Count
        Dim ii As Integer
        Dim X, Y As Single
        For ii = 0 To NEX - 1
            X = Xof(MyDataset.Extreme_Points(ii)(0))
            Y = Yof(MyDataset.Extreme_Points(ii)(1))
            mygraph.DrawEllipse(PointsPen, X - 5, Y - 5, 10, 10)
        Next
    End Sub
    ''' <summary>
    ''' Draws internal points as 4-pixel filled black squares, using the same X/Y entry layout; L is
    ''' set to the count.
    ''' </summary>
    Friend Sub DrawInternalpoints(ByVal mygraph)
        L = MyDataset.Internal_points.Count
        Dim ii As Integer
        Dim X, Y As Single
        For ii = 0 To L - 1
            X = Xof(MyDataset.Internal_points(ii)(0))
            Y = Yof(MyDataset.Internal_points(ii)(1))
            mygraph.Fillrectangle(Brushes.Black, X - 2, Y - 2, 4, 4)
        Next

    End Sub


    Friend Sub DrawSmartPoints(ByVal mygraph As Graphics)
        For Each mypoint As Results.SmartPoint In SmartPoints
        Next
    End Sub
    ''' <summary>
    ''' The load case selected in the case dialog's binding source; the Draw routines use its index
    ''' in Cases to pick per-case results.
    ''' </summary>
    Public ReadOnly Property CurrentCase As Results.LoadCase
        Get
            Return casedialog.LoadCasesListBindingSource.Current
        End Get
    End Property
    ''' <summary>
    ''' Draws a cross at each contour point inside the slab outline, and only once SmartContours(0)
    ''' is enabled. It paints straight onto Panel1 through its own Graphics, disposed at the end,
    ''' rather than through the shared buffer.
    ''' </summary>
    Friend Sub DrawMaxMin()
        If SmartContours(0).Enabled Then
            Dim mygraphics As Graphics = Panel1.CreateGraphics()
            Dim CaseIndex As Integer = Cases.IndexOf(CurrentCase)
            Dim lg As Integer = 12
            ' The slab outline is assembled as a path in panel coordinates so IsVisible can test
            ' whether a point falls inside it.
            Dim f As New Drawing2D.GraphicsPath()
            For Each lin As GraphicsObjects.Line In SlabPolygon.Lines
                f.AddLine(ScPoint(lin.StartPointF), ScPoint(lin.EndPointF))
            Next
            For Each smartpoint As Results.SmartPoint In SmartContours(0).Points
                If f.IsVisible(ScPoint(smartpoint.Center)) Then
                    mygraphics.FillRectangle(Brushes.Black, Xof(smartpoint.X) - 1, Yof(smartpoint.Y) - 1, 2, 2)
                    ' Maxs(CaseIndex) is used as an angle in radians, and the 12-pixel line along
                    ' it is centred on the point: angle 0 gives deltax 12 and deltay 0, a
                    ' horizontal line from 6 pixels left to 6 right. The offsets are screen pixels
                    ' with no Y flip, so a positive sine points downward.
                    Dim deltax As Integer = Math.Cos(smartpoint.Maxs(CaseIndex)) * lg
                    Dim deltay As Integer = Math.Sin(smartpoint.Maxs(CaseIndex)) * lg
                    Dim X1 As Single = Xof(smartpoint.X) - deltax / 2
                    Dim X2 As Single = Xof(smartpoint.X) + deltax / 2
                    Dim Y1 As Single = Yof(smartpoint.Y) - deltay / 2
                    Dim Y2 As Single = Yof(smartpoint.Y) + deltay / 2

                    mygraphics.DrawLine(Pens.Black, X1, Y1, X2, Y2)
                    ' Swapping the offsets and negating one turns the direction by 90 degrees, so
                    ' the second line is perpendicular to the first: angle 0 gives (0,-12), a
                    ' vertical line.
                    Dim deltaMinX As Integer = deltay
                    Dim deltaMinY As Integer = -deltax
                    X1 = Xof(smartpoint.X) - deltaMinX / 2
                    X2 = Xof(smartpoint.X) + deltaMinX / 2
                    Y1 = Yof(smartpoint.Y) - deltaMinY / 2
                    Y2 = Yof(smartpoint.Y) + deltaMinY / 2
                    mygraphics.DrawLine(Pens.Black, X1, Y1, X2, Y2)
                End If
            Next
            f.Dispose()
            mygraphics.Dispose()
        Else : MsgBox("Solve main contours first")
        End If
    End Sub
    ''' <summary>
    ''' Draws each enabled strip's axis line in panel coordinates, then calls PlotStrip with the
    ''' strip and the same Graphics.
    ''' </summary>
    Friend Sub DrawSmartStrips(ByVal mygraph As Graphics)

        For Each mystrip As Results.Strip In SmartStrips
            If mystrip.enabled Then
                mygraph.DrawLine(Pens.Black, ScPoint(mystrip.StartPointF), ScPoint(mystrip.EndPointF))
                PlotStrip(mystrip, mygraph)
            End If
        Next

    End Sub
    ''' <summary>
    ''' Same loop as DrawSmartStrips, but the plotting goes through PlotStripEnvelope.
    ''' </summary>
    Friend Sub DrawSmartStripsEnvelope(ByVal mygraph As Graphics)

        For Each mystrip As Results.Strip In SmartStrips
            If mystrip.enabled Then
                mygraph.DrawLine(Pens.Black, ScPoint(mystrip.StartPointF), ScPoint(mystrip.EndPointF))
                PlotStripEnvelope(mystrip, mygraph)
            End If
        Next

    End Sub
    ''' <summary>
    ''' Draws beam-model nodes, then for each beam showing results picks the model elements lying on
    ''' that beam and draws their lines, numbers, direction arrows and force diagrams according to
    ''' the myBeamsPlot Show flags.
    ''' </summary>
    Friend Sub DrawBeamsResults(ByVal mygraph As Graphics)
        Dim onit As Boolean
        For Each bnode In myBeamsPlot.Nodes
            If myBeamsPlot.Show_Nodes Then
                For I = 0 To N - 1
                    Dim x, y As Single
                    x = Xof(bnode.x)
                    y = Yof(bnode.y)
                    mygraph.FillEllipse(NodesBrush, x - 3, y - 3, 6, 6)
                Next
            End If
            If myBeamsPlot.Show_NodesNos Then
                Dim x, y As Single
                x = Xof(bnode.x)
                y = Yof(bnode.y)
                ' Node numbers are shown 1-based, from the node's position in the list.
                mygraph.drawstring(myBeamsPlot.Nodes.IndexOf(bnode) + 1, myfont, NodesBrush, x, y)
            End If
        Next
        Dim wusedcolumns As Integer = 0
        For Each row In MultipleFormsAccess.childform.MyDataset.Columns
            If row.IBeta >= 0 Then wusedcolumns += 1
        Next
        For Each mybeam In SmartBeams
            If mybeam.ShowResult Then
                For Each myelement In myBeamsPlot.Elements
                    onit = False
                    ' An element is taken as lying on the beam if its midpoint is within the
                    ' beam's X and Y extent measured from StratBreak, with a 0.001 tolerance, and
                    ' is collinear with the beam.
                    Dim xmid As Double = (myelement.FromNode.x + myelement.ToNode.x) / 2
                    Dim ymid As Double = (myelement.FromNode.y + myelement.ToNode.y) / 2
                    If Math.Abs(xmid - mybeam.StratBreak.BreakPtX) - Math.Abs(mybeam.EndBreak.BreakPtX - mybeam.StratBreak.BreakPtX) < 0.001 And
                        Math.Abs(ymid - mybeam.StratBreak.BreakPtY) - Math.Abs(mybeam.EndBreak.BreakPtY - mybeam.StratBreak.BreakPtY) < 0.001 Then
                        Dim slope1, slope2 As Double
                        ' Cross-product test for collinearity: a beam from (0,0) to (4,2) with
                        ' midpoint (2,1) gives 2*2 = 4 and 1*4 = 4, so the midpoint lies on the
                        ' beam's line.
                        slope1 = (mybeam.EndBreak.BreakPtY - mybeam.StratBreak.BreakPtY) * (xmid - mybeam.StratBreak.BreakPtX)
                        slope2 = (ymid - mybeam.StratBreak.BreakPtY) * (mybeam.EndBreak.BreakPtX - mybeam.StratBreak.BreakPtX)
                        If Math.Abs(slope1 - slope2) < 0.001 Or slope1 = slope2 Then onit = True
                    End If
                    ' Each end node must also stay within the beam's extent from StratBreak, with
                    ' 1% of the beam length as slack; failing at either end clears onit.
                    If Not (-Math.Abs(myelement.FromNode.x - mybeam.StratBreak.BreakPtX) + Math.Abs(mybeam.EndBreak.BreakPtX - mybeam.StratBreak.BreakPtX) > -0.01 * mybeam.Length And
                    -Math.Abs(myelement.FromNode.y - mybeam.StratBreak.BreakPtY) + Math.Abs(mybeam.EndBreak.BreakPtY - mybeam.StratBreak.BreakPtY) > -0.01 * mybeam.Length) Then
                        onit = False
                    End If

                    If Not (-Math.Abs(myelement.ToNode.x - mybeam.StratBreak.BreakPtX) + Math.Abs(mybeam.EndBreak.BreakPtX - mybeam.StratBreak.BreakPtX) > -0.01 * mybeam.Length And
                    -Math.Abs(myelement.ToNode.y - mybeam.StratBreak.BreakPtY) + Math.Abs(mybeam.EndBreak.BreakPtY - mybeam.StratBreak.BreakPtY) > -0.01 * mybeam.Length) Then
                        onit = False
                    End If
                    If onit Then
                        If myBeamsPlot.Show_Elements Then
                            Dim x1, x2, y1, y2 As Single
                            x1 = Xof(myelement.FromNode.x)
                            y1 = Yof(myelement.FromNode.y)
                            x2 = Xof(myelement.ToNode.x)
                            y2 = Yof(myelement.ToNode.y)
                            mygraph.DrawLine(ElementsPen, x1, y1, x2, y2)
                        End If
                        If myBeamsPlot.Show_ElementsNos Then
                            Dim x1, x2, y1, y2 As Single
                            x1 = Xof(myelement.FromNode.x)
                            y1 = Yof(myelement.FromNode.y)
                            x2 = Xof(myelement.ToNode.x)
                            y2 = Yof(myelement.ToNode.y)
                            mygraph.DrawString(myBeamsPlot.Elements.IndexOf(myelement) + 1, myfont, ElementsPen.Brush, (x1 + x2) / 2, (y1 + y2) / 2)
                        End If
                        ' The arrow runs from 20% to 80% along the element with its head toward
                        ' ToNode, drawn 7 pixels wide in half-transparent black.
                        If myBeamsPlot.Show_Directions Then
                            Dim myfont As New Font("Arial", 16)
                            Dim arrowbrush As New SolidBrush(Color.FromArgb(128, 0, 0, 0))
                            Dim arrowpen = New Pen(arrowbrush, 7)
                            arrowpen.EndCap = LineCap.ArrowAnchor
                            Dim Start As PointF
                            Dim [End] As PointF
                            Start.X = myelement.FromNode.x
                            Start.Y = myelement.FromNode.y
                            [End].X = myelement.ToNode.x
                            [End].Y = myelement.ToNode.y
                            Dim deltax As Single = Xof([End].X) - Xof(Start.X)
                            Dim deltay As Single = Yof([End].Y) - Yof(Start.Y)
                            Dim X1 As PointF
                            Dim X2 As PointF
                            X1.X = Xof(Start.X) + 0.2 * deltax
                            X1.Y = Yof(Start.Y) + 0.2 * deltay
                            X2.X = Xof(Start.X) + 0.8 * deltax
                            X2.Y = Yof(Start.Y) + 0.8 * deltay

                            mygraph.DrawLine(arrowpen, X1, X2)
                            arrowpen.Dispose()
                            arrowbrush.Dispose()
                            myfont.Dispose()
                        End If

                        ' Draws a force diagram: at each end node a line perpendicular to the
                        ' element, proportional to that end's force, with a blue square at its tip
                        ' and a line joining the two tips.
                        If myBeamsPlot.Show_Result Then
                            Dim IresultsType As Integer = myBeamsPlot.Result
                            Dim iCase As Integer = Cases.IndexOf(CurrentCase)
                            Dim STRValue As Single
                            Dim cosine As Single
                            Dim sine As Single
                            Const Ellipsewidth As Single = 4
                            STRValue = myBeamsPlot(IresultsType, Cases.IndexOf(CurrentCase))
                            ' Exit Sub leaves the whole routine, so nothing further is drawn for
                            ' any remaining element or beam.
                            If STRValue = 0 Then Exit Sub ' NOT COMPUTED
                            Dim myscalefactor As Single
                            ' The scale maps a force equal to STRValue to Maxordpixels pixels:
                            ' Maxordpixels 50, STRValue 200 and a force of 100 give a 25-pixel
                            ' line.
                            myscalefactor = myBeamsPlot.Maxordpixels / STRValue
                            Dim VectorLength As Integer
                            Dim deltax As Integer
                            Dim deltay As Integer
                            Dim x1, x2, y1, y2 As Single
                            Dim tempbeam As New GraphicsObjects.Line(myelement.FromNode, myelement.ToNode, 0)
                            cosine = Math.Cos(tempbeam.Angle)
                            sine = Math.Sin(tempbeam.Angle)
                            Dim RelforceSrt = myelement.Forces(IresultsType, iCase)
                            VectorLength = (myscalefactor * RelforceSrt)
                            ' (-sine, cosine) is the element direction turned 90 degrees, so the
                            ' ordinate stands perpendicular to the element, and its side follows
                            ' the sign of the force.
                            deltax = (-VectorLength * sine)
                            deltay = (VectorLength * cosine)
                            x1 = Xof(myelement.FromNode.x)
                            x2 = x1 + deltax
                            y1 = Yof(myelement.FromNode.y)
                            y2 = y1 + deltay
                            mygraph.DrawLine(Pens.Black, x1, y1, x2, y2)
                            mygraph.DrawRectangle(Pens.Blue, x2 - Ellipsewidth / 2, y2 - Ellipsewidth / 2, Ellipsewidth, Ellipsewidth)

                            ' The end-node ordinate is read from ToResult, whereas the start
                            ' ordinate came from Forces.
                            Dim RelforceEnd = myelement.ToResult(IresultsType, iCase)
                            VectorLength = (myscalefactor * RelforceEnd)
                            deltax = (-VectorLength * sine)
                            deltay = (VectorLength * cosine)
                            Dim x3, x4, y3, y4 As Single
                            x3 = Xof(myelement.ToNode.x)
                            x4 = x3 + deltax
                            y3 = Yof(myelement.ToNode.y)
                            y4 = y3 + deltay
                            mygraph.DrawLine(Pens.Black, x3, y3, x4, y4)
                            mygraph.DrawRectangle(Pens.Blue, x4 - Ellipsewidth / 2, y4 - Ellipsewidth / 2, Ellipsewidth, Ellipsewidth)
                            mygraph.DrawLine(Pens.Black, x2, y2, x4, y4)
                            If myBeamsPlot.Show_ResultValue = True Then
                                ' Values are formatted to three significant digits, each placed
                                ' 20% in from its own end of the line joining the tips.
                                mygraph.DrawString(String.Format("{0:g3}", RelforceSrt), myfont, ElementsPen.Brush, 0.8 * x2 + 0.2 * x4, 0.8 * y2 + 0.2 * y4)
                                mygraph.DrawString(String.Format("{0:g3}", RelforceEnd), myfont, ElementsPen.Brush, 0.2 * x2 + 0.8 * x4, 0.2 * y2 + 0.8 * y4)
                            End If

                        End If

                    End If

                Next
            Else
            End If

        Next


    End Sub


End Class
