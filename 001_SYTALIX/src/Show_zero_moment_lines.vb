''' <summary>
''' Fills a combo box with eight moment result kinds when the form loads and sets default text in
''' the tolerance box and a second text box; the close button only hides the form.
''' </summary>
Public Class Show_zero_moment_lines

    Private Sub Show_zero_moment_lines_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ComboBox3.Items.Add(Results.SmartPoint.AResult.Mxx)
        ComboBox3.Items.Add(Results.SmartPoint.AResult.Myy)
        ComboBox3.Items.Add(Results.SmartPoint.AResult.Mxxdes)
        ComboBox3.Items.Add(Results.SmartPoint.AResult.Myydes)
        ComboBox3.Items.Add(Results.SmartPoint.AResult.Mii)
        ComboBox3.Items.Add(Results.SmartPoint.AResult.Mjj)
        ComboBox3.Items.Add(Results.SmartPoint.AResult.Miides)
        ComboBox3.Items.Add(Results.SmartPoint.AResult.Mjjdes)
        ' The numeric literals become strings through implicit conversion, which follows the
        ' current culture's decimal separator.
        tolerancebox.Text = 0.001
        TextBox1.Text = 0.05

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Hide leaves the form instance alive, so its entries remain when it is shown again.
        Hide()
    End Sub
End Class
