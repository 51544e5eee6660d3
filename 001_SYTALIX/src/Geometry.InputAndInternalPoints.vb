Imports System.IO
Imports System.IO.File
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports SYTALIX.Results
Imports SYTALIX.GraphicsObjects.Geometry
Imports SYTALIX.GraphicsObjects
Partial Public Class Geometry
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reads the model file in a fixed order. Every field must appear in exactly this sequence,
    ''' because each Input call takes the next field.
    ''' </summary>
    Friend Sub OpenInput(ByVal Filename As String)
        MultipleFormsAccess.theparentform.StatusProgressBar.Visible = True
        ' Declare variables.
        Dim i As Integer
        ' This first pass copies every non-empty field to a temp file, so blank fields never shift
        ' the reads below.
        Try
        FileOpen(1, Filename + ".temp", OpenMode.Output)
        FileOpen(2, Filename, OpenMode.Input)

        'store filename
        Dim str As String = Filename
        ' Removes everything from the last dot on, then the directory part. For example,
        ' "C:\runs\a.xy" gives "a". With no dot in the name, LastIndexOf returns -1 and Remove
        ' throws.
        str = str.Remove(str.LastIndexOf("."))
        str = str.Remove(0, str.LastIndexOfAny("\/".ToCharArray) + 1)
        'Write title File
        Me.Text = str

        'This is only important for TELEMAC
        Dim strin As String = ""
        While Not EOF(2)
            Input(2, strin)
            If Not strin = "" Then PrintLine(1, strin)
        End While
        FileClose(1)
        FileClose(2)
        '*****************************************


        FileOpen(1, Filename + ".temp", OpenMode.Input)
        Input(1, TITLE1)
        Input(1, TITLE2)
        Me.Text = Me.Text + "-" + TITLE1
        Text = Text + "-" + TITLE2

        ' The count fields read below size the loops that follow, so the header must come before
        ' any table data.
        Input(1, NGAUSS)
        Input(1, T)
        Input(1, XNU)         'Poisons ratio    
        Input(1, Ee)          'modulus of elasticity
        Input(1, Q)           'uniform body force
        Input(1, ISOLVER)     'solution flag

        ' open the nodal coordinate file By reading in the extreme points And 
        ' then the things within the domain

        Input(1, NEX)
        Input(1, N)
        Input(1, NE)
        Input(1, L)
        Input(1, NCELLS)
        Input(1, NCOLS)

        ' Clear all models
        MyDataset.Extreme_Points.Rows.Clear()
        MyDataset.Nodes.Rows.Clear()
        MyDataset.Elements_Nodes.Rows.Clear()
        MyDataset.Element_Connectivity.Rows.Clear()
        MyDataset.Internal_points.Rows.Clear()
        MyDataset.Cells.Rows.Clear()
        MyDataset.Columns.Rows.Clear()
        MyDataset.Surfaces.Rows.Clear()
        MyDataset.Run_File.Rows.Clear()
        MyDataset.Additional_Internal_Points.Rows.Clear()
        MyDataset.Boundary_Conditions.Rows.Clear()

        MultipleFormsAccess.theparentform.StatusProgressBar.Value = 10

        ' Read Extreme Points
        For i = 0 To NEX - 1
            MyDataset.Extreme_Points.Rows.Add()                                                         ' Add row to Data table
            Input(1, MyDataset.Extreme_Points(i)(0))                                                     ' Rows of the data table start with 0.
            Input(1, MyDataset.Extreme_Points(i)(1))                                                     ' rows of the data table start with 0     
        Next

        MultipleFormsAccess.theparentform.StatusProgressBar.Value = 20

        ' Read Nodes
        For i = 0 To N - 1
            MyDataset.Nodes.Rows.Add()                                                          ' Add row to Data table
            Input(1, MyDataset.Nodes(i)(0))                                                  ' Rows of the data table start with 0.     
            Input(1, MyDataset.Nodes(i)(1))
        Next

        MultipleFormsAccess.theparentform.StatusProgressBar.Value = 30

        ' read Element_Nodes
        For i = 0 To NE - 1
            MyDataset.Elements_Nodes.Rows.Add()                                                          ' Add row to Data table
            Input(1, MyDataset.Elements_Nodes(i)(0))                                                 ' Rows of the data table start with 0.     
            Input(1, MyDataset.Elements_Nodes(i)(1))
            Input(1, MyDataset.Elements_Nodes(i)(2))
            Input(1, MyDataset.Elements_Nodes(i)(3))
            Input(1, MyDataset.Elements_Nodes(i)(4))
        Next

        MultipleFormsAccess.theparentform.StatusProgressBar.Value = 40

        'Read Element Connectivity
        For i = 0 To NE - 1
            MyDataset.Element_Connectivity.Rows.Add()                                                    ' Add row to Data table
            Input(1, MyDataset.Element_Connectivity(i)(0))                                               ' Rows of the data table start with 0.     
            Input(1, MyDataset.Element_Connectivity(i)(1))
        Next

        MultipleFormsAccess.theparentform.StatusProgressBar.Value = 50


        'Read the boundary Conditions
        For i = 0 To NE - 1
            MyDataset.Boundary_Conditions.Rows.Add()                                                        ' Add row to Data table'
            ' Each element has exactly 18 boundary-condition values.
            For j As Integer = 0 To 17
                Input(1, MyDataset.Boundary_Conditions(i)(j))
            Next
        Next

        MultipleFormsAccess.theparentform.StatusProgressBar.Value = 60

        'Read Internal Points
        For i = 0 To L - 1
            MyDataset.Internal_points.Rows.Add()                                                         ' Add row to Data table
            Input(1, MyDataset.Internal_points(i)(0))                                                    ' Rows of the data table start with 0.     
            Input(1, MyDataset.Internal_points(i)(1))
            Input(1, MyDataset.Internal_points(i)(2))
        Next

        MultipleFormsAccess.theparentform.StatusProgressBar.Value = 70

        ' Read cells
        For i = 0 To NCELLS - 1
            MyDataset.Cells.Rows.Add()                                                        ' Add row to Data table
            Input(1, MyDataset.Cells(i)(0))                                                  ' Rows of the data table start with 0.     
            Input(1, MyDataset.Cells(i)(1))
            Input(1, MyDataset.Cells(i)(2))
            Input(1, MyDataset.Cells(i)(3))
            Input(1, MyDataset.Cells(i)(4))
            Input(1, MyDataset.Cells(i)(5))
            Input(1, MyDataset.Cells(i)(6))
        Next

        MultipleFormsAccess.theparentform.StatusProgressBar.Value = 80
        'Read Columns
        For i = 0 To NCOLS - 1
            MyDataset.Columns.Rows.Add()                                                        ' Add row to Data table
            Input(1, MyDataset.Columns(i)(0))                                                   ' Rows of the data table start with 0.     
            Input(1, MyDataset.Columns(i)(1))
            Input(1, MyDataset.Columns(i)(2))
            Input(1, MyDataset.Columns(i)(3))
            Input(1, MyDataset.Columns(i)(4))
            Input(1, MyDataset.Columns(i)(5))
            Input(1, MyDataset.Columns(i)(6))
            Input(1, MyDataset.Columns(i)(7))
        Next

        MultipleFormsAccess.theparentform.StatusProgressBar.Value = 90

        ' Runs only after every table is filled. Surfaces is cleared above but never read from the
        ' file.
        DetectSurfaces()

        DetermineBoundaryConditions()

        MultipleFormsAccess.theparentform.StatusProgressBar.Value = 100
        FileClose(1) ' Close file.
        Catch
            FileClose(1, 2)
            Throw
        End Try
        ' The temp file is deleted only after a complete read.
        My.Computer.FileSystem.DeleteFile(Filename + ".temp")

        zoomextents()
      End Sub

    ''' <summary>
    ''' Replaces the run settings with a file holding exactly 12 values.
    ''' </summary>
    Friend Sub importrun()
        ImportFileDialog.FilterIndex = 2
        If ImportFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If Not Me Is Nothing Then
                Try
                    Dim i As Integer
                    MultipleFormsAccess.theparentform.StatusProgressBar.Visible = True
                    FileOpen(1, ImportFileDialog.FileName, OpenMode.Input) ' Open file.

                    ' Clear all models
                    MyDataset.Run_File.Rows.Clear()

                    MultipleFormsAccess.theparentform.StatusProgressBar.Value = 10

                    For i = 0 To 11
                        MyDataset.Run_File.Rows.Add()                                                         ' Add row to Data table
                        Input(1, MyDataset.Run_File(i)(0))                   ' Rows of the data table start with 0.     
                        ' Starting from 10, twelve 10% steps leave the bar near 30 before it is
                        ' set to 100.
                        MultipleFormsAccess.theparentform.StatusProgressBar.Value *= 1.1
                    Next
                    MultipleFormsAccess.theparentform.StatusProgressBar.Value = 100
                    FileClose(1) ' Close file.
                Catch
                    FileClose(1)
                    MessageBox.Show("An Error Occured.")
                End Try
            End If
        End If
        MultipleFormsAccess.theparentform.StatusProgressBar.Visible = False

    End Sub

    ''' <summary>
    ''' The first value in the file is the point count, followed by three values per point. A count
    ''' of zero leaves the table empty.
    ''' </summary>
    Friend Sub ImportAIP()
        Dim i, itemp As Integer
        ImportFileDialog.FilterIndex = 3
        If ImportFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If Not Me Is Nothing Then
                Try
                    MultipleFormsAccess.theparentform.StatusProgressBar.Visible = True
                    FileOpen(1, ImportFileDialog.FileName, OpenMode.Input) ' Open file.

                    ' Clear all models
                    MyDataset.Additional_Internal_Points.Rows.Clear()

                    MultipleFormsAccess.theparentform.StatusProgressBar.Value = 10

                    Input(1, itemp)
                    For i = 0 To itemp - 1
                        MyDataset.Additional_Internal_Points.Rows.Add()                                                         ' Add row to Data table
                        Input(1, MyDataset.Additional_Internal_Points(i)(0))                  ' Rows of the data table start with 0.     
                        Input(1, MyDataset.Additional_Internal_Points(i)(1))
                        Input(1, MyDataset.Additional_Internal_Points(i)(2))
                        MultipleFormsAccess.theparentform.StatusProgressBar.Value *= 1.05
                    Next
                    MultipleFormsAccess.theparentform.StatusProgressBar.Value = 100
                    FileClose(1) ' Close file.
                Catch
                    FileClose(1)
                    MessageBox.Show("An Error Occured.")
                End Try
            End If
        End If
        MultipleFormsAccess.theparentform.StatusProgressBar.Visible = False
    End Sub

    ''' <summary>
    ''' Appends a regular grid of points over the extreme-point bounding box. Existing additional
    ''' points are kept.
    ''' </summary>
    Public Sub InsertAIP()
        Dim i, j, grHE, grVE As Integer
        Dim Spacing, gL, gH, gHes, gVes As Single

        ' The reply is converted to Single. An empty reply ends the command; a non-numeric reply
        ' fails here, outside the Try.
        Dim reply As String = InputBox("Input Internal Points Grid size", "Spacing", "1")
        If reply = "" Then Exit Sub
        Spacing = reply

        Try
            ' If Compute fails, no grid is inserted.
            EXmax = MyDataset.Extreme_Points.Compute("MAX(ExPtsX)", "")
            EXmin = MyDataset.Extreme_Points.Compute("MIN(ExPtsX)", "")
            EYmax = MyDataset.Extreme_Points.Compute("MAX(ExPtsY)", "")
            EYmin = MyDataset.Extreme_Points.Compute("Min(ExPtsY)", "")
        Catch ex As Exception
            Exit Sub
        End Try

        gL = EXmax - EXmin
        gH = EYmax - EYmin
        'Only to assure if no external points are given that the grid will be inside the points
        EXmax -= gL / 100
        EXmin += gL / 100
        EYmax -= gH / 100
        EYmin += gH / 100
        gL = EXmax - EXmin
        gH = EYmax - EYmin


        ' Rounding up keeps the real step at or below Spacing. For example, gL = 9.8 with Spacing
        ' 1 gives grHE = 10 and gHes = 0.98.
        grHE = Math.Ceiling(gL / Spacing)
        grVE = Math.Ceiling(gH / Spacing)
        gHes = gL / grHE
        gVes = gH / grVE
        ' Both loops include their end value, so the grid has (grHE+1)*(grVE+1) points and reaches
        ' both edges.
        For i = 0 To grHE
            For j = 0 To grVE
                With MyDataset.Additional_Internal_Points
                    .Rows.Add()
                    ' Rows.Count - 1 is used because rows are appended after any existing ones.
                    .Item(.Rows.Count - 1)(0) = EXmin + i * gHes
                    .Item(.Rows.Count - 1)(1) = EYmin + j * gVes
                    .Item(.Rows.Count - 1)(2) = 0
                End With
            Next
        Next
    End Sub

   
    ''' <summary>
    ''' Drops triangles that fail TriOutsideTest and points whose centre lies outside ClipRegion.
    ''' </summary>
    Public Sub CleantrianglesnPoints(ByVal acontour As Contour, ByVal ClipRegion As Drawing.Region)
        'clean outer triangles
        Dim trianglestoremove As New List(Of SmartTriangle)
        Dim pointstoremove As List(Of SmartPoint)
        For Each atriangle In acontour.Triangles
            If TriOutsideTest(atriangle, ClipRegion) Then trianglestoremove.Add(atriangle)
        Next
        For Each atriangle In trianglestoremove
            acontour.Triangles.Remove(atriangle)
        Next
        'Find Points outside clipregion and remove
        pointstoremove = New List(Of SmartPoint)
        For Each apoint In acontour.Points
            If Not ClipRegion.IsVisible(ScPoint(apoint.Center)) Then pointstoremove.Add(apoint)
        Next
        For Each apoint In pointstoremove
            acontour.Points.Remove(apoint)
        Next
    End Sub

    ''' <summary>
    ''' Pushes points that lie within the repel band of any boundary or opening line away from that
    ''' line.
    ''' </summary>
    Public Sub BoundaryRepelPoints(ByVal acontour As Contour, ByVal ClipRegion As Drawing.Region, ByVal thepath As GraphicsPath, ByVal BiggestLength As Single)
        ' Uses the same band formula as Repel, with BiggestLength in place of the line length.
        Dim distrepel As Single = Math.Min(0.1 * BiggestLength, 0.25 * acontour.Spacing)
        Dim apen As New Pen(Color.Black, distrepel * scalefactor)
        Dim acpoint As Drawing.Point
        Dim allines As New List(Of Line)

        For Each aline As Line In acontour.MainPolygon.Lines
            allines.Add(aline)
        Next
        For Each openingpoly As Polyline In acontour.Openings
            For Each aline As Line In openingpoly.Lines
                allines.Add(aline)
            Next
        Next

        Dim tmppath As New GraphicsPath
        For Each apoint As SmartPoint In acontour.Points
            acpoint = ScPoint(apoint.Center)
            If ClipRegion.IsVisible(acpoint) Then
                ' This single whole-path check filters points before the per-line tests.
                If thepath.IsOutlineVisible(acpoint, apen) Then
                    For Each aline As Line In allines
                        tmppath.Reset()
                        tmppath.AddLine(ScPoint(aline.StartPointF), ScPoint(aline.EndPointF))
                        If tmppath.IsOutlineVisible(acpoint, apen) Then
                            ' The centre is passed ByRef, so the moved position is written back to
                            ' the point.
                            Repel(apoint.Center, aline, acontour.Spacing)
                            ' Only the first line found within the band repels the point.
                            Exit For
                        End If
                    Next
                End If
            End If
        Next
        tmppath.Dispose()
        apen.Dispose()
    End Sub

    Public Sub Repel(ByRef apoint As PointF, ByVal aline As Line, ByVal spacing As Single)
        Dim d1, gtheta As Single
        Dim distrepel As Single

        'distance
        d1 = CSng(LineDistance(apoint, aline))
        'allowed deviation
        distrepel = Math.Min(0.1 * aline.Length, 0.25 * spacing)
        ' Points farther than the band from the line stay where they are.
        If d1 > distrepel Then Exit Sub 'do not change the location
        'else repel
        distrepel -= d1
        ' This is the cosine of the line angle. aline.Length must be non-zero.
        gtheta = (aline.EndPointF.X - aline.StartPointF.X) / aline.Length
        'shift point to nearest line
        apoint.X -= distrepel * (aline.EndPointF.Y - aline.StartPointF.Y) / aline.Length
        apoint.Y += distrepel * gtheta
    End Sub

End Class
