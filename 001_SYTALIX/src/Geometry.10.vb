Option Strict Off
Option Explicit On

Partial Public Class Geometry

    Inherits System.Windows.Forms.Form

    Friend Sub DrawBoundaryConditionsLegend(ByVal mygraph As Object)
        Dim textWidth As Integer
        Dim textHeight As Integer
        ' Code starts here.
        textHeight = CInt(myFont.SizeInPoints * 1.3333 * 1.5)
        ' This changes the shared pen, so later drawing with SymmetryPen is dash-dot-dot as well.
        SymmetryPen.DashStyle = Drawing2D.DashStyle.DashDotDot
        ' A 9 pt font gives a box about 192 px wide, placed against the right edge of Panel1.
        textWidth = CInt(myFont.SizeInPoints * 1.3333 * 16)
        ' The legend rows sit at odd multiples of the font height (1, 3, 5, 7), so 9 heights plus
        ' half a text height holds all four.
        mygraph.DrawRectangle(New Pen(System.Drawing.Color.Red, 2), Panel1.Width - textWidth - 10, (1.5) * textHeight, textWidth - 4, 9 * Me.myFont.Height + textHeight / 2)
        mygraphics.FillRectangle(New SolidBrush(Color.FromArgb(120, 255, 255, 0)), Panel1.Width - textWidth - 10, (1.5) * textHeight, textWidth - 4, 9 * Me.myFont.Height + textHeight / 2)


        Me.DrawSimpleSupport(New Point(Panel1.Width - textWidth + 5, Me.myFont.Height + textHeight), mygraph)
        mygraph.DrawString("Simply Supported", myFont, Brushes.Blue, Panel1.Width - textWidth + 20, Me.myFont.Height + textHeight \ 2)

        Me.DrawClamp(New Point(Panel1.Width - textWidth + 5, 3 * Me.myFont.Height + textHeight), mygraph)
        mygraph.DrawString("Clamped (Fixed)", myFont, Brushes.Blue, Panel1.Width - textWidth + 20, 3 * (Me.myFont.Height) + textHeight \ 2)

        mygraph.DrawLine(SymmetryPen, New Point(Panel1.Width - textWidth + 18, 5 * Me.myFont.Height + textHeight), New Point(Panel1.Width - textWidth - 5, 5 * Me.myFont.Height + textHeight))
        mygraph.DrawString("Symmetry", myFont, Brushes.Blue, Panel1.Width - textWidth + 20, 5 * (Me.myFont.Height) + textHeight \ 2)

        mygraph.FillEllipse(Brushes.Red, Panel1.Width - textWidth + 5, 7 * (Me.myFont.Height) + textHeight, 8, 8)
        mygraph.DrawString("Free / Other", myFont, Brushes.Blue, Panel1.Width - textWidth + 20, 7 * (Me.myFont.Height) + textHeight \ 2)

    End Sub

    ''' <summary>
    ''' aNode is late bound, so any object with x and y members works, including a Point.
    ''' </summary>
    Private Sub DrawSimpleSupport(ByVal aNode As Object, ByVal mygraph As Object)
        Dim p1 As New Point
        Dim p2 As New Point

        p1.X = aNode.x - 8
        p1.Y = aNode.y
        p2.X = aNode.x + 8
        p2.Y = aNode.y
        mygraphics.DrawLine(New Pen(Color.Red, 1), p1, p2)

        p1.X = aNode.x - 8
        p1.Y = aNode.y - 8
        p2.X = aNode.x + 8
        p2.Y = aNode.y + 8
        mygraphics.DrawLine(New Pen(Color.Red, 1), p1, p2)

        p1.X = aNode.x
        p1.Y = aNode.y - 8
        p2.X = aNode.x
        p2.Y = aNode.y + 8
        mygraphics.DrawLine(New Pen(Color.Red, 1), p1, p2)

        p1.X = aNode.x - 8
        p1.Y = aNode.y + 8
        p2.X = aNode.x + 8
        p2.Y = aNode.y - 8
        mygraph.DrawLine(New Pen(Color.Red, 1), p1, p2)

        mygraph.DrawEllipse(New Pen(Color.Red, 1), aNode.x - 6, aNode.y - 6, 12, 12)
    End Sub

    Private Sub DrawClamp(ByVal aNode As Object, ByVal mygraph As Object)
        Dim p1 As New Point
        Dim p2 As New Point

        p1.X = aNode.x - 8
        p1.Y = aNode.y
        p2.X = aNode.x + 8
        p2.Y = aNode.y
        mygraphics.DrawLine(New Pen(Color.Red, 1), p1, p2)

        p1.X = aNode.x - 8
        p1.Y = aNode.y - 8
        p2.X = aNode.x + 8
        p2.Y = aNode.y + 8
        mygraphics.DrawLine(New Pen(Color.Red, 1), p1, p2)

        p1.X = aNode.x
        p1.Y = aNode.y - 8
        p2.X = aNode.x
        p2.Y = aNode.y + 8
        mygraphics.DrawLine(New Pen(Color.Red, 1), p1, p2)

        p1.X = aNode.x - 8
        p1.Y = aNode.y + 8
        p2.X = aNode.x + 8
        p2.Y = aNode.y - 8
        mygraph.DrawLine(New Pen(Color.Red, 1), p1, p2)

        ' Same star as the simple support; the 16 px square instead of the circle tells them
        ' apart.
        mygraph.DrawRectangle(New Pen(Color.Red, 1), aNode.x - 8, aNode.y - 8, 16, 16)
    End Sub

    Friend Function BCof(ByVal b As Object) As String
        Dim i As Integer
        For i = 0 To MyDataset.Boundary_Conditions.Count - 1
            ' A flag of 0 marks a restrained direction and 1 a released one; flags 1, 3 and 5 must
            ' be 0 for any named type, otherwise the result is "Other". With no rows in
            ' Boundary_Conditions the loop never runs and every node reads as "Other".
            If b(0) = 1 And b(1) = 0 And b(2) = 1 And b(3) = 0 And b(4) = 1 And b(5) = 0 Then
                Return "Free"
            ElseIf b(0) = 1 And b(1) = 0 And b(2) = 1 And b(3) = 0 And b(4) = 0 And b(5) = 0 Then
                Return "Simply Supported"
            ElseIf b(0) = 0 And b(1) = 0 And b(2) = 0 And b(3) = 0 And b(4) = 0 And b(5) = 0 Then
                Return "Clamped"
            ElseIf b(0) = 1 And b(1) = 0 And b(2) = 0 And b(3) = 0 And b(4) = 1 And b(5) = 0 Then
                Return "Vl. Symm."
            ElseIf b(0) = 0 And b(1) = 0 And b(2) = 1 And b(3) = 0 And b(4) = 1 And b(5) = 0 Then
                Return "Hz. Symm."
            End If
        Next i
        Return "Other"


    End Function

End Class
