''' <summary>
''' Defines a design slab on the result strip chosen in Create_a_design_slab_from_strips: a band
''' of the given width centred on the strip, added to the main model region. Its spans are split
''' where the design moment along the strip changes sign.
''' </summary>
Public Class Create_a_design_slab_from_strips_definition

    ''' <summary>
    ''' The default instance is shown again for each design slab, so the fields are set on every
    ''' showing.
    ''' </summary>
    Private Sub Create_a_design_slab_from_strips_definition_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Not Me.Visible Then Exit Sub
        Dim strip As Results.Strip = CType(Create_a_design_slab_from_strips.StripsListBindingSource.Current, Results.Strip)
        If strip IsNot Nothing Then Label3.Text = "Result strip: " & strip.ID
        Try
            TextBox1.Text = "Design strip " & (childform.MainModelSlabRegion.myDesignAreas.Count + 1)
        Catch ex As Exception
            TextBox1.Text = "Design strip 1"
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim strip As Results.Strip = CType(Create_a_design_slab_from_strips.StripsListBindingSource.Current, Results.Strip)
        If strip Is Nothing Then
            MsgBox("Please choose a result strip first.")
            Exit Sub
        End If
        Dim region As Results.DesignSlabRegion = childform.MainModelSlabRegion
        Dim da As New Results.DesignSlabArea(False, TextBox1.Text, strip, Val(TextBox2.Text))
        ' The region's list is Nothing until its first area, so Add throws and a new list starts.
        Try
            region.myDesignAreas.Add(da)
        Catch ex As Exception
            region.myDesignAreas = New List(Of Results.DesignSlabArea) From {da}
        End Try

        ' The edit window of the main region builds the spans of the selected area, as the model
        ' window does for every area when it loads. A strip without results gives no spans.
        Dim editwindow As Edit_Design_Slab = childform.MainModelSlabRegionEditWindow
        editwindow.loads()
        Try
            editwindow.DesignSlabAreasListBindingSource.Position = region.myDesignAreas.IndexOf(da)
            editwindow.up()
        Catch ex As Exception
        End Try
        editwindow.DesignSlabAreasListBindingSource.ResetBindings(False)
        editwindow.DesignSlabAreasListBindingSource.ResetCurrentItem()

        Me.Close()
        Create_a_design_slab_from_strips.Close()
    End Sub
End Class
