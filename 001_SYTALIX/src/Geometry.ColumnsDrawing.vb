' Paints column and beam footprints onto a Graphics surface for the Geometry form, using one of
' three modes. When the column plot is enabled, it loads results into SmartColumns once and has
' the plot compute band colors for the current load case. It then fills each column outline, built
' from straight and arc segments, and can label each column with its Mx, My and Fz. Otherwise it
' draws every MyDataset column as a circle or quadrilateral styled by its type code. When
' AsmInfobool is set, it then overdraws each assembly's members with a tint that grows with the
' assembly's index. Model coordinates reach the screen through Xof/Yof or ScPoint.
Imports System.Drawing.Drawing2D
Imports SYTALIX.GraphicsObjects
Imports SYTALIX.Results
Imports System.Xml.Serialization
Partial Public Class Geometry

    Inherits System.Windows.Forms.Form


#Region "Columns methods"


    Friend Sub DrawColumns(mygraph As Graphics)

        If myColumnPlot.Enabled Then


            ' Results are read only once per plot. Every non-combination case goes through
            ' ReaddotT and IsRead is then set, so later paints reuse what was loaded.
            If Not myColumnPlot.IsRead Then
                For Each col As LoadCase In Cases
                    If col.IsaCombo Then Continue For
                    ReaddotT(SmartColumns, col)
                Next
                myColumnPlot.IsRead = True
            End If
            Dim PlotBrush As New SolidBrush(Color.FromArgb(FillAlpha, ColumnsFill))
            Dim PlotPen As New Pen(Color.Black, 1.0F)
            Dim p As New GraphicsPath

            ' Band colors for the current case are computed only while the plot is not flagged as
            ' calculated; GetBandColor below uses the outcome.
            If Not myColumnPlot.IsCalculated Then
                myColumnPlot.Calculate(Cases.IndexOf(CurrentCase))
            End If

            For Each sc As SmartColumn In SmartColumns
                ' One GraphicsPath is reused for every column, so it is reset before each outline;
                ' otherwise the previous column's segments would be filled again.
                p.Reset()
                PlotBrush.Color = myColumnPlot.GetBandColor(sc)
                For Each l As Line In sc.Lines
                    ' A zero bulge marks a straight segment; any other value is drawn as an arc
                    ' about ArcCenter.
                    If l.bulge = 0 Then
                        p.AddLine(ScPoint(l.StartPointF), ScPoint(l.EndPointF))
                    Else
                        ' The arc's bounding square has its corner at (center.X - Radius, center.Y
                        ' + Radius) in model units, mapped through ScPoint, with sides of
                        ' 2·Radius·scalefactor.
                        Dim lp As New PointF
                        lp.X = l.ArcCenter.X - l.Radius
                        lp.Y = l.ArcCenter.Y + l.Radius
                        lp = CType(ScPoint(lp), PointF)
                        Dim rf As New RectangleF(lp, New Size(CInt(2 * l.Radius * scalefactor), CInt(2 * l.Radius * scalefactor)))
                        ' Width and height are set again from the unrounded product, replacing the
                        ' whole-number values that CInt put into the Size.
                        rf.Width = 2 * l.Radius * scalefactor
                        rf.Height = 2 * l.Radius * scalefactor
                        Dim sa As Single = l.ArcStartAngle
                        ' Theta is in radians while AddArc takes degrees, and its sign is flipped.
                        ' For example, Theta = π/2 gives a sweep of -90, which GDI+ draws
                        ' counterclockwise from the start angle.
                        Dim sw As Single = CType(-l.Theta * 180.0F / Math.PI, Single)
                        p.AddArc(rf, sa, sw)
                    End If
                Next
                ' Filling before drawing keeps the black outline visible on top of the band color.
                mygraph.FillPath(PlotBrush, p)
                mygraph.DrawPath(PlotPen, p)

            Next

            'writes info for columns if any
            For Each col As SmartColumn In SmartColumns
                ' Labels are drawn in a second loop so no column fill from the first loop can
                ' cover them.
                If Reactionsbool Then
                    Dim custm As Pointd = col.CG
                    ' Column numbers shown are 1-based positions in SmartColumns, written at the
                    ' column's CG.
                    mygraph.DrawString("Col. " & (SmartColumns.IndexOf(col) + 1), myFont, Brushes.Black, CType(Xof(custm.x), Single), CType(Yof(custm.y), Single))
                    Dim mx As Single = col(ValueName.MX, Cases.IndexOf(CurrentCase))
                    Dim my As Single = col(ValueName.MY, Cases.IndexOf(CurrentCase))
                    Dim fz As Single = col(ValueName.FZ, Cases.IndexOf(CurrentCase))

                    ' With TotalEnabled the three values are scaled by the column area; for
                    ' example, Fz = 2 with Area = 0.25 is shown as 0.5.
                    If myColumnPlot.TotalEnabled Then
                        Dim mult As Single = CType(col.Area, Single)
                        mx = mx * mult
                        my = my * mult
                        fz = fz * mult
                    End If

                    ' Each value line drops by 1.2 font sizes, so with a 10-point font Mx, My and
                    ' Fz sit 12, 24 and 36 units below the label.
                    mygraph.DrawString("Mx= " & mx, myFont, Brushes.Black, CType(Xof(custm.x), Single), CType(Yof(custm.y) + myFont.Size * 1.2, Single))
                    mygraph.DrawString("My= " & my, myFont, Brushes.Black, CType(Xof(custm.x), Single), CType(Yof(custm.y) + 2 * (myFont.Size * 1.2), Single))
                    mygraph.DrawString("Fz= " & fz, myFont, Brushes.Black, CType(Xof(custm.x), Single), CType(Yof(custm.y) + 3 * (myFont.Size * 1.2), Single))

                End If
            Next
            PlotBrush.Dispose()
            PlotPen.Dispose()
            p.Dispose()
            ' Leaving here keeps the dataset drawing below from painting over the result plot.
            Exit Sub
        End If


        ' Dataset mode: every column is drawn first, then, when AsmInfobool is set, each
        ' assembly's members are drawn again on top.
        If AsmInfobool Then


            Dim MyBrush As New SolidBrush(Color.FromArgb(FillAlpha, ColumnsFill))
            Dim MyPen As New Pen(Color.Black, 1.0F)
            Dim i, W1, N11, N12, N21, N22 As Integer
            NCOLS = MyDataset.Columns.Count
            For i = 0 To NCOLS - 1
                ' Entry 0 is a type code. Codes 1 and 0 use the columns fill, and -1 and -2 use
                ' the beams fill. Codes 0 and -2 get a 3-wide dotted outline. Any other code keeps
                ' the pen and brush left by the previous row.
                Select Case MyDataset.Columns(i)(0) 'Sets line style and fill brush for different cases
                    Case 1
                        MyPen.DashStyle = DashStyle.Solid
                        MyPen.Width = 1.0F
                        MyBrush.Color = Color.FromArgb(FillAlpha, ColumnsFill)
                    Case 0
                        MyPen.DashStyle = DashStyle.Dot
                        MyPen.Width = 3.0F
                        MyBrush.Color = Color.FromArgb(FillAlpha, ColumnsFill)
                    Case -1
                        MyPen.DashStyle = DashStyle.Solid
                        MyPen.Width = 1.0F
                        MyBrush.Color = Color.FromArgb(FillAlpha, BeamsFill)
                    Case -2
                        MyPen.DashStyle = DashStyle.Dot
                        MyPen.Width = 3.0F
                        MyBrush.Color = Color.FromArgb(FillAlpha, BeamsFill)
                End Select
                ' Entries 1 and 2 both equal to -1 mark a circle. Entry 3 is its center point and
                ' entry 4 a point on its rim, both 1-based into Extreme_Points.
                If MyDataset.Columns(i)(1) = -1 And MyDataset.Columns(i)(2) = -1 Then
                    N11 = MyDataset.Columns(i)(3)
                    N22 = MyDataset.Columns(i)(4)
                    Dim a As Single = Xof(MyDataset.Extreme_Points(N22 - 1)(0)) - Xof(MyDataset.Extreme_Points(N11 - 1)(0))
                    Dim b As Single = Yof(MyDataset.Extreme_Points(N22 - 1)(1)) - Yof(MyDataset.Extreme_Points(N11 - 1)(1))
                    ' The screen distance between the two points is the radius, so d is the
                    ' diameter; offsets of 3 and 4 pixels give d = 10.
                    Dim d As Single = CType(2 * Math.Sqrt(Math.Pow(a, 2) + Math.Pow(b, 2)), Single)
                    ' CenX and CenY are the top-left of the bounding square, half a diameter left
                    ' of and above the center, as FillEllipse and DrawEllipse expect.
                    Dim CenX As Single = CType(Xof(MyDataset.Extreme_Points(N11 - 1)(0)) - d / 2, Single)
                    Dim CenY As Single = CType(Yof(MyDataset.Extreme_Points(N11 - 1)(1)) - d / 2, Single)

                    Select Case MyDataset.Columns(i)(0)
                        Case 0, 1
                            ' Filling depends on FillColumns or FillBeams according to the type
                            ' code, while the outline is always drawn.
                            If FillColumns Then mygraph.FillEllipse(MyBrush, CenX, CenY, d, d)
                        Case -1, -2
                            If FillBeams Then mygraph.FillEllipse(MyBrush, CenX, CenY, d, d)
                    End Select
                    mygraph.DrawEllipse(MyPen, CenX, CenY, d, d)

                Else

                    ' Otherwise entries 1 to 4 are 1-based point numbers, used in that order as
                    ' the quadrilateral's corners.
                    N11 = MyDataset.Columns(i)(1)
                    N12 = MyDataset.Columns(i)(2)
                    N21 = MyDataset.Columns(i)(3)
                    N22 = MyDataset.Columns(i)(4)
                    Dim points(3) As Point
                    points(0) = New Point(Xof(MyDataset.Extreme_Points(N11 - 1)(0)), Yof(MyDataset.Extreme_Points(N11 - 1)(1)))
                    points(1) = New Point(Xof(MyDataset.Extreme_Points(N12 - 1)(0)), Yof(MyDataset.Extreme_Points(N12 - 1)(1)))
                    points(2) = New Point(Xof(MyDataset.Extreme_Points(N21 - 1)(0)), Yof(MyDataset.Extreme_Points(N21 - 1)(1)))
                    points(3) = New Point(Xof(MyDataset.Extreme_Points(N22 - 1)(0)), Yof(MyDataset.Extreme_Points(N22 - 1)(1)))
                    Select Case MyDataset.Columns(i)(0)
                        Case 0, 1
                            If FillColumns Then mygraph.FillPolygon(MyBrush, points)
                        Case -1, -2
                            If FillBeams Then mygraph.FillPolygon(MyBrush, points)
                    End Select
                    mygraph.DrawPolygon(MyPen, points)
                End If

            Next

            ' NCELLS is refreshed from Assemblies; each assembly's members are redrawn over the
            ' full drawing made by the loop above.
            NCELLS = Assemblies.Count
            For i = 0 To NCELLS - 1
                Dim nc As Integer = Assemblies(i).Columns.Count
                ' The array sized here is replaced by the Split result; its first slot only
                ' carries the comma used as the separator.
                Dim indexs(nc) As String
                indexs(0) = ","
                indexs = Assemblies(i).Assemblycells.Split(CChar(indexs(0)))
                ' The number of entries read comes from the assembly's Columns count, not from the
                ' length of the split result.
                For j As Integer = 0 To nc - 1

                    ' Assemblycells holds 1-based column numbers, which are turned into indexes
                    ' into MyDataset.Columns.
                    W1 = CType(Val(indexs(j)) - 1, Integer)
                    Dim DES3, DES4 As Integer
                    DES3 = 100
                    DES4 = 255
                    ' ICA runs from 100 toward 255 as the assembly index grows. For example, with
                    ' NCELLS = 4 and i = 2 it is 2*155/4+100 = 177.5, which CInt rounds to 178.
                    Dim ICA As Integer = CType(i * (DES4 - DES3) / NCELLS + DES3, Integer)

                    Select Case MyDataset.Columns(W1)(0) 'Sets line style and fill brush for different cases
                        Case 1
                            MyPen.DashStyle = DashStyle.Solid
                            MyPen.Width = 1.0F
                            ' ICA sets alpha as well as color, so later assemblies are more
                            ' opaque. Columns get red and green equal to ICA with blue fixed at
                            ' 60, while beams get a blue channel that follows ICA.
                            MyBrush.Color = Color.FromArgb(ICA, ICA, ICA, 60)
                        Case 0
                            MyPen.DashStyle = DashStyle.Dot
                            MyPen.Width = 3.0F
                            MyBrush.Color = Color.FromArgb(ICA, ICA, ICA, 60)
                        Case -1
                            MyPen.DashStyle = DashStyle.Solid
                            MyPen.Width = 1.0F
                            MyBrush.Color = Color.FromArgb(ICA, 50, 33, ICA)
                        Case -2
                            MyPen.DashStyle = DashStyle.Dot
                            MyPen.Width = 3.0F
                            MyBrush.Color = Color.FromArgb(ICA, 50, 33, ICA)

                    End Select

                    ' The circle and quadrilateral geometry is the same as in the first pass,
                    ' applied to the referenced column W1.
                    If MyDataset.Columns(W1)(1) = -1 And MyDataset.Columns(W1)(2) = -1 Then
                        N11 = MyDataset.Columns(W1)(3)
                        N22 = MyDataset.Columns(W1)(4)
                        Dim a As Single = Xof(MyDataset.Extreme_Points(N22 - 1)(0)) - Xof(MyDataset.Extreme_Points(N11 - 1)(0))
                        Dim b As Single = Yof(MyDataset.Extreme_Points(N22 - 1)(1)) - Yof(MyDataset.Extreme_Points(N11 - 1)(1))
                        Dim d As Single = CType(2 * Math.Sqrt(Math.Pow(a, 2) + Math.Pow(b, 2)), Single)
                        Dim CenX As Single = CType(Xof(MyDataset.Extreme_Points(N11 - 1)(0)) - d / 2, Single)
                        Dim CenY As Single = CType(Yof(MyDataset.Extreme_Points(N11 - 1)(1)) - d / 2, Single)

                        Select Case MyDataset.Columns(W1)(0)
                            Case 0, 1
                                If FillColumns Then mygraph.FillEllipse(MyBrush, CenX, CenY, d, d)
                            Case -1, -2
                                If FillBeams Then mygraph.FillEllipse(MyBrush, CenX, CenY, d, d)
                        End Select
                        mygraph.DrawEllipse(MyPen, CenX, CenY, d, d)

                    Else

                        N11 = MyDataset.Columns(W1)(1)
                        N12 = MyDataset.Columns(W1)(2)
                        N21 = MyDataset.Columns(W1)(3)
                        N22 = MyDataset.Columns(W1)(4)
                        Dim points(3) As Point
                        points(0) = New Point(Xof(MyDataset.Extreme_Points(N11 - 1)(0)), Yof(MyDataset.Extreme_Points(N11 - 1)(1)))
                        points(1) = New Point(Xof(MyDataset.Extreme_Points(N12 - 1)(0)), Yof(MyDataset.Extreme_Points(N12 - 1)(1)))
                        points(2) = New Point(Xof(MyDataset.Extreme_Points(N21 - 1)(0)), Yof(MyDataset.Extreme_Points(N21 - 1)(1)))
                        points(3) = New Point(Xof(MyDataset.Extreme_Points(N22 - 1)(0)), Yof(MyDataset.Extreme_Points(N22 - 1)(1)))
                        Select Case MyDataset.Columns(W1)(0)
                            Case 0, 1
                                If FillColumns Then mygraph.FillPolygon(MyBrush, points)
                            Case -1, -2
                                If FillBeams Then mygraph.FillPolygon(MyBrush, points)
                        End Select
                        mygraph.DrawPolygon(MyPen, points)
                    End If

                Next
            Next
            MyBrush.Dispose()
            MyPen.Dispose()
        Else

            ' Without assembly info only the plain dataset pass runs, identical to the first loop
            ' of the branch above.
            Dim MyBrush As New SolidBrush(Color.FromArgb(FillAlpha, ColumnsFill))
            Dim MyPen As New Pen(Color.Black, 1.0F)
            Dim i, N11, N12, N21, N22 As Integer
            ' NCOLS is a shared field that is refreshed from the dataset on every paint.
            NCOLS = MyDataset.Columns.Count

            For i = 0 To NCOLS - 1
                Select Case MyDataset.Columns(i)(0) 'Sets line style and fill brush for different cases
                    Case 1
                        MyPen.DashStyle = DashStyle.Solid
                        MyPen.Width = 1.0F
                        MyBrush.Color = Color.FromArgb(FillAlpha, ColumnsFill)
                    Case 0
                        MyPen.DashStyle = DashStyle.Dot
                        MyPen.Width = 3.0F
                        MyBrush.Color = Color.FromArgb(FillAlpha, ColumnsFill)
                    Case -1
                        MyPen.DashStyle = DashStyle.Solid
                        MyPen.Width = 1.0F
                        MyBrush.Color = Color.FromArgb(FillAlpha, BeamsFill)
                    Case -2
                        MyPen.DashStyle = DashStyle.Dot
                        MyPen.Width = 3.0F
                        MyBrush.Color = Color.FromArgb(FillAlpha, BeamsFill)
                End Select
                If MyDataset.Columns(i)(1) = -1 And MyDataset.Columns(i)(2) = -1 Then
                    N11 = MyDataset.Columns(i)(3)
                    N22 = MyDataset.Columns(i)(4)
                    Dim a As Single = Xof(MyDataset.Extreme_Points(N22 - 1)(0)) - Xof(MyDataset.Extreme_Points(N11 - 1)(0))
                    Dim b As Single = Yof(MyDataset.Extreme_Points(N22 - 1)(1)) - Yof(MyDataset.Extreme_Points(N11 - 1)(1))
                    Dim d As Single = CType(2 * Math.Sqrt(Math.Pow(a, 2) + Math.Pow(b, 2)), Single)
                    Dim CenX As Single = CType(Xof(MyDataset.Extreme_Points(N11 - 1)(0)) - d / 2, Single)
                    Dim CenY As Single = CType(Yof(MyDataset.Extreme_Points(N11 - 1)(1)) - d / 2, Single)

                    Select Case MyDataset.Columns(i)(0)
                        Case 0, 1
                            If FillColumns Then mygraph.FillEllipse(MyBrush, CenX, CenY, d, d)
                        Case -1, -2
                            If FillBeams Then mygraph.FillEllipse(MyBrush, CenX, CenY, d, d)
                    End Select
                    mygraph.DrawEllipse(MyPen, CenX, CenY, d, d)

                Else

                    N11 = MyDataset.Columns(i)(1)
                    N12 = MyDataset.Columns(i)(2)
                    N21 = MyDataset.Columns(i)(3)
                    N22 = MyDataset.Columns(i)(4)
                    Dim points(3) As Point
                    points(0) = New Point(Xof(MyDataset.Extreme_Points(N11 - 1)(0)), Yof(MyDataset.Extreme_Points(N11 - 1)(1)))
                    points(1) = New Point(Xof(MyDataset.Extreme_Points(N12 - 1)(0)), Yof(MyDataset.Extreme_Points(N12 - 1)(1)))
                    points(2) = New Point(Xof(MyDataset.Extreme_Points(N21 - 1)(0)), Yof(MyDataset.Extreme_Points(N21 - 1)(1)))
                    points(3) = New Point(Xof(MyDataset.Extreme_Points(N22 - 1)(0)), Yof(MyDataset.Extreme_Points(N22 - 1)(1)))
                    Select Case MyDataset.Columns(i)(0)
                        Case 0, 1
                            If FillColumns Then mygraph.FillPolygon(MyBrush, points)
                        Case -1, -2
                            If FillBeams Then mygraph.FillPolygon(MyBrush, points)
                    End Select
                    mygraph.DrawPolygon(MyPen, points)
                End If

            Next
            MyBrush.Dispose()
            MyPen.Dispose()
        End If
    End Sub

#End Region
End Class
