''' <summary>
''' Turns the contours selected in a list into design slab areas attached to the first slab region
''' of childform. On load, the list is bound to childform.SmartContours. The create button checks
''' that design materials and a slab region exist, then builds one area holding one four-corner slab
''' for each selected contour. The other button closes the dialog without changing anything.
''' </summary>
Public Class Create_a_design_slab_from_a_contour
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' Both checks run before any contour is processed, so nothing is added when either
        ' collection is empty.
        If childform.SmartMaterials.Count = 0 Then
            MsgBox("Please define design materials first.")
            Exit Sub
        End If
        If childform.SmartSlabRegions.Count = 0 Then
            MsgBox("Please define a slab region first.")
            Exit Sub
        End If
        For Each c As SYTALIX.Results.Contour In ListBox1.SelectedItems
            Dim ds As String
            Try
                ' The name counts the region's existing areas plus one, so two areas give "Design
                ' strip 3"; if reading the count throws, for instance because myDesignAreas is
                ' Nothing, the name falls back to "Design strip 1".
                ds = "Design strip " + (childform.SmartSlabRegions.Item(0).myDesignAreas.Count + 1).ToString
            Catch ex As Exception
                ds = "Design strip 1"
            End Try
            Dim da As New SYTALIX.Results.DesignSlabArea(True, ds, c)
            Dim spanId = "Design span 1"
            ' A contour with fewer than four edges is skipped with a message, and the remaining
            ' selections are still processed.
            If da.Contour.MainPolygon.Lines.Count < 4 Then
                MsgBox("The selected contour needs at least four edges to create a design slab.")
                Continue For
            End If
            Dim p0 = CType(da.Contour.MainPolygon.Lines(0), SYTALIX.GraphicsObjects.Line)
            Dim p1 = CType(da.Contour.MainPolygon.Lines(1), SYTALIX.GraphicsObjects.Line)
            Dim p2 = CType(da.Contour.MainPolygon.Lines(2), SYTALIX.GraphicsObjects.Line)
            Dim p3 = CType(da.Contour.MainPolygon.Lines(3), SYTALIX.GraphicsObjects.Line)
            ' The slab's corners are the start points of the first four edges only, so edges
            ' beyond the fourth do not shape the slab.
            Dim d = New SYTALIX.Results.DesignSlab(spanId, p0.StartPointF, p1.StartPointF, p2.StartPointF, p3.StartPointF)
            Dim dlist = New List(Of SYTALIX.Results.DesignSlab)
            dlist.Add(d)
            da.myDesignSlabs = dlist
            Try
                ' If adding throws, a new list holding just this area replaces myDesignAreas.
                childform.SmartSlabRegions.Item(0).myDesignAreas.Add(da)
            Catch ex As Exception
                Dim ls As New List(Of SYTALIX.Results.DesignSlabArea)
                ls.Add(da)
                childform.SmartSlabRegions.Item(0).myDesignAreas = ls
            End Try
        Next
        ' The dialog closes after the loop even when some contours were skipped.
        Me.Close()
    End Sub

    Private Sub Create_a_design_slab_from_a_contour_Load(sender As Object, e As EventArgs) Handles Me.Load
        ContoursListBindingSource.DataSource = childform.SmartContours
    End Sub
End Class
