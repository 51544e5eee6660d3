''' <summary>
''' Shown once at start. Fills the model window's lists of design codes, unit systems and
''' materials, then sets the model's design code, units and default material from the choices.
''' </summary>
Public Class Model_setup

    Private Sub Model_setup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The lists are filled only while empty, so showing the form again adds no second set.
        If childform.SmartCodes.Count = 0 Then childform.loadcodes()
        If childform.SmartUnits.Count = 0 Then childform.loadunits()
        If childform.SmartMaterials.Count = 0 Then childform.loadmaterials()

        ComboBox1.DataSource = childform.SmartCodes
        ComboBox1.DisplayMember = "Name"
        ComboBox2.DataSource = childform.SmartUnits(0).myForceList
        ComboBox2.DisplayMember = "UnitName"
        ComboBox3.DataSource = childform.SmartUnits(0).myLengthList
        ComboBox3.DisplayMember = "UnitName"
        ComboBox4.DataSource = childform.SmartMaterials
        ComboBox4.DisplayMember = "MatName"

        ' Starts from the model's current choices, or kN and m when none is set yet.
        If childform.childCode IsNot Nothing Then ComboBox1.SelectedItem = childform.childCode
        If childform.childForce.UnitName Is Nothing Then
            ComboBox2.SelectedIndex = ComboBox2.FindStringExact("KN")
            ComboBox3.SelectedIndex = ComboBox3.FindStringExact("m")
        Else
            ComboBox2.SelectedItem = childform.childForce
            ComboBox3.SelectedItem = childform.childLength
        End If
        If childform.DefaultMaterial IsNot Nothing Then ComboBox4.SelectedItem = childform.DefaultMaterial
    End Sub

    ''' <summary>
    ''' A change of units picks the default material made for those units ("Default KN-m" for kN
    ''' and m), when there is one.
    ''' </summary>
    Private Sub Units_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged, ComboBox3.SelectedIndexChanged
        If ComboBox2.SelectedIndex < 0 Or ComboBox3.SelectedIndex < 0 Then Exit Sub
        Dim i As Integer = ComboBox4.FindStringExact("Default " & ComboBox2.Text & "-" & ComboBox3.Text)
        If i >= 0 Then ComboBox4.SelectedIndex = i
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        childform.setcode(CType(ComboBox1.SelectedItem, Results.DesignCode))
        childform.setunit(CType(ComboBox2.SelectedItem, Results.ForceUnit), CType(ComboBox3.SelectedItem, Results.LengthUnit))
        childform.DefaultMaterial = CType(ComboBox4.SelectedItem, Results.DesignMaterial)
        Me.Close()
    End Sub
End Class
