Public Class Edit_Design_Beam

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Ending the modal dialog only hides it, so this instance and its bindings are kept for reuse
        ' (under Mono a Hide leaves the windows below disabled); with ControlBox off, this button is
        ' the only way to close.
        DialogResult = DialogResult.Cancel
    End Sub

    Dim isloaded As Boolean = False
    Private Sub Edit_Design_Beam_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'leggo le lista degli elementi
        DesignBeamListBindingSource.DataSource = childform.SmartBeams
        EnvelopeListBindingSource.DataSource = childform.SmartEnvelopeList
        DesignMaterialListBindingSource.DataSource = childform.SmartMaterials
        LoadCasesListBindingSource.DataSource = childform.Cases
        'disabilito i cambiamenti manuali
        TextBox2.Enabled = False
        TextBox3.Enabled = False

        ' isloaded becomes True only when childform.Cases holds at least one load case. With none,
        ' the Solved items are added again on any later Load.
        If Not isloaded Then
            'popolazione ComboBox Solved
            ComboBox1.Items.Add(Results.SolStatus.ToBeSolved)
            ComboBox1.Items.Add(Results.SolStatus.Solved)
            ComboBox1.SelectedItem = Results.SolStatus.ToBeSolved

            For Each lcase As Results.LoadCase In childform.Cases
                isloaded = True
            Next
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button2_Click_1(sender As Object, e As EventArgs) Handles Button2.Click
        'devo risalire all'elemento corretto e far comparire la finestra
        Dim bindex As Integer = ListBox1.SelectedIndex
        Try
            ' ListBox1 is bound to SmartBeams, so its selected index picks the same beam.
            Using x As New Define_beam_design_regions(childform.SmartBeams(bindex))
                x.ShowDialog()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
