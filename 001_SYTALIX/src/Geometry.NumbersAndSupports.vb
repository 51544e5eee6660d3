' Draws the annotation layer over the plate geometry on Panel1: numbers for extreme points, nodes,
' elements and internal points, column data, boundary-condition symbols at element nodes, and a
' legend explaining those symbols. Each routine maps dataset coordinates to pixels through Xof and
' Yof and writes 1-based labels. DrawSimpleSupport and DrawClamp are shared by the legend and the
' plot. BCof reduces six flags to the same type names that DrawBoundaryConditions selects on.
' Option Strict Off lets the Object parameters be used late-bound, as with aNode.x.
Option Strict Off
Option Explicit On

Partial Public Class Geometry

    Inherits System.Windows.Forms.Form

    Friend Sub DrawBoundaryConditionsLegend(ByVal mygraph As Object)
        Dim textWidth As Integer
        Dim textHeight As Integer
        ' Code starts here.
        textHeight = CInt(myFont.SizeInPoints * 1.3333 * 1.5)
        ' SymmetryPen is shared, so this dash style also applies when DrawBoundaryConditions later
        ' draws symmetry lines with it.
        SymmetryPen.DashStyle = Drawing2D.DashStyle.DashDotDot
        textWidth = CInt(myFont.SizeInPoints * 1.3333 * 16)
        ' The box hangs 10 px in from Panel1's right edge and is tall enough for nine font lines
        ' plus half a textHeight. The translucent yellow fill (alpha 120) is painted over it next.
        mygraph.DrawRectangle(New Pen(System.Drawing.Color.Red, 2), Panel1.Width - textWidth - 10, 1.5F * textHeight, textWidth - 4, 9 * Me.myFont.Height + textHeight / 2.0F)
        mygraph.FillRectangle(New SolidBrush(Color.FromArgb(120, 255, 255, 0)), Panel1.Width - textWidth - 10, 1.5F * textHeight, textWidth - 4, 9 * Me.myFont.Height + textHeight / 2.0F)


        ' Rows sit at 1, 3, 5 and 7 font heights. Each symbol is centred at k·Height + textHeight,
        ' while its label starts half a textHeight higher, so the text sits roughly level with the
        ' symbol.
        Me.DrawSimpleSupport(New Point(Panel1.Width - textWidth + 5, Me.myFont.Height + textHeight), mygraph)
        mygraph.DrawString("Simply Supported", myFont, Brushes.Blue, Panel1.Width - textWidth + 20, Me.myFont.Height + textHeight \ 2)

        Me.DrawClamp(New Point(Panel1.Width - textWidth + 5, 3 * Me.myFont.Height + textHeight), mygraph)
        mygraph.DrawString("Clamped (Fixed)", myFont, Brushes.Blue, Panel1.Width - textWidth + 20, 3 * (Me.myFont.Height) + textHeight \ 2)

        mygraph.DrawLine(SymmetryPen, New Point(Panel1.Width - textWidth + 18, 5 * Me.myFont.Height + textHeight), New Point(Panel1.Width - textWidth - 5, 5 * Me.myFont.Height + textHeight))
        mygraph.DrawString("Symmetry", myFont, Brushes.Blue, Panel1.Width - textWidth + 20, 5 * (Me.myFont.Height) + textHeight \ 2)

        ' This dot's top-left corner is at the row point. The plotted Free/Other dot is instead
        ' centred on its node.
        mygraph.FillEllipse(Brushes.Red, Panel1.Width - textWidth + 5, 7 * (Me.myFont.Height) + textHeight, 8, 8)
        mygraph.DrawString("Free / Other", myFont, Brushes.Blue, Panel1.Width - textWidth + 20, 7 * (Me.myFont.Height) + textHeight \ 2)

    End Sub

    ''' <summary>
    ''' Draws a 16-px asterisk (horizontal, two diagonals, vertical) through the point, then a 12-px
    ''' circle round it. The first three strokes use the form's mygraphics field, and the rest use
    ''' the mygraph argument.
    ''' </summary>
    Private Sub DrawSimpleSupport(ByVal aNode As Object, ByVal mygraph As Object)
        Dim p1 As New Point
        Dim p2 As New Point

        p1.X = aNode.x - 8
        p1.Y = aNode.y
        p2.X = aNode.x + 8
        p2.Y = aNode.y
        mygraphics.DrawLine(Pens.Red, p1, p2)

        p1.X = aNode.x - 8
        p1.Y = aNode.y - 8
        p2.X = aNode.x + 8
        p2.Y = aNode.y + 8
        mygraphics.DrawLine(Pens.Red, p1, p2)

        p1.X = aNode.x
        p1.Y = aNode.y - 8
        p2.X = aNode.x
        p2.Y = aNode.y + 8
        mygraphics.DrawLine(Pens.Red, p1, p2)

        p1.X = aNode.x - 8
        p1.Y = aNode.y + 8
        p2.X = aNode.x + 8
        p2.Y = aNode.y - 8
        mygraph.DrawLine(New Pen(Color.Red, 1), p1, p2)

        mygraph.DrawEllipse(New Pen(Color.Red, 1), aNode.x - 6, aNode.y - 6, 12, 12)
    End Sub

    ''' <summary>
    ''' Draws the same asterisk as DrawSimpleSupport but encloses it in a 16-px square; the square
    ''' is what tells a clamp from a simple support.
    ''' </summary>
    Private Sub DrawClamp(ByVal aNode As Object, ByVal mygraph As Object)
        Dim p1 As New Point
        Dim p2 As New Point

        p1.X = aNode.x - 8
        p1.Y = aNode.y
        p2.X = aNode.x + 8
        p2.Y = aNode.y
        mygraphics.DrawLine(Pens.Red, p1, p2)

        p1.X = aNode.x - 8
        p1.Y = aNode.y - 8
        p2.X = aNode.x + 8
        p2.Y = aNode.y + 8
        mygraphics.DrawLine(Pens.Red, p1, p2)

        p1.X = aNode.x
        p1.Y = aNode.y - 8
        p2.X = aNode.x
        p2.Y = aNode.y + 8
        mygraphics.DrawLine(Pens.Red, p1, p2)

        p1.X = aNode.x - 8
        p1.Y = aNode.y + 8
        p2.X = aNode.x + 8
        p2.Y = aNode.y - 8
        mygraph.DrawLine(New Pen(Color.Red, 1), p1, p2)

        mygraph.DrawRectangle(New Pen(Color.Red, 1), aNode.x - 8, aNode.y - 8, 16, 16)
    End Sub

    Friend Sub DrawExPtsNos(ByVal mygraph As System.Drawing.Graphics)
        ' Stores the count in the shared field NEX as a side effect; labels sit 5 px right of and
        ' below each point.
        NEX = MyDataset.Extreme_Points.Count
        Dim X, Y As Single
        For ii As Integer = 0 To NEX - 1
            X = Xof(MyDataset.Extreme_Points(ii)(0))
            Y = Yof(MyDataset.Extreme_Points(ii)(1))
            ' Numbers are 1-based, as the element, cell and column tables refer to the points.
            mygraph.DrawString(CStr(ii + 1), myFont, PointsPen.Brush, X + 5, Y + 5)
        Next
    End Sub

    Friend Sub DrawNodesNos(ByVal mygraph As System.Drawing.Graphics)
        ' Nodes is read as a table (Rows.Count), and N is left holding the node count.
        N = MyDataset.Nodes.Rows.Count
        Dim X, Y As Single
        For ii As Integer = 0 To N - 1
            X = Xof(MyDataset.Nodes(ii)(0))
            Y = Yof(MyDataset.Nodes(ii)(1))
            mygraph.DrawString(CStr(ii + 1), myFont, NodesBrush, X + 3, Y + 3)
        Next
    End Sub

    Friend Sub DrawElementsNos(ByVal mygraph As System.Drawing.Graphics)
        ' NE comes from Element_Connectivity, but the loop indexes Elements_Nodes, so that table
        ' needs at least NE rows. Node numbers are 1-based, hence l - 1.
        NE = MyDataset.Element_Connectivity.Count
        Dim l As Integer
        Dim X, Y As Single
        For ii As Integer = 0 To NE - 1
            ' The number is written at the element's middle node, which Drawelements draws through.
            l = MyDataset.Elements_Nodes(ii)(1)
            X = Xof(MyDataset.Nodes(l - 1)(0))
            Y = Yof(MyDataset.Nodes(l - 1)(1))
            ' The label is lifted one font height above the node so it does not cover the node
            ' marker.
            mygraph.DrawString("E" & (ii + 1), myFont, ElementsPen.Brush, X + 3, Y - myFont.Height)
        Next
    End Sub

    ''' <summary>
    ''' Each Boundary_Conditions row belongs to the element of the same index; columns 18, 19 and
    ''' 20 hold the type DetermineBoundaryConditions found for its nodes 1, 2 and 3. The symbols
    ''' are those of DrawBoundaryConditionsLegend.
    ''' </summary>
    Friend Sub DrawBoundaryConditions(ByVal mygraph As System.Drawing.Graphics)
        Dim nodeNo As Integer
        Dim aNode As Point
        For I As Integer = 0 To MyDataset.Boundary_Conditions.Count - 1
            For J As Integer = 0 To 2
                nodeNo = MyDataset.Elements_Nodes(I)(J)
                aNode = New Point(Xof(MyDataset.Nodes(nodeNo - 1)(0)), Yof(MyDataset.Nodes(nodeNo - 1)(1)))
                Select Case MyDataset.Boundary_Conditions(I)(18 + J).ToString
                    Case "Simply Supported"
                        DrawSimpleSupport(aNode, mygraph)
                    Case "Clamped"
                        DrawClamp(aNode, mygraph)
                    Case "Vl. Symm."
                        ' Symmetry marks are 24-px lines across the node: vertical for "Vl.
                        ' Symm.", horizontal for "Hz. Symm.".
                        mygraph.DrawLine(SymmetryPen, aNode.X, aNode.Y - 12, aNode.X, aNode.Y + 12)
                    Case "Hz. Symm."
                        mygraph.DrawLine(SymmetryPen, aNode.X - 12, aNode.Y, aNode.X + 12, aNode.Y)
                    Case Else
                        ' "Free", "Other" and any unmatched text all end here as a red 8-px dot
                        ' centred on the node.
                        mygraph.FillEllipse(Brushes.Red, aNode.X - 4, aNode.Y - 4, 8, 8)
                End Select
            Next
        Next
    End Sub

    Friend Sub DrawInternalPointsNos(ByVal mygraph As System.Drawing.Graphics)
        ' L is a shared field and is overwritten with the internal-point count.
        L = MyDataset.Internal_points.Count
        Dim X, Y As Single
        For ii As Integer = 0 To L - 1
            X = Xof(MyDataset.Internal_points(ii)(0))
            Y = Yof(MyDataset.Internal_points(ii)(1))
            mygraph.DrawString(CStr(ii + 1), myFont, Brushes.Black, X + 2, Y + 2)
        Next
    End Sub

    Friend Sub DrawAdditionalInternalpoints(ByVal mygraph As System.Drawing.Graphics)
        Dim X, Y As Single
        For ii As Integer = 0 To MyDataset.Additional_Internal_Points.Count - 1
            X = Xof(MyDataset.Additional_Internal_Points(ii)(0))
            Y = Yof(MyDataset.Additional_Internal_Points(ii)(1))
            ' The same 4-pixel square as the internal points, in green to tell them apart.
            mygraph.FillRectangle(Brushes.Green, X - 2, Y - 2, 4, 4)
        Next
    End Sub

    Friend Sub DrawAdditionalInternalPointsNos(ByVal mygraph As System.Drawing.Graphics)
        Dim X, Y As Single
        For ii As Integer = 0 To MyDataset.Additional_Internal_Points.Count - 1
            X = Xof(MyDataset.Additional_Internal_Points(ii)(0))
            Y = Yof(MyDataset.Additional_Internal_Points(ii)(1))
            ' Green numbers match the green squares of DrawAdditionalInternalpoints and share
            ' their 2-px offset.
            mygraph.DrawString(CStr(ii + 1), myFont, Brushes.Green, X + 2, Y + 2)
        Next
    End Sub

    ''' <summary>
    ''' Writes each Columns row's number, Ibeta and stiffnesses at its centre: the centre point of
    ''' a circular column (first two corners -1), otherwise the mean of its four corners.
    ''' </summary>
    Friend Sub DrawColumnsInfo(ByVal mygraph As System.Drawing.Graphics)
        ' The pen is used only for its black brush.
        Dim PenCols As New System.Drawing.Pen(Color.Black, 1)
        NCOLS = MyDataset.Columns.Count
        For I As Integer = 0 To NCOLS - 1
            Dim usepoint As PointF = New PointF(0, 0)
            ' Both tests are evaluated, since And does not short-circuit. In the circular case
            ' column 3 holds the 1-based centre point.
            If MyDataset.Columns(I)(1) = -1 And MyDataset.Columns(I)(2) = -1 Then
                Dim J As Integer = MyDataset.Columns(I)(3)
                usepoint.X = Xof(MyDataset.Extreme_Points(J - 1)(0))
                usepoint.Y = Yof(MyDataset.Extreme_Points(J - 1)(1))
            Else
                For II As Integer = 1 To 4
                    Dim J As Integer = MyDataset.Columns(I)(II)
                    ' Averages the four corners in pixel space; corners at (0,0), (40,0), (40,20)
                    ' and (0,20) give (20,10).
                    usepoint.X = usepoint.X + Xof(MyDataset.Extreme_Points(J - 1)(0)) / 4
                    usepoint.Y = usepoint.Y + Yof(MyDataset.Extreme_Points(J - 1)(1)) / 4
                Next
            End If
            mygraph.DrawString("Col. " & (I + 1) & " Ibeta= " & MyDataset.Columns(I)(0), myFont, PenCols.Brush, usepoint.X, usepoint.Y)
            ' Lines step a fixed 13 px whatever the font size.
            mygraph.DrawString("Kx= " & MyDataset.Columns(I)(5), myFont, PenCols.Brush, usepoint.X, usepoint.Y + 13)
            mygraph.DrawString("Ky= " & MyDataset.Columns(I)(6), myFont, PenCols.Brush, usepoint.X, usepoint.Y + 26)
            mygraph.DrawString("K3= " & MyDataset.Columns(I)(7), myFont, PenCols.Brush, usepoint.X, usepoint.Y + 39)
        Next
    End Sub

    ''' <summary>
    ''' The result depends only on b. The loop never uses i and just repeats the same test, so an
    ''' empty Boundary_Conditions table returns "Other" at once. Every matched pattern has flags 1,
    ''' 3 and 5 at 0; for example, 1,0,1,0,0,0 gives "Simply Supported". Any pattern not listed,
    ''' including a nonzero odd flag, gives "Other".
    ''' </summary>
    Friend Function BCof(ByVal b As Object) As String
        Dim i As Integer
        For i = 0 To MyDataset.Boundary_Conditions.Count - 1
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
