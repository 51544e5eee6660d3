''' <summary>
''' Lists the design materials of the active model window. The boxes edit the material picked in
''' the list; Add appends a copy of it and Delete removes it; Close makes the one picked the model's.
''' </summary>
Public Class Design_Materials

    ''' <summary>
    ''' The default instance is shown again later, possibly for another model window, so the list
    ''' is bound on every showing.
    ''' </summary>
    Private Sub Design_Materials_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        If Me.Visible Then DesignMaterialListBindingSource.DataSource = childform.SmartMaterials
        ' The list opens at the model's material.
        If Me.Visible Then DesignMaterialListBindingSource.Position = childform.SmartMaterials.IndexOf(childform.DefaultMaterial)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim m As Results.DesignMaterial = CType(DesignMaterialListBindingSource.Current, Results.DesignMaterial)
        Dim newmaterial As Results.DesignMaterial
        If m Is Nothing Then
            newmaterial = New Results.DesignMaterial("Material " & (childform.SmartMaterials.Count + 1), 0, 0, 0, 0)
        Else
            newmaterial = New Results.DesignMaterial("Material " & (childform.SmartMaterials.Count + 1), m.EConcrete, m.fcuConcrete, m.ESteel, m.fySteel)
            newmaterial.fyStStirrups = m.fyStStirrups
        End If
        DesignMaterialListBindingSource.Add(newmaterial)
        DesignMaterialListBindingSource.Position = DesignMaterialListBindingSource.Count - 1
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If DesignMaterialListBindingSource.Current IsNot Nothing Then DesignMaterialListBindingSource.RemoveCurrent()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The material picked (added or edited) becomes the model's: new design areas take it.
        DesignMaterialListBindingSource.EndEdit()
        If DesignMaterialListBindingSource.Current IsNot Nothing Then childform.DefaultMaterial = CType(DesignMaterialListBindingSource.Current, Results.DesignMaterial)
        Me.Close()
    End Sub
End Class
