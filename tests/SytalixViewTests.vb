Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms

' SYTALIX view of the example model: toolbar and menu toggles, paint, mouse pan.
Public Class SytalixViewTests

    ' Paints the model window the way its Paint event does and returns what reached the panel.
    Private Shared Function Painted(ByVal model As SYTALIX.Geometry) As Bitmap
        ' The bitmap has the panel's size, so every pixel that Xof and Yof map inside the panel
        ' can be read.
        Dim picture As New Bitmap(model.Panel1.Width, model.Panel1.Height)
        Using g = Graphics.FromImage(picture)
            ' OnPaint fills the model's buffer, and Render then copies that buffer into the
            ' bitmap. The two steps must run in this order.
            Raise(model, "OnPaint", New PaintEventArgs(g, model.ClientRectangle))
            model.myBuffer.Render(g)
        End Using
        Return picture
    End Function

    ''' <summary>
    ''' Calls a protected On… method of Control by name through reflection, for example
    ''' "OnMouseDown". onEvent must name a non-public instance method of Control that takes one
    ''' argument.
    ''' </summary>
    Private Shared Sub Raise(ByVal target As Control, ByVal onEvent As String, ByVal args As EventArgs)
        GetType(Control).GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {args})
    End Sub

    <Fact>
    Public Sub ToggleReachesTheDrawingAndItsMenuTwinTogglesOnce()
        OnUi(Sub()
                 Dim model = ImportedExample()
                 Dim parent = SYTALIX.My.MyProject.Forms.Parent
                 Dim before = Painted(model)
                 ' Nodes are switched on for a single paint and then off again, so the model ends
                 ' as it began.
                 parent.NodesButton.PerformClick()
                 Assert.True(model.nodesbool)
                 Dim after = Painted(model)
                 parent.NodesButton.PerformClick()
                 Assert.False(model.nodesbool)
                 ' Node row 1 is mapped to a pixel through Xof and Yof. That pixel must take
                 ' NodesBrush's color only in the paint made with nodes shown.
                 Dim node = model.MyDataset.Tables("Nodes").Rows(1)
                 Dim x = model.Xof(node(0)), y = model.Yof(node(1))
                 Assert.Equal(model.NodesBrush.Color.ToArgb(), after.GetPixel(x, y).ToArgb())
                 Assert.NotEqual(model.NodesBrush.Color.ToArgb(), before.GetPixel(x, y).ToArgb())

                 Dim shown = model.AsmInfobool
                 ' The menu item and the toolbar button share one flag. The menu flips it and the
                 ' button's Checked state follows. The button then flips it back, so each control
                 ' is clicked exactly once.
                 parent.AsmMenuItem.PerformClick()
                 Assert.Equal(Not shown, model.AsmInfobool)
                 Assert.Equal(model.AsmInfobool, parent.AsmButton.Checked)
                 ' This paint with the flag flipped is not inspected. It only has to run without
                 ' throwing.
                 Painted(model)
                 parent.AsmButton.PerformClick()
                 Assert.Equal(shown, model.AsmInfobool)
             End Sub)
    End Sub

    <Fact>
    Public Sub PanDragMovesTheDrawing()
        OnUi(Sub()
                 Dim model = ImportedExample()
                 Dim parent = SYTALIX.My.MyProject.Forms.Parent
                 Dim x0 = model.Xof(0), y0 = model.Yof(0)
                 parent.ToolStripButton4.PerformClick()
                 ' The cursor is set to the same points as the events' coordinates, so both
                 ' sources agree. A drag from (100,100) to (140,130) must move the origin by 40
                 ' and 30.
                 Cursor.Position = model.Panel1.PointToScreen(New Point(100, 100))
                 Raise(model.Panel1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 100, 100, 0))
                 Cursor.Position = model.Panel1.PointToScreen(New Point(140, 130))
                 Raise(model.Panel1, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 140, 130, 0))
                 Assert.Equal(x0 + 40, model.Xof(0))
                 Assert.Equal(y0 + 30, model.Yof(0))
                 Assert.False(model.panning)
             End Sub)
    End Sub

    ' A wheel notch over the model scales its view by 1 + 120 / 2000 (Mono hands the wheel to the
    ' main window with the focus, and it reaches the active model window's MouseWheel).
    <Fact>
    Public Sub WheelNotchOverTheModelZoomsIt()
        OnUi(Sub()
                 Dim model = ImportedExample()
                 ' The scale is saved and restored in Finally along with the offsets, so a failed
                 ' assert still leaves the shared view as it was. 1 + 120 / 2000 = 1.06, compared
                 ' to five decimal places.
                 Dim scale = model.scalefactor
                 Try
                     Raise(model, "OnMouseWheel", New MouseEventArgs(MouseButtons.None, 0, 400, 300, 120))
                     Assert.Equal(1.06, model.scalefactor / scale, 5)
                 Finally
                     model.scalefactor = scale
                     model.getoffsets0()
                 End Try
             End Sub)
    End Sub

End Class
