' Draws a structural dataset's cells and assembly labels onto a panel and handles the view
' transform that places model coordinates on screen. A model point maps to the panel through
' scalefactor, offsetX and offsetY, with Y inverted as mypoint shows; zoom extents, window zoom,
' wheel zoom and pan each only rewrite these three shared fields and then request a repaint.
' Panel1_MouseUp finishes whichever mouse command its flags say is active (pan, window zoom, strip
' or rectangular contour). The surface-area routine classifies surfaces as slabs or openings, and
' OpeningsCount reads that classification afterwards.
Imports System.Windows.Forms.Form
Imports SYTALIX.Results
Imports SYTALIX.GraphicsObjects
Imports System.Drawing.Drawing2D

Partial Public Class Geometry
    Inherits System.Windows.Forms.Form


#Region "Contours and Strips"
#End Region


#Region "Draw Methods"

    ''' <summary>
    ''' Each Cells row holds 1-based Extreme_Points indices in columns 0 to 3, hence the "- 1" on
    ''' every lookup. Columns 0 and 1 both -1 marks a circular cell centred on point (2) whose
    ''' radius is the screen distance to point (3); otherwise the four points form a quadrilateral.
    ''' Filling happens before the outline so the dotted border stays visible over the fill.
    ''' </summary>
    Friend Sub DrawCells(ByVal mygraph) 'this function dranws the cells of dataset

        Dim I, J, K, L, M As Integer
        Dim ColorFill As New SolidBrush(System.Drawing.Color.FromArgb(FillAlpha, CellsFill))
        Dim PenCells As New System.Drawing.Pen(Color.Black, 2)
        PenCells.DashStyle = Drawing2D.DashStyle.Dot
        NCELLS = MyDataset.Cells.Count


        For I = 0 To NCELLS - 1
            If MyDataset.Cells(I)(0) = -1 And MyDataset.Cells(I)(1) = -1 Then
                J = MyDataset.Cells(I)(2)
                M = MyDataset.Cells(I)(3)
                Dim A, B, C, D, E As Single
                ' D and A are the screen offsets from the centre point J to the rim point M. For J
                ' at (100,100) and M at (130,140), the radius is 50 and the diameter C is 100. B
                ' and E then give the top-left corner (50,50) of the bounding square that
                ' FillEllipse and DrawEllipse expect.
                D = Xof(MyDataset.Extreme_Points(M - 1)(0)) - Xof(MyDataset.Extreme_Points(J - 1)(0)) 'xc+,xc-
                A = Yof(MyDataset.Extreme_Points(M - 1)(1)) - Yof(MyDataset.Extreme_Points(J - 1)(1)) 'yc+,yc-
                C = 2 * System.Math.Sqrt(D ^ 2 + A ^ 2) 'xc+,yc-
                B = Xof(MyDataset.Extreme_Points(J - 1)(0)) - C / 2
                E = Yof(MyDataset.Extreme_Points(J - 1)(1)) - C / 2
                If FillCells Then
                    mygraph.FillEllipse(ColorFill, B, E, C, C)
                End If
                mygraph.DrawEllipse(PenCells, B, E, C, C)

            Else
                J = MyDataset.Cells(I)(0)
                K = MyDataset.Cells(I)(1)
                L = MyDataset.Cells(I)(2)
                M = MyDataset.Cells(I)(3)

                Dim usepoints(3) As Point
                usepoints(0) = New Point(Xof(MyDataset.Extreme_Points(J - 1)(0)), Yof(MyDataset.Extreme_Points(J - 1)(1)))
                usepoints(1) = New Point(Xof(MyDataset.Extreme_Points(K - 1)(0)), Yof(MyDataset.Extreme_Points(K - 1)(1)))
                usepoints(2) = New Point(Xof(MyDataset.Extreme_Points(L - 1)(0)), Yof(MyDataset.Extreme_Points(L - 1)(1)))
                usepoints(3) = New Point(Xof(MyDataset.Extreme_Points(M - 1)(0)), Yof(MyDataset.Extreme_Points(M - 1)(1)))
                If FillCells Then
                    mygraph.FillPolygon(ColorFill, usepoints)
                End If
                mygraph.DrawPolygon(PenCells, usepoints)
            End If


        Next
        ColorFill.Dispose()
        PenCells.Dispose()
    End Sub

    ''' <summary>
    ''' Labels each cell with its number and the values in columns 4 to 6. A circular cell's label
    ''' starts at its centre point. A quadrilateral's label starts at the mean of its four screen
    ''' vertices. The four text lines are placed 13 pixels apart, so that spacing must change if
    ''' myFont becomes much taller.
    ''' </summary>
    Friend Sub DrawCellsInfo(ByVal mygraph As System.Drawing.Graphics) 'this function draws useful info
        Dim I, J, K, L, M As Integer
        Dim ColorFill As New SolidBrush(System.Drawing.Color.FromArgb(128, 0, 0, 255))
        Dim PenCells As New System.Drawing.Pen(Color.Black, 1)
        NCELLS = MyDataset.Cells.Count


        For I = 0 To NCELLS - 1
            If MyDataset.Cells(I)(0) = -1 And MyDataset.Cells(I)(1) = -1 Then
                J = MyDataset.Cells(I)(2)
                Dim usepoint As Point = New Point(0, 0)
                usepoint.X = Xof(MyDataset.Extreme_Points(J - 1)(0))
                usepoint.Y = Yof(MyDataset.Extreme_Points(J - 1)(1))

                Dim myMx, mymy, myfz As String
                myMx = MyDataset.Cells(I)(4)
                mymy = MyDataset.Cells(I)(5)
                myfz = MyDataset.Cells(I)(6)
                mygraph.DrawString("Cell " & (I + 1), myFont, PenCells.Brush, usepoint.X, usepoint.Y)
                mygraph.DrawString("Mx= " & myMx, myFont, PenCells.Brush, usepoint.X, usepoint.Y + 13)
                mygraph.DrawString("My= " & mymy, myFont, PenCells.Brush, usepoint.X, usepoint.Y + 26)
                mygraph.DrawString("F= " & myfz, myFont, PenCells.Brush, usepoint.X, usepoint.Y + 39)
            Else
                J = MyDataset.Cells(I)(0)
                K = MyDataset.Cells(I)(1)
                L = MyDataset.Cells(I)(2)
                M = MyDataset.Cells(I)(3)

                Dim usepoints(3) As Point
                usepoints(0) = New Point(Xof(MyDataset.Extreme_Points(J - 1)(0)), Yof(MyDataset.Extreme_Points(J - 1)(1)))
                usepoints(1) = New Point(Xof(MyDataset.Extreme_Points(K - 1)(0)), Yof(MyDataset.Extreme_Points(K - 1)(1)))
                usepoints(2) = New Point(Xof(MyDataset.Extreme_Points(L - 1)(0)), Yof(MyDataset.Extreme_Points(L - 1)(1)))
                usepoints(3) = New Point(Xof(MyDataset.Extreme_Points(M - 1)(0)), Yof(MyDataset.Extreme_Points(M - 1)(1)))
                Dim usepoint As Point = New Point(0, 0)
                Dim myMx, mymy, myfz As String
                myMx = MyDataset.Cells(I)(4)
                mymy = MyDataset.Cells(I)(5)
                myfz = MyDataset.Cells(I)(6)

                ' Sums the four vertex coordinates and divides by 4 to get the label anchor.
                ' Corners at x = 0, 10, 10, 0 give 20 / 4 = 5. The result is rounded back into the
                ' integer Point fields.
                For II = 0 To 3
                    usepoint.X = usepoint.X + usepoints(II).X
                    usepoint.Y = usepoint.Y + usepoints(II).Y
                Next
                usepoint.X = usepoint.X / 4
                usepoint.Y = usepoint.Y / 4
                mygraph.DrawString("Cell. " & (I + 1), myFont, PenCells.Brush, usepoint.X, usepoint.Y)
                mygraph.DrawString("Mx= " & myMx, myFont, PenCells.Brush, usepoint.X, usepoint.Y + 13)
                mygraph.DrawString("My= " & mymy, myFont, PenCells.Brush, usepoint.X, usepoint.Y + 26)
                mygraph.DrawString("F= " & myfz, myFont, PenCells.Brush, usepoint.X, usepoint.Y + 39)
            End If
        Next
        ColorFill.Dispose()
        PenCells.Dispose()
    End Sub
    ''' <summary>
    ''' Labels each assembly with its Mx, My and Fz values. The label is placed on one
    ''' representative column taken from the assembly's comma-separated Assemblycells list. Rows in
    ''' MyDataset.Columns are shifted one place against Cells: columns 1 and 2 equal to -1 mark a
    ''' circular column centred on point (3), and otherwise points 1 to 4 form a quadrilateral.
    ''' </summary>
    Friend Sub DrawAsmInfo(ByVal mygraph As System.Drawing.Graphics)   'this function draws useful info of Assemblies
        Dim I, J, K, L, M As Integer
        NCELLS = Assemblies.Count


        For I = 0 To NCELLS - 1
            Dim ColorFill As New SolidBrush(System.Drawing.Color.FromArgb(128, 0, 0, 255))
            Dim PenCells As New System.Drawing.Pen(Color.Black, 1)

            Dim myMx, mymy, myfz As String
            myMx = Assemblies(I).Mx
            mymy = Assemblies(I).My
            myfz = Assemblies(I).Fz

            Dim Acellsstring() As String
            Dim NumberofColumns As Integer = Assemblies(I).Columns.Count
            ' The array only carries the comma delimiter in element 0. Split then replaces the
            ' whole array, so the size chosen in ReDim does not matter.
            ReDim Acellsstring(NumberofColumns + 1)
            Acellsstring(0) = ","
            Acellsstring = Assemblies(I).Assemblycells.Split(Acellsstring(0))
            Dim IndexMiddleColumn As Integer
            If NumberofColumns = 1 Then
                IndexMiddleColumn = Val(Acellsstring(NumberofColumns - 1)) - 1
            Else
                ' Picks an entry from the comma-separated list of 1-based column numbers. Integer
                ' division truncates, so 2 columns give index 1, 3 give 1 and 5 give 2. For
                ' "4,7,9" the column used is 7, which is row 6.
                IndexMiddleColumn = Val(Acellsstring(NumberofColumns \ 2)) - 1
            End If


            ' The label anchor follows the same rule as in DrawCellsInfo: the centre point for a
            ' circle, or the mean of the four screen vertices for a quadrilateral.
            If MyDataset.Columns(IndexMiddleColumn)(1) = -1 And MyDataset.Columns(IndexMiddleColumn)(2) = -1 Then
                J = MyDataset.Columns(IndexMiddleColumn)(3)
                Dim usepoint As Point = New Point(0, 0)
                usepoint.X = Xof(MyDataset.Extreme_Points(J - 1)(0))
                usepoint.Y = Yof(MyDataset.Extreme_Points(J - 1)(1))

                mygraph.DrawString("Assembly " & (I + 1), myFont, PenCells.Brush, usepoint.X, usepoint.Y)
                mygraph.DrawString("Mx= " & myMx, myFont, PenCells.Brush, usepoint.X, usepoint.Y + 13)
                mygraph.DrawString("My= " & mymy, myFont, PenCells.Brush, usepoint.X, usepoint.Y + 26)
                mygraph.DrawString("F= " & myfz, myFont, PenCells.Brush, usepoint.X, usepoint.Y + 39)
            Else
                J = MyDataset.Columns(IndexMiddleColumn)(1)
                K = MyDataset.Columns(IndexMiddleColumn)(2)
                L = MyDataset.Columns(IndexMiddleColumn)(3)
                M = MyDataset.Columns(IndexMiddleColumn)(4)

                Dim usepoints(3) As Point
                usepoints(0) = New Point(Xof(MyDataset.Extreme_Points(J - 1)(0)), Yof(MyDataset.Extreme_Points(J - 1)(1)))
                usepoints(1) = New Point(Xof(MyDataset.Extreme_Points(K - 1)(0)), Yof(MyDataset.Extreme_Points(K - 1)(1)))
                usepoints(2) = New Point(Xof(MyDataset.Extreme_Points(L - 1)(0)), Yof(MyDataset.Extreme_Points(L - 1)(1)))
                usepoints(3) = New Point(Xof(MyDataset.Extreme_Points(M - 1)(0)), Yof(MyDataset.Extreme_Points(M - 1)(1)))
                Dim usepoint As Point = New Point(0, 0)


                For II = 0 To 3
                    usepoint.X = usepoint.X + usepoints(II).X
                    usepoint.Y = usepoint.Y + usepoints(II).Y
                Next
                usepoint.X = usepoint.X / 4
                usepoint.Y = usepoint.Y / 4
                mygraph.DrawString("Assembly " & (I + 1), myFont, PenCells.Brush, usepoint.X, usepoint.Y)
                mygraph.DrawString("Mx= " & myMx, myFont, PenCells.Brush, usepoint.X, usepoint.Y + 13)
                mygraph.DrawString("My= " & mymy, myFont, PenCells.Brush, usepoint.X, usepoint.Y + 26)
                mygraph.DrawString("F= " & myfz, myFont, PenCells.Brush, usepoint.X, usepoint.Y + 39)
            End If
            ColorFill.Dispose()
            PenCells.Dispose()
        Next
    End Sub
    ''' <summary>
    ''' Fits every extreme point into the panel with a 20-pixel margin. The scale is the smaller of
    ''' the horizontal and vertical fits, so the whole extent is shown without distortion. Compute
    ''' with an empty filter aggregates over all rows. If any aggregate throws, the extents not yet
    ''' assigned keep their previous values.
    ''' </summary>
    Friend Sub zoomextents() 'zoom geometry into screen
        Try
            EXmax = MyDataset.Extreme_Points.Compute("MAX(ExPtsX)", "")
            EXmin = MyDataset.Extreme_Points.Compute("MIN(ExPtsX)", "")
            EYmax = MyDataset.Extreme_Points.Compute("MAX(ExPtsY)", "")
            EYmin = MyDataset.Extreme_Points.Compute("Min(ExPtsY)", "")
        Catch ex As Exception
        End Try

        scalefactor = System.Math.Min(((Panel1.Width - 20) / (EXmax - EXmin)), ((Panel1.Height - 20) / (EYmax - EYmin + 1)))
        ' getoffsets0 reads the new scalefactor, so it must run after the line above.
        getoffsets0()
        Invalidate()
    End Sub
    ''' <summary>
    ''' Only arms the window-zoom mode. The zoom itself happens in Panel1_MouseUp once the selection
    ''' rectangle is released.
    ''' </summary>
    Friend Sub zoomwindow()
        zoomingwindow = True
    End Sub
    ''' <summary>
    ''' Centres the model extents in the panel. With width 520, EXmin 0, EXmax 10 and scale 50,
    ''' offsetX = (520 - 500 - 0) / 2 = 10, so x = 0 lands at 10 and x = 10 at 510. The Y offset is
    ''' added rather than subtracted because screen Y grows downward.
    ''' </summary>
    Friend Sub getoffsets0()
        offsetX = (Panel1.Width - EXmax * scalefactor - EXmin * scalefactor) / 2
        offsetY = (EYmax * scalefactor + EYmin * scalefactor + Panel1.Height) / 2
    End Sub
    ''' <summary>
    ''' Expects mywidth and myheight already set by the caller. The offsets are chosen so that the
    ''' model point under the selection centre lands at the panel centre after magnifying by
    ''' newscalefactor. With offsetX 10, centre X 110, factor 2 and width 520, offsetX becomes
    ''' -(100) * 2 + 260 = 60.
    ''' </summary>
    Friend Sub getoffsetswindow()  'this function zooms into a windows selection
        Dim center As New Point(CInt((myoriginalPoint.X + mylastPoint.X) / 2), CInt((myoriginalPoint.Y + mylastPoint.Y) / 2)) 'determine the center of the rectangle selection
        Dim newscalefactor As Single = System.Math.Min(((Panel1.Width - 20) / mywidth), ((Panel1.Height - 20) / myheight))
        offsetX = -(center.X - offsetX) * newscalefactor + Panel1.Width / 2
        offsetY = (offsetY - center.Y) * newscalefactor + Panel1.Height / 2
    End Sub
    ''' <summary>
    ''' Shifts the view by the mouse drag distance. mylastPoint must be set before the call. Adding
    ''' the Y delta to offsetY moves the drawing in the same direction as the mouse, because screen
    ''' Y is measured from offsetY downward.
    ''' </summary>
    Friend Sub getoffsetspan()  'this function pans the geometry on the screen
        offsetX = offsetX + mylastPoint.X - myoriginalPoint.X
        offsetY = offsetY + mylastPoint.Y - myoriginalPoint.Y
    End Sub
    ''' <summary>
    ''' Blends the old offset with the cursor position by scaledelta. If scalefactor is multiplied
    ''' by scaledelta in the same step, the model point under the cursor keeps its screen position.
    ''' With offsetX 100, cursor X 300 and scaledelta 2, the new offsetX is 200 - 300 = -100, and
    ''' the point once at 300 stays at 300.
    ''' </summary>
    Friend Sub getoffsets() 'needed to configure zooming
        Dim mousecoordinates As System.Drawing.Point = System.Windows.Forms.Control.MousePosition
        offsetX = offsetX * scaledelta + Panel1.PointToClient(mousecoordinates).X * (1 - scaledelta)
        offsetY = offsetY * scaledelta + Panel1.PointToClient(mousecoordinates).Y * (1 - scaledelta)
    End Sub
    Private Sub Panel1_MouseUp(sender As Object, e As MouseEventArgs) Handles Panel1.MouseUp
        If panning Then
            mylastPoint = Panel1.PointToClient(System.Windows.Forms.Control.MousePosition)
            getoffsetspan()
            panning = False
            panningline = False
            Panel1.Cursor = Cursors.Cross
            Invalidate()
        End If
        If zoomingwindow Then 'this function zooms into a selection
            mylastPoint = Panel1.PointToClient(System.Windows.Forms.Control.MousePosition)
            mywidth = System.Math.Abs(mylastPoint.X - myoriginalPoint.X)
            myheight = System.Math.Abs(mylastPoint.Y - myoriginalPoint.Y)
            ' A selection with zero width or height still zooms if the other side is nonzero. The
            ' magnification is the panel-to-selection ratio, the same one getoffsetswindow
            ' recomputes for its offsets.
            If mywidth > 0 Or myheight > 0 Then
                scalefactor = scalefactor * System.Math.Min(((Panel1.Width - 20) / mywidth), ((Panel1.Height - 20) / myheight))
                getoffsetswindow()
            End If
            zoomingwindow = False
            rubberband = False
            rubberbandrect.Width = 0
            rubberbandrect.Height = 0
            Panel1.Cursor = Cursors.Cross
            Invalidate()
        End If
        If DrawingStrip Then
            panningline = False
            EndPoint = RealPoint(Panel1.PointToClient(System.Windows.Forms.Control.MousePosition))
            ' Holding Shift snaps the strip to its dominant axis. For dx = 5 and dy = -8 the strip
            ' becomes vertical, and equal magnitudes also give vertical.
            If My.Computer.Keyboard.ShiftKeyDown Then
                Dim dx, dy As Single
                dx = EndPoint.X - StartPoint.X
                dy = EndPoint.Y - StartPoint.Y
                If System.Math.Abs(dx) > System.Math.Abs(dy) Then
                    EndPoint.Y = StartPoint.Y
                Else
                    EndPoint.X = StartPoint.X
                End If
            End If
            ' The strip name uses the count before the add, so the first strip is "Strip 1".
            Dim mystrip = New Strip(StartPoint, EndPoint, "Strip " & SmartStrips.Count + 1, Cases, 30)
            SmartStrips.Add(mystrip)
            DrawingStrip = False
        End If
        If DrawingRecContour Then
            rubberband = False
            rubberbandrect.Width = 0
            rubberbandrect.Height = 0
            EndPoint = RealPoint(Panel1.PointToClient(System.Windows.Forms.Control.MousePosition))
            ' The two dragged corners are diagonal. apoint2 and apoint4 take the mixed coordinates
            ' to complete a closed four-line rectangle, and it is reversed when its AreaVector is
            ' negative so every contour is added with the same orientation.
            Dim apoint1 As New PointF
            Dim apoint2 As New PointF
            Dim apoint3 As New PointF
            Dim apoint4 As New PointF
            apoint1 = StartPoint
            apoint3 = EndPoint
            apoint2 = New PointF(apoint1.X, apoint3.Y)
            apoint4 = New PointF(apoint3.X, apoint1.Y)
            Dim myrectangle As New Polyline
            myrectangle.Lines.Add(New Line(apoint1, apoint2, 0))
            myrectangle.Lines.Add(New Line(apoint2, apoint3, 0))
            myrectangle.Lines.Add(New Line(apoint3, apoint4, 0))
            myrectangle.Lines.Add(New Line(apoint4, apoint1, 0))
            If myrectangle.AreaVector < 0 Then
                myrectangle.reverse()
            End If
            Dim mycontour = New Contour(myrectangle, Openings, "Contour " & SmartContours.Count, False, 1, -1, 8)
            SmartContours.Add(mycontour)
            EnableContour(mycontour)

            DrawingRecContour = False
        End If
    End Sub
    ''' <summary>
    ''' Clears every interactive-mode flag and the rubber band. The buffered image in myBuffer is
    ''' then copied back onto the panel, which erases any half-drawn rubber band without a full
    ''' redraw.
    ''' </summary>
    Private Sub CancelCommands()
        panning = False
        panningline = False
        Panel1.Cursor = Cursors.Cross
        zoomingwindow = False
        rubberband = False
        firstpoint = False
        rubberbandrect.Width = 0
        rubberbandrect.Height = 0
        Using panelGraphics As System.Drawing.Graphics = Panel1.CreateGraphics
            myBuffer.Render(panelGraphics)
        End Using
        Return
    End Sub
    ''' <summary>
    ''' Converts a screen position to model coordinates, the inverse of the offset and scale
    ''' mapping: X = (client X - offsetX) / scalefactor, and Y = (offsetY - client Y) / scalefactor
    ''' because screen Y grows downward.
    ''' </summary>
    Private Function mypoint(ByVal pscreen As Point)
        Dim addpoint As PointF = Panel1.PointToClient(pscreen)
        Dim pcentroid As New PointF
        pcentroid.X = (addpoint.X - offsetX) / scalefactor
        pcentroid.Y = (offsetY - addpoint.Y) / scalefactor
        Return pcentroid
    End Function

    'View Options Menu
    Private Sub FontToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FontsContextItem.Click
        ' The font changes only when the dialog returns OK. Invalidate then repaints the labels
        ' with the new font.
        If MultipleFormsAccess.theparentform.FontDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            myFont = MultipleFormsAccess.theparentform.FontDialog1.Font
            Invalidate()
        End If
    End Sub

    Private Sub ColorsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ColorsToolStripMenuItem.Click
        ViewOptions.Show()
    End Sub
#End Region

    ''' <summary>
    ''' Computes each surface's signed area with the trapezoid formula, summing dx times mean Y over
    ''' its segments. Columns 2 and 3 give the 1-based first and last Element_Connectivity rows,
    ''' inclusive. For the unit square (0,0),(1,0),(1,1),(0,1) traversed counterclockwise the sum is
    ''' -1, so column 4 stores 1 and the surface is a Slab. Clockwise traversal gives +1, which
    ''' marks an Opening. A zero sum also counts as Slab.
    ''' </summary>
    Friend Sub CalculateSurfaceAreas()
        Dim I, J, JJ, K As Integer
        Dim sum As Single
        J = MyDataset.Surfaces.Count
        For I = 0 To J - 1
            sum = 0
            JJ = MyDataset.Surfaces(I)(2)
            K = MyDataset.Surfaces(I)(3)
            Dim mySeg As Integer

            For mySeg = JJ - 1 To K - 1
                Dim N1, N2 As Integer
                Dim x1, y1, x2, y2 As Single
                Dim dx, AverageY As Single
                Dim Area As Single
                N1 = MyDataset.Element_Connectivity(mySeg)(0)
                N2 = MyDataset.Element_Connectivity(mySeg)(1)
                x1 = MyDataset.Extreme_Points(N1 - 1)(0)
                y1 = MyDataset.Extreme_Points(N1 - 1)(1)
                x2 = MyDataset.Extreme_Points(N2 - 1)(0)
                y2 = MyDataset.Extreme_Points(N2 - 1)(1)
                AverageY = (y1 + y2) / 2
                dx = x2 - x1
                Area = dx * AverageY
                sum = sum + Area
            Next
            MyDataset.Surfaces(I)(4) = -sum
            If sum > 0 Then
                MyDataset.Surfaces(I)(5) = "Opening"
            Else
                MyDataset.Surfaces(I)(5) = "Slab"
            End If

        Next



    End Sub

    ''' <summary>
    ''' Relies on the "Opening" labels written by CalculateSurfaceAreas, so it returns 0 until that
    ''' has run.
    ''' </summary>
    Friend Function OpeningsCount() As Integer
        Dim I, J As Integer
        J = 0
        For I = 0 To MyDataset.Surfaces.Count - 1
            If MyDataset.Surfaces(I)(5) = "Opening" Then
                J = J + 1
            End If
        Next
        Return J
    End Function

    ''' <summary>
    ''' Each Boundary_Conditions row holds 18 values in three groups of six, columns 0-5, 6-11 and
    ''' 12-17. BCof is applied to each group in turn, and its results go into columns 18, 19 and 20.
    ''' The single six-element array K is refilled for each group, so every call sees only that
    ''' group's values.
    ''' </summary>
    Friend Sub DetermineBoundaryConditions()
        Dim I, J, K() As Integer
        ReDim K(5)
        For I = 0 To MyDataset.Boundary_Conditions.Count - 1
            For J = 0 To 5
                K(J) = MyDataset.Boundary_Conditions(I)(J)
            Next
            MyDataset.Boundary_Conditions(I)(18) = BCof(K)
            For J = 6 To 11
                K(J - 6) = MyDataset.Boundary_Conditions(I)(J)
            Next
            MyDataset.Boundary_Conditions(I)(19) = BCof(K)
            For J = 12 To 17
                K(J - 12) = MyDataset.Boundary_Conditions(I)(J)
            Next
            MyDataset.Boundary_Conditions(I)(20) = BCof(K)
        Next
    End Sub
End Class
