''' <summary>
''' Edits the breaks and design regions of one design beam. A break is a point on the beam at a
''' distance from its start; a region runs from one break to another and is designed at its
''' section point, a fraction of the way along it. Reinforcement details of a region are edited
''' in Define_reinforcement_details.
''' </summary>
Public Class Define_beam_design_regions
    Private mybeam As Results.DesignBeam

    Public Sub New(ByVal beam As Results.DesignBeam)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mybeam = beam
        Me.Text = "Design regions - " & beam.Name
        If mybeam.Breaks Is Nothing Then mybeam.Breaks = New List(Of Results.BeamBreak)
        If mybeam.DesignRegions Is Nothing Then mybeam.DesignRegions = New List(Of Results.BeamDesignRegion)
        BreaksBindingSource.DataSource = mybeam.Breaks
        StartBreakBindingSource.DataSource = mybeam.Breaks
        EndBreakBindingSource.DataSource = mybeam.Breaks
        RegionsBindingSource.DataSource = mybeam.DesignRegions
        Label7.Text = "Beam length: " & mybeam.Length
        TextBox1.Text = "Break " & (mybeam.Breaks.Count + 1)
        TextBox3.Text = "Region " & (mybeam.DesignRegions.Count + 1)
    End Sub

    ''' <summary>
    ''' Adds a break at the typed distance from the beam start, kept in order of distance.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim d As Double = Val(TextBox2.Text)
        Dim sp As New PointF(mybeam.BeamStartPtX, mybeam.BeamStartPtY)
        Dim ep As New PointF(mybeam.BeamEndPtX, mybeam.BeamEndPtY)
        Dim f As Double = d / mybeam.Length
        Dim newbreak As New Results.BeamBreak(TextBox1.Text, sp.X + f * (ep.X - sp.X), sp.Y + f * (ep.Y - sp.Y), sp, ep)
        Dim breaks As List(Of Results.BeamBreak) = mybeam.Breaks
        Dim i As Integer = 0
        Do While i < breaks.Count AndAlso breaks(i).AbsDistance <= d
            i += 1
        Loop
        breaks.Insert(i, newbreak)
        BreaksBindingSource.ResetBindings(False)
        StartBreakBindingSource.ResetBindings(False)
        EndBreakBindingSource.ResetBindings(False)
        TextBox1.Text = "Break " & (breaks.Count + 1)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim startbreak As Results.BeamBreak = CType(ComboBox1.SelectedItem, Results.BeamBreak)
        Dim endbreak As Results.BeamBreak = CType(ComboBox2.SelectedItem, Results.BeamBreak)
        If startbreak Is Nothing Or endbreak Is Nothing OrElse startbreak Is endbreak Then
            MsgBox("Please choose two different breaks.")
            Exit Sub
        End If
        Dim region As New Results.BeamDesignRegion(TextBox3.Text, startbreak, endbreak, Val(TextBox4.Text), False)
        mybeam.DesignRegions.Add(region)
        RegionsBindingSource.ResetBindings(False)
        RegionsBindingSource.Position = RegionsBindingSource.Count - 1
        TextBox3.Text = "Region " & (mybeam.DesignRegions.Count + 1)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If RegionsBindingSource.Current IsNot Nothing Then RegionsBindingSource.RemoveCurrent()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim region As Results.BeamDesignRegion = CType(RegionsBindingSource.Current, Results.BeamDesignRegion)
        If region Is Nothing Then Exit Sub
        Dim details As New Define_reinforcement_details(mybeam, mybeam.Name, mybeam.Depth, region)
        details.ShowDialog()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Me.Close()
    End Sub
End Class
