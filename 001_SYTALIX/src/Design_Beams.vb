''' <summary>
''' Dialog for loading beam assemblies from the shared child form, editing them and starting their
''' design. On load it binds the list to the child form's SmartBeams collection and enables buttons
''' by whether any beams exist. Loading beams enables Design. Design needs at least one material,
''' shows the export-notes dialog, passes its choice to exportcalcnotes, and only then calls
''' startBeamDesign.
''' </summary>
Public Class Design_Beams
    ''' <summary>
    ''' Guards the status items so they are not added twice if Load runs again on this instance.
    ''' </summary>
    Private isloaded As Boolean = False
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Ending the modal dialog only hides it, so this form instance and its bound list stay in use
        ' (under Mono a Hide leaves the main window disabled).
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub Design_Beams_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DesignBeamListBindingSource.DataSource = MultipleFormsAccess.childform.SmartBeams

        If isloaded = False Then
            ComboBox1.Items.Add(SYTALIX.Results.SolStatus.ToBeSolved)
            ComboBox1.Items.Add(SYTALIX.Results.SolStatus.Solved)

            ComboBox1.SelectedItem = SYTALIX.Results.SolStatus.ToBeSolved
            isloaded = True
        End If

        Try
            ' Once beams exist, loading is blocked and Design is enabled; any exception here is
            ' ignored.
            If MultipleFormsAccess.childform.SmartBeams.Count > 0 Then Button1.Enabled = False
            Button2.Enabled = MultipleFormsAccess.childform.SmartBeams.Count > 0
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        MultipleFormsAccess.childform.readBeamAssemblies()
        Button2.Enabled = MultipleFormsAccess.childform.SmartBeams.Count > 0
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Edit_Design_Beam.ShowDialog()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        'checking materials
        If MultipleFormsAccess.childform.SmartMaterials.Count = 0 Then
            MsgBox("Please define design materials first.")
        Else

            ' Shows the dialog again until it sets IsClosed. Resetting the flag afterwards lets
            ' the next design run show it again.
            While ExportCalcNotes.IsClosed = False
                ExportCalcNotes.ShowDialog()
            End While

            ExportCalcNotes.IsClosed = False


            If ExportCalcNotes.IsExport = True Then
                MultipleFormsAccess.childform.exportcalcnotes(ExportCalcNotes.TextBox1.Text, True, "dummy")
            Else
                MultipleFormsAccess.childform.exportcalcnotes("null", False, "dummy")
            End If

            MultipleFormsAccess.childform.startBeamDesign()

        End If
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim i As Integer
        ' SelectedIndex is -1 with no selection, so the indexing throws and the empty Catch makes
        ' the click do nothing.
        i = ListBox1.SelectedIndex

        Try
            Dim f2 As New Define_beam_design_regions(MultipleFormsAccess.childform.SmartBeams(i))
            f2.ShowDialog()
        Catch ex As Exception

        End Try

    End Sub
End Class
