' Renders the beams of the smart level onto a supplied Graphics surface in two separate passes.
' DrawBeams draws each enabled beam as a filled quadrilateral with a dashed outline and writes the
' beam name inside it. It finds the four corners by comparing the corner points of the first two
' and last two columns listed in the beam's CellsNumbers. DrawBeamsRFT draws short dashed marks
' across each enabled beam at its design sections, and X-shaped marks at its breaks, sized by
' childform.BeamNotationSize. Both methods read the shared SmartBeams collection and the MyDataset
' column and extreme-point tables, and convert world coordinates to screen points through Xof and
' Yof.
Imports SYTALIX.GraphicsObjects

Partial Public Class Geometry
    Inherits Form

    ' ''' <summary>
    ' ''' Draws beams of a smart level
    ' ''' </summary>
    ' ''' <param name="mygraph">Graphics</param>
    Friend Sub DrawBeams(ByVal mygraph As Graphics)

        ' Each call creates one brush and one dashed pen and reuses them for every beam. Both are
        ' disposed only after the loop, so the loop body must not dispose them.
        Dim myBrush As New SolidBrush(Color.FromArgb(97, 156, 167))
        Dim myPen As Pen
        myPen = New Pen(Color.Black, 1)
        myPen.DashStyle = Drawing2D.DashStyle.Dash
        myPen.Width = 1

        ' Only beams with Enabled set are drawn; disabled beams are skipped before any dataset
        ' lookup.
        For Each mybeam As Results.DesignBeam In SmartBeams
            If mybeam.Enabled Then
                Dim mypath As New Drawing2D.GraphicsPath
                Dim BeamExtPoints As List(Of Integer), myflag = 0

                Dim ind1 As Integer, ind2 As Integer, ind3 As Integer, ind4 As Integer

                'define northern and southern end of section
                Dim BeamEndOneOne As Integer, BeamEndOneTwo As Integer
                Dim BeamEndTwoOne As Integer, BeamEndTwoTwo As Integer

                ' CellsNumbers holds 1-based indices into childform.MyDataset.Columns, hence the
                ' -1 on every lookup. ind1 and ind3 are the first cell and its neighbour; ind2 and
                ' ind4 are the last cell and its neighbour. The list needs at least two entries,
                ' and with exactly two, ind3 equals ind2 and ind4 equals ind1.
                ind1 = mybeam.CellsNumbers(0)
                ind3 = mybeam.CellsNumbers(1)
                ind2 = mybeam.CellsNumbers(mybeam.CellsNumbers.Count - 1)
                ind4 = mybeam.CellsNumbers(mybeam.CellsNumbers.Count - 2)


                ' Collects the corners of the first column that are not shared with the second
                ' column. Each column has four corner numbers (Point1 to Point4), 1-based into
                ' Extreme_Points. A corner is kept only when it differs from every one of the
                ' neighbour's four corners by more than 0.001 in X or in Y. Example: if column
                ' ind1 has corners (0,0),(0,1),(1,1),(1,0) and ind3 also uses (1,0) and (1,1),
                ' only (0,0) and (0,1) are added, in Point order.
                BeamExtPoints = New List(Of Integer)
                If ((Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind1 - 1).Point1 - 1).ExPtsX - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind3 - 1).Point1 - 1).ExPtsX) > 0.001 Or _
                   Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind1 - 1).Point1 - 1).ExPtsY - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind3 - 1).Point1 - 1).ExPtsY) > 0.001) And _
                  (Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind1 - 1).Point1 - 1).ExPtsX - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind3 - 1).Point2 - 1).ExPtsX) > 0.001 Or _
                   Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind1 - 1).Point1 - 1).ExPtsY - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind3 - 1).Point2 - 1).ExPtsY) > 0.001) And _
                  (Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind1 - 1).Point1 - 1).ExPtsX - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind3 - 1).Point3 - 1).ExPtsX) > 0.001 Or _
                   Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind1 - 1).Point1 - 1).ExPtsY - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind3 - 1).Point3 - 1).ExPtsY) > 0.001) And _
                  (Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind1 - 1).Point1 - 1).ExPtsX - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind3 - 1).Point4 - 1).ExPtsX) > 0.001 Or _
                   Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind1 - 1).Point1 - 1).ExPtsY - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind3 - 1).Point4 - 1).ExPtsY) > 0.001)) Then
                    ' The stored value is the column's 1-based corner number, not an
                    ' Extreme_Points index, so later lookups subtract 1 again.
                    BeamExtPoints.Add(childform.MyDataset.Columns(ind1 - 1).Point1)
                End If

                If ((Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind1 - 1).Point2 - 1).ExPtsX - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind3 - 1).Point1 - 1).ExPtsX) > 0.001 Or _
                   Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind1 - 1).Point2 - 1).ExPtsY - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind3 - 1).Point1 - 1).ExPtsY) > 0.001) And _
                  (Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind1 - 1).Point2 - 1).ExPtsX - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind3 - 1).Point2 - 1).ExPtsX) > 0.001 Or _
                   Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind1 - 1).Point2 - 1).ExPtsY - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind3 - 1).Point2 - 1).ExPtsY) > 0.001) And _
                  (Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind1 - 1).Point2 - 1).ExPtsX - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind3 - 1).Point3 - 1).ExPtsX) > 0.001 Or _
                   Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind1 - 1).Point2 - 1).ExPtsY - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind3 - 1).Point3 - 1).ExPtsY) > 0.001) And _
                  (Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind1 - 1).Point2 - 1).ExPtsX - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind3 - 1).Point4 - 1).ExPtsX) > 0.001 Or _
                   Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind1 - 1).Point2 - 1).ExPtsY - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind3 - 1).Point4 - 1).ExPtsY) > 0.001)) Then
                    BeamExtPoints.Add(childform.MyDataset.Columns(ind1 - 1).Point2)
                End If

                If ((Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind1 - 1).Point3 - 1).ExPtsX - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind3 - 1).Point1 - 1).ExPtsX) > 0.001 Or _
                   Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind1 - 1).Point3 - 1).ExPtsY - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind3 - 1).Point1 - 1).ExPtsY) > 0.001) And _
                  (Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind1 - 1).Point3 - 1).ExPtsX - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind3 - 1).Point2 - 1).ExPtsX) > 0.001 Or _
                   Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind1 - 1).Point3 - 1).ExPtsY - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind3 - 1).Point2 - 1).ExPtsY) > 0.001) And _
                  (Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind1 - 1).Point3 - 1).ExPtsX - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind3 - 1).Point3 - 1).ExPtsX) > 0.001 Or _
                   Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind1 - 1).Point3 - 1).ExPtsY - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind3 - 1).Point3 - 1).ExPtsY) > 0.001) And _
                  (Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind1 - 1).Point3 - 1).ExPtsX - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind3 - 1).Point4 - 1).ExPtsX) > 0.001 Or _
                   Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind1 - 1).Point3 - 1).ExPtsY - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind3 - 1).Point4 - 1).ExPtsY) > 0.001)) Then
                    BeamExtPoints.Add(childform.MyDataset.Columns(ind1 - 1).Point3)
                End If

                If ((Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind1 - 1).Point4 - 1).ExPtsX - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind3 - 1).Point1 - 1).ExPtsX) > 0.001 Or _
                   Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind1 - 1).Point4 - 1).ExPtsY - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind3 - 1).Point1 - 1).ExPtsY) > 0.001) And _
                  (Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind1 - 1).Point4 - 1).ExPtsX - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind3 - 1).Point2 - 1).ExPtsX) > 0.001 Or _
                   Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind1 - 1).Point4 - 1).ExPtsY - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind3 - 1).Point2 - 1).ExPtsY) > 0.001) And _
                  (Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind1 - 1).Point4 - 1).ExPtsX - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind3 - 1).Point3 - 1).ExPtsX) > 0.001 Or _
                   Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind1 - 1).Point4 - 1).ExPtsY - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind3 - 1).Point3 - 1).ExPtsY) > 0.001) And _
                  (Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind1 - 1).Point4 - 1).ExPtsX - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind3 - 1).Point4 - 1).ExPtsX) > 0.001 Or _
                   Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind1 - 1).Point4 - 1).ExPtsY - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind3 - 1).Point4 - 1).ExPtsY) > 0.001)) Then
                    BeamExtPoints.Add(childform.MyDataset.Columns(ind1 - 1).Point4)
                End If

                'check second end of section
                Dim BeamEndPointTwo As List(Of Integer)
                ' Repeats the free-corner test at the far end: corners of the last column (ind2)
                ' that match none of the four corners of its neighbour (ind4).
                BeamEndPointTwo = New List(Of Integer)
                If ((Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind2 - 1).Point1 - 1).ExPtsX - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind4 - 1).Point1 - 1).ExPtsX) > 0.001 Or _
                 Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind2 - 1).Point1 - 1).ExPtsY - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind4 - 1).Point1 - 1).ExPtsY) > 0.001) And _
                (Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind2 - 1).Point1 - 1).ExPtsX - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind4 - 1).Point2 - 1).ExPtsX) > 0.001 Or _
                 Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind2 - 1).Point1 - 1).ExPtsY - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind4 - 1).Point2 - 1).ExPtsY) > 0.001) And _
                (Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind2 - 1).Point1 - 1).ExPtsX - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind4 - 1).Point3 - 1).ExPtsX) > 0.001 Or _
                 Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind2 - 1).Point1 - 1).ExPtsY - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind4 - 1).Point3 - 1).ExPtsY) > 0.001) And _
                (Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind2 - 1).Point1 - 1).ExPtsX - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind4 - 1).Point4 - 1).ExPtsX) > 0.001 Or _
                 Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind2 - 1).Point1 - 1).ExPtsY - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind4 - 1).Point4 - 1).ExPtsY) > 0.001)) Then
                    BeamEndPointTwo.Add(childform.MyDataset.Columns(ind2 - 1).Point1)
                End If

                If ((Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind2 - 1).Point2 - 1).ExPtsX - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind4 - 1).Point1 - 1).ExPtsX) > 0.001 Or _
                  Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind2 - 1).Point2 - 1).ExPtsY - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind4 - 1).Point1 - 1).ExPtsY) > 0.001) And _
                 (Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind2 - 1).Point2 - 1).ExPtsX - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind4 - 1).Point2 - 1).ExPtsX) > 0.001 Or _
                  Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind2 - 1).Point2 - 1).ExPtsY - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind4 - 1).Point2 - 1).ExPtsY) > 0.001) And _
                 (Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind2 - 1).Point2 - 1).ExPtsX - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind4 - 1).Point3 - 1).ExPtsX) > 0.001 Or _
                  Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind2 - 1).Point2 - 1).ExPtsY - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind4 - 1).Point3 - 1).ExPtsY) > 0.001) And _
                 (Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind2 - 1).Point2 - 1).ExPtsX - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind4 - 1).Point4 - 1).ExPtsX) > 0.001 Or _
                  Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind2 - 1).Point2 - 1).ExPtsY - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind4 - 1).Point4 - 1).ExPtsY) > 0.001)) Then
                    BeamEndPointTwo.Add(childform.MyDataset.Columns(ind2 - 1).Point2)
                End If

                If ((Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind2 - 1).Point3 - 1).ExPtsX - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind4 - 1).Point1 - 1).ExPtsX) > 0.001 Or _
                  Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind2 - 1).Point3 - 1).ExPtsY - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind4 - 1).Point1 - 1).ExPtsY) > 0.001) And _
                 (Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind2 - 1).Point3 - 1).ExPtsX - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind4 - 1).Point2 - 1).ExPtsX) > 0.001 Or _
                  Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind2 - 1).Point3 - 1).ExPtsY - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind4 - 1).Point2 - 1).ExPtsY) > 0.001) And _
                 (Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind2 - 1).Point3 - 1).ExPtsX - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind4 - 1).Point3 - 1).ExPtsX) > 0.001 Or _
                  Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind2 - 1).Point3 - 1).ExPtsY - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind4 - 1).Point3 - 1).ExPtsY) > 0.001) And _
                 (Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind2 - 1).Point3 - 1).ExPtsX - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind4 - 1).Point4 - 1).ExPtsX) > 0.001 Or _
                  Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind2 - 1).Point3 - 1).ExPtsY - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind4 - 1).Point4 - 1).ExPtsY) > 0.001)) Then
                    BeamEndPointTwo.Add(childform.MyDataset.Columns(ind2 - 1).Point3)
                End If

                If ((Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind2 - 1).Point4 - 1).ExPtsX - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind4 - 1).Point1 - 1).ExPtsX) > 0.001 Or _
                  Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind2 - 1).Point4 - 1).ExPtsY - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind4 - 1).Point1 - 1).ExPtsY) > 0.001) And _
                 (Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind2 - 1).Point4 - 1).ExPtsX - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind4 - 1).Point2 - 1).ExPtsX) > 0.001 Or _
                  Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind2 - 1).Point4 - 1).ExPtsY - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind4 - 1).Point2 - 1).ExPtsY) > 0.001) And _
                 (Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind2 - 1).Point4 - 1).ExPtsX - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind4 - 1).Point3 - 1).ExPtsX) > 0.001 Or _
                  Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind2 - 1).Point4 - 1).ExPtsY - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind4 - 1).Point3 - 1).ExPtsY) > 0.001) And _
                 (Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind2 - 1).Point4 - 1).ExPtsX - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind4 - 1).Point4 - 1).ExPtsX) > 0.001 Or _
                  Math.Abs(MyDataset.Extreme_Points(childform.MyDataset.Columns(ind2 - 1).Point4 - 1).ExPtsY - MyDataset.Extreme_Points(childform.MyDataset.Columns(ind4 - 1).Point4 - 1).ExPtsY) > 0.001)) Then
                    BeamEndPointTwo.Add(childform.MyDataset.Columns(ind2 - 1).Point4)
                End If

                ' Slope of the beam axis between its start and end break points, as dY/dX. When
                ' both X values are equal, Double division gives an infinite value instead of
                ' throwing, and the check below handles that through the inverse-slope comparison.
                Dim cBeamAngle As Double
                cBeamAngle = (mybeam.StratBreak.BreakPtY - mybeam.EndBreak.BreakPtY) / (mybeam.StratBreak.BreakPtX - mybeam.EndBreak.BreakPtX)


                Dim cBeamAngleTemp As Double
                ' Slope of the line from the first free corner at the start to the first free
                ' corner at the far end. Element (0) of an Extreme_Points entry is used as X and
                ' (1) as Y, matching how they are passed to Xof and Yof below. Both free-corner
                ' lists must hold at least two entries, and only their first two are used.
                cBeamAngleTemp = (MyDataset.Extreme_Points(BeamExtPoints(0) - 1)(1) - MyDataset.Extreme_Points(BeamEndPointTwo(0) - 1)(1)) /
                                 (MyDataset.Extreme_Points(BeamExtPoints(0) - 1)(0) - MyDataset.Extreme_Points(BeamEndPointTwo(0) - 1)(0))

                ' Picks the corner order so the quadrilateral does not cross itself. If the first
                ' free corners at each end lie on a line parallel to the beam, they are on the
                ' same side, so they are placed next to each other in the polygon. Otherwise the
                ' far end's pair is swapped. Example: a beam along X from (0,0),(0,1) to
                ' (10,1),(10,0) has slope 0. The line from (0,0) to (10,1) has slope 0.1, so the
                ' pair is swapped, giving (0,0),(0,1),(10,1),(10,0). For a beam steeper than 45°
                ' the inverse slopes (dX/dY) are compared instead, so a vertical beam compares
                ' zeros rather than infinite values.
                If (Math.Abs(cBeamAngle) <= 1 AndAlso Math.Abs(cBeamAngleTemp - cBeamAngle) < 0.001) OrElse _
                   (Math.Abs(cBeamAngle) > 1 AndAlso Math.Abs(1 / cBeamAngleTemp - 1 / cBeamAngle) < 0.001) Then
                    ' Same-side case: the far end's corners keep the order in which they were
                    ' found.
                    BeamEndOneOne = BeamExtPoints(0)
                    BeamEndOneTwo = BeamExtPoints(1)
                    BeamEndTwoOne = BeamEndPointTwo(0)
                    BeamEndTwoTwo = BeamEndPointTwo(1)
                Else
                    ' Crossing case: the far end's two corners are exchanged before the polygon is
                    ' built.
                    BeamEndOneOne = BeamExtPoints(0)
                    BeamEndOneTwo = BeamExtPoints(1)
                    BeamEndTwoOne = BeamEndPointTwo(1)
                    BeamEndTwoTwo = BeamEndPointTwo(0)
                End If

                ' Corners are placed start-one, start-two, end-two, end-one, so the outline runs
                ' across one end, along a side, back across the other end and closes along the
                ' opposite side. Each world coordinate is converted to a screen position through
                ' Xof and Yof and stored in an integer Point.
                Dim myRectF(3) As Point
                myRectF(0) = New Point(Xof(MyDataset.Extreme_Points(BeamEndOneOne - 1)(0)), Yof(MyDataset.Extreme_Points(BeamEndOneOne - 1)(1)))
                myRectF(1) = New Point(Xof(MyDataset.Extreme_Points(BeamEndOneTwo - 1)(0)), Yof(MyDataset.Extreme_Points(BeamEndOneTwo - 1)(1)))
                myRectF(2) = New Point(Xof(MyDataset.Extreme_Points(BeamEndTwoTwo - 1)(0)), Yof(MyDataset.Extreme_Points(BeamEndTwoTwo - 1)(1)))
                myRectF(3) = New Point(Xof(MyDataset.Extreme_Points(BeamEndTwoOne - 1)(0)), Yof(MyDataset.Extreme_Points(BeamEndTwoOne - 1)(1)))

                ' The fill comes first and the outline second, so the dashed black border is
                ' painted over the fill.
                mygraph.FillPolygon(myBrush, myRectF)
                mygraph.DrawPolygon(myPen, myRectF)
                Dim mypointtemp As New Pointd
                ' The label anchor is the average of the four screen corners; for example
                ' (100,50),(100,70),(300,70),(300,50) gives (200,60). DrawString puts the top-left
                ' of the text at that point, so the name starts at the centre rather than being
                ' centred on it.
                mypointtemp.x = (myRectF(0).X + myRectF(1).X + myRectF(2).X + myRectF(3).X) / 4
                mypointtemp.y = (myRectF(0).Y + myRectF(1).Y + myRectF(2).Y + myRectF(3).Y) / 4
                mygraph.DrawString(mybeam.Name, myFont, Brushes.Black, mypointtemp.x, mypointtemp.y)
                mypath.Dispose()
            End If

        Next
        ' The shared brush and pen are freed only after every beam has been drawn.
        myBrush.Dispose()
        myPen.Dispose()
    End Sub


    ' ''' <summary>
    ' ''' Draws design sections and breaks of the beams of a smart level
    ' ''' </summary>
    ' ''' <param name="mygraph">Graphics</param>
    Friend Sub DrawBeamsRFT(ByVal mygraph As Graphics)

        ' Marker length in world units: it is added to world coordinates before Xof and Yof
        ' convert them, so its on-screen size follows whatever scale those conversions apply.
        Dim myNotationSize As Double
        myNotationSize = childform.BeamNotationSize


        Dim myBrush As New SolidBrush(Color.FromArgb(97, 156, 167))
        Dim myPen As Pen
        ' Dashed pen of width 2, shared by every section and break mark of every beam.
        myPen = New Pen(Color.Black, 1)
        myPen.DashStyle = Drawing2D.DashStyle.Dash
        myPen.Width = 2

        For Each mybeam As Results.DesignBeam In SmartBeams
            If mybeam.Enabled Then
                Dim myBeamAngle As Double
                ' Slope of the beam from its start point to its end point. A horizontal beam gives
                ' 0, and a vertical one gives an infinite value from Double division.
                myBeamAngle = (mybeam.BeamEndPtY - mybeam.BeamStartPtY) / (mybeam.BeamEndPtX - mybeam.BeamStartPtX)

                Dim myNormalBeamAngle As Double
                ' Slope of the line perpendicular to the beam. For a horizontal beam, -1/0 is
                ' negative infinity, so Atan below gives -π/2 and the marks stand vertical. For a
                ' vertical beam the result is zero and the marks lie horizontal.
                myNormalBeamAngle = -(1 / myBeamAngle)

                Dim myDesignAngle As Double
                ' Angle of the perpendicular in radians, between -π/2 and π/2. Example: a beam of
                ' slope 1 gives a normal slope of -1 and an angle of -π/4.
                myDesignAngle = Math.Atan(myNormalBeamAngle)

                Dim myBreakAngleOne As Double
                ' The two break arms lean 45° to either side of the perpendicular, so together
                ' they form an X. For the slope-1 beam above, this arm is at 0, which is
                ' horizontal.
                myBreakAngleOne = Math.Atan(myNormalBeamAngle) + Math.PI / 4

                Dim myBreakAngleTwo As Double
                ' For the slope-1 beam this arm is at -π/2, which is vertical, crossing the other
                ' arm at right angles.
                myBreakAngleTwo = Math.Atan(myNormalBeamAngle) - Math.PI / 4

                ' If drawing any section throws, the empty Catch silently ends this beam's section
                ' marks, and the method goes on to draw the beam's breaks.
                Try
                    For Each mysection In mybeam.DesignRegions
                        Dim myRegionPoints(1) As Point
                        ' The two ends sit half the notation size to either side of the section
                        ' point along the perpendicular, so the mark has the full notation length
                        ' and is centred on the point. Example: size 2 and angle -π/2 place the
                        ' ends at (x, y+1) and (x, y-1) in world units.
                        myRegionPoints(0) = New Point(Xof(mysection.SectionPoint.X - myNotationSize / 2 * Math.Cos(myDesignAngle)), Yof(mysection.SectionPoint.Y - myNotationSize / 2 * Math.Sin(myDesignAngle)))
                        myRegionPoints(1) = New Point(Xof(mysection.SectionPoint.X + myNotationSize / 2 * Math.Cos(myDesignAngle)), Yof(mysection.SectionPoint.Y + myNotationSize / 2 * Math.Sin(myDesignAngle)))
                        ' A two-point polygon renders as a single line segment.
                        mygraph.DrawPolygon(myPen, myRegionPoints)
                        ' The section name is written at the mark's second end, 12 pixels higher
                        ' on screen.
                        mygraph.DrawString(mysection.Name, myFont, Brushes.Black, myRegionPoints(1).X, myRegionPoints(1).Y - 12)
                    Next
                Catch ex As Exception

                End Try

                ' Breaks are guarded the same way: an exception stops the remaining breaks of this
                ' beam only, and the next beam is still drawn.
                Try
                    For Each BeamBreak In mybeam.Breaks
                        Dim myBreakPoints1(1), myBreakPoints2(1) As Point
                        ' First arm of the X, centred on the break point and running along the
                        ' +45° direction from the perpendicular.
                        myBreakPoints1(0) = New Point(Xof(BeamBreak.BreakPtX - myNotationSize / 2 * Math.Cos(myBreakAngleOne)), _
                                                     Yof(BeamBreak.BreakPtY - myNotationSize / 2 * Math.Sin(myBreakAngleOne)))
                        myBreakPoints1(1) = New Point(Xof(BeamBreak.BreakPtX + myNotationSize / 2 * Math.Cos(myBreakAngleOne)), _
                                                     Yof(BeamBreak.BreakPtY + myNotationSize / 2 * Math.Sin(myBreakAngleOne)))
                        mygraph.DrawPolygon(myPen, myBreakPoints1)
                        ' Only the first arm carries the break name, offset 12 pixels up from its
                        ' second end.
                        mygraph.DrawString(BeamBreak.Name, myFont, Brushes.Black, myBreakPoints1(1).X, myBreakPoints1(1).Y - 12)

                        ' Second arm along the -45° direction, left unlabelled so the name appears
                        ' once per break.
                        myBreakPoints2(0) = New Point(Xof(BeamBreak.BreakPtX - myNotationSize / 2 * Math.Cos(myBreakAngleTwo)), _
                                                     Yof(BeamBreak.BreakPtY - myNotationSize / 2 * Math.Sin(myBreakAngleTwo)))
                        myBreakPoints2(1) = New Point(Xof(BeamBreak.BreakPtX + myNotationSize / 2 * Math.Cos(myBreakAngleTwo)), _
                                                     Yof(BeamBreak.BreakPtY + myNotationSize / 2 * Math.Sin(myBreakAngleTwo)))
                        mygraph.DrawPolygon(myPen, myBreakPoints2)
                    Next
                Catch ex As Exception

                End Try


                Dim mypath As New Drawing2D.GraphicsPath
                mypath.Dispose()

            End If

        Next
        ' The brush and pen are released once, after all beams have been drawn.
        myBrush.Dispose()
        myPen.Dispose()
    End Sub

End Class
