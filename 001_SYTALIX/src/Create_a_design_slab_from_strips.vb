''' <summary>
''' Shows the current child form's SmartStrips in a bound list, opens the strip definition form as a
''' modal dialog, and closes on request.
''' </summary>
Public Class Create_a_design_slab_from_strips

    Private Sub Create_a_design_slab_from_strips_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Binds once at load, so the list uses whichever form MultipleFormsAccess.childform holds
        ' at that moment.
        Me.StripsListBindingSource.DataSource = MultipleFormsAccess.childform.SmartStrips

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' ShowDialog blocks this form until the default instance of the definition form closes.
        My.Forms.Create_a_design_slab_from_strips_definition.ShowDialog()

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
