''' <summary>
''' Detailing of the design beams: one row per design region with the check of the provided
''' reinforcement against the required areas (top and bottom bending steel, stirrups, torsion
''' longitudinal bars). Details... opens the reinforcement details of the selected region.
''' </summary>
Public Class Start_detailing
    Private rowBeams As New List(Of Results.DesignBeam)
    Private rowRegions As New List(Of Results.BeamDesignRegion)

    Private Sub Start_detailing_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Me.Visible Then FillRows()
    End Sub

    Private Sub FillRows()
        DataGridView1.Rows.Clear()
        rowBeams.Clear()
        rowRegions.Clear()
        For Each beam As Results.DesignBeam In childform.SmartBeams
            If beam.DesignRegions Is Nothing Then Continue For
            For Each region As Results.BeamDesignRegion In beam.DesignRegions
                ' A region gets its bar lists when its reinforcement details are first opened.
                If region.ReinforcementLayers Is Nothing Or region.Stirrups Is Nothing Or region.LongBars Is Nothing Then
                    DataGridView1.Rows.Add(beam.Name, region.Name, "Not detailed", "Not detailed", "Not detailed", "Not detailed")
                Else
                    DataGridView1.Rows.Add(beam.Name, region.Name, region.BendingTopTag, region.BendingBottomTag, region.StirrupTag, region.LongBarsTag)
                End If
                rowBeams.Add(beam)
                rowRegions.Add(region)
            Next
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim i As Integer = DataGridView1.CurrentRow.Index
        Dim beam As Results.DesignBeam = rowBeams(i)
        Dim details As New Define_reinforcement_details(beam, beam.Name, beam.Depth, rowRegions(i))
        details.ShowDialog()
        FillRows()
        DataGridView1.CurrentCell = DataGridView1.Rows(i).Cells(0)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
