Imports System.Windows.Forms

' SYTALIX punching check on the example model: Design > Punching check, Add
' assemblies, solve critical sections (pl.exe), check punching (punchk.exe).
Public Class SytalixPunchingTests

    ' The control of the dialog that shows the given property of the selected check.
    Private Shared Function BoundTo(ByVal parent As Control, ByVal member As String) As Control
        For Each c As Control In parent.Controls
            If c.DataBindings.Cast(Of Binding)().Any(Function(b) b.BindingMemberInfo.BindingField = member) Then Return c
            Dim inner = BoundTo(c, member)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub InteriorAndEdgeColumnsCheckedThroughPunchk()
        OnUi(Sub()
                 Dim model = ImportedExample()
                 ' SYTALIX starts punchk.exe from its own folder (out/) and, as started from out/, the
                 ' solver ./pl.exe of its config (the tests run in Tests.exe).
                 Dim folder = Environment.CurrentDirectory
                 AsStartedFromOut()
                 Dim code = model.childCode, force = model.childForce, length = model.childLength, material = model.DefaultMaterial
                 Dim units = model.SmartUnits(0)
                 model.setcode(model.SmartCodes.Cast(Of SYTALIX.Results.DesignCode)().First(Function(c) c.Name = "ACI"))
                 model.setunit(units.myForceList.First(Function(u) u.UnitName = "KN"), units.myLengthList.First(Function(u) u.UnitName = "m"))
                 model.DefaultMaterial = model.SmartMaterials.Cast(Of SYTALIX.Results.DesignMaterial)().First(Function(m) m.MatName = "Default KN-m")
                 Dim before = model.Assemblies.Count
                 Try
                     ' Assemblies manager: the example's assemblies file (it reads the column forces),
                     ' then one assembly per column checked: 1 (interior), 3 (edge), 4 (thin slab).
                     Dim first = before
                     WhenShown(Of SYTALIX.Assembly_Manager)(Sub(manager)
                                                                AnswerFileDialog("Open", Path.Combine(ExampleFolder, "Example.asm"))
                                                                manager.LoadButton.PerformClick()
                                                                first = model.Assemblies.Count
                                                                For Each cells In {"1", "3", "4"}
                                                                    manager.AddButton.PerformClick()
                                                                    model.Assemblies.Last().Assemblycells = cells
                                                                Next
                                                                manager.OK_Button.PerformClick()
                                                            End Sub)
                     SYTALIX.My.MyProject.Forms.Parent.ToolStripButton5.PerformClick()

                     Dim shown As String = ""
                     WhenShown(Of SYTALIX.Punching_check)(Sub(dialog)
                                                              WhenShown(Of SYTALIX.Add_assemblies)(Sub(add)
                                                                                                       For i = first To first + 2
                                                                                                           add.ListBox2.SetSelected(i, True)
                                                                                                       Next
                                                                                                       add.Button1.PerformClick()
                                                                                                   End Sub)
                                                              dialog.Button1.PerformClick()
                                                              dialog.ListBox2.SelectedIndex = 1
                                                              dialog.ComboBox1.SelectedItem = "Exterior - X"
                                                              dialog.ListBox2.SelectedIndex = 2
                                                              dialog.TextBox7.Text = "0.02"
                                                              dialog.TextBox7.DataBindings("Text").WriteValue()
                                                              dialog.Button9.PerformClick()
                                                              dialog.Button5.PerformClick()
                                                              dialog.Button6.PerformClick()
                                                              dialog.ListBox2.SelectedIndex = 0
                                                              dialog.ListBox2.SelectedIndex = 2
                                                              shown = BoundTo(dialog, "SafeMessage").Text
                                                              dialog.Button3.PerformClick()
                                                          End Sub)
                     SYTALIX.My.MyProject.Forms.Parent.ToolStripButton6.PerformClick()

                     Dim checks = model.PunchAsms.Cast(Of SYTALIX.Results.PunchingAssembly)().ToList()
                     Dim pun = ReadLines(OutDir, "$PUN$")
                     Dim punr = ReadLines(OutDir, "$PUNR$")
                     Assert.Equal("3", pun(0))
                     ' ACI alpha from $ALPHA$: 40 interior, 30 edge; lengths in mm.
                     Assert.Equal({"40", "30", "40"}, {pun(5), pun(14), pun(23)})
                     Assert.Equal(2400.0, Val(pun(3)), 1)
                     Assert.Equal(20.0, Val(pun(22)), 1)
                     ' Edge column 400 x 400, d 200: the inner side at d/2 from both ends, the two
                     ' others from the free edge to d/2 past the column.
                     Assert.Equal(400 + 200 + 2 * (400 + 100), Val(pun(12)), 1)
                     Assert.Equal("3", punr(0))
                     For i = 0 To 2
                         Assert.Equal(checks(i).Name, punr(1 + 2 * i))
                         ' $PUNR$ holds MPa (N/mm2); the check shows kN/m2.
                         Assert.Equal(Val(punr(2 + 2 * i)) * 1000, checks(i).Qallowable, 6)
                         Assert.True(checks(i).QcriticalBE > 0)
                     Next
                     Assert.Equal({"SAFE", "SAFE", "UNSAFE"}, checks.Select(Function(c) c.SafeMessage))
                     Assert.Equal("UNSAFE", shown)
                 Finally
                     Environment.CurrentDirectory = folder
                     model.setcode(code)
                     model.setunit(force, length)
                     model.DefaultMaterial = material
                     model.PunchAsms.Clear()
                     Do While model.Assemblies.Count > before
                         model.Assemblies.RemoveAt(before)
                     Loop
                 End Try
             End Sub)
    End Sub

    ' Alpha of each column type per code, as the type box (the check's own updateAlpha) and
    ' Refresh (the model window's updateAlpha) read it: three $ALPHA$ lines per code, ACI, EC2,
    ' ECP, for interior, edge (X and Y alike) and corner.
    <Fact>
    Public Sub AlphaOfEachColumnTypePerCodeFromTheAlphaFile()
        OnUi(Sub()
                 Dim model = ImportedExample()
                 Dim alpha = ReadLines(AppDomain.CurrentDomain.BaseDirectory, "$ALPHA$")
                 Dim code = model.childCode
                 Dim check As New SYTALIX.Results.PunchingAssembly
                 Try
                     For Each c In {"ACI", "EC2", "ECP"}
                         model.setcode(model.SmartCodes.Cast(Of SYTALIX.Results.DesignCode)().First(Function(d) d.Name = c))
                         Dim first = 3 * Array.IndexOf({"ACI", "EC2", "ECP"}, c)
                         For Each t In {"Interior", "Exterior - X", "Exterior - Y", "Corner"}
                             Dim line = first + {0, 1, 1, 2}(Array.IndexOf({"Interior", "Exterior - X", "Exterior - Y", "Corner"}, t))
                             check.Type = t
                             check.updateAlpha()
                             Assert.Equal(Val(alpha(line)), check.Alpha)
                             check.Alpha = -1
                             model.updateAlpha(check)
                             Assert.Equal(Val(alpha(line)), check.Alpha)
                         Next
                     Next
                     ' The values PUNCHK takes as ACI's alpha_s and ECP's alpha.
                     Assert.Equal({"40", "30", "20"}, alpha.Take(3))
                     Assert.Equal({"4", "3", "2"}, alpha.Skip(6).Take(3))
                 Finally
                     model.setcode(code)
                 End Try
                 ' With no check in the list, a type picked in the box has no check to go to.
                 Dim failure As Exception = Nothing
                 WhenShown(Of SYTALIX.Punching_check)(Sub(dialog)
                                                          Try
                                                              dialog.ComboBox1.SelectedItem = "Corner"
                                                          Catch ex As Exception
                                                              failure = ex
                                                          End Try
                                                          dialog.Button3.PerformClick()
                                                      End Sub)
                 Assert.Empty(model.PunchAsms)
                 SYTALIX.My.MyProject.Forms.Parent.ToolStripButton6.PerformClick()
                 Assert.Null(failure)
             End Sub)
    End Sub

End Class
