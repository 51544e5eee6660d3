''' <summary>
''' Dialog for checking punching: on load it binds its lists to the assemblies, load cases,
''' materials and envelopes held by childform, and its buttons hand work back to childform (adding,
''' resetting, refreshing, analysing, drawing). One button works out two shear values for every
''' assembly still to be solved. The first comes from moment results on contours or strips, solved
''' in batches and then read back. The second is a direction-independent value from the primary
''' critical section's geometry and the assembly's forces. Buttons that draw close the dialog first
''' and pass the list's selected assembly to childform.
''' </summary>
Public Class Punching_check
    ''' <summary>
    ''' Handles Button3, not Button1, and only closes the dialog, with no drawing or solving.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub Punching_check_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Every list is taken from childform, so childform must already hold its assemblies,
        ' cases, materials and envelopes before the dialog loads.
        PunchingAssembliesBindingSource.DataSource = childform.PunchAsms
        LoadCasesListBindingSource.DataSource = childform.Cases

        DesignMaterialListBindingSource.DataSource = childform.SmartMaterials

        EnvelopeListBindingSource.DataSource = childform.SmartEnvelopeList
        ' With no envelope chosen the box holds Nothing, which goes back as Nothing; leaving it
        ' (or closing the dialog) otherwise fails validation.
        ComboBox6.DataBindings("SelectedItem").DataSourceNullValue = Nothing

        Try
            ' Code EC2 enables the three boxes and any other code disables them; if reading
            ' childCode throws, the exception is discarded and the boxes keep their designer
            ' state.
            If childform.childCode.Name = "EC2" Then
                TextBox15.Enabled = True
                TextBox16.Enabled = True
                TextBox17.Enabled = True
            Else
                TextBox15.Enabled = False
                TextBox16.Enabled = False
                TextBox17.Enabled = False
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' DoneButton is shown before closing, and the selected assembly, Nothing if none is
        ' selected, goes to DrawPunchSection after Panel1 takes focus.
        childform.DoneButton.Visible = True
        Me.Close()
        childform.Panel1.Focus()
        childform.DrawPunchSection(ListBox2.SelectedItem)
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click

        'Solving BE-results.
        Try
            ' Gathers the work of every assembly that is ToBeSolved and in CheckMode: strips of
            ' circular ones, contours of the rest, so each kind is solved in one call.
            Dim CalcContours As New List(Of Results.Contour)
            Dim CalcStrips As New Results.StripsList

            For Each tempA As Results.PunchingAssembly In childform.PunchAsms

                If tempA.Status = Results.SolStatus.ToBeSolved Then
                    If tempA.CheckMode Then
                        ' Points are populated first, because the gathered strips and contours
                        ' carry the points that Solve fills with results.
                        tempA.PopulatePoints()
                        If tempA.iscircular Then
                            For Each tStrip As Results.Strip In tempA.Strips
                                CalcStrips.Add(tStrip)
                            Next
                        Else
                            tempA.Contour.Enabled = True
                            CalcContours.Add(tempA.Contour)
                        End If
                    End If
                End If

            Next

            ' Each kind is solved in its own Try, so a failure with contours still lets strips be
            ' solved; failures are discarded and the next loop reads whatever results the points
            ' already hold.
            Try
                If CalcContours.Count > 0 Then
                    childform.Solve(CalcContours)
                End If
            Catch ex As Exception

            End Try
            Try
                If CalcStrips.Count > 0 Then
                    childform.Solve(CalcStrips)
                End If
            Catch ex As Exception

            End Try

            ' Same filter as the gathering pass; result rows 6 and 7 feed the two lists, with the
            ' column being the load case's position in childform.Cases.
            For Each tempA As Results.PunchingAssembly In childform.PunchAsms
                If tempA.Status = Results.SolStatus.ToBeSolved Then
                    If tempA.CheckMode Then

                        Dim Mxlist As New List(Of Double)
                        Dim Mylist As New List(Of Double)
                        If tempA.iscircular Then
                            For Each tempStrip As Results.Strip In tempA.Strips
                                For Each tempP As Results.SmartPoint In tempStrip.Points
                                    If Not tempA.IsEnvelopeDesign Then
                                        Mxlist.Add(tempP.Result(6, childform.Cases.IndexOf(tempA.LC)))
                                        Mylist.Add(tempP.Result(7, childform.Cases.IndexOf(tempA.LC)))
                                    Else
                                        ' Envelope design keeps, per point, the largest absolute
                                        ' factored value over the envelope's cases; e.g. values
                                        ' -10 and 8 with factors 1.35 and 1.5 give 13.5 and 12, so
                                        ' 13.5 is added. Signs are dropped here but kept for a
                                        ' single load case.
                                        Dim MxMax As Double = -1.0E+18
                                        Dim MyMax As Double = -1.0E+18
                                        For Each tempf As Results.factoredcase In tempA.Envelopee.Loadcases
                                            If MxMax < Math.Abs(tempP.Result(6, childform.Cases.IndexOf(tempf.Lcase)) * tempf.factor) Then
                                                MxMax = Math.Abs(tempP.Result(6, childform.Cases.IndexOf(tempf.Lcase)) * tempf.factor)
                                            End If
                                            If MyMax < Math.Abs(tempP.Result(7, childform.Cases.IndexOf(tempf.Lcase)) * tempf.factor) Then
                                                MyMax = Math.Abs(tempP.Result(7, childform.Cases.IndexOf(tempf.Lcase)) * tempf.factor)
                                            End If

                                        Next
                                        Mxlist.Add(MxMax)
                                        Mylist.Add(MyMax)
                                    End If

                                Next
                            Next
                        Else
                            For Each tempP As Results.SmartPoint In tempA.Contour.Points
                                Dim pf As New PointF(tempP.X, tempP.Y)
                                ' Only contour points inside the slab polygon count; strip points
                                ' of circular assemblies are all taken.
                                If Geometry.isInside(pf.X, pf.Y, childform.SlabPolygon) Then
                                    If Not tempA.IsEnvelopeDesign Then
                                        Mxlist.Add(tempP.Result(6, childform.Cases.IndexOf(tempA.LC)))
                                        Mylist.Add(tempP.Result(7, childform.Cases.IndexOf(tempA.LC)))
                                    Else
                                        Dim MxMax As Double = -1.0E+18
                                        Dim MyMax As Double = -1.0E+18
                                        For Each tempf As Results.factoredcase In tempA.Envelopee.Loadcases
                                            If MxMax < Math.Abs(tempP.Result(6, childform.Cases.IndexOf(tempf.Lcase)) * tempf.factor) Then
                                                MxMax = Math.Abs(tempP.Result(6, childform.Cases.IndexOf(tempf.Lcase)) * tempf.factor)
                                            End If
                                            If MyMax < Math.Abs(tempP.Result(7, childform.Cases.IndexOf(tempf.Lcase)) * tempf.factor) Then
                                                MyMax = Math.Abs(tempP.Result(7, childform.Cases.IndexOf(tempf.Lcase)) * tempf.factor)
                                            End If
                                        Next
                                        Mxlist.Add(MxMax)
                                        Mylist.Add(MyMax)
                                    End If

                                End If
                            Next
                        End If

                        ' Each point gives q = 1.5·M/D per direction and keeps the larger absolute
                        ' one; e.g. Mx = 20, My = -30, D = 0.25 give qx = 120, qy = -180, so q =
                        ' 180. With no points qMax stays at -1E18.
                        Dim qMax As Double = -1.0E+18
                        For k As Integer = 0 To Mxlist.Count - 1
                            Dim tempD As Double = Mxlist(k)
                            Dim qx, qy, q As Double
                            qx = tempD * 3 / (2 * tempA.D)
                            qy = Mylist(k) * 3 / (2 * tempA.D)
                            q = Math.Max(Math.Abs(qx), Math.Abs(qy))
                            If q > qMax Then
                                qMax = q
                            End If
                        Next
                        ' Reduced by BERedFact; e.g. a factor of 0.2 keeps 80 % of qMax.
                        tempA.QcriticalBE = qMax * (1 - tempA.BERedFact)
                    End If
                    ' Cleared for every ToBeSolved assembly, in CheckMode or not, before the
                    ' direction-independent pass below sets it again.
                    tempA.Qcritical = 0.0
                End If
            Next
        Catch ex As Exception

        End Try

        'Direction independent method.
        For Each tempA As Results.PunchingAssembly In childform.PunchAsms
            If tempA.Status = Results.SolStatus.ToBeSolved Then

                ' Sums length-weighted midpoints, then divides by the number of lines; e.g. two
                ' lines of length 2 at x = 0 and x = 4 give (0 + 8) / 2 = 4. A section with no
                ' lines gives 0 / 0, which is NaN for Double.
                Dim Xc As Double = 0
                Dim Yc As Double = 0
                For Each tLine As GraphicsObjects.Line In tempA.PrimaryCriticalSection.Lines
                    Xc += tLine.Length * tLine.MidPointf.X
                    Yc += tLine.Length * tLine.MidPointf.Y
                Next
                Xc /= tempA.PrimaryCriticalSection.Lines.Count
                Yc /= tempA.PrimaryCriticalSection.Lines.Count

                Dim CenterPoint As New PointF(Xc, Yc)
                Dim Icx As Double = 0
                Dim Icy As Double = 0
                Dim Myytot As Double = 0
                Dim Mxxtot As Double = 0
                For Each tLine As GraphicsObjects.Line In tempA.PrimaryCriticalSection.Lines
                    ' Each line adds its own inertia, not the running total.
                    Icx = 0
                    Icy = 0
                    ' Each line is treated as a rectangle of its length by D: both own-axis terms,
                    ' plus the parallel-axis term from its midpoint's offset from the centre (Y
                    ' for Icx, X for Icy).
                    Icx += tLine.Length * tempA.D ^ 3 / 12
                    Icx += tempA.D * tLine.Length ^ 3 / 12
                    Icx += tLine.Length * tempA.D * (tLine.MidPointf.Y - Yc) ^ 2

                    Icy += tLine.Length * tempA.D ^ 3 / 12
                    Icy += tempA.D * tLine.Length ^ 3 / 12
                    Icy += tLine.Length * tempA.D * (tLine.MidPointf.X - Xc) ^ 2

                    ' Icx is weighted by the cosine of the line's angle into Myytot and Icy by the
                    ' sine into Mxxtot; a horizontal line (slope 0) adds only to Myytot.
                    Dim ang As Double = Math.Atan(tLine.Slope)
                    Myytot += Icx * Math.Cos(ang)
                    Mxxtot += Icy * Math.Sin(ang)
                Next

                ' Both factors depend on B1/B2; with B1 = B2 each is 1 / (1 + 2/3) = 0.6.
                Dim gammaValueX As Double = 1 / (1 + (2 / 3) * Math.Sqrt(tempA.B1 / tempA.B2))
                Dim gammaValueY As Double = 1 / (1 + (2 / 3) * Math.Sqrt(tempA.B2 / tempA.B1))

                'Second Loop.
                Dim QList2 As New List(Of Double)
                For Each tLine As GraphicsObjects.Line In tempA.PrimaryCriticalSection.Lines
                    ' The stress is evaluated at each line's start point.
                    Dim p1 As PointF = tLine.StartPointF
                    Dim qx1 As Double = 0.0

                    'Punch force
                    Dim qx2 As Double
                    'Punch area
                    Dim qx3 As Double = tempA.Bo * tempA.D

                    Dim tSeg As New GraphicsObjects.Line(p1, CenterPoint, 0.0F)
                    Dim DistC As Double = tSeg.Length

                    Dim Mxx, Myy, Fzz As Double
                    ' Supports take forces from Asm with My and Fz negated; otherwise LAsm is used
                    ' with only Myy negated.
                    Select Case tempA.IsSupport
                        Case True
                            Myy = -tempA.Asm.My
                            Mxx = tempA.Asm.Mx
                            Fzz = -tempA.Asm.Fz
                        Case False
                            Myy = -tempA.LAsm.Myy
                            Mxx = tempA.LAsm.Mx
                            Fzz = tempA.LAsm.Fz
                    End Select

                    qx2 = Fzz
                    ' q = F/A + Myy·γx·dx/Myytot + Mxx·γy·dy/Mxxtot, with dx, dy measured from the
                    ' centre point; e.g. Fzz = 100 over A = 2 gives 50 before the moment terms.
                    qx1 = qx2 / qx3 + Myy * gammaValueX * (p1.X - CenterPoint.X) / Myytot + Mxx * gammaValueY * (p1.Y - CenterPoint.Y) / Mxxtot

                    QList2.Add(qx1)
                Next
                ' The largest absolute value over the section's lines becomes Qcritical; with no
                ' lines it stays at -1E18.
                Dim Qmax2 As Double = -1.0E+18
                For Each dd As Double In QList2
                    If Math.Abs(dd) > Qmax2 Then Qmax2 = Math.Abs(dd)
                Next
                tempA.Qcritical = Qmax2
            End If
        Next

    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' The analysis runs in childform before the bindings are reset.
        childform.startPunchAnalysis()
        ' Shows the capacities and safe/unsafe just read back.
        PunchingAssembliesBindingSource.ResetBindings(False)
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' The binding's current check, not the list's selection: the binding sets this box while
        ' the list has no selection yet. The chosen type is written to it before its alpha is read.
        ' With no assembly in the list there is nothing to write to.
        Dim tempA As Results.PunchingAssembly = PunchingAssembliesBindingSource.Current
        If tempA Is Nothing Then Exit Sub
        ComboBox1.DataBindings("SelectedItem").WriteValue()
        tempA.updateAlpha()

    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        ' ShowDialog blocks until Add_assemblies closes; childform is then reset and refreshed
        ' before the bindings are reset, so the list shows the assemblies as they are after that.
        Add_assemblies.ShowDialog()
        childform.PunchReset()
        childform.PunchRefresh()
        PunchingAssembliesBindingSource.ResetBindings(False)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Only childform is reset here; the dialog's bindings are not reset.
        childform.PunchReset()
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' Same steps as the section drawing, except DoneButton is left as it is and DrawPunchB1 is
        ' called.
        Me.Close()
        childform.Panel1.Focus()
        childform.DrawPunchB1(ListBox2.SelectedItem)
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        ' As for B1, but the selected assembly goes to DrawPunchB2.
        Me.Close()
        childform.Panel1.Focus()
        childform.DrawPunchB2(ListBox2.SelectedItem)
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        ' Refreshes childform's assemblies, then resets the bindings so the controls show their
        ' current values.
        childform.PunchRefresh()
        PunchingAssembliesBindingSource.ResetBindings(False)
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        ' DoneButton is shown as for the first section drawing, but the selected assembly goes to
        ' DrawPunchSection2.
        childform.DoneButton.Visible = True
        Me.Close()
        childform.Panel1.Focus()
        childform.DrawPunchSection2(ListBox2.SelectedItem)
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        ' Removes the selected assembly straight from childform's list; the binding source is not
        ' reset here.
        childform.PunchAsms.Remove(ListBox2.SelectedItem)
    End Sub
End Class
