''' <summary>
''' Adds an additional reinforcement area to the region of the Edit_Design_Slab window that opens
''' it. The four corners are typed into the grid (X in column 1, Y in column 2) or drawn on the
''' model, where the area under design shows in blue where its basic reinforcement moments suffice
''' and in red where they do not.
''' </summary>
Public Class Create_additional_reinforcement_areas
    Public parentW As Edit_Design_Slab

    Public Sub New(ByVal parent As Edit_Design_Slab)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        parentW = parent
        ' The grid always holds the four rows that the drawing and Button2 write and read by index.
        DataGridView1.Rows.Add(4)
        DataGridView1.Item(0, 0).Value = "Point 1"
        DataGridView1.Item(0, 1).Value = "Point 2"
        DataGridView1.Item(0, 2).Value = "Point 3"
        DataGridView1.Item(0, 3).Value = "Point 4"
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The model window takes the next four clicks as the corners and shows this form again after
    ''' the fourth.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closed, not hidden: Mono leaves the windows a modal dialog disabled when it is only hidden.
        ' The edit window and the slab manager are modal too and would keep the model window from
        ' taking the clicks, so they close as well (as Create_slab_design_region's Draw does).
        Me.Close()
        parentW.Close()
        Design_Slabs.Close()
        childform.Panel1.Focus()
        childform.DrawDesRegion2(Me)
    End Sub

    ''' <summary>
    ''' The corners become a contour that is solved at the given point spacing, and the contour a
    ''' design area (not basic, so Edit_Design_Slab can delete it) with two spans over the corners:
    ''' the region is designed on top of its basic mesh, so startslabdesign gives the first span of
    ''' every area that mesh and designs the second for the steel beyond it.
    ''' It is designed for the same load case and material as the area selected in the edit window.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim p(3) As PointF
        ' An empty cell's formatted value is an empty string, and converting it to Single throws.
        Try
            For i As Integer = 0 To 3
                p(i) = New PointF(DataGridView1.Item(1, i).FormattedValue, DataGridView1.Item(2, i).FormattedValue)
            Next
        Catch ex As Exception
            MsgBox("Please draw a region or define its co-ordinates first.", MsgBoxStyle.OkOnly, "PLDesign")
            Exit Sub
        End Try

        Dim myRegion As Results.DesignSlabRegion = parentW.myRegion
        Dim polyline As New GraphicsObjects.Polyline
        For i As Integer = 0 To 3
            polyline.Addline(New GraphicsObjects.Line(p(i), p((i + 1) Mod 4), 0))
        Next
        Dim n As Integer = myRegion.myDesignAreas.Count + 1
        Dim contour As New Results.Contour(polyline, childform.Openings, myRegion.Name & " - Area " & n, False, 1, -1, 8)
        contour.Spacing = Val(TextBox1.Text)
        contour.Enabled = True
        childform.SmartContours.Add(contour)

        Dim designarea As New Results.DesignSlabArea(True, "Area " & n, contour)
        Dim basicarea As Results.DesignSlabArea = CType(parentW.DesignSlabAreasListBindingSource.Current, Results.DesignSlabArea)
        If basicarea IsNot Nothing Then
            designarea.LCindex = basicarea.LCindex
            designarea.Material = basicarea.Material
        End If
        designarea.addslab(New Results.DesignSlab("Span 1", p(0), p(1), p(2), p(3)))
        designarea.addslab(New Results.DesignSlab("Span 2", p(0), p(1), p(2), p(3)))
        myRegion.myDesignAreas.Add(designarea)

        childform.Solve(New List(Of Results.Contour) From {contour})
        parentW.loads()
        Me.Close()
    End Sub
End Class
