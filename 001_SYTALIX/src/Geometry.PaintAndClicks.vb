' Geometry is a window that draws a structural model on Panel1, keeps it current as the active
' child window, fills in default design materials, and turns mouse clicks into model data. Paint
' rebuilds the picture into an off-screen buffer from many layer flags, then points mygraphics
' back at the panel's own Graphics. The mouse handlers later draw quick previews straight onto
' that Graphics. Methods such as Pan, DrawPunchSection, DrawPunchB1 and DrawDesRegion only set a
' mode flag and clear working data. Panel1_MouseDown reads those flags and ActivePAsm or currAddW
' to decide what each click builds. Most modes end when enough points exist, by clearing their
' flag and opening a dialog.
Imports SYTALIX.Results
Imports System.Drawing.Drawing2D
Imports System.Math
Imports System.Drawing.Printing

Partial Public Class Geometry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On activation this window becomes MultipleFormsAccess.childform, so code that goes through
    ''' that shared reference acts on whichever Geometry window is in front. Editing and adding are
    ''' switched back on for each Smart collection.
    ''' </summary>
    Private Sub Geometry_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        MultipleFormsAccess.childform = Me
        SmartCodes.AllowEdit = True
        SmartCodes.AllowNew = True
        SmartUnits.AllowEdit = True
        SmartUnits.AllowNew = True
        SmartMaterials.AllowEdit = True
        SmartMaterials.AllowNew = True
        SmartBeams.AllowEdit = True
        SmartBeams.AllowNew = True
        SmartDefinitionCheckStrips.AllowEdit = True
        SmartDefinitionCheckStrips.AllowNew = True
    End Sub

    ''' <summary>
    ''' Only the childform pointer is refreshed here; the Allow flags are left as they are.
    ''' </summary>
    Private Sub Geometry_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
        MultipleFormsAccess.childform = Me
    End Sub

    ''' <summary>
    ''' Creates the panel Graphics and a first buffer before zoomextents runs. Then each design area
    ''' is selected in turn in the edit window's list, so up() and the binding resets run once per
    ''' area.
    ''' </summary>
    Private Sub Geometry_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mygraphics = Panel1.CreateGraphics()
        ' The buffer takes the panel's current width and height. Paint allocates it again each
        ' time, so a resized panel gets a buffer of the new size.
        myBuffer = myBufferContext.Allocate(mygraphics, New Rectangle(Panel1.Location.X, Panel1.Location.Y, Panel1.Width, Panel1.Height))
        myBuffer.Graphics.Clear(Panel1.BackColor)


        zoomextents()
        SmartCodes.AllowEdit = True
        SmartCodes.AllowNew = True
        SmartUnits.AllowEdit = True
        SmartUnits.AllowNew = True
        SmartMaterials.AllowEdit = True
        SmartMaterials.AllowNew = True
        SmartBeams.AllowEdit = True
        SmartBeams.AllowNew = True
        SmartDefinitionCheckStrips.AllowEdit = True
        SmartDefinitionCheckStrips.AllowNew = True

        ' Any exception ends the loop and is discarded, and loading goes on with whatever areas
        ' were already processed.
        Try
            For Each sa As DesignSlabArea In MultipleFormsAccess.childform.MainModelSlabRegion.myDesignAreas
                MainModelSlabRegionEditWindow.ListBox1.SelectedIndex = MultipleFormsAccess.childform.MainModelSlabRegion.myDesignAreas.IndexOf(sa)
                MainModelSlabRegionEditWindow.up()
                MainModelSlabRegionEditWindow.DesignSlabAreasListBindingSource.ResetBindings(False)
                MainModelSlabRegionEditWindow.DesignSlabAreasListBindingSource.ResetCurrentItem()
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Redraws everything on each paint, whether the form or the panel raised it. It draws into a
    ''' fresh buffer, then copies that buffer to the panel in one step, so layers never show
    ''' half-drawn.
    ''' </summary>
    Private Sub Geometry_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint, Panel1.Paint

        If myBuffer IsNot Nothing Then myBuffer.Dispose()
        If mygraphics IsNot Nothing Then mygraphics.Dispose()
        Dim panelGraphics As Graphics = Panel1.CreateGraphics()
        myBuffer = myBufferContext.Allocate(panelGraphics, New Rectangle(Panel1.Location.X, Panel1.Location.Y, Panel1.Width, Panel1.Height))
        mygraphics = myBuffer.Graphics
        mygraphics.SmoothingMode = SmoothingMode.HighSpeed

        mygraphics.ResetClip()
        mygraphics.Clear(PanelBackColor)

        ' When a case is selected, it is loaded by name before any layer is drawn, so contours and
        ' results match that case. With no case, the results already in memory are drawn.
        If CurrentCase Is Nothing Then
        Else
            MultipleFormsAccess.theparentform.loadcase(CurrentCase.Name)
        End If
        ' The progress bar goes 0 to 100 and is hidden at the end of each paint. It is not shown
        ' here: showing it re-lays the status strip, which under Mono paints the window again.
        MultipleFormsAccess.theparentform.StatusProgressBar.Value = 0
        MultipleFormsAccess.theparentform.StatusProgressBar.Value = 10
        ' While an additional-reinforcement region is being picked, drawBlueAndRed takes the place
        ' of the contours. Contours are also left out in envelope mode.
        If MultipleFormsAccess.childform.DrawingDesRegion2 = False Then
            If MultipleFormsAccess.childform.ShowEnvelopeBool = False Then
                DrawContours(mygraphics)
            End If
        Else
            drawBlueAndRed(mygraphics)
        End If
        ' Layers are drawn in this order, so each later one overlays the earlier ones. Numbers,
        ' legends, results and paths therefore sit on top of elements and cells.
        DrawSmartPoints(mygraphics)

        If Elementsbool = True Then
            Drawelements(mygraphics)
        End If

        If nodesbool = True Then
            DrawNodes(mygraphics)
        End If

        If Pointsbool = True Then
            DrawExtremepoints(mygraphics)
        End If
        MultipleFormsAccess.theparentform.StatusProgressBar.Value = 20
        If Cellsbool = True Then
            DrawCells(mygraphics)
        End If

        If IntPointsbool = True Then
            DrawInternalpoints(mygraphics)
        End If

        If ElementsDirbool = True Then
            DrawElementsDir(mygraphics)
        End If

        If PointsNosbool = True Then
            DrawExPtsNos(mygraphics)
        End If

        MultipleFormsAccess.theparentform.StatusProgressBar.Value = 30
        If NodesNosbool = True Then
            DrawNodesNos(mygraphics)
        End If
        If ElementsNosbool = True Then
            DrawElementsNos(mygraphics)
        End If

        MultipleFormsAccess.theparentform.StatusProgressBar.Value = 40
        If DrawBCbool = True Then
            DrawBoundaryConditions(mygraphics)
        End If

        If ElementsNormalsbool = True Then
            DrawElementsNormals(mygraphics)
        End If

        MultipleFormsAccess.theparentform.StatusProgressBar.Value = 60
        If IntPointsNosbool = True Then
            DrawInternalPointsNos(mygraphics)
        End If

        If Gridbool = True Then
            Drawgrid(mygraphics)
        End If

        If AddIntPointsbool = True Then
            DrawAdditionalInternalpoints(mygraphics)
        End If
        If AddIntPointsNosbool = True Then
            DrawAdditionalInternalPointsNos(mygraphics)
        End If
        If DrawBCLegendbool = True Then
            DrawBoundaryConditionsLegend(mygraphics)
        End If

        If CellsInfobool = True Then
            DrawCellsInfo(mygraphics)
        End If

        If Columnsbool = True Then
            DrawColumns(mygraphics)
        End If
        If ColumnsInfobool = True Then
            DrawColumnsInfo(mygraphics)
        End If

        If AsmInfobool = True Then
            DrawAsmInfo(mygraphics)
        End If

        If Axesbool = True Then
            DrawAxes(mygraphics)
        End If

        ' Envelope mode swaps both strip and beam results for their envelope versions, never
        ' mixing the two.
        If MultipleFormsAccess.childform.ShowEnvelopeBool = False Then
            DrawSmartStrips(mygraphics)
            DrawBeamsResults(mygraphics)
        Else
            DrawSmartStripsEnvelope(mygraphics)
            DrawBeamsResultsEnvelope(mygraphics)
        End If


        If Showlegend = True Then
            DrawLegend(mygraphics)
        End If


        If MultipleFormsAccess.DrawPathsFlag = True Then
            DrawPaths(mygraphics)
        End If


        If SlabShowbool = True Then
            DrawSlabs(mygraphics)
        End If

        If BeamShowbool = True Then
            DrawBeams(mygraphics)
        End If

        If SlabRFTShowbool = True Then
            DrawSlabsRFT(mygraphics)
        End If

        If BeamRFTShowbool = True Then
            DrawBeamsRFT(mygraphics)
        End If
        If ZeroMomentShowbool = True Then
            ' The zero-moment options are read live from the Show_zero_moment_lines dialog. Val
            ' returns 0 for text with no leading number, so an empty tolerance box passes 0.
            MultipleFormsAccess.childform.drawzeromomentline(mygraphics, Show_zero_moment_lines.ComboBox3.SelectedItem, Val(Show_zero_moment_lines.tolerancebox.Text), Val(Show_zero_moment_lines.TextBox1.Text))
        End If

        If MultipleFormsAccess.childform.PunchCRSShowBool = True Then
            DrawPunchCRS(mygraphics)
        End If

        MultipleFormsAccess.theparentform.UpdateStatus()

        MultipleFormsAccess.theparentform.StatusProgressBar.Value = 80

        'Finalize
        MultipleFormsAccess.theparentform.StatusProgressBar.Value = 100
        MultipleFormsAccess.theparentform.StatusProgressBar.Visible = False

        ' After rendering, mygraphics refers to the panel's Graphics rather than the buffer. The
        ' mouse handlers' direct DrawPath calls therefore appear on screen at once, until the next
        ' paint covers them.
        mygraphics = panelGraphics
        myBuffer.Render(mygraphics)
    End Sub

    ''' <summary>
    ''' Adds one default material per unit system to the active window's SmartMaterials, appending
    ''' in the order shown. Calling it again adds duplicates.
    ''' </summary>
    Friend Sub loadmaterials()
        'Default Units
        Dim a As New DesignMaterial("Default lb-in", 3604997, 4000, 29000000, 50000)
        ' The stirrup yield strength is 80% of the steel yield. For example, a fySteel of 60 gives
        ' a fyStStirrups of 48. The same rule is applied to every material below.
        a.fyStStirrups = a.fySteel * 0.8
        MultipleFormsAccess.childform.SmartMaterials.Add(a)

        Dim b As New DesignMaterial("Default lb-ft", 519100000, 576000, 4176000000.0#, 7200000)
        b.fyStStirrups = b.fySteel * 0.8
        MultipleFormsAccess.childform.SmartMaterials.Add(b)
        Dim d As New DesignMaterial("Default kip-in", 3604.9965, 4, 29000, 50)
        d.fyStStirrups = d.fySteel * 0.8
        MultipleFormsAccess.childform.SmartMaterials.Add(d)
        Dim e As New DesignMaterial("Default kip-ft", 519119.5, 576, 4176000, 7200)
        e.fyStStirrups = e.fySteel * 0.8
        MultipleFormsAccess.childform.SmartMaterials.Add(e)
        Dim g As New DesignMaterial("Default KN-mm", 24.8556, 0.0276, 199.948, 0.3447)
        g.fyStStirrups = g.fySteel * 0.8
        MultipleFormsAccess.childform.SmartMaterials.Add(g)
        Dim n As New DesignMaterial("Default KN-m", 24855578, 27579.032, 199900000, 344737.9)
        n.fyStStirrups = n.fySteel * 0.8
        MultipleFormsAccess.childform.SmartMaterials.Add(n)
        Dim o As New DesignMaterial("Default Kgf-mm", 2534.5636, 2.8123, 20389.019, 35.1535)
        o.fyStStirrups = o.fySteel * 0.8
        MultipleFormsAccess.childform.SmartMaterials.Add(o)
        Dim r As New DesignMaterial("Default Kgf-m", 2535000000.0#, 2812278.5, 20390000000.0#, 35153481)
        r.fyStStirrups = r.fySteel * 0.8
        MultipleFormsAccess.childform.SmartMaterials.Add(r)
        Dim s As New DesignMaterial("Default N-mm", 24855.578, 27.579, 199947.98, 344.7379)
        s.fyStStirrups = s.fySteel * 0.8
        MultipleFormsAccess.childform.SmartMaterials.Add(s)
        Dim t As New DesignMaterial("Default N-m", 24860000000.0#, 27579032, 199900000000.0#, 344700000)
        t.fyStStirrups = t.fySteel * 0.8
        MultipleFormsAccess.childform.SmartMaterials.Add(t)
        Dim u As New DesignMaterial("Default Tonf-mm", 2.5346, 0.002812, 20.389, 0.0352)
        u.fyStStirrups = u.fySteel * 0.8
        MultipleFormsAccess.childform.SmartMaterials.Add(u)
        Dim v As New DesignMaterial("Default Tonf-m", 2534563.6, 2812.2785, 20389019, 35153.48)
        v.fyStStirrups = v.fySteel * 0.8
        MultipleFormsAccess.childform.SmartMaterials.Add(v)
        Dim w As New DesignMaterial("Default KN-cm", 2485.5578, 2.7579, 19994.798, 34.4738)
        w.fyStStirrups = w.fySteel * 0.8
        MultipleFormsAccess.childform.SmartMaterials.Add(w)
        Dim x As New DesignMaterial("Default Kgf-cm", 253456.36, 281.2279, 2038901.9, 3515.3481)
        x.fyStStirrups = x.fySteel * 0.8
        MultipleFormsAccess.childform.SmartMaterials.Add(x)
        Dim y As New DesignMaterial("Default N-cm", 2485557.8, 2757.9032, 19994798, 34473.79)
        y.fyStStirrups = y.fySteel * 0.8
        MultipleFormsAccess.childform.SmartMaterials.Add(y)
        Dim z As New DesignMaterial("Default Tonf-cm", 253.4564, 0.2812, 2038.9019, 3.5153)
        z.fyStStirrups = z.fySteel * 0.8
        MultipleFormsAccess.childform.SmartMaterials.Add(z)
    End Sub


    ''' <summary>
    ''' Pan only arms panning and shows the hand cursor. Panel1_MouseDown then records the start
    ''' point when the button goes down.
    ''' </summary>
    Friend Sub Pan()
        panning = True
        Panel1.Cursor = Cursors.Hand
    End Sub

    ''' <summary>
    ''' In internal-point mode, each click appends a row to Internal_points. Column 0 gets x, column
    ''' 1 gets y, column 2 gets 0, and each is written to the last row (Count − 1). The new point is
    ''' drawn at once if its layers are on.
    ''' </summary>
    Private Sub Panel1_MouseClick(sender As Object, e As MouseEventArgs) Handles Panel1.MouseClick
        If drawinginternalpoints = True Then
            MyDataset.Internal_points.Rows.Add()
            Dim b As Integer = MyDataset.Internal_points.Count
            ' mypoint is given the screen MousePosition and is evaluated separately for x and for
            ' y.
            MyDataset.Internal_points.Item(b - 1).Item(0) = mypoint(MousePosition).x
            MyDataset.Internal_points.Item(b - 1).Item(1) = mypoint(MousePosition).y
            MyDataset.Internal_points.Item(b - 1).Item(2) = 0
            If IntPointsbool = True Then
                DrawInternalpoints(mygraphics)
            End If
            If IntPointsNosbool = True Then
                DrawInternalPointsNos(mygraphics)
            End If
        End If
    End Sub


    Private Sub showslabdesignregions()
        Create_slab_design_region.ShowDialog()
    End Sub

    Private Sub Panel1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Panel1.MouseDoubleClick
    End Sub

    ''' <summary>
    ''' Starts picking the primary critical section of myasm. The existing outline is wiped so
    ''' clicks rebuild it from its first vertex. The assembly is kept in ActivePAsm for MouseDown,
    ''' and childform is invalidated so the old outline disappears.
    ''' </summary>
    Friend Sub DrawPunchSection(myasm As PunchingAssembly)
        DrawingPunchSection = True
        MultipleFormsAccess.childform.DoneButton.Visible = True

        myasm.PrimaryCriticalSection.Lines.Clear()

        ActivePAsm = myasm
        MultipleFormsAccess.childform.Invalidate()
    End Sub

    ''' <summary>
    ''' Same as DrawPunchSection, but it clears and rebuilds the secondary critical section.
    ''' </summary>
    Friend Sub DrawPunchSection2(myasm As PunchingAssembly)
        DrawingPunchSection2 = True
        MultipleFormsAccess.childform.DoneButton.Visible = True

        myasm.SecondaryCriticalSection.Lines.Clear()

        ActivePAsm = myasm
        MultipleFormsAccess.childform.Invalidate()
    End Sub

    ''' <summary>
    ''' Starts a two-click measurement of B1. B1 is zeroed and the point list emptied so MouseDown
    ''' counts clicks from 0. B2 below works the same way.
    ''' </summary>
    Friend Sub DrawPunchB1(myasm As PunchingAssembly)
        DrawingPunchB1 = True
        myasm.B1 = 0
        tempPunchB1.Clear()
        ActivePAsm = myasm
        MultipleFormsAccess.childform.Invalidate()
    End Sub

    Friend Sub DrawPunchB2(myasm As PunchingAssembly)
        DrawingPunchB2 = True
        myasm.B2 = 0
        tempPunchB2.Clear()
        ActivePAsm = myasm
        MultipleFormsAccess.childform.Invalidate()
    End Sub

    ''' <summary>
    ''' Only arms the mode and empties the shared point list. Nothing is redrawn until the first
    ''' click.
    ''' </summary>
    Friend Sub DrawDesRegion()
        DrawingDesRegion = True
        MultipleFormsAccess.childform.TempDesRegionPoints.Clear()
    End Sub

    ''' <summary>
    ''' Arms the additional-area picker for window myw. That window's grid receives the clicked
    ''' coordinates, and the blue-and-red view is drawn at once on mygraphics.
    ''' </summary>
    Friend Sub DrawDesRegion2(myw As Create_additional_reinforcement_areas)

        MultipleFormsAccess.childform.DrawingDesRegion2 = True
        MultipleFormsAccess.childform.TempDesRegionPoints.Clear()
        currAddW = myw
        MultipleFormsAccess.childform.TempDesRegionPoints.Clear()
        drawBlueAndRed(mygraphics)
    End Sub

    ''' <summary>
    ''' Each active mode flag is checked in turn, so more than one mode can react to the same press.
    ''' </summary>
    Private Sub Panel1_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel1.MouseDown

        ' A middle-button press turns panning on just as Pan does. This handler never turns it off
        ' again.
        If MouseButtons = MouseButtons.Middle Then
            panning = True
            Panel1.Cursor = Cursors.Hand
        End If


        ' The press point is kept in screen coordinates and, in myoriginalPoint, in panel
        ' coordinates. lastPoint starts equal to it.
        If panning = True Then
            originalPoint = MousePosition
            myoriginalPoint = Panel1.PointToClient(originalPoint)
            lastPoint = originalPoint
            panningline = True
        End If


        ' A zoom window starts a rubber band from the press point. The rectangle is defined by
        ' later mouse events.
        If zoomingwindow = True Then
            originalPoint = MousePosition
            myoriginalPoint = Panel1.PointToClient(originalPoint)
            rubberband = True
        End If
        'Start Defining a new line
        If DrawingStrip = True Then
            originalPoint = MousePosition
            myoriginalPoint = Panel1.PointToClient(originalPoint)
            lastPoint = originalPoint
            panningline = True
            ' The strip start is stored in model coordinates through RealPoint, while the screen
            ' copies serve for on-screen feedback.
            StartPoint = RealPoint(Panel1.PointToClient(MousePosition))
        End If
        If DrawingRecContour = True Then ' Begin Defining New line
            originalPoint = MousePosition
            myoriginalPoint = Panel1.PointToClient(originalPoint)
            lastPoint = originalPoint
            rubberband = True
            StartPoint = RealPoint(Panel1.PointToClient(MousePosition))
        End If
        If DrawingQuadContour = True Then ' Begin Defining New line

            ' The line count tells which click this is. After clicks A, B, C, D the lines are A→B,
            ' B→C, C→D, D→A. Each intermediate click keeps the outline closed back to A.
            Select Case TempContour.MainPolygon.Lines.Count
                Case 0
                    'Select the first point
                    Dim a As PointF = RealPoint(Panel1.PointToClient(MousePosition))

                    ' The first click stores a zero-length line A→A as a placeholder. The next
                    ' click turns it into a real edge.
                    TempContour.MainPolygon.Lines.Add(New SYTALIX.GraphicsObjects.Line(a, a))
                Case 3
                    'Select the last point
                    Dim b As PointF = RealPoint(Panel1.PointToClient(MousePosition))
                    ' The fourth click finishes the edge from C and adds the closing edge D→A. It
                    ' then enables the contour, adds it to SmartContours, ends the mode and
                    ' repaints.
                    TempContour.MainPolygon(2).EndPointF = b
                    TempContour.MainPolygon.Lines.Add(New SYTALIX.GraphicsObjects.Line(b, TempContour.MainPolygon(0).StartPointF))

                    TempContour.Enabled = True
                    SmartContours.Add(TempContour)
                    DrawingQuadContour = False
                    Me.Invalidate()
                Case Else
                    'Select an intermediate point
                    Dim b As PointF = RealPoint(Panel1.PointToClient(MousePosition))
                    ' The last line, the provisional closing edge, is cut to end at the new point.
                    ' A new closing edge from that point back to the first vertex is appended.
                    TempContour.MainPolygon.Item(TempContour.MainPolygon.Lines.Count - 1).EndPointF = b
                    TempContour.MainPolygon.Lines.Add(New SYTALIX.GraphicsObjects.Line(b, TempContour.MainPolygon(0).StartPointF))
                    Me.Invalidate()
                    ' The whole outline is previewed directly on mygraphics, scaled to screen with
                    ' ScPoint.
                    Dim p As New GraphicsPath
                    For Each i As SYTALIX.GraphicsObjects.Line In TempContour.MainPolygon.Lines
                        p.AddLine(ScPoint(i.StartPointF), ScPoint(i.EndPointF))
                    Next
                    mygraphics.DrawPath(System.Drawing.Pens.Black, p)
                    p.Dispose()
            End Select

        End If
        If DrawingDesRegion = True Then

            Try

                ' mycount is the number of points before this click. It is used as the grid row
                ' for the new point and to find the previous point.
                Dim mycount As Integer = MultipleFormsAccess.childform.TempDesRegionPoints.Count
                Dim temppoint As PointF = RealPoint(Panel1.PointToClient(MousePosition))

                Create_slab_design_region.DataGridView1.Item(1, mycount).Value = temppoint.X
                Create_slab_design_region.DataGridView1.Item(2, mycount).Value = temppoint.Y


                MultipleFormsAccess.childform.TempDesRegionPoints.Add(temppoint)
                Dim p As New GraphicsPath
                ' On the first click mycount is 0, so reading index −1 throws. The Catch then
                ' writes the point to grid row 0 and restarts the list holding only that point.
                p.AddLine(ScPoint(temppoint), ScPoint(MultipleFormsAccess.childform.TempDesRegionPoints.Item(mycount - 1)))
                Dim pen As New Pen(Color.Black, 1)
                mygraphics.DrawPath(pen, p)
                pen.Dispose()
                p.Dispose()
                ' At the fourth point (mycount 3) the edge back to the first point is drawn, the
                ' mode ends, and the design-region dialog opens modally. A region therefore always
                ' has four points.
                If mycount = 3 Then
                    Dim p2 As New GraphicsPath
                    p2.AddLine(ScPoint(temppoint), ScPoint(MultipleFormsAccess.childform.TempDesRegionPoints.Item(0)))
                    Dim pen2 As New Pen(Color.Black, 1)
                    mygraphics.DrawPath(pen2, p2)
                    pen2.Dispose()
                    p2.Dispose()
                    DrawingDesRegion = False
                    showslabdesignregions()
                    Exit Sub
                End If
            Catch ex As Exception

                ' This first-click path replaces the shared list rather than clearing it, dropping
                ' anything added before the exception.
                Dim temppoint As PointF = RealPoint(Panel1.PointToClient(MousePosition))


                Create_slab_design_region.DataGridView1.Item(1, 0).Value = temppoint.X
                Create_slab_design_region.DataGridView1.Item(2, 0).Value = temppoint.Y

                Dim k As New List(Of PointF)
                k.Add(temppoint)
                MultipleFormsAccess.childform.TempDesRegionPoints = k

            End Try

        End If
        ' Follows the same four-point sequence as DrawingDesRegion, but writes to currAddW's grid
        ' and reopens that window when the region is complete.
        If MultipleFormsAccess.childform.DrawingDesRegion2 = True Then

            Try

                Dim mycount As Integer = MultipleFormsAccess.childform.TempDesRegionPoints.Count
                Dim temppoint As PointF = RealPoint(Panel1.PointToClient(MousePosition))


                ' The grid row index equals the number of points already taken, so the rows fill
                ' in click order.
                currAddW.DataGridView1.Item(1, mycount).Value = temppoint.X

                currAddW.DataGridView1.Item(2, mycount).Value = temppoint.Y

                MultipleFormsAccess.childform.TempDesRegionPoints.Add(temppoint)
                Dim p As New GraphicsPath
                p.AddLine(ScPoint(temppoint), ScPoint(MultipleFormsAccess.childform.TempDesRegionPoints.Item(mycount - 1)))
                Dim pen As New Pen(Color.Black, 1)
                mygraphics.DrawPath(pen, p)
                pen.Dispose()
                p.Dispose()
                ' The fourth point closes the region, clears the childform flag so Paint returns
                ' to contours, and shows currAddW modally.
                If mycount = 3 Then
                    Dim p2 As New GraphicsPath
                    p2.AddLine(ScPoint(temppoint), ScPoint(MultipleFormsAccess.childform.TempDesRegionPoints.Item(0)))
                    Dim pen2 As New Pen(Color.Black, 1)
                    mygraphics.DrawPath(pen2, p2)
                    pen2.Dispose()
                    p2.Dispose()
                    MultipleFormsAccess.childform.DrawingDesRegion2 = False
                    currAddW.ShowDialog()
                    Exit Sub
                End If
            Catch ex As Exception

                Dim temppoint As PointF = RealPoint(Panel1.PointToClient(MousePosition))


                currAddW.DataGridView1.Item("X", 0).Value = temppoint.X
                currAddW.DataGridView1.Item(2, 0).Value = temppoint.Y

                Dim k As New List(Of PointF)
                k.Add(temppoint)
                MultipleFormsAccess.childform.TempDesRegionPoints = k

            End Try

        End If


        ' The primary section is built like the quad contour, but with no click limit. Each
        ' further click adds a vertex while the outline stays closed to the first point, and this
        ' handler never clears the flag.
        If DrawingPunchSection = True Then
            Dim j As Integer = ActivePAsm.PrimaryCriticalSection.Lines.Count
            If j = 0 Then
                Dim a As PointF = RealPoint(Panel1.PointToClient(MousePosition))
                ActivePAsm.PrimaryCriticalSection.Lines.Add(New SYTALIX.GraphicsObjects.Line(a, a))
            Else
                Dim b As PointF = RealPoint(Panel1.PointToClient(MousePosition))
                ' The provisional closing edge is ended at the click, and a new closing edge back
                ' to the first vertex is appended.
                ActivePAsm.PrimaryCriticalSection.Item(ActivePAsm.PrimaryCriticalSection.Lines.Count - 1).EndPointF = b
                ActivePAsm.PrimaryCriticalSection.Lines.Add(New SYTALIX.GraphicsObjects.Line(b, ActivePAsm.PrimaryCriticalSection(0).StartPointF))
                Me.Invalidate()
                Dim p As New GraphicsPath
                For Each k As SYTALIX.GraphicsObjects.Line In ActivePAsm.PrimaryCriticalSection.Lines

                    p.AddLine(ScPoint(k.StartPointF), ScPoint(k.EndPointF))
                Next
                mygraphics.DrawPath(System.Drawing.Pens.Black, p)
                p.Dispose()
            End If
        End If
        ' Same vertex-by-vertex rule, applied to the secondary critical section.
        If DrawingPunchSection2 = True Then
            Dim j As Integer = ActivePAsm.SecondaryCriticalSection.Lines.Count
            If j = 0 Then
                Dim a As PointF = RealPoint(Panel1.PointToClient(MousePosition))
                ActivePAsm.SecondaryCriticalSection.Lines.Add(New SYTALIX.GraphicsObjects.Line(a, a))
            Else
                Dim b As PointF = RealPoint(Panel1.PointToClient(MousePosition))
                ActivePAsm.SecondaryCriticalSection.Item(ActivePAsm.SecondaryCriticalSection.Lines.Count - 1).EndPointF = b
                ActivePAsm.SecondaryCriticalSection.Lines.Add(New SYTALIX.GraphicsObjects.Line(b, ActivePAsm.SecondaryCriticalSection(0).StartPointF))
                Me.Invalidate()
                Dim p As New GraphicsPath
                For Each k As SYTALIX.GraphicsObjects.Line In ActivePAsm.SecondaryCriticalSection.Lines

                    p.AddLine(ScPoint(k.StartPointF), ScPoint(k.EndPointF))
                Next
                mygraphics.DrawPath(System.Drawing.Pens.Black, p)
                p.Dispose()
            End If
        End If
        ' B1 needs exactly two clicks. The first is stored, and the second draws the segment,
        ' saves its model-space length, ends the mode and opens Punching_check. The Select has no
        ' branch for more points.
        If DrawingPunchB1 = True Then
            Select Case tempPunchB1.Count

                Case 0
                    Dim a As PointF = RealPoint(Panel1.PointToClient(MousePosition))
                    tempPunchB1.Add(a)
                Case 1
                    Dim a As PointF = RealPoint(Panel1.PointToClient(MousePosition))
                    tempPunchB1.Add(a)
                    Me.Invalidate()
                    Dim p As New GraphicsPath
                    p.AddLine(ScPoint(tempPunchB1(0)), ScPoint(tempPunchB1(1)))
                    mygraphics.DrawPath(System.Drawing.Pens.Black, p)
                    p.Dispose()
                    Dim b As New GraphicsObjects.Line(tempPunchB1(0), tempPunchB1(1))
                    ' B1 is the distance between the two clicks in model units. For example,
                    ' clicks at (0,0) and (3,4) give a B1 of 5, assuming Length is the Euclidean
                    ' distance.
                    ActivePAsm.B1 = b.Length
                    DrawingPunchB1 = False
                    Punching_check.ShowDialog()
            End Select

        End If
        ' Works the same as B1, but the measured length goes into ActivePAsm.B2.
        If DrawingPunchB2 = True Then
            Select Case tempPunchB2.Count

                Case 0
                    Dim a As PointF = RealPoint(Panel1.PointToClient(MousePosition))
                    tempPunchB2.Add(a)
                Case 1
                    Dim a As PointF = RealPoint(Panel1.PointToClient(MousePosition))
                    tempPunchB2.Add(a)
                    Me.Invalidate()
                    Dim p As New GraphicsPath
                    p.AddLine(ScPoint(tempPunchB2(0)), ScPoint(tempPunchB2(1)))
                    mygraphics.DrawPath(Pens.Black, p)
                    p.Dispose()
                    Dim b As New GraphicsObjects.Line(tempPunchB2(0), tempPunchB2(1))
                    ActivePAsm.B2 = b.Length
                    DrawingPunchB2 = False
                    Punching_check.ShowDialog()
            End Select

        End If
    End Sub

End Class
