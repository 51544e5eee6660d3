' Imports a multi-case slab analysis and builds the plan geometry and result holders on this form.
' ImportLC takes a case-list file, either from the dialog or from a fixed marker file. It rewrites
' the path lines in each case's run files, clears all previous state and creates one LoadCase per
' listed case, then opens the first case's .in file. The contours and columns are then built from
' MyDataset. DetectSurfaces and FetchSlabsnOpenings turn the edge table into closed loops, and
' then into one slab outline plus openings. ReadIPS, ReadIPU and ReaddotT fill one case's results
' from text files beside that case's .in file, matching line i to list item i.
Imports SYTALIX.GraphicsObjects
Imports System.IO
Imports Microsoft.Office.Interop

Partial Public Class Geometry
    Inherits System.Windows.Forms.Form

    Friend Sub DetectSurfaces()
        Dim i As Integer
        Dim SurfaceNo As Integer
        Dim startid As Integer
        Dim startNode As Integer
        Dim startIndex, LastIndex As Integer
        MyDataset.Surfaces.Clear()
        ' The first loop starts at the first node of edge 0. A loop closes when a later edge ends
        ' at that node. Because the scan starts at i = 1, edge 0 can never close a loop on its
        ' own.
        startNode = MyDataset.Element_Connectivity(0).Item(0)
        startIndex = 1
        SurfaceNo = 0
        For i = 1 To NE - 1
            If startNode = MyDataset.Element_Connectivity(i).Item(1) Then
                SurfaceNo = SurfaceNo + 1
                MyDataset.Surfaces.Rows.Add()
                ' Each surface row holds the loop's start node, the start node of its closing
                ' edge, and its first and last edge as 1-based positions. FetchSlabsnOpenings
                ' later reads these as inclusive edge ranges.
                MyDataset.Surfaces(SurfaceNo - 1).Item(0) = startNode
                MyDataset.Surfaces(SurfaceNo - 1).Item(1) = MyDataset.Element_Connectivity(i).Item(0)
                MyDataset.Surfaces(SurfaceNo - 1).Item(2) = startIndex
                MyDataset.Surfaces(SurfaceNo - 1).Item(3) = i + 1
                ' For example, loops of 4 and 3 edges give ranges 1..4 and 5..7. The next loop
                ' starts at the edge after the closing one, and the guard keeps that read from
                ' running past the last edge.
                startIndex = i + 2
                If i <> NE - 1 Then
                    startNode = MyDataset.Element_Connectivity(i + 1).Item(0)
                End If
            End If
        Next i

        CalculateSurfaceAreas()
    End Sub

    Friend Sub trysomeresults()
    End Sub

    Friend Sub ReadIPS(ByVal points As List(Of Results.SmartPoint), aLoadcase As Results.LoadCase)
        Dim CcaseNo As Integer = Cases.IndexOf(aLoadcase)

        Dim FileName As String = Path.GetFileNameWithoutExtension(aLoadcase.InputPath)
        Dim FilePath As String = Path.GetDirectoryName(aLoadcase.InputPath) + "\" + FileName + ".ips"

        Dim DirectoryReader As New FileIO.TextFieldParser(FilePath)
        Dim tempstring = DirectoryReader.ReadToEnd
        DirectoryReader.Close()
        ' String.Remove returns a new string, so the result is reassigned here. This drops the CR
        ' of the final CRLF, so splitting on CR leaves no trailing empty line.
        If tempstring.EndsWith(vbCrLf) Then tempstring = tempstring.Remove(tempstring.Length - 2, 1)
        ' Every line after the first keeps its leading LF. TrimStart below removes it together
        ' with any leading spaces.
        Dim splitstring = tempstring.Split(vbCr)

        Dim truesplit(), finalstring As String
        For i As Integer = 0 To points.Count - 1
            ' Runs of spaces are collapsed to one, so the split yields one field per column. Field
            ' 0 is skipped, and fields 1..5 go to result rows 3..7 of this case.
            finalstring = System.Text.RegularExpressions.Regex.Replace(splitstring(i), " {2,}", " ")
            finalstring = finalstring.TrimStart
            truesplit = finalstring.Split(" ")
            For j As Integer = 3 To 7
                ' The text fields convert to the numeric result slot implicitly, so a non-numeric
                ' field throws. A file with fewer lines than points throws on the index.
                points.Item(i).Result(j, CcaseNo) = truesplit(j - 2)

            Next
        Next
    End Sub

    Friend Sub ReadIPU(ByVal points As List(Of Results.SmartPoint), ByVal aloadcase As Results.LoadCase)
        Dim CcaseNo As Integer = Cases.IndexOf(aloadcase)

        Dim FileName As String = Path.GetFileNameWithoutExtension(aloadcase.InputPath)
        Dim FilePath As String = Path.GetDirectoryName(aloadcase.InputPath) + "\" + FileName + ".ipu"

        Dim DirectoryReader As New FileIO.TextFieldParser(FilePath)
        Dim tempstring = DirectoryReader.ReadToEnd
        DirectoryReader.Close()
        If tempstring.EndsWith(vbCrLf) Then tempstring.Remove(tempstring.Length - 2, 1)
        Dim splitstring = tempstring.Split(vbCr)

        Dim truesplit(), finalstring As String
        For i As Integer = 0 To points.Count - 1
            finalstring = System.Text.RegularExpressions.Regex.Replace(splitstring(i), " {2,}", " ")
            finalstring = finalstring.TrimStart()
            truesplit = finalstring.Split(" ")

            For j As Integer = 1 To 3
                ' Fields 1..3 of line i go to result rows 0..2 for points(i) in this case's
                ' column. This fills the rows below the ones ReadIPS writes.
                points(i).Result(j - 1, CcaseNo) = CType(truesplit(j), Single)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Reads the column reactions of one case from the .T file beside its .in file: line i belongs
    ''' to columns(i), field 0 an index, fields 1..3 mx, my and fz per unit area (reaction rows
    ''' 0..2 of this case).
    ''' </summary>
    Friend Sub ReaddotT(ByVal columns As List(Of Results.SmartColumn), ByVal aloadcase As Results.LoadCase)
        Dim CcaseNo As Integer = Cases.IndexOf(aloadcase)

        Dim FileName As String = Path.GetFileNameWithoutExtension(aloadcase.InputPath)
        Dim FilePath As String = Path.GetDirectoryName(aloadcase.InputPath) + "\" + FileName + ".T"

        Dim DirectoryReader As New FileIO.TextFieldParser(FilePath)
        Dim tempstring = DirectoryReader.ReadToEnd
        DirectoryReader.Close()
        Dim splitstring = tempstring.Split(vbCr)

        Dim truesplit(), finalstring As String
        For i As Integer = 0 To columns.Count - 1
            finalstring = System.Text.RegularExpressions.Regex.Replace(splitstring(i), " {2,}", " ")
            ' Trim strips the leading LF left by the CR split as well as trailing spaces, so no
            ' empty trailing field appears.
            finalstring = finalstring.Trim()
            truesplit = finalstring.Split(" ")

            For j As Integer = 1 To 3
                columns(i).Reaction(j - 1, CcaseNo) = CType(truesplit(j), Single)
            Next
        Next
    End Sub

    Friend Sub FetchSlabsnOpenings()
        Dim surfacesnos As Integer = MyDataset.Surfaces.Count
        Dim startpoint As New GripPoint
        Dim endpoint As New GripPoint
        For i As Integer = 0 To surfacesnos - 1
            Dim newsurface As New GraphicsObjects.Polyline
            Dim counter As Integer
            Dim area As Single = 0

            ' These are the 1-based, inclusive first and last edge numbers stored by
            ' DetectSurfaces, so the loop below subtracts 1 from both.
            Dim lowIndex As Integer = MyDataset.Surfaces(i).Item(2)
            Dim highIndex As Integer = MyDataset.Surfaces(i).Item(3)

            For counter = lowIndex - 1 To highIndex - 1
                Dim startpointno, endpointno As Integer
                Dim x1, y1, x2, y2, deltax, avgy As Single
                startpointno = MyDataset.Element_Connectivity(counter).Item(0)
                endpointno = MyDataset.Element_Connectivity(counter).Item(1)

                ' Node numbers in the edge table are 1-based rows of Extreme_Points.
                x1 = MyDataset.Extreme_Points(startpointno - 1).Item(0)
                y1 = MyDataset.Extreme_Points(startpointno - 1).Item(1)
                x2 = MyDataset.Extreme_Points(endpointno - 1).Item(0)
                y2 = MyDataset.Extreme_Points(endpointno - 1).Item(1)
                avgy = (y1 + y2) / 2.0F
                deltax = x2 - x1
                ' This sums (x2-x1)*(y1+y2)/2 over the edges, which is the signed area of the
                ' loop. For the square (0,0)->(1,0)->(1,1)->(0,1)->(0,0), only the edge from (1,1)
                ' to (0,1) contributes: -1*1 = -1.
                area += (deltax * avgy)
                startpoint = New GripPoint(New PointF(x1, y1))
                endpoint = New GripPoint(New PointF(x2, y2))
                newsurface.Lines.Add(New Line(startpoint, endpoint))

            Next
            ' Loops with negative signed area, like the square above, become the slab outline, and
            ' a later one replaces an earlier one. Loops with positive or zero area are added as
            ' openings.
            If area < 0 Then
                Me.SlabPolygon = newsurface
            Else
                Me.Openings.Add(newsurface)
            End If
        Next i

    End Sub

    Friend Sub InitializeContours()
        ' The slab outline and openings must be filled before the contour is built from them.
        FetchSlabsnOpenings()
        Dim temp As New Results.Contour(SlabPolygon, Openings, "Main Contour", True, 1.0F, -1.0F, 8)
        SmartContours.Add(temp)
    End Sub

    Friend Sub ImportLC()
        'Always select "PLDrop.lci" before "Import Loads" is started.
        ImportFileDialog.FilterIndex = 1

        Dim IFRevit As Integer = 0
        ' The marker file's presence switches the import to reading the case-list path from that
        ' file.
        If File.Exists("C:\Program Files\PLPAK\PLDesign\$revitdesign$") Then IFRevit = 1


        ' Or does not short-circuit, so the dialog is shown even when the marker exists, and its
        ' result is then ignored.
        If ImportFileDialog.ShowDialog = DialogResult.OK Or IFRevit = 1 Then
            Dim DirName As String
            Dim PY2 As Integer

            DirName = My.Application.Info.DirectoryPath
            Dim temparray() As String
            ' The application directory is cut to its parent. For example, "C:\A\B\bin" becomes
            ' "C:\A\B\$drop$". Any old copy there is replaced by the .drp file found beside the
            ' case list, if one exists.
            temparray = DirName.Split("\"c, "/"c)
            DirName = ""
            For PY2 = 0 To temparray.Length - 2
                DirName = DirName & temparray(PY2) & "\"
            Next
            DirName = DirName & "$drop$"
            If File.Exists(DirName).Equals(True) Then File.Delete(DirName)

            Dim periodchar As String = "."
            Dim periodarray As Char() = periodchar.ToCharArray
            Dim S1 As String = Nothing
            Dim S2 As String


            If IFRevit = 1 Then    ''''Check if PLDesign is run from Revit
                FileOpen(1, "C:\Program Files\PLPAK\PLDesign\$revitdesign$", OpenMode.Input, OpenAccess.Read)
                Input(1, S1)
                S2 = S1
                FileClose(1)
            Else
                S2 = ImportFileDialog.FileName
                S1 = S2
            End If

            ' "X.LC" or "X.lci" becomes "X.drp".
            S2 = IO.Path.ChangeExtension(S2, "drp")

            If File.Exists(S2).Equals(True) Then File.Copy(S2, DirName)

            Dim S As String = ""

            'P11 = PLPDesign.LCI name in which the path of each run is stored
            Dim P11 As String = S1 & "2"
            FileCopy(S1, P11)
            Dim LCINM0 As String = P11

            Try
            FileOpen(1, LCINM0, OpenMode.Input, OpenAccess.Read)
            Dim FN1 As String = FilePart(S1, 1) 'from "XXX.lci" end up with "XXX"
            Dim FN3 As String = FilePart(S1, 3) 'from "C:\TEMP\PLPAK\BEAMS\Dtest.lci" end up with "C:\TEMP\PLPAK\BEAMS\"
            Dim NC As Integer
            'first line of Control1.lci = number of cases
            Input(1, NC)

            ' A VB array bound gives NC+1 slots, and only indexes 0..NC-1 are filled.
            Dim CaseNames(NC) As String

            Dim C As Integer = 0
            Dim FN_run, st1 As String
            'Read the names of the cases and save them in CaseNames()
            Dim PRTR As Integer

            While C <= NC - 1
                Input(1, st1)
                ' Case lines start with their 1-based number. For example, "1 Dead" becomes
                ' "Dead", and every other occurrence of "1 " in the line is removed too.
                st1 = Replace(st1, C + 1 & " ", "")
                CaseNames(C) = st1

                FN_run = FN3 & CaseNames(C) & "\" & FN1 & "." & CaseNames(C) & ".run"
                FileOpen(2, FN_run, OpenMode.Input, OpenAccess.Read)
                Input(2, PRTR)     'number of profiles

                ' The temp file is a relative path, so it is created in the current working
                ' directory.
                FileOpen(3, "$P11$" & ".temp", OpenMode.Output, OpenAccess.Write)
                ' The rewritten run file keeps the profile count as its first line.
                Print(3, PRTR & vbNewLine)
                Do While Not EOF(2)
                    Input(2, st1)
                    Dim CTR As Integer = 0
                    Dim CTR2 As Integer = 0
                    Dim CTR3 As Integer = 0
                    Dim LLK As Integer

                    ' The first loop counts backslashes. The second loop starts copying once the
                    ' last backslash is reached, taking st1(LLK), which is the character after the
                    ' current 0-based position. For example, "D:\old\p1.dat" gives "p1.dat", and
                    ' it is rewritten as FN3 & case & "\p1.dat". A field with no backslash gives
                    ' an empty name.
                    For LLK = 1 To Len(st1)
                        If st1(LLK - 1) = "\" Then CTR = CTR + 1
                    Next

                    For LLK = 1 To Len(st1)
                        If st1(LLK - 1) = "\" Then
                            CTR2 = CTR2 + 1
                            If CTR2 = CTR Then CTR3 = 1
                        End If
                        If CTR3 = 1 And LLK < Len(st1) Then S = S & st1(LLK) 'Converted from Chr$(st1) to st1(LLK) in the context of vb.net
                    Next LLK

                    Print(3, FN3 & CaseNames(C) & "\" & S & vbNewLine)
                    S = ""
                Loop
                FileClose(2)
                FileClose(3)
                ' The original run file is replaced by the rewritten copy, and then the temp file
                ' is removed.
                File.Delete(FN_run)
                File.Copy("$P11$.temp", FN_run)
                File.Delete("$P11$.temp")

                C = C + 1
            End While

            FileClose(1)
            Dim C2 As Integer = 0

            ' Second pass over each case's "$run$" file. It uses the same path rewrite but has no
            ' leading count line.
            While C2 <= NC - 1
                FN_run = FN3 & CaseNames(C2) & "\" & "$run$"


                ' S collects one file name per line, so it is cleared before each file and after
                ' each line.
                S = ""

                FileOpen(2, FN_run, OpenMode.Input, OpenAccess.Read)
                FileOpen(3, "$P11$" & ".temp", OpenMode.Output, OpenAccess.Write)
                While Not EOF(2)
                    Input(2, st1)
                    Dim CTR, CTR2, CTR3 As Integer
                    CTR = 0
                    CTR2 = 0
                    CTR3 = 0
                    Dim LLA As Integer
                    For LLA = 1 To Len(st1)
                        If st1(LLA - 1) = "\" Then CTR = CTR + 1
                    Next
                    For LLA = 1 To Len(st1)
                        If st1(LLA - 1) = "\" Then
                            CTR2 = CTR2 + 1
                            If CTR2 = CTR Then CTR3 = 1
                        End If
                        If CTR3 = 1 And LLA < Len(st1) Then S = S & st1(LLA) 'Converted from Chr$(st1) to st1(LLA) in the context of vb.net
                    Next LLA
                    Print(3, FN3 & CaseNames(C2) & "\" & S & vbNewLine)
                    S = ""
                End While
                FileClose(2)
                FileClose(3)
                File.Delete(FN_run)
                File.Copy("$P11$.temp", FN_run)
                File.Delete("$P11$.temp")

                C2 = C2 + 1
            End While
            Finally
                ' With no Catch, an error in either pass still closes all three file numbers and
                ' then propagates to the caller.
                FileClose(1, 2, 3)
            End Try

            If Me IsNot Nothing Then

                ' All results, plots, triangles, dataset tables and cases from a previous import
                ' are discarded before the new cases are read.
                Me.SmartContours.Clear()
                Me.SmartPoints.Clear()
                Me.SmartStrips.Clear()
                Me.SmartColumns.Clear()
                Me.SlabPolygon = New GraphicsObjects.Polyline
                ' The column plot is rebuilt around the cleared SmartColumns list, and
                ' InitializeColumns later fills that same list.
                Me.myColumnPlot = New Results.ColumnPlot(Me.SmartColumns, 1.0F, -1.0F, 8)
                myColumnPlot.IsRead = False
                myColumnPlot.IsCalculated = False
                Me.SmartTriangles.Clear()
                Me.MyDataset.Clear()
                Me.Cases = New Results.LoadCasesList()

                Dim DirectoryReader As New FileIO.TextFieldParser(S1)
                Dim tempstring = DirectoryReader.ReadToEnd
                DirectoryReader.Close()
                If tempstring.EndsWith(vbCrLf) Then tempstring.Remove(tempstring.Length - 2, 1)
                Dim splitstring = tempstring.Split(vbCr)

                Dim nocases As Integer = splitstring(0)
                Dim finalstring As String
                Dim FileNameWOPath As String = Path.GetFileNameWithoutExtension(S1)

                For counter As Integer = 1 To nocases
                    ' Blank lines are skipped, so fewer cases than the count may be added, while
                    ' Cases.Item(0) below throws if none are added.
                    If splitstring(counter).Trim() <> "" Then
                        Dim newcase As New Results.LoadCase
                        finalstring = System.Text.RegularExpressions.Regex.Replace(splitstring(counter), " {2,}", " ")
                        finalstring = finalstring.TrimStart
                        finalstring = finalstring.TrimEnd
                        ' This strips the case number prefix in the same way as the first pass.
                        finalstring = Replace(finalstring, counter & " ", "")
                        newcase.Name = finalstring

                        Dim newpath As String = System.IO.Path.GetDirectoryName(S1)
                        ' The path is the list's directory, then the new case's InputPath, then
                        ' name\file.name.in. For "C:\P\job.lci" and case "Dead", the tail is
                        ' "\Dead\job.Dead.in". GetFullPath then normalises the whole path.
                        newpath = newpath + newcase.InputPath
                        newpath = newpath + Path.DirectorySeparatorChar
                        newpath = newpath + newcase.Name
                        newpath = newpath + Path.DirectorySeparatorChar
                        newpath = newpath + FileNameWOPath
                        newpath = newpath + "."
                        newpath = newpath + newcase.Name
                        newpath = newpath + ".in"

                        newcase.InputPath = Path.GetFullPath(newpath)
                        Cases.Add(newcase)
                    End If
                Next counter

                Dim tempCase As Results.LoadCase
                tempCase = Cases.Item(0)
                ' Only the first case's input is opened, and the result files of the other cases
                ' are later read through their own InputPath.
                OpenInput(tempCase.InputPath)

            End If


            Try
                ' Failures in the beam reread are shown to the user but do not stop the contour
                ' and column setup.
                childform.RereadBeamsGeo()
                childform.RereadBeamsLocalResults()
            Catch myerror As Exception
                MsgBox(myerror.Message)
            End Try

            ' These run only after an import.
            InitializeContours()
            InitializeColumns()
        End If
        ' The cases dialog is rebuilt even when the dialog was cancelled. The marker is then
        ' deleted, so the next import uses the file dialog unless the marker is created again.
        Me.casedialog = New CasesDialog(Cases)
        If File.Exists("C:\Program Files\PLPAK\PLDesign\$revitdesign$") Then File.Delete("C:\Program Files\PLPAK\PLDesign\$revitdesign$")
    End Sub

    Public Sub InitializeColumns()
        Dim topIndex, middleTopIndex, middleBottomIndex, bottomIndex As Integer
        Dim startIndex As Integer
        For i As Integer = 0 To MyDataset.Columns.Count - 1
            startIndex = MyDataset.Columns(i).Item(0)
            topIndex = MyDataset.Columns(i).Item(1)
            middleTopIndex = MyDataset.Columns(i).Item(2)
            middleBottomIndex = MyDataset.Columns(i).Item(3)
            bottomIndex = MyDataset.Columns(i).Item(4)
            Dim point1, point2, point3 As PointF
            ' An unexpected Ibeta only produces a warning, and the column is still built with that
            ' value.
            If Not (startIndex = -1 Or startIndex = -2 Or startIndex = 0 Or startIndex = 1) Then
                MsgBox("Check Ibeta values in the input file!")
            End If
            Dim temp As New Results.SmartColumn(Me.Cases)
            temp.Ibeta = startIndex
            ' With no top points, the column is a segment centred on the middle-bottom point.
            ' point3 mirrors the bottom point through point1, so point1 (2,3) and bottom (1,1)
            ' give (3,5). The segment is added in both directions to close the shape.
            If topIndex = -1 And middleTopIndex = -1 Then
                point1 = New PointF(MyDataset.Extreme_Points(middleBottomIndex - 1).Item(0), MyDataset.Extreme_Points(middleBottomIndex - 1).Item(1))
                point2 = New PointF(MyDataset.Extreme_Points(bottomIndex - 1).Item(0), MyDataset.Extreme_Points(bottomIndex - 1).Item(1))
                point3.X = 2 * point1.X - point2.X
                point3.Y = 2 * point1.Y - point2.Y
                temp.Lines.Add(New Line(point2, point3, 1))
                temp.Lines.Add(New Line(point3, point2, 1))
            Else
                Dim point4 As PointF
                point1 = New PointF(MyDataset.Extreme_Points(topIndex - 1).Item(0), MyDataset.Extreme_Points(topIndex - 1).Item(1))
                point2 = New PointF(MyDataset.Extreme_Points(middleTopIndex - 1).Item(0), MyDataset.Extreme_Points(middleTopIndex - 1).Item(1))
                point3 = New PointF(MyDataset.Extreme_Points(middleBottomIndex - 1).Item(0), MyDataset.Extreme_Points(middleBottomIndex - 1).Item(1))
                point4 = New PointF(MyDataset.Extreme_Points(bottomIndex - 1).Item(0), MyDataset.Extreme_Points(bottomIndex - 1).Item(1))
                ' Four points make a closed quadrilateral, traced 1 -> 2 -> 3 -> 4 -> 1.
                temp.Lines.Add(New Line(point1, point2))
                temp.Lines.Add(New Line(point2, point3))
                temp.Lines.Add(New Line(point3, point4))
                temp.Lines.Add(New Line(point4, point1))
            End If
            Me.SmartColumns.Add(temp)
        Next
    End Sub

    Public ReadOnly Property InputDirectory() As Object
        Get
            ' This follows the dialog's last file name, not the path read from the marker file.
            Return System.IO.Path.GetDirectoryName(ImportFileDialog.FileName)
        End Get
    End Property

End Class
