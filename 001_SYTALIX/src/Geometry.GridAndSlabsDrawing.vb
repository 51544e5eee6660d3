' Draws the design view onto a supplied Graphics: a dotted grid aligned to the model origin with
' heavier axis lines, then the slab design areas, their slabs and the basic slab regions held in
' SmartSlabRegions as outlined, grey-filled, labelled quadrilaterals. Model coordinates reach the
' panel through Xof and Yof for point arrays and through ScPoint for paths, and grid spacing on
' screen is gridspacing times scalefactor. DrawSlabs works in two passes: it first sorts regions
' into a flat list of areas and a list of basic regions, then draws each list.
Imports System.Drawing.Drawing2D
Imports PLGeometry
Imports SYTALIX.Results
Imports SYTALIX.GraphicsObjects
Imports SYTALIX.Contours

Partial Public Class Geometry


    Inherits Form

    'Model and View transformations 



    Friend Sub Drawgrid(ByVal mygraph As Object)
        Dim i As Int32
        Dim mypen As Pen
        mypen = New Pen(Color.DarkBlue)
        Dim myb As SolidBrush = New SolidBrush(Color.FromArgb(40, 0, 0, 0))
        mypen.DashStyle = Drawing.Drawing2D.DashStyle.Dot
        Dim gridNumX, gridNumY As Int32
        ' The line count is the panel size over the on-screen spacing, e.g. width 800, gridspacing
        ' 1 and scalefactor 50 give 16; the loops below go two past this because the first line
        ' starts at an offset, so a partial cell remains at the far edge.
        gridNumX = CInt(Panel1.Width / (gridspacing * scalefactor))
        gridNumY = CInt(Panel1.Height / (gridspacing * scalefactor))
        ' The remainder of the origin's screen position by the spacing makes a grid line pass
        ' exactly through the origin, e.g. Xof(0) = 130 and spacing 50 give 30, so vertical lines
        ' fall at 30, 80, 130 and so on.
        Dim xoft = Xof(0) Mod (gridspacing * scalefactor)
        Dim yoft = Yof(0) Mod (gridspacing * scalefactor)
        ' Horizontal grid lines, stepping down from the Y offset across the full panel width.
        For i = 0 To gridNumY + 2
            mygraph.DrawLine(mypen, 0, gridspacing * scalefactor * i + yoft, Panel1.Width, gridspacing * scalefactor * i + yoft)
        Next i
        ' Vertical grid lines, stepping right from the X offset across the full panel height.
        For i = 0 To gridNumX + 2
            mygraph.DrawLine(mypen, gridspacing * scalefactor * i + xoft, 0, gridspacing * scalefactor * i + xoft, Panel1.Height)
        Next i
        ' The same pen is reused for the axes: solid, 5 pixels wide, and painted with the
        ' translucent black brush (alpha 40), which replaces the pen's blue colour.
        mypen.DashStyle = Drawing.Drawing2D.DashStyle.Solid
        mypen.Brush = myb
        mypen.Width = 5
        'center lines x
        mygraphics.DrawLine(mypen, Xof(0), 0, Xof(0), Panel1.Height)
        'center lines y
        mygraphics.DrawLine(mypen, 0, Yof(0), Panel1.Width, Yof(0))
        mypen.Dispose()
        myb.Dispose()
    End Sub

    ''' <summary>
    ''' Collects every area to show from SmartSlabRegions, then draws each as a quadrilateral with
    ''' its name, drawing the slabs inside non-contour areas and basic regions as dashed, filled
    ''' sub-quadrilaterals.
    ''' </summary>
    Friend Sub DrawSlabs(ByVal mygraph As Graphics)
        ' One grey fill brush and one thin black pen serve all outlines; mypen.Brush, black, is
        ' also the text brush for every label.
        Dim myb As SolidBrush = New SolidBrush(Color.FromArgb(192, 192, 192))
        Dim mypen As Pen
        mypen = New Pen(Color.Black, 1)
        mypen.DashStyle = Drawing2D.DashStyle.Solid
        mypen.Width = 1

        Dim SlabAreasCol As New DesignSlabAreasList


        'Code to draw all slab areas
        Try
            ' Enabled areas of the first region are added whatever its display flags; the Try
            ' skips this step when there are no regions or the first has no area list.
            For Each da In SmartSlabRegions(0).myDesignAreas
                If da.Enabled Then SlabAreasCol.Add(da)
            Next
        Catch ex As Exception

        End Try

        'Code to draw slab areas in a region
        Dim BasicAreasCol As New List(Of DesignSlabRegion)
        ' A region counts as basic when its first area says so; a region with an empty area list
        ' throws on Item(0) and the Catch leaves it out of both collections.
        For Each SR As DesignSlabRegion In SmartSlabRegions
            Try
                If SR.myDesignAreas.Item(0).IsABasicAra Then
                    BasicAreasCol.Add(SR)
                Else
                    ' Areas are stored with the n1 Dir1 areas first and the n2 Dir2 areas after,
                    ' e.g. n1 = 3 and n2 = 2 put Dir1 at indices 0 to 2 and Dir2 at 3 to 4. With
                    ' neither flag set the region adds nothing.
                    If SR.ShowDir1Areas And SR.ShowDir2Areas Then
                        For Each da In SR.myDesignAreas
                            If da.Enabled Then SlabAreasCol.Add(da)

                        Next

                    ElseIf SR.ShowDir1Areas Then
                        ' to draw only the areas included in Dir1 Show them 
                        For ii = 1 To SR.n1
                            If SR.myDesignAreas.Item(ii - 1).Enabled Then SlabAreasCol.Add(SR.myDesignAreas.Item(ii - 1))
                        Next
                    ElseIf SR.ShowDir2Areas Then
                        ' to draw only the areas included in Dir2 Show them 
                        For ii = SR.n1 + 1 To SR.n2 + SR.n1
                            If SR.myDesignAreas.Item(ii - 1).Enabled Then SlabAreasCol.Add(SR.myDesignAreas.Item(ii - 1))
                        Next
                    End If


                End If
            Catch ex As Exception

            End Try
        Next


        For Each s As DesignSlabArea In SlabAreasCol
            If s.Enabled Then
                ' A contour-based area takes its corners from the start points of the first four
                ' lines of its main polygon, so the polygon needs at least four lines and any
                ' lines past the fourth are ignored.
                If s.ContourBasedBool = True Then
                    Dim l1 As Line = CType(s.Contour.MainPolygon.Lines.Item(0), Line)
                    Dim l2 As Line = CType(s.Contour.MainPolygon.Lines.Item(1), Line)
                    Dim l3 As Line = CType(s.Contour.MainPolygon.Lines.Item(2), Line)
                    Dim l4 As Line = CType(s.Contour.MainPolygon.Lines.Item(3), Line)

                    Dim p1 As System.Drawing.PointF = New PointF
                    p1 = l1.StartPointF
                    Dim p2 As System.Drawing.PointF = New PointF
                    p2 = l2.StartPointF
                    Dim p3 As System.Drawing.PointF = New PointF
                    p3 = l3.StartPointF
                    Dim p4 As System.Drawing.PointF = New PointF
                    p4 = l4.StartPointF


                    ' The same outline is built twice, as a path through ScPoint and as an integer
                    ' point array through Xof and Yof, and both are filled and stroked.
                    Dim path As New System.Drawing.Drawing2D.GraphicsPath
                    path.AddLine(ScPoint(p1), ScPoint(p2))
                    path.AddLine(ScPoint(p2), ScPoint(p3))
                    path.AddLine(ScPoint(p3), ScPoint(p4))
                    path.AddLine(ScPoint(p4), ScPoint(p1))


                    Dim pp(3) As System.Drawing.Point
                    pp(0) = New Point(Xof(p1.X), Yof(p1.Y))
                    pp(1) = New Point(Xof(p2.X), Yof(p2.Y))
                    pp(2) = New Point(Xof(p3.X), Yof(p3.Y))
                    pp(3) = New Point(Xof(p4.X), Yof(p4.Y))
                    mygraph.FillPolygon(myb, pp)
                    mygraph.DrawPolygon(mypen, pp)
                    mygraph.FillPath(myb, path)
                    mygraph.DrawPath(mypen, path)
                    path.Dispose()

                    ' The label anchor is the mean of the four screen corners, e.g. (0,0),
                    ' (100,0), (100,60) and (0,60) give (50,30); DrawString puts the text's
                    ' top-left corner there, not its centre.
                    Dim mypt1 As New Pointd
                    mypt1.x = (pp(0).X + pp(1).X + pp(2).X + pp(3).X) / 4
                    mypt1.y = (pp(0).Y + pp(1).Y + pp(2).Y + pp(3).Y) / 4
                    mygraph.DrawString(s.Name, myFont, mypen.Brush, mypt1.x, mypt1.y)
                Else
                    ' Other areas span from the first slab's Point1 and Point2 to the last slab's
                    ' Point3 and Point4, so they need at least one slab; this loop has no Try, so
                    ' an exception here ends the whole drawing.
                    Dim p1 As System.Drawing.PointF = New PointF
                    p1.X = s.myDesignSlabs(0).Point1.X
                    p1.Y = s.myDesignSlabs(0).Point1.Y
                    Dim p2 As System.Drawing.PointF = New PointF
                    p2.X = s.myDesignSlabs(0).Point2.X
                    p2.Y = s.myDesignSlabs(0).Point2.Y
                    Dim p3 As System.Drawing.PointF = New PointF
                    p3.X = s.myDesignSlabs(s.myDesignSlabs.Count - 1).Point3.X
                    p3.Y = s.myDesignSlabs(s.myDesignSlabs.Count - 1).Point3.Y
                    Dim p4 As System.Drawing.PointF = New PointF
                    p4.X = s.myDesignSlabs(s.myDesignSlabs.Count - 1).Point4.X
                    p4.Y = s.myDesignSlabs(s.myDesignSlabs.Count - 1).Point4.Y


                    Dim path As New System.Drawing.Drawing2D.GraphicsPath
                    path.AddLine(ScPoint(p1), ScPoint(p2))
                    path.AddLine(ScPoint(p2), ScPoint(p3))
                    path.AddLine(ScPoint(p3), ScPoint(p4))
                    path.AddLine(ScPoint(p4), ScPoint(p1))


                    Dim pp(3) As System.Drawing.Point
                    pp(0) = New Point(Xof(p1.X), Yof(p1.Y))
                    pp(1) = New Point(Xof(p2.X), Yof(p2.Y))
                    pp(2) = New Point(Xof(p3.X), Yof(p3.Y))
                    pp(3) = New Point(Xof(p4.X), Yof(p4.Y))

                    ' The outer outline is stroked but not filled, leaving the individual slab
                    ' fills below as the only shading.
                    mygraph.DrawPolygon(mypen, pp)
                    mygraph.DrawPath(mypen, path)
                    path.Dispose()

                    Dim mypt1 As New Pointd
                    mypt1.x = (pp(0).X + pp(1).X + pp(2).X + pp(3).X) / 4
                    mypt1.y = (pp(0).Y + pp(1).Y + pp(2).Y + pp(3).Y) / 4

                    ' Each slab gets its own 1.5-pixel dashed pen, disposed after use, a grey fill
                    ' and a name at its corner average.
                    For Each ds As DesignSlab In s.myDesignSlabs
                        Dim mypen2 As New System.Drawing.Pen(System.Drawing.Color.Black, 1)
                        mypen2.DashStyle = Drawing2D.DashStyle.Dash
                        mypen2.Width = 1.5
                        Dim path2 As New System.Drawing.Drawing2D.GraphicsPath
                        path2.AddLine(ScPoint(ds.Point1), ScPoint(ds.Point2))
                        path2.AddLine(ScPoint(ds.Point2), ScPoint(ds.Point3))
                        path2.AddLine(ScPoint(ds.Point3), ScPoint(ds.Point4))
                        path2.AddLine(ScPoint(ds.Point4), ScPoint(ds.Point1))


                        Dim pp2(3) As System.Drawing.Point
                        pp2(0) = New Point(Xof(ds.Point1.X), Yof(ds.Point1.Y))
                        pp2(1) = New Point(Xof(ds.Point2.X), Yof(ds.Point2.Y))
                        pp2(2) = New Point(Xof(ds.Point3.X), Yof(ds.Point3.Y))
                        pp2(3) = New Point(Xof(ds.Point4.X), Yof(ds.Point4.Y))

                        mygraph.DrawPolygon(mypen2, pp2)
                        mygraph.FillPath(myb, path2)
                        mygraph.DrawPath(mypen2, path2)

                        Dim mypt2 As New Pointd
                        mypt2.x = (pp2(0).X + pp2(1).X + pp2(2).X + pp2(3).X) / 4
                        mypt2.y = (pp2(0).Y + pp2(1).Y + pp2(2).Y + pp2(3).Y) / 4
                        mygraph.DrawString(ds.Name, myFont, mypen.Brush, mypt2.x, mypt2.y)
                        path2.Dispose()
                        mypen2.Dispose()
                    Next


                    ' The area name uses the larger myFontL and sits 24 pixels above the centre,
                    ' clear of a slab label that may start there.
                    mygraph.DrawString(s.Name, myFontL, mypen.Brush, mypt1.x, mypt1.y - 24)
                End If
            End If
        Next

        ' Basic regions use their own four corner points and are drawn only when ShowDir1Areas is
        ' set; ShowDir2Areas then adds every slab of every area in the region.
        For Each SR As SYTALIX.Results.DesignSlabRegion In BasicAreasCol
            If SR.ShowDir1Areas = True Then
                Dim p1 As System.Drawing.PointF = New PointF
                p1.X = SR.Point1.X
                p1.Y = SR.Point1.Y
                Dim p2 As System.Drawing.PointF = New PointF
                p2.X = SR.Point2.X
                p2.Y = SR.Point2.Y
                Dim p3 As System.Drawing.PointF = New PointF
                p3.X = SR.Point3.X
                p3.Y = SR.Point3.Y
                Dim p4 As System.Drawing.PointF = New PointF
                p4.X = SR.Point4.X
                p4.Y = SR.Point4.Y


                Dim path As New System.Drawing.Drawing2D.GraphicsPath
                path.AddLine(ScPoint(p1), ScPoint(p2))
                path.AddLine(ScPoint(p2), ScPoint(p3))
                path.AddLine(ScPoint(p3), ScPoint(p4))
                path.AddLine(ScPoint(p4), ScPoint(p1))


                Dim pp(3) As System.Drawing.Point
                pp(0) = New Point(Xof(p1.X), Yof(p1.Y))
                pp(1) = New Point(Xof(p2.X), Yof(p2.Y))
                pp(2) = New Point(Xof(p3.X), Yof(p3.Y))
                pp(3) = New Point(Xof(p4.X), Yof(p4.Y))
                mygraph.DrawPolygon(mypen, pp)
                mygraph.DrawPath(mypen, path)
                path.Dispose()

                Dim mypt1 As New Pointd
                mypt1.x = (pp(0).X + pp(1).X + pp(2).X + pp(3).X) / 4
                mypt1.y = (pp(0).Y + pp(1).Y + pp(2).Y + pp(3).Y) / 4
                ' The region name goes 20 pixels below the centre; when Dir2 slabs are shown it is
                ' written again at the centre further down.
                mygraph.DrawString(SR.Name, myFontL, mypen.Brush, mypt1.x, mypt1.y + 20)

                If SR.ShowDir2Areas = True Then
                    For Each da In SR.myDesignAreas
                        For Each s In da.myDesignSlabs
                            Dim mypen2 As New System.Drawing.Pen(System.Drawing.Color.Black, 1)
                            mypen2.DashStyle = Drawing2D.DashStyle.Dash
                            mypen2.Width = 1.5
                            Dim path2 As New System.Drawing.Drawing2D.GraphicsPath
                            path2.AddLine(ScPoint(s.Point1), ScPoint(s.Point2))
                            path2.AddLine(ScPoint(s.Point2), ScPoint(s.Point3))
                            path2.AddLine(ScPoint(s.Point3), ScPoint(s.Point4))
                            path2.AddLine(ScPoint(s.Point4), ScPoint(s.Point1))


                            Dim pp2(3) As System.Drawing.Point
                            pp2(0) = New Point(Xof(s.Point1.X), Yof(s.Point1.Y))
                            pp2(1) = New Point(Xof(s.Point2.X), Yof(s.Point2.Y))
                            pp2(2) = New Point(Xof(s.Point3.X), Yof(s.Point3.Y))
                            pp2(3) = New Point(Xof(s.Point4.X), Yof(s.Point4.Y))

                            mygraph.DrawPolygon(mypen2, pp2)
                            mygraph.FillPath(myb, path2)
                            mygraph.DrawPath(mypen2, path2)

                            Dim mypt2 As New Pointd
                            mypt2.x = (pp2(0).X + pp2(1).X + pp2(2).X + pp2(3).X) / 4
                            mypt2.y = (pp2(0).Y + pp2(1).Y + pp2(2).Y + pp2(3).Y) / 4
                            ' Slab labels here are lifted by 1.3 font heights above the slab's
                            ' corner average.
                            mygraph.DrawString(s.Name, myFont, mypen.Brush, mypt2.x, mypt2.y - myFont.Height * 1.3)
                            path2.Dispose()
                            mypen2.Dispose()

                        Next s
                    Next da
                    mygraph.DrawString(SR.Name, myFontL, mypen.Brush, mypt1.x, mypt1.y)
                End If
            End If
        Next SR
        ' The shared pen and brush are disposed only after both passes, since every outline and
        ' label above uses them.
        mypen.Dispose()
        myb.Dispose()

    End Sub

    Friend Sub DrawSlabsRFT(ByVal mygraph As Graphics)
        Dim myb As SolidBrush = New SolidBrush(Color.FromArgb(192, 192, 192))
        Dim mypen As Pen
        mypen = New Pen(Color.Black, 1)
        mypen.DashStyle = Drawing2D.DashStyle.Solid
        mypen.Width = 1
        mypen.Dispose()
        myb.Dispose()



    End Sub

End Class
