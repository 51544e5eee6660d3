''' <summary>
''' Turns the support and load assemblies the user selects from the child form's lists into punching
''' assemblies. Button1 adds one entry per selected item to childform.PunchAsms, then recalculates
''' all entries before closing, while Button2 closes without adding anything.
''' </summary>
Public Class Add_assemblies

    Private Sub Add_assemblies_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Loading assembly lists
        ResultsAssembliesBindingSource.DataSource = childform.Assemblies
        ResultsLoadAssembliesBindingSource.DataSource = childform.LAssemblies

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' An exception in this loop is swallowed: entries added before it stay in PunchAsms, and
        ' the load loop below still runs.
        Try
            For Each selectedAsm As Results.ResultsAssembly In ListBox2.SelectedItems

                Dim NewPunchAsm As New Results.PunchingAssembly

                NewPunchAsm.IsSupport = True
                NewPunchAsm.Asm = selectedAsm
                ' The name prefix is what tells support entries apart from load entries.
                NewPunchAsm.Name = "Support:" & selectedAsm.ID
                NewPunchAsm.D = childform.T 'Thickness df transfers to Asm.t
                NewPunchAsm.calcProps()

                childform.PunchAsms.Add(NewPunchAsm)

            Next

        Catch ex As Exception

        End Try

        Try

            For Each selectedAsm As Results.ResultsLoadAssembly In ListBox1.SelectedItems

                Dim NewPunchAsm As New Results.PunchingAssembly

                NewPunchAsm.IsSupport = False
                NewPunchAsm.LAsm = selectedAsm
                NewPunchAsm.Name = "Load:" & selectedAsm.ID
                NewPunchAsm.D = childform.T 'Thickness df transfers to Asm.t
                NewPunchAsm.calcProps()

                childform.PunchAsms.Add(NewPunchAsm)

            Next


        Catch ex As Exception

        End Try

        ' This covers entries added by earlier uses of the dialog as well as the new ones.
        For Each o As Results.PunchingAssembly In childform.PunchAsms

            o.calcProps()
            o.updateAlpha()

        Next

        Close()

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        Close()

    End Sub

End Class
