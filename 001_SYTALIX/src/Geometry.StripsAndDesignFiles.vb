Imports System.Runtime.InteropServices
Imports System.Security.Permissions
Imports System.Drawing.Drawing2D
Imports Microsoft.office.interop
Imports System.IO


Partial Public Class Geometry
    Inherits System.Windows.Forms.Form
#Region "SmartPart"

#Region "Propoerties"
    Public Property ResultIndex() As Integer
        Get
            Return myResultIndex
        End Get
        Set(ByVal value As Integer)
            myResultIndex = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' For every triangle of the contour, counts how many vertices fall inside the clip region,
    ''' judged by the screen point of each vertex centre from ScPoint. The result is then changed in
    ''' place: with one vertex inside, the two outside vertices take its Result; with two inside,
    ''' the outside vertex takes the value built from the two inside ones. Triangles with zero or
    ''' three vertices inside are left as they are.
    ''' </summary>
    Public Sub DataFitExtPts(ByVal aContour As Results.Contour, ByVal clipregion As Region)
        ' Placeholder only; both branches that read keyPoint assign a real vertex first.
        Dim keyPoint As New Results.SmartPoint(Cases, aContour)

        For Each aSmartTriangle As Results.SmartTriangle In aContour.Triangles
            ' Reset for each triangle, so the count covers only this triangle's vertices.
            Dim myCount As Integer = 0
            For Each atpoint As Results.SmartPoint In aSmartTriangle.Points
                If clipregion.IsVisible(ScPoint(atpoint.Center)) = True Then
                    myCount += 1
                End If
            Next
            ' Exactly one vertex is visible, so it is the only in-region value the triangle can
            ' lend to its other corners.
            If myCount = 1 Then
                For Each atpoint As Results.SmartPoint In aSmartTriangle.Points
                    If clipregion.IsVisible(ScPoint(atpoint.Center)) = True Then
                        ' Exit For keeps the first visible vertex, which is the only one when
                        ' myCount is 1.
                        keyPoint = atpoint
                        Exit For
                    End If
                Next
                For Each atpoint As Results.SmartPoint In aSmartTriangle.Points
                    ' Equals skips the key vertex itself, so only the two outside vertices are
                    ' overwritten.
                    If atpoint.Equals(keyPoint) = False Then
                        atpoint.Result = keyPoint.Result
                    End If
                Next
            ElseIf myCount = 2 Then
                ' With two vertices inside, exactly one is outside, so the loop ends with keyPoint
                ' on that outside vertex.
                For Each atpoint As Results.SmartPoint In aSmartTriangle.Points
                    If clipregion.IsVisible(ScPoint(atpoint.Center)) = False Then
                        keyPoint = atpoint
                    End If
                Next
                Dim TempPoint As Results.SmartPoint = New Results.SmartPoint(Cases, aContour)
                ' The sum of all three vertices minus the outside one leaves the two inside ones.
                ' Halving them on the next line gives their midpoint, e.g. inside results 4 and 6
                ' give 5.
                TempPoint = aSmartTriangle.Points(0) + aSmartTriangle.Points(1) + aSmartTriangle.Points(2) - keyPoint
                TempPoint /= 2
                ' IndexOf finds the outside vertex in the triangle's list, so the new Result
                ' replaces the value on that stored point.
                aSmartTriangle.Points(aSmartTriangle.Points.IndexOf(keyPoint)).Result = TempPoint.Result
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns True only when no vertex centre is visible in the region. A triangle whose vertices
    ''' all lie outside counts as outside even if one of its edges crosses the region, and a
    ''' triangle with no points returns True.
    ''' </summary>
    Friend Function TriOutsideTest(ByVal tri As Results.SmartTriangle, ByVal ClipRegion As Region) As Boolean

        For Each apoint As Results.SmartPoint In tri.Points
            If ClipRegion.IsVisible(ScPoint(apoint.Center)) = True Then
                Return False
            End If
        Next
        Return True
    End Function

    Friend Sub DrawStrip()
        ' Only raises the flag; the actual drawing is done by code that checks DrawingStrip.
        DrawingStrip = True
    End Sub
    Friend Sub DrawRecContour()
        DrawingRecContour = True
    End Sub
    Friend Sub DrawQuadContour()
        DrawingQuadContour = True
        ' & binds more loosely than +, so the count is incremented first: with 3 contours the new
        ' ID is "Quad4".
        TempContour = New Results.Contour(New GraphicsObjects.Polyline, Openings, "Quad" & SmartContours.Count + 1, False, 1, -1, 8)
    End Sub

    ''' <summary>
    ''' Draws a strip's results as bars standing perpendicular to the strip at each inside point,
    ''' for the current load case. It joins neighbouring bar tips with lines and writes values at
    ''' the first and last points and wherever the values turn.
    ''' </summary>
    Friend Sub PlotStrip(ByVal astrip As Results.Strip, ByVal mygraph As Graphics)
        Dim plotresult As Integer = CInt(astrip.Result)
        Dim j As Integer = Cases.IndexOf(CurrentCase)
        Dim a1x, a2x, a1y, a2y As Single
        ' The strip's indexed value for this result and case sets the scale, so a point with that
        ' value draws a bar exactly maxordpixels long.
        Dim myval As Single = CSng(astrip(plotresult, Cases.IndexOf(CurrentCase)))

        ' A zero scale value would give an infinite bar length, so nothing is drawn.
        If myval = 0 Then : Exit Sub : End If

        ' Pixels per result unit: maxordpixels 50 and myval 200 give 0.25, so a result of 80 draws
        ' a 20-pixel bar.
        Dim barlength As Single = astrip.maxordpixels / myval

        ' The angle goes to Math.Cos and Math.Sin as given, so it must be in radians.
        Dim cosalpha As Single = CSng(Math.Cos(astrip.Angle))
        Dim sinalpha As Single = CSng(Math.Sin(astrip.Angle))

        For Each apoint As Results.SmartPoint In astrip.Points
            If apoint.IsInside = True Then
                mygraph.DrawRectangle(Pens.Blue, Xof(apoint.X) - 2, Yof(apoint.Y) - 2, 4, 4)
                Dim length As Integer = CInt(barlength * apoint.Result(plotresult, j))
                Dim newy As Integer = CInt(-length * sinalpha)
                ' Despite their names, newy is the x offset (-L·sin α) and newx the y offset
                ' (L·cos α). This turns the bar 90° from the strip direction (cos α, sin α); at
                ' angle 0 the bar runs along screen +y.
                Dim newx As Integer = CInt(length * cosalpha)

                a1x = Xof(apoint.X)
                a2x = a1x + newy
                a1y = Yof(apoint.Y)
                ' a2x and a2y keep this point's bar tip for the connecting line and the labels
                ' drawn below in the same pass.
                a2y = a1y + newx

                mygraph.DrawLine(Pens.Black, a1x, a1y, a2x, a2y)
                mygraph.DrawRectangle(Pens.Blue, a2x - 2, a2y - 2, 4, 4)
            End If
            ' The position is looked up by identity in the list, so the first, interior and last
            ' points can be told apart.
            Dim pointindex As Integer = astrip.Points.IndexOf(apoint)
            If (pointindex > 0 And pointindex < astrip.Points.Count - 1) Then
                Dim previouspoint As Results.SmartPoint = astrip.Points(pointindex - 1)
                Dim nextpoint As Results.SmartPoint = astrip.Points(pointindex + 1)
                ' A joining line is drawn only when both ends are inside, because a2x and a2y are
                ' set only for inside points.
                If previouspoint.IsInside = True And apoint.IsInside = True Then
                    Dim length As Integer = CInt(barlength * previouspoint.Result(plotresult, j))
                    Dim newy As Integer = CInt(-length * sinalpha)
                    Dim newx As Integer = CInt(length * cosalpha)

                    ' The previous point's tip is rebuilt from its own result with the same
                    ' perpendicular offset, giving the start of the line to this tip.
                    a1x = Xof(previouspoint.X) + newy
                    a1y = Yof(previouspoint.Y) + newx
                    mygraph.DrawLine(Pens.Black, a1x, a1y, a2x, a2y)
                    ' A negative product means the slope changes sign, so this point is a local
                    ' peak or trough. For example, 2, 5, 3 gives (3-5)·(5-2) = -6, and the value
                    ' is labelled.
                    If (nextpoint.Result(plotresult, j) - apoint.Result(plotresult, j)) * (apoint.Result(plotresult, j) - previouspoint.Result(plotresult, j)) < 0 Then
                        ' Result divided by its absolute value is ±1, so the label moves one font
                        ' size further out on the bar's own side.
                        length = CInt(myFont.Size * apoint.Result(plotresult, j) / Math.Abs(apoint.Result(plotresult, j)))
                        newy = CInt(-length * sinalpha)
                        newx = CInt(length * cosalpha)
                        a2x += newy
                        a2y += newx
                        mygraph.DrawString(apoint.Result(plotresult, j), myFont, Brushes.Blue, a2x, a2y)
                    End If
                End If
            ElseIf (pointindex = astrip.Points.Count - 1) Then
                ' The last point is always labelled at its tip when it and its neighbour are
                ' inside.
                Dim previouspoint As Results.SmartPoint = astrip.Points(pointindex - 1)
                If previouspoint.IsInside = True And apoint.IsInside = True Then
                    Dim length As Integer = CInt(barlength * previouspoint.Result(plotresult, j))
                    Dim newy As Integer = CInt(-length * sinalpha)
                    Dim newx As Integer = CInt(length * cosalpha)

                    a1x = Xof(previouspoint.X) + newy
                    a1y = Yof(previouspoint.Y) + newx
                    mygraph.DrawLine(Pens.Black, a1x, a1y, a2x, a2y)
                    mygraph.DrawString(apoint.Result(plotresult, j), myFont, Brushes.Blue, a2x, a2y)
                End If
            ElseIf (pointindex = 0) Then
                ' The first point is labelled at its own bar tip. Unlike the other branches, this
                ' one does not check IsInside.
                Dim initialpoint As Results.SmartPoint = astrip.Points(0)
                Dim length As Integer = CInt(barlength * initialpoint.Result(plotresult, j))
                Dim newy As Integer = CInt(-length * sinalpha)
                Dim newx As Integer = CInt(length * cosalpha)

                a1x = Xof(initialpoint.X) + newy
                a1y = Yof(initialpoint.Y) + newx
                mygraph.DrawString(apoint.Result(plotresult, j), myFont, Brushes.Blue, a1x, a1y)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Draws two bars at each inside point, for the smallest and the largest factored value over
    ''' the current envelope's load cases. It joins the tips on each side and labels the ends and
    ''' the turning points. When ShadeEnvelopeBool is set, it also fills the band between the two
    ''' bars.
    ''' </summary>
    Friend Sub PlotStripEnvelope(ByVal astrip As Results.Strip, ByVal mygraph As Graphics)
        Dim plotresult As Integer = CInt(astrip.Result)
        Dim a1x, a2x, a1y, a2y, a3x, a3y, a4x, a4y As Single
        ' The scale still comes from the strip value for the current case, not from the envelope,
        ' so the bar lengths stay comparable to PlotStrip.
        Dim myval As Single = CSng(astrip(plotresult, Cases.IndexOf(CurrentCase)))

        If myval = 0 Then : Exit Sub : End If

        Dim barlength As Single = astrip.maxordpixels / myval

        Dim cosalpha As Single = Math.Cos(astrip.Angle)
        Dim sinalpha As Single = Math.Sin(astrip.Angle)

        For Each apoint As Results.SmartPoint In astrip.Points

            Dim index1, index2 As Integer
            Dim factor1, factor2 As Double
            ' Finds, for this point, the case index and factor giving its minimum (index1,
            ' factor1) and its maximum (index2, factor2).
            EnvelopeGoverning(apoint, plotresult, index1, factor1, index2, factor2)

            If apoint.IsInside = True Then

                mygraph.DrawRectangle(Pens.Blue, Xof(apoint.X) - 2, Yof(apoint.Y) - 2, 4, 4)
                ' Minimum bar; its tip stays in a2x, a2y.
                Dim length As Integer = CInt(barlength * apoint.Result(plotresult, index1) * factor1)
                Dim newy As Integer = CInt(-length * sinalpha)
                Dim newx As Integer = CInt(length * cosalpha)

                a1x = Xof(apoint.X)
                a2x = a1x + newy
                a1y = Yof(apoint.Y)
                a2y = a1y + newx

                mygraph.DrawLine(Pens.Black, a1x, a1y, a2x, a2y)
                mygraph.DrawRectangle(Pens.Blue, a2x - 2, a2y - 2, 4, 4)


                ' Maximum bar; its tip stays in a3x, a3y.
                length = CInt(barlength * apoint.Result(plotresult, index2) * factor2)
                newy = CInt(-length * sinalpha)
                newx = CInt(length * cosalpha)

                a1x = Xof(apoint.X)
                a3x = a1x + newy
                a1y = Yof(apoint.Y)
                a3y = a1y + newx

                mygraph.DrawLine(Pens.Black, a1x, a1y, a3x, a3y)

                mygraph.DrawRectangle(Pens.Blue, a3x - 2, a3y - 2, 4, 4)

            End If


            Dim pointindex As Integer = astrip.Points.IndexOf(apoint)

            If (pointindex > 0 And pointindex < astrip.Points.Count - 1) Then
                Dim previouspoint As Results.SmartPoint = astrip.Points(pointindex - 1)
                Dim nextpoint As Results.SmartPoint = astrip.Points(pointindex + 1)

                If previouspoint.IsInside = True And apoint.IsInside = True Then
                    Dim pindex1, pindex2 As Integer
                    Dim pfactor1, pfactor2 As Double
                    ' The previous point has its own governing cases, so its tips are rebuilt from
                    ' its own indices and factors.
                    EnvelopeGoverning(previouspoint, plotresult, pindex1, pfactor1, pindex2, pfactor2)
                    Dim length As Integer = CInt(barlength * previouspoint.Result(plotresult, pindex1) * pfactor1)
                    Dim newy As Integer = CInt(-length * sinalpha)
                    Dim newx As Integer = CInt(length * cosalpha)

                    a1x = Xof(previouspoint.X) + newy
                    a1y = Yof(previouspoint.Y) + newx
                    mygraph.DrawLine(Pens.Black, a1x, a1y, a2x, a2y)

                    ' The turning test compares the neighbours under this point's governing
                    ' minimum case, not under their own.
                    If (nextpoint.Result(plotresult, index1) - apoint.Result(plotresult, index1)) * (apoint.Result(plotresult, index1) - previouspoint.Result(plotresult, index1)) < 0 Then
                        length = CInt(myFont.Size * apoint.Result(plotresult, index1) * factor1 / Math.Abs(apoint.Result(plotresult, index1)))
                        newy = CInt(-length * sinalpha)
                        newx = CInt(length * cosalpha)
                        a2x += newy
                        a2y += newx
                        mygraph.DrawString(apoint.Result(plotresult, index1) * factor1, myFont, Brushes.Blue, a2x, a2y)
                    End If

                    ' Same as above for the maximum curve, ending at a3.
                    length = CInt(barlength * previouspoint.Result(plotresult, pindex2) * pfactor2)
                    newy = CInt(-length * sinalpha)
                    newx = CInt(length * cosalpha)

                    a1x = Xof(previouspoint.X) + newy
                    a1y = Yof(previouspoint.Y) + newx
                    mygraph.DrawLine(Pens.Black, a1x, a1y, a3x, a3y)

                    If (nextpoint.Result(plotresult, index2) - apoint.Result(plotresult, index2)) * (apoint.Result(plotresult, index2) - previouspoint.Result(plotresult, index2)) < 0 Then
                        length = CInt(myFont.Size * apoint.Result(plotresult, index2) * factor2 / Math.Abs(apoint.Result(plotresult, index2)))
                        newy = CInt(-length * sinalpha)
                        newx = CInt(length * cosalpha)
                        a3x += newy
                        a3y += newx
                        mygraph.DrawString(apoint.Result(plotresult, index2) * factor2, myFont, Brushes.Blue, a3x, a3y)
                    End If

                    If childform.ShadeEnvelopeBool = True Then
                        ' Corners go previous-minimum, next-minimum, next-maximum,
                        ' previous-maximum, so the polygon runs around the band without crossing
                        ' itself.
                        Dim Pointsf(3) As PointF
                        a1x = Xof(previouspoint.X)
                        a1y = Yof(previouspoint.Y)
                        length = CInt(barlength * previouspoint.Result(plotresult, pindex1) * pfactor1)
                        newy = CInt(-length * sinalpha)
                        newx = CInt(length * cosalpha)
                        Pointsf(0).X = a1x + newy
                        Pointsf(0).Y = a1y + newx
                        length = CInt(barlength * previouspoint.Result(plotresult, pindex2) * pfactor2)
                        newy = CInt(-length * sinalpha)
                        newx = CInt(length * cosalpha)
                        Pointsf(3).X = a1x + newy
                        Pointsf(3).Y = a1y + newx
                        Dim nindex1, nindex2 As Integer
                        Dim nfactor1, nfactor2 As Double
                        ' The next point is not required to be inside here, yet its tips are used
                        ' for corners 1 and 2.
                        EnvelopeGoverning(nextpoint, plotresult, nindex1, nfactor1, nindex2, nfactor2)
                        a1x = Xof(nextpoint.X)
                        a1y = Yof(nextpoint.Y)
                        length = CInt(barlength * nextpoint.Result(plotresult, nindex1) * nfactor1)
                        newy = CInt(-length * sinalpha)
                        newx = CInt(length * cosalpha)
                        Pointsf(1).X = a1x + newy
                        Pointsf(1).Y = a1y + newx
                        length = CInt(barlength * nextpoint.Result(plotresult, nindex2) * nfactor2)
                        newy = CInt(-length * sinalpha)
                        newx = CInt(length * cosalpha)
                        Pointsf(2).X = a1x + newy
                        Pointsf(2).Y = a1y + newx

                        ' Filled first and outlined after, so the black edge stays visible over
                        ' the gray.
                        mygraph.FillPolygon(Brushes.Gray, Pointsf)
                        mygraph.DrawPolygon(Pens.Black, Pointsf)
                    End If
                End If

            ElseIf (pointindex = astrip.Points.Count - 1) Then
                Dim previouspoint As Results.SmartPoint = astrip.Points(pointindex - 1)
                If previouspoint.IsInside = True And apoint.IsInside = True Then
                    Dim pindex1, pindex2 As Integer
                    Dim pfactor1, pfactor2 As Double
                    EnvelopeGoverning(previouspoint, plotresult, pindex1, pfactor1, pindex2, pfactor2)
                    Dim length As Integer = CInt(barlength * previouspoint.Result(plotresult, pindex1) * pfactor1)
                    Dim newy As Integer = CInt(-length * sinalpha)
                    Dim newx As Integer = CInt(length * cosalpha)

                    a1x = Xof(previouspoint.X) + newy
                    a1y = Yof(previouspoint.Y) + newx
                    mygraph.DrawLine(Pens.Black, a1x, a1y, a2x, a2y)
                    ' Both end labels are written at the tips stored for this point during the
                    ' same pass.
                    mygraph.DrawString(apoint.Result(plotresult, index1) * factor1, myFont, Brushes.Blue, a2x, a2y)

                    length = CInt(barlength * previouspoint.Result(plotresult, pindex2) * pfactor2)
                    newy = CInt(-length * sinalpha)
                    newx = CInt(length * cosalpha)

                    a1x = Xof(previouspoint.X) + newy
                    a1y = Yof(previouspoint.Y) + newx
                    mygraph.DrawLine(Pens.Black, a1x, a1y, a3x, a3y)
                    mygraph.DrawString(apoint.Result(plotresult, index2) * factor2, myFont, Brushes.Blue, a3x, a3y)

                End If

            ElseIf (pointindex = 0) Then
                ' Like PlotStrip, the first point gets labels at both tips with no IsInside check.
                Dim initialpoint As Results.SmartPoint = astrip.Points(0)
                Dim length As Integer = CInt(barlength * initialpoint.Result(plotresult, index1) * factor1)
                Dim newy As Integer = CInt(-length * sinalpha)
                Dim newx As Integer = CInt(length * cosalpha)

                a1x = Xof(initialpoint.X) + newy
                a1y = Yof(initialpoint.Y) + newx

                mygraph.DrawString(apoint.Result(plotresult, index1) * factor1, myFont, Brushes.Blue, a1x, a1y)

                length = CInt(barlength * initialpoint.Result(plotresult, index2) * factor2)
                newy = CInt(-length * sinalpha)
                newx = CInt(length * cosalpha)

                a1x = Xof(initialpoint.X) + newy
                a1y = Yof(initialpoint.Y) + newx

                mygraph.DrawString(apoint.Result(plotresult, index2) * factor2, myFont, Brushes.Blue, a1x, a1y)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Multiplies the point's result in each envelope load case by that case's factor. The smallest
    ''' product gives index1 and factor1, the largest gives index2 and factor2. For example,
    ''' products -3, 5 and 2 select the first case as minimum and the second as maximum.
    ''' </summary>
    Private Sub EnvelopeGoverning(ByVal apoint As Results.SmartPoint, ByVal plotresult As Integer, ByRef index1 As Integer, ByRef factor1 As Double, ByRef index2 As Integer, ByRef factor2 As Double)
        ' Start bounds are ±10^9, so a product beyond them is never selected.
        Dim Minval As Double = 10 ^ 9
        Dim Maxval As Double = 10 ^ 9 * (-1)
        ' With no load cases both factors stay 0 and the indices keep whatever the caller passed
        ' in.
        factor1 = 0
        factor2 = 0
        For Each myloadcase As Results.factoredcase In childform.currentEnvelope.Loadcases
            Dim aval As Double = apoint.Result(plotresult, Cases.IndexOf(myloadcase.Lcase)) * (myloadcase.factor)
            ' Strict comparisons keep the first case on ties, so a single case is both minimum and
            ' maximum.
            If aval < Minval Then
                Minval = aval
                index1 = Cases.IndexOf(myloadcase.Lcase)
                factor1 = myloadcase.factor
            End If
            If aval > Maxval Then
                Maxval = aval
                index2 = Cases.IndexOf(myloadcase.Lcase)
                factor2 = myloadcase.factor
            End If
        Next
    End Sub

    Friend Sub EnableContour(ByVal thiscontour As Results.Contour)
        ' Afterwards every contour in SmartContours except thiscontour is disabled, and
        ' thiscontour itself is enabled.
        For Each acontour As Results.Contour In SmartContours

            acontour.Enabled = False
        Next
        thiscontour.Enabled = True
    End Sub

    Friend Sub selectcase()
        ' ShowDialog is modal, so this call returns only when the dialog closes.
        casedialog.ShowDialog()
    End Sub
#End Region
    ''' <summary>
    ''' Writes 18 objects into one VB Collection and binary-serializes it to the file.
    ''' OpenDESResults reads them back by 1-based position, so the order of the Add calls here must
    ''' match the positions there.
    ''' </summary>
    Friend Sub SaveResults(ByVal filename As String)
        Dim bformatter As System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        bformatter = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Dim MyWriter As System.IO.StreamWriter
        ' StreamWriter creates or overwrites the file; only its BaseStream is written to.
        MyWriter = New System.IO.StreamWriter(filename)

        Dim col As New Collection
        col.Add(childform.SmartCodes)
        col.Add(childform.SmartUnits)
        col.Add(childform.childForce)
        col.Add(childform.childLength)
        col.Add(childform.childCode)
        col.Add(childform.SmartMaterials)
        col.Add(childform.SmartSlabRegions)
        col.Add(childform.SmartBeams)
        col.Add(childform.SmartDefinitionCheckStrips)
        col.Add(childform.cellnoARRAY)
        col.Add(SmartPoints)
        col.Add(SmartTriangles)
        col.Add(SmartStrips)
        col.Add(SmartContours)
        col.Add(SmartColumns)
        col.Add(myColumnPlot)
        col.Add(Cases)
        col.Add(PunchAsms)

        ' The Finally closes the file even when serialization throws, and the exception still
        ' reaches the caller.
        Try
            bformatter.Serialize(MyWriter.BaseStream, col)
        Finally
            MyWriter.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reads a file written by SaveResults and rebuilds the model window's design data by position
    ''' in the collection. Design lists, units, code, columns and punching assemblies are replaced.
    ''' Points, triangles, strips and contours are appended to the lists already loaded, and only
    ''' combination load cases are added to Cases.
    ''' </summary>
    Friend Sub OpenDESResults(ByVal filename As String)
        Dim bformatter As System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        ' The binder resolves the stored type names while deserializing.
        bformatter = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter With {.Binder = New Results.ResultsFileBinder}
        Dim MyReader As System.IO.StreamReader
        MyReader = New System.IO.StreamReader(filename)

        Dim col As New Collection
        Try
            col = CType(bformatter.Deserialize(MyReader.BaseStream), Collection)
        Finally
            MyReader.Close()
        End Try

        ' The old lists are emptied before their references are replaced with the loaded ones.
        childform.SmartCodes.Clear()
        childform.SmartUnits.Clear()
        childform.EditSlabWindows.Clear()
        childform.SmartMaterials.Clear()
        childform.SmartBeams.Clear()
        childform.SmartDefinitionCheckStrips.Clear()

        childform.SmartCodes = CType(col.Item(1), Results.DesignCodeList)
        childform.SmartUnits = CType(col.Item(2), Results.UnitSystemList)
        Dim selforce As Results.ForceUnit = CType(col.Item(3), Results.ForceUnit)
        Dim sellength As Results.LengthUnit = CType(col.Item(4), Results.LengthUnit)
        ' Units and code are applied through setunit and setcode instead of being assigned
        ' directly.
        childform.setunit(selforce, sellength)
        Dim selcode As Results.DesignCode = CType(col.Item(5), Results.DesignCode)
        childform.setcode(selcode)
        childform.SmartMaterials = CType(col.Item(6), Results.DesignMaterialList)
        childform.SmartSlabRegions = CType(col.Item(7), Results.DesignSlabRegionList)
        ' The whole region block is guarded, so an empty region list leaves the main region fields
        ' unchanged.
        Try
            For Each asmartRegion As Results.DesignSlabRegion In childform.SmartSlabRegions
                Dim SmartSlabWindow As New Edit_Design_Slab(asmartRegion)
                Try
                    childform.EditSlabWindows.Add(SmartSlabWindow)
                Catch ex As Exception
                    Dim editWindows As New List(Of Edit_Design_Slab)
                    editWindows.Add(SmartSlabWindow)
                    childform.EditSlabWindows = editWindows
                End Try
            Next
            ' The main model region is saved first; the window's own reference follows the loaded one.
            childform.MainModelSlabRegion = childform.SmartSlabRegions(0)
            childform.MainModelSlabRegionEditWindow = childform.EditSlabWindows(0)
        Catch ex As Exception
        End Try

        childform.SmartBeams = CType(col.Item(8), Results.DesignBeamList)
        Try
            ' Relinks each design region to load cases in Cases by the stored indices. Reading
            ' Moment, Shear and Torsion runs their getters; the values are thrown away. A failure
            ' skips only the rest of that beam.
            For Each abeam As Results.DesignBeam In SmartBeams
                Try
                    For Each abeamrgn As Results.BeamDesignRegion In abeam.DesignRegions
                        ' These are the cases already in Cases; the combinations loaded later in
                        ' this method are appended after them.
                        abeamrgn.LCMoment = Cases(abeamrgn.LCindexMoment)
                        abeamrgn.LCShear = Cases(abeamrgn.LCindexShear)
                        abeamrgn.LCTorsion = Cases(abeamrgn.LCindexTorsion)
                        Dim cc As Double = abeamrgn.Moment
                        cc = abeamrgn.Shear
                        cc = abeamrgn.Torsion
                    Next
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try

        childform.SmartDefinitionCheckStrips = CType(col.Item(9), Results.DefinitionCheckStripList)
        childform.cellnoARRAY = CType(col.Item(10), Integer(,))
        Try
        Catch ex As Exception
        End Try
        MyReader.Close()
        ' Runs only after SmartBeams and cellnoARRAY have been assigned.
        generateBeamCell2ElementArray()
        Try
            ' Reads the last beam's first region through the same getters; an empty beam list is
            ' caught.
            Dim beam As Results.DesignBeam = SmartBeams(SmartBeams.Count - 1)
            Dim cc As Double = beam.DesignRegions(0).Moment
            cc = beam.DesignRegions(0).Shear
            cc = beam.DesignRegions(0).Torsion
        Catch ex As Exception
        End Try

        Try
            Dim i As Integer = childform.SmartBeams.Count
            Design_Beams.Button1.Enabled = False
        Catch ex As Exception
        End Try

        ' The loaded points, triangles and strips are added after the existing entries, not put in
        ' their place.
        Dim myPointList As List(Of Results.SmartPoint) = CType(col.Item(11), List(Of Results.SmartPoint))
        For Each pnt As Results.SmartPoint In myPointList
            childform.SmartPoints.Add(pnt)
        Next
        Dim mytriangleList As List(Of Results.SmartTriangle) = CType(col.Item(12), List(Of Results.SmartTriangle))
        For Each triangle As Results.SmartTriangle In mytriangleList
            childform.SmartTriangles.Add(triangle)
        Next
        Dim myStripList As Results.StripsList = CType(col.Item(13), Results.StripsList)
        For Each strip As Results.Strip In myStripList
            childform.SmartStrips.Add(strip)
        Next
        Dim myContoursList = CType(col.Item(14), Results.ContoursList)
        ' Counts the contours whose ID is exactly "Main Contour", so that loaded ones get a
        ' distinct name.
        Dim temp As Integer = 0
        For Each conts As Results.Contour In childform.SmartContours
            If conts.ID = "Main Contour" Then
                temp += 1
            End If
        Next
        For Each conts As Results.Contour In myContoursList
            ' With one existing "Main Contour", temp is 1 and a loaded main contour becomes "Main
            ' Contour 2".
            If conts.ID = "Main Contour" Then conts.ID = "Main Contour " & temp + 1
            childform.SmartContours.Add(conts)
        Next
        childform.SmartColumns = CType(col.Item(15), List(Of Results.SmartColumn))
        childform.myColumnPlot = CType(col.Item(16), Results.ColumnPlot)
        Dim loadedCases As Results.LoadCasesList = col.Item(17)

        ' Only combinations are added to Cases; plain cases in the file are skipped.
        For Each thiscase As Results.LoadCase In loadedCases
            If thiscase.IsaCombo = True Then
                Me.Cases.Add(thiscase)
                For Each entry As Results.ComboEntry In thiscase.ComboEntries
                    ' Each combination entry is relinked by name to the first matching case in
                    ' Cases, which can include combinations added earlier in this loop. Entries
                    ' without a match keep the case read from the file.
                    For Each anothercase As Results.LoadCase In Me.Cases
                        If entry.Loadcase.Name = anothercase.Name Then
                            entry.Loadcase = anothercase
                            Exit For
                        End If
                    Next
                Next
            End If
        Next
        ' A file holding only 17 items makes Item(18) throw, which is caught, so PunchAsms stays
        ' as it was.
        Try
            childform.PunchAsms = CType(col.Item(18), Results.PunchingAssemblies)
        Catch ex As Exception
        End Try
    End Sub
End Class
