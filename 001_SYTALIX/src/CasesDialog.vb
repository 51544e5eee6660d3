''' <summary>
''' Lists the model's load cases. ListBox1 is bound to LoadCasesListBindingSource, so the item
''' picked in the list is the binding source's Current, which Geometry reads as CurrentCase.
''' </summary>
Public Class CasesDialog

    Public Sub New(ByVal cases As Results.LoadCasesList)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        LoadCasesListBindingSource.DataSource = cases
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The model window is redrawn with the picked case; its Paint also shows the case name in
        ' the status bar.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        MultipleFormsAccess.childform.Invalidate()
    End Sub
End Class
