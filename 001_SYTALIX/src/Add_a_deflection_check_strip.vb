Public Class Add_a_deflection_check_strip

    Private Sub Add_a_deflection_check_strip_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Loading Strip List 
        StripsListBindingSource.DataSource = childform.SmartStrips

    End Sub
    
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' Each selected strip becomes its own check; a strip already in the list is added again.
        For Each selectedStrip As Results.Strip In ListBox1.SelectedItems

            Dim NewDefinitionCheckStrip As New Results.DefinitionCheckStrip

            NewDefinitionCheckStrip.Strip = selectedStrip
            childform.SmartDefinitionCheckStrips.Add(NewDefinitionCheckStrip)

        Next

        ' Ending the modal show hides this instance (Hide does not end it under Mono), and Load
        ' runs only on first show, so the list keeps its first data source.
        DialogResult = DialogResult.OK

    End Sub

End Class
