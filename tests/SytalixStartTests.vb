' SYTALIX start and New.
Public Class SytalixStartTests

    <Fact>
    Public Sub StartsWithAModelWindowSetUpAsChosenAndNewAddsAnother()
        OnUi(Sub()
                 Dim parent = SYTALIX.My.MyProject.Forms.Parent
                 Assert.True(parent.Visible)
                 Dim model = SYTALIX.MultipleFormsAccess.childform
                 Assert.Same(parent, model.MdiParent)
                 ' The code and units must match the constants UiThread picks in Model_setup at
                 ' start. The material name is checked as a fixed text.
                 Assert.Equal(StartCode, model.childCode.Name)
                 Assert.Equal(StartForce, model.childForce.UnitName)
                 Assert.Equal(StartLength, model.childLength.UnitName)
                 Assert.Equal("Default KN-mm", model.DefaultMaterial.MatName)

                 ' The count is taken just before New, so exactly one added window is checked,
                 ' whatever earlier tests left open on the shared parent.
                 Dim windows = SYTALIX.MultipleFormsAccess.childForms.Count
                 parent.NewToolStripMenuItem.PerformClick()
                 Assert.Equal(windows + 1, SYTALIX.MultipleFormsAccess.childForms.Count)
                 Assert.Equal(windows + 1, parent.MdiChildren.Length)
             End Sub)
    End Sub

End Class
