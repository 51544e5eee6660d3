''' <summary>
''' Defines a four-cornered region from grid rows 0 to 3 (X in column 1, Y in column 2), then builds
''' strip or contour design areas for it.
''' </summary>
Public Class Create_slab_design_region
    Dim isloaded As Boolean = False

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub Create_slab_design_region_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Rows are added only once, so the grid always holds exactly the four rows that Button2
        ' reads by index.
        If isloaded = False Then
            DataGridView1.Rows.Add(4)
            DataGridView1.Item(0, 0).Value = "Point 1"
            DataGridView1.Item(0, 1).Value = "Point 2"
            DataGridView1.Item(0, 2).Value = "Point 3"
            DataGridView1.Item(0, 3).Value = "Point 4"
            isloaded = True
        End If
        ' Checking RadioButton2 here raises CheckedChanged, which flips both text boxes to
        ' enabled. The next two lines force them back to disabled, so they start disabled for the
        ' default choice.
        If Not RadioButton1.Checked And Not RadioButton2.Checked Then
            RadioButton2.Checked = True
            TextBox1.Enabled = False
            TextBox2.Enabled = False
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closed, not hidden: Mono leaves the windows a modal dialog disabled when it is only hidden.
        Me.Close()
        Design_Slabs.Close()
        childform.Panel1.Focus()
        childform.DrawDesRegion()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim spacing As Double
        ' Val returns 0 for text that does not start with a number.
        spacing = Val(TextBox3.Text)
        Dim newslabregion As New Results.DesignSlabRegion("Region " & (childform.SmartSlabRegions.Count + 1))
        ' An empty cell's formatted value is an empty string, and converting it to Single throws.
        ' An unfilled point therefore shows the message and leaves before anything is added
        ' to childform.
        Try
            newslabregion.Point1 = New PointF(DataGridView1.Item(1, 0).FormattedValue, DataGridView1.Item(2, 0).FormattedValue)
            newslabregion.Point2 = New PointF(DataGridView1.Item(1, 1).FormattedValue, DataGridView1.Item(2, 1).FormattedValue)
            newslabregion.Point3 = New PointF(DataGridView1.Item(1, 2).FormattedValue, DataGridView1.Item(2, 2).FormattedValue)
            newslabregion.Point4 = New PointF(DataGridView1.Item(1, 3).FormattedValue, DataGridView1.Item(2, 3).FormattedValue)
        Catch ex As Exception
            MsgBox("Please draw a region or define its co-ordinates first.", MsgBoxStyle.OkOnly, "PLDesign")
            Exit Sub
        End Try

        newslabregion.Point1 = New PointF(DataGridView1.Item(1, 0).FormattedValue, DataGridView1.Item(2, 0).FormattedValue)
        newslabregion.Point2 = New PointF(DataGridView1.Item(1, 1).FormattedValue, DataGridView1.Item(2, 1).FormattedValue)
        newslabregion.Point3 = New PointF(DataGridView1.Item(1, 2).FormattedValue, DataGridView1.Item(2, 2).FormattedValue)
        newslabregion.Point4 = New PointF(DataGridView1.Item(1, 3).FormattedValue, DataGridView1.Item(2, 3).FormattedValue)
        If RadioButton1.Checked = True Then
            Dim strplist As New Results.StripsList

            ' Assigning Val's Double to Integer rounds half to even, so "2.5" gives 2.
            Dim n1 As Integer = Val(TextBox1.Text)
            Dim n2 As Integer = Val(TextBox2.Text)
            If n1 < 1 And n2 < 1 Then
                MsgBox("Please enter the number of strips.", MsgBoxStyle.OkOnly, "PLDesign")
                Exit Sub
            End If
            newslabregion.n1 = n1
            newslabregion.n2 = n2
            Dim dist1 As Double = Math.Sqrt((newslabregion.Point2.Y - newslabregion.Point1.Y) ^ 2 + (newslabregion.Point2.X - newslabregion.Point1.X) ^ 2)
            Dim spac1 As Double = dist1 / n1
            Dim dist2 As Double = Math.Sqrt((newslabregion.Point2.Y - newslabregion.Point3.Y) ^ 2 + (newslabregion.Point2.X - newslabregion.Point3.X) ^ 2)
            Dim spac2 As Double = dist2 / n2
            Dim dist3 As Double = Math.Sqrt((newslabregion.Point3.Y - newslabregion.Point4.Y) ^ 2 + (newslabregion.Point3.X - newslabregion.Point4.X) ^ 2)
            Dim spac3 As Double = dist3 / n1
            Dim dist4 As Double = Math.Sqrt((newslabregion.Point1.Y - newslabregion.Point4.Y) ^ 2 + (newslabregion.Point1.X - newslabregion.Point4.X) ^ 2)
            Dim spac4 As Double = dist4 / n2

            ' Edges 1-2 and 3-4 are split into n1 equal steps, and edges 2-3 and 4-1 into n2. For
            ' Point1 (0,0), Point2 (10,0) and n1 = 2, delta_x1 is 5, giving segments 0-5 and 5-10.
            Dim delta_x1 As Double = (newslabregion.Point2.X - newslabregion.Point1.X) / n1
            Dim delta_x2 As Double = (newslabregion.Point3.X - newslabregion.Point2.X) / n2
            Dim delta_x3 As Double = (newslabregion.Point4.X - newslabregion.Point3.X) / n1
            Dim delta_x4 As Double = (newslabregion.Point1.X - newslabregion.Point4.X) / n2
            Dim delta_y1 As Double = (newslabregion.Point2.Y - newslabregion.Point1.Y) / n1
            Dim delta_y2 As Double = (newslabregion.Point3.Y - newslabregion.Point2.Y) / n2
            Dim delta_y3 As Double = (newslabregion.Point4.Y - newslabregion.Point3.Y) / n1
            Dim delta_y4 As Double = (newslabregion.Point1.Y - newslabregion.Point4.Y) / n2

            Dim i As Integer = 1
            ' Segment i on edge 1-2 is paired with segment i walked back from Point4 toward
            ' Point3, so both count from the Point1/Point4 side. For a 10 x 6 rectangle P1 (0,0),
            ' P2 (10,0), P3 (10,6), P4 (0,6) with n1 = 2, the first strip runs from (2.5,0) to
            ' (2.5,6).
            For i = 0 To n1 - 1
                Dim pt1 As New PointF(newslabregion.Point1.X + i * delta_x1, newslabregion.Point1.Y + i * delta_y1)
                Dim pt2 As New PointF(newslabregion.Point1.X + (i + 1) * delta_x1, newslabregion.Point1.Y + (i + 1) * delta_y1)
                Dim strip1 As New Results.Strip(pt1, pt2, "AUX STRIP", childform.Cases, 30)

                Dim pt3 As New PointF(newslabregion.Point4.X - i * delta_x3, newslabregion.Point4.Y - i * delta_y3)
                Dim pt4 As New PointF(newslabregion.Point4.X - (i + 1) * delta_x3, newslabregion.Point4.Y - (i + 1) * delta_y3)
                Dim strip2 As New Results.Strip(pt3, pt4, "AUX STRIP", childform.Cases, 30)
                Dim auxstrip As New List(Of Results.Strip)
                auxstrip.Add(strip1)
                auxstrip.Add(strip2)
                'just to create the correct area name the first time
                Dim mean1 As New PointF((pt1.X + pt2.X) / 2, (pt1.Y + pt2.Y) / 2)
                Dim mean2 As New PointF((pt3.X + pt4.X) / 2, (pt3.Y + pt4.Y) / 2)
                ' When myDesignAreas is Nothing, Count throws, and the Catch starts the list with
                ' "Area 1". Numbering carries on across both loops, so the areas become Area 1 to
                ' n1+n2.
                Try
                    Dim strip As New Results.Strip(mean1, mean2, newslabregion.Name & " - Area " & newslabregion.myDesignAreas.Count + 1, childform.Cases, 30)
                    ' For example, a strip of length 6 with spacing 1 gets Npoints 6.
                    strip.Npoints = strip.Length / spacing
                    strip.Enabled = False
                    childform.SmartStrips.Add(strip)
                    strplist.Add(strip)
                    Dim designslabarea As New Results.DesignSlabArea(False, "Area " & (newslabregion.myDesignAreas.Count + 1), strip, auxstrip)
                    newslabregion.myDesignAreas.Add(designslabarea)
                Catch ex As Exception
                    Dim strip As New Results.Strip(mean1, mean2, newslabregion.Name & " - Area " & 1, childform.Cases, 30)
                    strip.Npoints = strip.Length / spacing
                    strip.Enabled = False
                    childform.SmartStrips.Add(strip)
                    strplist.Add(strip)
                    Dim designslabarea As New Results.DesignSlabArea(False, "Area " & (1), strip, auxstrip)
                    newslabregion.myDesignAreas = New List(Of Results.DesignSlabArea) From {designslabarea}
                End Try

            Next


            ' Segment i on edge 2-3 is paired with segment i walked from Point1 toward Point4,
            ' both counted from the Point2/Point1 side. In the rectangle above with n2 = 2, the
            ' first strip runs from (10,1.5) to (0,1.5).
            For i = 0 To n2 - 1
                Dim pt1 As New PointF(newslabregion.Point2.X + i * delta_x2, newslabregion.Point2.Y + i * delta_y2)
                Dim pt2 As New PointF(newslabregion.Point2.X + (i + 1) * delta_x2, newslabregion.Point2.Y + (i + 1) * delta_y2)
                Dim strip1 As New Results.Strip(pt1, pt2, "AUX STRIP", childform.Cases, 30)
                Dim pt3 As New PointF(newslabregion.Point1.X - i * delta_x4, newslabregion.Point1.Y - i * delta_y4)
                Dim pt4 As New PointF(newslabregion.Point1.X - (i + 1) * delta_x4, newslabregion.Point1.Y - (i + 1) * delta_y4)
                Dim strip2 As New Results.Strip(pt3, pt4, "AUX STRIP", childform.Cases, 30)
                Dim auxstrip As New List(Of Results.Strip)
                auxstrip.Add(strip1)
                auxstrip.Add(strip2)
                Dim mean1 As New PointF((pt1.X + pt2.X) / 2, (pt1.Y + pt2.Y) / 2)
                Dim mean2 As New PointF((pt3.X + pt4.X) / 2, (pt3.Y + pt4.Y) / 2)
                Try
                    Dim strip As New Results.Strip(mean1, mean2, newslabregion.Name & " - Area " & newslabregion.myDesignAreas.Count + 1, childform.Cases, 30)
                    strip.Npoints = strip.Length / spacing
                    strip.Enabled = False
                    childform.SmartStrips.Add(strip)
                    strplist.Add(strip)
                    Dim designslabarea As New Results.DesignSlabArea(False, "Area " & (newslabregion.myDesignAreas.Count + 1), strip, auxstrip)
                    newslabregion.myDesignAreas.Add(designslabarea)
                Catch ex As Exception
                    Dim strip As New Results.Strip(mean1, mean2, newslabregion.Name & " - Area " & 1, childform.Cases, 30)
                    strip.Npoints = strip.Length / spacing
                    childform.SmartStrips.Add(strip)
                    strip.Enabled = False
                    strplist.Add(strip)
                    Dim designslabarea As New Results.DesignSlabArea(False, "Area " & (1), strip, auxstrip)
                    newslabregion.myDesignAreas = New List(Of Results.DesignSlabArea) From {designslabarea}
                End Try

            Next
            ' The region is registered only after all its areas exist. Solve receives only the
            ' strips created here.
            childform.SmartSlabRegions.Add(newslabregion)
            childform.Solve(strplist)
            Me.Close()
            Dim EditSlab As New Edit_Design_Slab(newslabregion)
            childform.EditSlabWindows.Add(EditSlab)
            For Each designarea As Results.DesignSlabArea In newslabregion.myDesignAreas
                ' The window is not shown yet, so its list box holds no items: the area is picked through
                ' the binding source the list box follows.
                EditSlab.DesignSlabAreasListBindingSource.Position = newslabregion.myDesignAreas.IndexOf(designarea)
                EditSlab.up()
                EditSlab.DesignSlabAreasListBindingSource.ResetBindings(False)
                EditSlab.DesignSlabAreasListBindingSource.ResetCurrentItem()
            Next
        Else
            ' The closed outline P1-P2-P3-P4-P1 becomes a single contour covering the whole
            ' region.
            Dim polyline As New GraphicsObjects.Polyline
            Dim line1 As New GraphicsObjects.Line(newslabregion.Point1, newslabregion.Point2, 0)
            Dim line2 As New GraphicsObjects.Line(newslabregion.Point2, newslabregion.Point3, 0)
            Dim line3 As New GraphicsObjects.Line(newslabregion.Point3, newslabregion.Point4, 0)
            Dim line4 As New GraphicsObjects.Line(newslabregion.Point4, newslabregion.Point1, 0)
            polyline.Addline(line1)
            polyline.Addline(line2)
            polyline.Addline(line3)
            polyline.Addline(line4)
            Dim contours As New List(Of Results.Contour)
            ' This uses the same Nothing-list fallback as the strip branch. Only an area created
            ' through the Catch is marked IsABasicAra.
            Try
                Dim contour As Results.Contour
                contour = New Results.Contour(polyline, childform.Openings, newslabregion.Name & " - Area " & newslabregion.myDesignAreas.Count + 1, False, 1, -1, 8)
                contour.Spacing = spacing
                contour.Enabled = True
                childform.SmartContours.Add(contour)
                contours.Add(contour)
                Dim designarea As Results.DesignSlabArea = New Results.DesignSlabArea(True, "Area " & newslabregion.myDesignAreas.Count + 1, contour)
                newslabregion.myDesignAreas.Add(designarea)
            Catch ex As Exception
                Dim contour As Results.Contour
                contour = New Results.Contour(polyline, childform.Openings, newslabregion.Name & " - Area " & 1, False, 1, -1, 8)
                contour.Spacing = spacing
                contour.Enabled = True
                childform.SmartContours.Add(contour)
                contours.Add(contour)
                Dim designarea As Results.DesignSlabArea = New Results.DesignSlabArea(True, "Area " & 1, contour)
                designarea.IsABasicAra = True
                Try
                    newslabregion.myDesignAreas.Add(designarea)
                Catch ex2 As Exception
                    newslabregion.myDesignAreas = New List(Of Results.DesignSlabArea) From {designarea}
                End Try
            End Try
            ' Item(0) is the first area in the list. The span is appended to it, or a new span
            ' list is created when Add throws.
            Try
                Dim span As New Results.DesignSlab("Span 1", newslabregion.Point1, newslabregion.Point2, newslabregion.Point3, newslabregion.Point4)
                newslabregion.myDesignAreas.Item(0).myDesignSlabs.Add(span)
            Catch ex As Exception
                Dim span As New Results.DesignSlab("Span 1", newslabregion.Point1, newslabregion.Point2, newslabregion.Point3, newslabregion.Point4)
                Dim list As New List(Of Results.DesignSlab)
                list.Add(span)
                newslabregion.myDesignAreas.Item(0).myDesignSlabs = list
            End Try


            childform.SmartSlabRegions.Add(newslabregion)
            childform.Solve(contours)
            Me.Close()
            Dim EditSlab As New Edit_Design_Slab(newslabregion)
            childform.EditSlabWindows.Add(EditSlab)
        End If

    End Sub

    ''' <summary>
    ''' This fires both when RadioButton2 is checked and when it is unchecked. The toggle therefore
    ''' keeps the strip-count boxes enabled exactly while RadioButton1 is checked, provided they
    ''' start disabled.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        TextBox1.Enabled = Not TextBox1.Enabled
        TextBox2.Enabled = Not TextBox2.Enabled
    End Sub
End Class
