' Lists the deflection check strips kept in childform.SmartDefinitionCheckStrips through a
' BindingSource, removes the current one, and opens a separate dialog to add one. Closing only
' sets DialogResult, so the same instance stays alive and can be shown again.
Option Explicit On
Public Class Deflection_Strips_Manager
    Dim isPloaded As Boolean = False
    Private Sub Deflection_Strips_Manager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DefinitionCheckStripListBindingSource.DataSource = childform.SmartDefinitionCheckStrips
        ' The flag keeps the eight moment results from being added to ComboBox2 twice if Load runs
        ' again on the same instance.
        If Not isPloaded Then
            ComboBox2.Items.Add(Results.SmartPoint.AResult.Mxx)
            ComboBox2.Items.Add(Results.SmartPoint.AResult.Myy)
            ComboBox2.Items.Add(Results.SmartPoint.AResult.Mxxdes)
            ComboBox2.Items.Add(Results.SmartPoint.AResult.Myydes)
            ComboBox2.Items.Add(Results.SmartPoint.AResult.Mii)
            ComboBox2.Items.Add(Results.SmartPoint.AResult.Mjj)
            ComboBox2.Items.Add(Results.SmartPoint.AResult.Miides)
            ComboBox2.Items.Add(Results.SmartPoint.AResult.Mjjdes)
            isPloaded = True
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Ends the modal show (Hide does not under Mono); the form is hidden, not disposed.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Add_a_deflection_check_strip.ShowDialog()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Removes whichever strip the binding source marks as current straight from childform's
        ' collection.
        childform.SmartDefinitionCheckStrips.Remove(DefinitionCheckStripListBindingSource.Current)
    End Sub
End Class
