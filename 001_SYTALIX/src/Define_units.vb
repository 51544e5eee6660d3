Option Explicit On
Public Class Define_units
    Dim isunitsloaded As Boolean = False
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim childforce As Results.ForceUnit = New Results.ForceUnit
        Dim childlength As Results.LengthUnit = New Results.LengthUnit
        childforce = ComboBox1.SelectedItem
        childlength = ComboBox2.SelectedItem
        ' The chosen units are pushed to childform before closing; a dialog shown modally is kept
        ' when closed, so it can be shown again (Mono leaves the windows a modal dialog disabled
        ' when it is only hidden).
        childform.setunit(childforce, childlength)
        Me.Close()
    End Sub


    Private Sub Define_units_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        UnitSystemListBindingSource.DataSource = childform.SmartUnits
        ' Mono's BindingSource clears DataMember when DataSource is set (the designer sets it
        ' first), so the force and length lists are named again once the unit systems are set.
        MyForceListBindingSource.DataMember = "myForceList"
        MyLengthListBindingSource.DataMember = "myLengthList"
        If Not isunitsloaded Then

        End If
        isunitsloaded = True
        ' Selections are set only after the binding source points at SmartUnits, so the unit lists
        ' exist to match against.
        ComboBox1.SelectedItem = childform.childForce
        ComboBox2.SelectedItem = childform.childLength
    End Sub
End Class
