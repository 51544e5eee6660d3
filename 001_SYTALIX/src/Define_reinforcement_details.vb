''' <summary>
''' A dialog for editing one design region of a beam: it lists the region's reinforcement layers,
''' stirrups and longitudinal bars in grids and sketches the section to scale in PictureBox1. The
''' constructor first gives the region an empty-safe list of each kind, then binds the grids and
''' load-case lists and resolves the stored load-case indices. The add buttons append a default item
''' and call refreshh so the grids reread their sources. Ending a cell edit or typing in the text
''' boxes redraws the sketch through drawbeamRein, which reads the region's lists and covers each
''' time it runs.
''' </summary>
Public Class Define_reinforcement_details
    Private mybeam As Results.DesignBeam
    Private mySection As Results.BeamDesignRegion

    ''' <summary>
    ''' Pixels per unit of beam depth, set once in the constructor so the whole depth spans 200
    ''' pixels.
    ''' </summary>
    Dim myscale As Double = 0 'scale for drawing the section
    ''' <summary>
    ''' Index of the region in the beam's DesignRegions list, or -1 when IndexOf finds no match.
    ''' </summary>
    Dim myindex As Integer = 0
    Sub New(ByVal bem As Results.DesignBeam, ByVal abeam As String, ByVal BeamDepth As Double, ByVal section As Results.BeamDesignRegion)

        ' This call is required by the designer.
        InitializeComponent()

        mybeam = bem

        mySection = section

        Dim rec As New Results.ReinforcementLayer
        Dim R As New List(Of Results.ReinforcementLayer)
        R.Add(rec)
        ' Count throws when ReinforcementLayers is Nothing, and the catch then gives the region a
        ' list holding one default layer, so the grid and the drawing always have a list to work
        ' with.
        Try
            Dim Rlayers As Short = mySection.ReinforcementLayers.Count()
        Catch ex As Exception
            mySection.ReinforcementLayers = R
        End Try

        Dim srrp As New Results.Stirrup
        Dim stir As New List(Of Results.Stirrup)
        stir.Add(srrp)

        ' The same guard for stirrups: a missing list becomes a one-stirrup list.
        Try
            Dim Srlayers As Short = mySection.Stirrups.Count()
        Catch ex As Exception
            mySection.Stirrups = stir
        End Try


        Dim lngbar As New Results.LongitudinalBar
        Dim lng As New List(Of Results.LongitudinalBar)
        lng.Add(lngbar)

        ' The same guard for longitudinal bars.
        Try
            Dim Slbars As Short = mySection.LongBars.Count()
        Catch ex As Exception
            mySection.LongBars = lng
        End Try
        Dim zz As Double = rec.BarDiameter
        ' Example: a BeamDepth of 500 gives a scale of 0.4, so 500 units of depth become 200
        ' pixels.
        myscale = 200 / BeamDepth

        myindex = mybeam.DesignRegions.IndexOf(section)
        DesignRegionsBindingSource.DataSource = mySection
        ' Mono's BindingSource drops a DataMember set before its DataSource (the designer's order),
        ' so the grids' sources are pointed at the region's lists again.
        ReinforcementLayersBindingSource.DataMember = "ReinforcementLayers"
        StirrupsBindingSource.DataMember = "Stirrups"
        LongBarsBindingSource.DataMember = "LongBars"
        ' All three load-case lists share the same Cases collection, so each combo offers the same
        ' cases.
        LoadCasesListBindingSource.DataSource = MultipleFormsAccess.childform.Cases
        LoadCasesListBindingSource1.DataSource = MultipleFormsAccess.childform.Cases
        LoadCasesListBindingSource2.DataSource = MultipleFormsAccess.childform.Cases

        ' Turns the stored indices back into case objects so each combo opens on the case the
        ' region last used.
        mySection.LCMoment = MultipleFormsAccess.childform.Cases(mySection.LCindexMoment)
        mySection.LCShear = MultipleFormsAccess.childform.Cases(mySection.LCindexShear)
        mySection.LCTorsion = MultipleFormsAccess.childform.Cases(mySection.LCindexTorsion)

        Dim dd As Double = mySection.Moment
        dd = mySection.Shear
        dd = mySection.Torsion

        Label13.Text = abeam & " - " & mySection.Name & " reinforcement details"

        ' The sketch is drawn before the bindings are reset, using the lists the guards above made
        ' sure exist.
        drawbeamRein()

        Dim lst As List(Of Integer) = mybeam.ReqCellsNumbers

        refreshh()

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click


        Me.Close()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    ''' <summary>
    ''' Adds a default stirrup; when the list is missing, Add throws and the region gets a new empty
    ''' list instead.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim srrp As New Results.Stirrup
        Dim stir As New List(Of Results.Stirrup)
        Try
            mySection.Stirrups.Add(srrp)
        Catch ex As Exception
            mySection.Stirrups = stir
        End Try
        Dim zz As Double = srrp.BarDiameter
        refreshh()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim lngbar As New Results.LongitudinalBar
        Dim lng As New List(Of Results.LongitudinalBar)
        Try
            mySection.LongBars.Add(lngbar)
        Catch ex As Exception
            mySection.LongBars = lng

        End Try
        Dim zz As Double = lngbar.BarDiameter

        refreshh()

    End Sub


    Private Sub Define_reinforcement_details_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        drawbeamRein()
    End Sub

    ''' <summary>
    ''' Here R already holds the new layer, so when the list is missing the new layer becomes its
    ''' only element.
    ''' </summary>
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim rec As New Results.ReinforcementLayer
        Dim R As New List(Of Results.ReinforcementLayer)
        R.Add(rec)
        Try
            mySection.ReinforcementLayers.Add(rec)
        Catch ex As Exception
            mySection.ReinforcementLayers = R
        End Try

        refreshh()

    End Sub

    ''' <summary>
    ''' ResetBindings(False) makes the bound controls reread the values without rebuilding their
    ''' columns; the region's source goes first, then its three child lists.
    ''' </summary>
    Private Sub refreshh()
        DesignRegionsBindingSource.ResetBindings(False)
        ReinforcementLayersBindingSource.ResetBindings(False)
        StirrupsBindingSource.ResetBindings(False)
        LongBarsBindingSource.ResetBindings(False)

    End Sub

    ''' <summary>
    ''' Paints the T-section straight onto the PictureBox surface, so the image is not kept and is
    ''' lost when the control repaints; each call draws the flange and web, then the bar layers,
    ''' stirrups and longitudinal bars.
    ''' </summary>
    Sub drawbeamRein()
        Dim h11 As Boolean = True
        Dim myblackPen As New Pen(Color.Gray, 3)
        Dim myredPen As New Pen(Color.Black, 3)
        Dim stirrupblackPen As New Pen(Color.Black, 3)

        Dim myGraph As Graphics = PictureBox1.CreateGraphics()

        Dim [rem] As Double
        ' Horizontal margin that centres the web in the 200-pixel flange. Example: width 300 at
        ' scale 0.4 gives a 120-pixel web, so rem is 40 and the web runs from x 40 to 160.
        [rem] = (200 - mybeam.Widgth * myscale) / 2
        Dim BeamOnPagePoints(7) As PointF


        ' Points 0 to 7 go round the outline: the flange underside from the left edge to the web,
        ' down the web's left side, across its bottom, up its right side, then out to x 200 and
        ' along the top at y 10.
        BeamOnPagePoints(0).X = 0
        BeamOnPagePoints(0).Y = 10 + MultipleFormsAccess.childform.T * myscale
        BeamOnPagePoints(1).X = 200 - (mybeam.Widgth * myscale + [rem])
        BeamOnPagePoints(1).Y = 10 + MultipleFormsAccess.childform.T * myscale
        BeamOnPagePoints(2).X = 200 - (mybeam.Widgth * myscale + [rem])
        BeamOnPagePoints(2).Y = 10 + mybeam.Depth * myscale
        BeamOnPagePoints(3).X = 200 - [rem]
        BeamOnPagePoints(3).Y = 10 + mybeam.Depth * myscale
        BeamOnPagePoints(4).X = 200 - [rem]
        BeamOnPagePoints(4).Y = 10 + MultipleFormsAccess.childform.T * myscale
        BeamOnPagePoints(5).X = 200
        BeamOnPagePoints(5).Y = 10 + MultipleFormsAccess.childform.T * myscale
        BeamOnPagePoints(6).X = 200
        BeamOnPagePoints(6).Y = 10
        BeamOnPagePoints(7).X = 0
        BeamOnPagePoints(7).Y = 10
        myGraph.DrawPolygon(myblackPen, BeamOnPagePoints)
        myGraph.FillPolygon(Brushes.DarkGray, BeamOnPagePoints)

        ' The largest stirrup diameter pushes every bar inward from the cover. It stays 0 when
        ' there are no stirrups.
        Dim maxstirrupdiameter As Double = 0
        Try
            For Each i As Results.Stirrup In mySection.Stirrups
                If i.BarDiameter > maxstirrupdiameter Then maxstirrupdiameter = i.BarDiameter
            Next
        Catch ex As Exception
        End Try

        Try
            ' Top layers are measured down from y 10. Bars are spaced evenly between rebarminX and
            ' rebarmaxX, and maxX loses one bar diameter because an ellipse is placed by its left
            ' edge. With one bar dx stays 0 and the bar sits at the left; with zero bars nothing
            ' is drawn.
            For Each i As Results.ReinforcementLayer In mySection.ReinforcementLayers
                If i.IsBottomLayer = False Then
                    Dim rebarminX As Single = BeamOnPagePoints(2).X + (mySection.CoverLeft + maxstirrupdiameter) * myscale
                    Dim rebarmaxX As Single = BeamOnPagePoints(3).X - (mySection.CoverRight + i.BarDiameter + maxstirrupdiameter) * myscale
                    Dim rebarmminY As Single = 10 + (mySection.CoverD + maxstirrupdiameter + i.depth) * myscale
                    Dim dx As Double
                    If i.NoOfBars > 1 Then dx = (rebarmaxX - rebarminX) / (i.NoOfBars - 1)
                    For IQX As Integer = 0 To i.NoOfBars - 1
                        Dim barPointx As Single = rebarminX + IQX * dx
                        Dim barPointy As Single = rebarmminY
                        Dim barPointD As Single = i.BarDiameter * myscale
                        myGraph.DrawEllipse(myredPen, barPointx, barPointy, barPointD, barPointD)
                        myGraph.FillEllipse(Brushes.Black, barPointx, barPointy, barPointD, barPointD)
                    Next IQX

                Else
                    ' h11 is always True, so this branch covers every bottom layer.
                    If i.IsBottomLayer = h11 Then
                        Dim rebarminX As Single = BeamOnPagePoints(2).X + (mySection.CoverLeft + maxstirrupdiameter) * myscale
                        Dim rebarmaxX As Single = BeamOnPagePoints(3).X - (mySection.CoverRight + i.BarDiameter + maxstirrupdiameter) * myscale
                        ' Bottom layers are measured up from y 210, which is 10 plus the 200
                        ' pixels that BeamDepth maps to. The bar is then raised by its own
                        ' diameter because the ellipse's y is its top.
                        Dim rebarmaxY As Single = 210 - (mySection.Cover + maxstirrupdiameter + i.depth) * myscale
                        Dim dx As Double
                        If i.NoOfBars > 1 Then dx = (rebarmaxX - rebarminX) / (i.NoOfBars - 1)
                        For IQX As Integer = 0 To i.NoOfBars - 1
                            Dim barPointx As Single = rebarminX + IQX * dx
                            Dim barPointy As Single = rebarmaxY - i.BarDiameter * myscale
                            Dim barPointD As Single = i.BarDiameter * myscale
                            myGraph.DrawEllipse(myredPen, barPointx, barPointy, barPointD, barPointD)
                            myGraph.FillEllipse(Brushes.Black, barPointx, barPointy, barPointD, barPointD)
                        Next IQX
                    End If
                End If
            Next
        Catch ex As Exception
        End Try

        Try
            For Each i As Results.Stirrup In mySection.Stirrups
                ' Stirrups are centred on the web's midline. The warning appears on every redraw
                ' while a stirrup is wider than the beam width less both side covers.
                Dim stirminX As Single = (BeamOnPagePoints(2).X + BeamOnPagePoints(3).X) / 2
                If i.Width > mybeam.Widgth - mySection.CoverRight - mySection.CoverLeft Then
                    MsgBox("WARNING - Exceeding side cover limits")
                End If

                Dim stirmaxX As Single = stirminX + (i.Width / 2) * myscale
                Dim stirmminX As Single = stirminX - (i.Width / 2) * myscale
                Dim drst As Double = 0
                ' drst is negative, so the legs are placed from the right edge toward the left.
                ' Example: a width of 200 at scale 0.4 gives ±40 pixels; 3 legs give drst = -40
                ' and legs at +40, 0 and -40 from the centre.
                If i.NoOfLegs > 1 Then drst = (stirmminX - stirmaxX) / (i.NoOfLegs - 1)

                For IQX As Integer = 0 To i.NoOfLegs - 1
                    Dim stirPoints(1) As PointF
                    stirPoints(0).X = stirmaxX + IQX * drst
                    stirPoints(1).X = stirmaxX + IQX * drst
                    ' Each leg runs from the top cover line down to the bottom cover line, drawn
                    ' with a pen as wide as the scaled bar.
                    stirPoints(0).Y = 10 + mySection.CoverD * myscale
                    stirPoints(1).Y = 210 - mySection.Cover * myscale
                    stirrupblackPen.Width = i.BarDiameter * myscale
                    myGraph.DrawPolygon(stirrupblackPen, stirPoints)
                Next IQX
                ' A two-point polygon draws as a line. The same pair of points draws the top link,
                ' then, with new Y values, the bottom link.
                Dim stirPoints2(1) As PointF
                stirPoints2(0).X = stirmaxX
                stirPoints2(1).X = stirmminX
                stirPoints2(0).Y = 10 + mySection.CoverD * myscale
                stirPoints2(1).Y = 10 + mySection.CoverD * myscale
                stirrupblackPen.Width = i.BarDiameter * myscale
                myGraph.DrawPolygon(stirrupblackPen, stirPoints2)

                stirPoints2(0).Y = 210 - mySection.Cover * myscale
                stirPoints2(1).Y = 210 - mySection.Cover * myscale
                stirrupblackPen.Width = i.BarDiameter * myscale
                myGraph.DrawPolygon(stirrupblackPen, stirPoints2)

            Next
        Catch ex As Exception
        End Try


        Try
            For Each i As Results.LongitudinalBar In mySection.LongBars

                ' Longitudinal bars are placed relative to the web's bottom-left corner: Xbar is
                ' the bar's centre across the web, and Ybar is its lowest point measured upward.
                Dim lbarPointx As Single = BeamOnPagePoints(2).X + (i.Xbar - i.BarDiameter / 2) * myscale
                Dim lbarPointy As Single = BeamOnPagePoints(2).Y - (i.Ybar + i.BarDiameter) * myscale
                Dim lbarPointD As Single = i.BarDiameter * myscale
                myGraph.DrawEllipse(myredPen, lbarPointx, lbarPointy, lbarPointD, lbarPointD)
                myGraph.FillEllipse(Brushes.Black, lbarPointx, lbarPointy, lbarPointD, lbarPointD)
            Next
        Catch ex As Exception
        End Try

        ' The Graphics and pens are created in this method and released here; the Brushes members
        ' are shared system brushes and are not disposed.
        myGraph.Dispose()
        myblackPen.Dispose()
        myredPen.Dispose()
        stirrupblackPen.Dispose()
    End Sub

    ''' <summary>
    ''' Redraws the sketch first, then resets the bindings so the required and actual totals show
    ''' the edited cell, once the grid has moved to the next cell (Tab), which stays current.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit, DataGridView2.CellEndEdit, DataGridView3.CellEndEdit
        drawbeamRein()
        ' The posted call runs after the grid has finished ending the edit and moved to the next
        ' cell. The address is read at that point, reset, and then restored. CurrentCellAddress
        ' has X = -1 when no cell is current, so nothing is restored then.
        BeginInvoke(New MethodInvoker(Sub()
                                          Dim grid As DataGridView = sender
                                          Dim cell As Point = grid.CurrentCellAddress
                                          refreshh()
                                          If cell.X >= 0 Then grid.CurrentCell = grid(cell.X, cell.Y)
                                      End Sub))
    End Sub

    ''' <summary>
    ''' Redraws on every text change in these boxes, so the sketch follows each keystroke.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged, TextBox5.TextChanged, TextBox3.TextChanged, TextBox2.TextChanged
        drawbeamRein()
    End Sub

End Class
