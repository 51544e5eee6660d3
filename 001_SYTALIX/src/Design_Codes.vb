Public Class Design_Codes
    Dim codesloaded As Boolean = False
    Private Sub Design_Codes_Load(sender As Object, e As EventArgs) Handles Me.Load
        'show list of codes in listbox2. upon change of selection
        'of listbox2, retrieve user selected code and show params
        'accordingly in listbox1
        Me.DesignCodeListBindingSource.DataSource = MultipleFormsAccess.childform.SmartCodes
        ' Mono's BindingSource clears DataMember when DataSource is set (the designer sets it
        ' first), so the parameters are named again once the codes are set.
        Me.MyParamsBindingSource.DataMember = "myParams"
        ' Must follow the DataSource assignment: selecting the code moves the binding position, so
        ' ListBox1 shows that code's parameters.
        Me.ListBox2.SelectedItem = MultipleFormsAccess.childform.childCode
        If codesloaded = False Then
        End If
        codesloaded = True
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim tempcode As Results.DesignCode
        ' Nothing when no code is selected.
        tempcode = CType(ListBox2.SelectedItem, Results.DesignCode)
        MultipleFormsAccess.childform.setcode(tempcode)
        ' Closed, not hidden: Mono leaves the windows a modal dialog disabled when it is only hidden.
        Me.Close()
    End Sub
End Class
