Imports System.IO
Imports System.IO.IsolatedStorage
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Xml.XPath
Imports System.Collections.ObjectModel
Imports SYTALIX.Results
Imports SYTALIX.GraphicsObjects

Partial Public Class Geometry
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Loads a saved results file back into the model. The file is a Visual Basic Collection, so
    ''' its slots are 1-based and must be read in the order the file was written: points, triangles,
    ''' strips, contours, columns, column plot and, when present, load cases. Items go into
    ''' childform's lists. The loops further down then point every result holder at this form's
    ''' Cases list.
    ''' </summary>
    Friend Sub OpenResults(ByVal filename As String)
        '########### IMPORTING SMARTOBJECTS #################
        Dim formatter As New BinaryFormatter With {.Binder = New Results.ResultsFileBinder}
        Using reader As New StreamReader(filename)
        Dim collection As New Collection
        ' Any slot whose stored type does not match the variable it is assigned to below throws a
        ' cast exception at that assignment. The Using block still closes the file in that case.
        collection = formatter.Deserialize(reader.BaseStream())
        Dim SmartPoints1 As List(Of SmartPoint) = collection(1)
        For Each SmartPoint As SmartPoint In SmartPoints1
            MultipleFormsAccess.childform.SmartPoints.Add(SmartPoint)
        Next
        Dim SmartTriangles1 As List(Of SmartTriangle) = collection(2)
        For Each SmartTriangle As SmartTriangle In SmartTriangles1
            MultipleFormsAccess.childform.SmartTriangles.Add(SmartTriangle)
        Next
        Dim SmartStrips1 As StripsList = collection(3)
        For Each Strip As Strip In SmartStrips1
            MultipleFormsAccess.childform.SmartStrips.Add(Strip)
        Next
        Dim SmartContours1 As ContoursList = collection(4)
        For Each Contour As Contour In SmartContours1
            MultipleFormsAccess.childform.SmartContours.Add(Contour)
        Next
        ' Columns and the column plot replace the current objects wholesale, while slots 1 to 4
        ' are appended to the existing lists.
        MultipleFormsAccess.childform.SmartColumns = collection(5)
        MultipleFormsAccess.childform.myColumnPlot = collection(6)

        ' Only a seven-slot file carries load cases. A six-slot file leaves Cases unchanged and
        ' only shows a message, and the relinking below still runs.
        If collection.Count = 7 Then
            Dim combo1 As Results.LoadCasesList = collection(7)
            For Each combo As LoadCase In combo1
                ' Only entries flagged IsaCombo are appended, so plain load cases from the file
                ' are not added to Cases here.
                If combo.IsaCombo Then
                    Cases.Add(combo)
                    ' Each combination entry's Loadcase is replaced with the object in Cases that
                    ' has the same name, so combinations point at the live cases. For example, an
                    ' entry naming "DL" gets the Cases item named "DL". If no name matches, the
                    ' entry keeps the object read from the file.
                    For Each entry As ComboEntry In combo.ComboEntries
                        For Each cs As LoadCase In Cases
                            If entry.Loadcase.Name = cs.Name Then
                                entry.Loadcase = cs
                                Exit For
                            End If
                        Next
                    Next
                End If
            Next
        Else
            MsgBox("this result file does not contain the combinations")
        End If
        ' Every result holder must read from this one Cases list, so case indices used later line
        ' up with the list the case selector works on.
        For Each SmartPoint As SmartPoint In SmartPoints
            'retrieving cases object
            SmartPoint.Result.cases = Cases
        Next
        For Each Strip As Strip In SmartStrips
            ' Unsolved strips are skipped, and their points' Result objects are not touched.
            If Strip.Status = SolStatus.Solved Then
                For Each SmartPoint As SmartPoint In Strip.Points
                    SmartPoint.Result.cases = Cases
                Next
            End If
        Next
        For Each Contour As Contour In SmartContours
            If Contour.Status = SolStatus.Solved Then
                ' The contour is recalculated for the current case's position in the rebuilt list
                ' before its points, lines and band triangles are relinked. If CurrentCase is not
                ' in Cases, IndexOf passes -1.
                Contour.Calculate(Cases.IndexOf(CurrentCase), Cases)
                For Each SmartPoint As SmartPoint In Contour.Points
                    SmartPoint.Result.cases = Cases
                Next
                For Each line As ContourLine In Contour.Lines
                    For Each SmartPoint As SmartPoint In line.points
                        SmartPoint.Result.cases = Cases
                    Next
                Next
                For Each band As ContourBand In Contour.Bands
                    For Each tristrip As SmartTriangle In band.Tris
                        For Each SmartPoint As SmartPoint In tristrip.Points
                            SmartPoint.Result.cases = Cases
                        Next
                    Next
                Next
            End If
        Next
        For Each col As SmartColumn In SmartColumns
            col.mycases = Cases
        Next
        ' The flag is set only after all relinking finishes. An exception anywhere above leaves it
        ' unchanged.
        isResultsLoaded = True
        End Using
    End Sub
    Private Sub ResultsContextMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResultsContextMenuItem.Click
        ' Opened modally, so the code after this call waits until the manager closes.
        Dim MyResultsManager As New Results_Manager()
        MyResultsManager.ShowDialog()
    End Sub
    Private Sub CasesContextMenuItem_Click(sender As Object, e As EventArgs) Handles CasesContextMenuItem.Click
        selectcase()
    End Sub

    ''' <summary>
    ''' Hands the columns, both assembly collections, the current case and the case list to the
    ''' assembly dialog, which is shown modally.
    ''' </summary>
    Friend Sub Assemble()
        Dim myassemblymanager As New Assembly_Manager(SmartColumns, Assemblies, LAssemblies, CurrentCase, Cases)
        myassemblymanager.ShowDialog()
    End Sub
    Friend Sub BeamsResults()
        Dim myBeamsManager As New BeamsManager(myBeamsPlot)
        myBeamsManager.ShowDialog()
    End Sub

    ''' <summary>
    ''' Rebuilds the beam plot geometry from a text file next to the imported input. The path comes
    ''' from the command line with quotes removed, or from the last import dialog when the command
    ''' line is empty. Its last two characters are replaced by "b", so "model.in" becomes "model.b".
    ''' </summary>
    Friend Sub RereadBeamsGeo()
        myBeamsPlot.Nodes.Clear()
        myBeamsPlot.Elements.Clear()
        Dim a As String
        a = Command()
        a = Replace(a, Chr(34), "")
        Dim impname As String
        If Command() <> "" Then
            impname = a
        Else
            impname = ImportFileDialog.FileName
        End If
        ' The path must be at least two characters long, or Remove throws.
        impname = impname.Remove(impname.Length - 2, 2)
        impname = impname + "b"
        Dim myreader As New Microsoft.VisualBasic.FileIO.TextFieldParser(impname)
        Dim inputstring As String
        Dim QueryCollection1 As String()
        inputstring = myreader.ReadToEnd
        myreader.Close()
        If inputstring.EndsWith(vbCrLf) Then
            inputstring.Remove(inputstring.Length - 2, 1)
        End If
        ' Expected layout is one item per CR-separated line: a node count N1, then N1 lines "x y",
        ' then an element count NN, then NN lines with two 1-based node numbers.
        QueryCollection1 = inputstring.Split(Chr(13))
        Dim N1 As Integer
        Dim NN As Integer

        Dim Linea As String()
        ' Example: lines "2", "0 0", "5 0", "1", "1 2" give two nodes and one element from the
        ' first node to the second.
        N1 = QueryCollection1(0)
        For i1 As Integer = 1 To N1
            Linea = QueryCollection1(i1).Split(" ")
            myBeamsPlot.Nodes.Add(New Pointd(Linea(0), Linea(1)))
        Next
        NN = QueryCollection1(N1 + 1)
        For i1 As Integer = N1 + 2 To N1 + 1 + NN
            Linea = QueryCollection1(i1).Split(" ")
            ' Node numbers are 1-based in the file, hence the minus one. Each element is sized by
            ' Cases.Count, so Cases must already be filled when this runs.
            myBeamsPlot.Elements.Add(New Element(Cases.Count, myBeamsPlot.Nodes(Linea(0) - 1), myBeamsPlot.Nodes(Linea(1) - 1), Cases))
        Next
    End Sub

    ''' <summary>
    ''' Fills each beam element's end results from two text files per basic load case, found at the
    ''' case's InputPath plus ".bdl" and ".bfl". Every element owns six consecutive lines: three for
    ''' the from end, then three for the to end. The .bdl file fills components 0 to 2 and the .bfl
    ''' file fills components 3 to 5. The result column is the case's index in Cases, so combination
    ''' columns are left as they were.
    ''' </summary>
    Friend Sub RereadBeamsLocalResults()
        ' The element count is taken once from the geometry read by RereadBeamsGeo. Each file must
        ' hold at least six lines per element.
        Dim totalelements = myBeamsPlot.Elements.Count

        For Each cas1 As LoadCase In Cases
            If cas1.IsaCombo = False Then

                ' co is also the column index into FromResults and ToResults, which is why the
                ' elements were created with Cases.Count columns.
                Dim co As Integer = Cases.IndexOf(cas1)
                Dim filename As String = cas1.InputPath
                Dim local As String = filename + ".bdl"
                Dim querycollection1 As String()
                Dim reader1 As New Microsoft.VisualBasic.FileIO.TextFieldParser(local)
                Dim infostring As String
                Dim i As Integer
                infostring = reader1.ReadToEnd
                reader1.Close()
                If infostring.EndsWith(vbCrLf) Then
                    infostring.Remove(infostring.Length - 2, 1)
                End If
                querycollection1 = infostring.Split(Chr(13))
                For i = 0 To totalelements - 1
                    ''''''''''''''''''''''from results
                    myBeamsPlot.Elements(i).FromResults(0, co) = querycollection1(6 * i)
                    myBeamsPlot.Elements(i).FromResults(1, co) = querycollection1(6 * i + 1)
                    myBeamsPlot.Elements(i).FromResults(2, co) = querycollection1(6 * i + 2)
                    ''''''''''''''''''''''to results
                    myBeamsPlot.Elements(i).ToResults(0, co) = querycollection1(6 * i + 3)
                    myBeamsPlot.Elements(i).ToResults(1, co) = querycollection1(6 * i + 4)
                    myBeamsPlot.Elements(i).ToResults(2, co) = querycollection1(6 * i + 5)
                Next
                ' The same block layout as the .bdl file, written into components 3 to 5.
                local = filename + ".bfl"
                reader1 = New Microsoft.VisualBasic.FileIO.TextFieldParser(local)
                infostring = reader1.ReadToEnd
                reader1.Close()
                If infostring.EndsWith(vbCrLf) Then
                    infostring.Remove(infostring.Length - 2, 1)
                End If
                querycollection1 = infostring.Split(Chr(13))
                For i = 0 To totalelements - 1
                    ''''''''''''''''''''''from results
                    myBeamsPlot.Elements(i).FromResults(3, co) = querycollection1(6 * i)
                    myBeamsPlot.Elements(i).FromResults(4, co) = querycollection1(6 * i + 1)
                    myBeamsPlot.Elements(i).FromResults(5, co) = querycollection1(6 * i + 2)
                    ''''''''''''''''''''''to results
                    myBeamsPlot.Elements(i).ToResults(3, co) = querycollection1(6 * i + 3)
                    myBeamsPlot.Elements(i).ToResults(4, co) = querycollection1(6 * i + 4)
                    myBeamsPlot.Elements(i).ToResults(5, co) = querycollection1(6 * i + 5)
                Next
            End If
        Next
    End Sub
    Private Sub ToolStripMenuAssemblies_Click(sender As Object, e As EventArgs) Handles ToolStripMenuAssemblies.Click
        ' Routed through childform, so the dialog works on that instance's data rather than on
        ' this form's fields.
        MultipleFormsAccess.childform.Assemble()
    End Sub
    Private Sub ToolStripMenuBeams_Click(sender As Object, e As EventArgs) Handles ToolStripMenuBeams.Click
        MultipleFormsAccess.childform.BeamsResults()
    End Sub

    ''' <summary>
    ''' Tells the JIT not to inline or optimize this method. The method rewrites each scenario's run
    ''' files so every listed path points into the scenario's own folder next to the list file. It
    ''' then builds one LoadCase per listed scenario and opens the first one.
    ''' </summary>
    <System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining Or System.Runtime.CompilerServices.MethodImplOptions.NoOptimization)>
    Friend Sub openlc()
        Dim A As String
        ' The command line must hold the list file path. Its first value is the scenario count,
        ' followed by lines of the form "k name".
        A = Command()
        A = Replace(A, Chr(34), "")
        Dim i, II As Integer
        Dim RIGA, RIGA1 As String
        Dim primaparte As String = ""
        Dim BasePath As String = A
        Dim px As Integer
        Try
        FileSystem.FileOpen(1, BasePath, OpenMode.Input, OpenAccess.Read, OpenShare.[Default])
        ' For "C:\w\proj.lst", nome1 is "proj" and nome2 is "C:\w\", so scenario folders are
        ' looked up beside the list file.
        Dim nome1 As String = FilePart(BasePath, 1)
        Dim nome2 As String = FilePart(BasePath, 3)
        Dim nload As Integer
        FileSystem.Input(1, nload)
        ' A VB array bound gives nload+1 slots, and only 0 to nload-1 are used.
        Dim scenario(nload) As String
        Dim CurrentFile As String
        Dim myreader As Microsoft.VisualBasic.FileIO.TextFieldParser
        For i = 0 To nload - 1
            FileSystem.Input(1, RIGA)
            ' Strips the "k " numbering, so "1 DL" becomes "DL".
            RIGA = Replace(RIGA, i + 1 & " ", "")
            scenario(i) = RIGA
            ' For example, "C:\w\DL\proj.DL.run".
            CurrentFile = nome2 & scenario(i) & "\" & nome1 & "." & scenario(i) & ".run"
            FileSystem.FileOpen(2, CurrentFile, OpenMode.Input, OpenAccess.Read, OpenShare.[Default])
            ' The first value of the run file is copied unchanged as the first line of the
            ' rewritten file.
            FileSystem.Input(2, px)
            FileSystem.FileOpen(3, "$P11$" & ".temp", OpenMode.Output, OpenAccess.Write, OpenShare.[Default])
            FileSystem.Print(3, px & vbCrLf)
            While FileSystem.EOF(2) = False
                FileSystem.Input(2, RIGA1)
                Dim conta, conta1, counter As Integer
                conta = 0
                conta1 = 0
                counter = 0
                ' The first loop counts backslashes. The second loop starts copying once the last
                ' one is reached. II is 1-based while RIGA1(II) is the next 0-based character, so
                ' the backslash itself is skipped. For example, "D:\old\DL\a.in" yields "a.in" and
                ' is written as "C:\w\DL\a.in". A line with no backslash yields only the folder.
                For II = 1 To Len(RIGA1)
                    If RIGA1(II - 1) = "\" Then
                        conta = conta + 1
                    End If
                Next
                For II = 1 To Len(RIGA1)
                    If RIGA1(II - 1) = "\" Then
                        conta1 = conta1 + 1
                        If conta1 = conta Then
                            counter = 1
                        End If
                    End If
                    If counter = 1 And II < Len(RIGA1) Then
                        primaparte = primaparte & RIGA1(II)
                    End If
                Next
                FileSystem.Print(3, nome2 & scenario(i) & "\" & primaparte & vbCrLf)
                primaparte = ""
            End While
            FileSystem.FileClose(2)
            FileSystem.FileClose(3)
            ' The original is replaced by deleting it and copying the temporary file over. The
            ' temporary file sits in the current working directory and is deleted afterwards.
            System.IO.[File].Delete(CurrentFile)
            System.IO.[File].Copy("$P11$" & ".temp", CurrentFile)
            System.IO.[File].Delete("$P11$" & ".temp")
        Next
        FileSystem.FileClose(1)


        'changing the paths to result files
        For i = 0 To nload - 1
            ' The second pass applies the same path rewrite to each scenario's "$run$" file.
            ' Unlike the .run file, it has no leading count line.
            CurrentFile = nome2 & scenario(i) & "\" & "$run$"
            primaparte = ""
            FileSystem.FileOpen(2, CurrentFile, OpenMode.Input, OpenAccess.Read, OpenShare.[Default])
            FileSystem.FileOpen(3, "$P11$" & ".temp", OpenMode.Output, OpenAccess.Write, OpenShare.[Default])
            While FileSystem.EOF(2) = False
                FileSystem.Input(2, RIGA1)
                Dim conta, conta1, counter As Integer
                conta = 0
                conta1 = 0
                counter = 0
                For II = 1 To Len(RIGA1)
                    If RIGA1(II - 1) = "\" Then
                        conta = conta + 1
                    End If
                Next
                For II = 1 To Len(RIGA1)
                    If RIGA1(II - 1) = "\" Then
                        conta1 = conta1 + 1
                        If conta1 = conta Then
                            counter = 1
                        End If
                    End If
                    If counter = 1 And II < Len(RIGA1) Then
                        primaparte = primaparte & RIGA1(II)
                    End If
                Next
                FileSystem.Print(3, nome2 & scenario(i) & "\" & primaparte & vbCrLf)
                primaparte = ""
            End While
            FileSystem.FileClose(2)
            FileSystem.FileClose(3)
            System.IO.[File].Delete(CurrentFile)
            System.IO.[File].Copy("$P11$" & ".temp", CurrentFile)
            System.IO.[File].Delete("$P11$" & ".temp")
        Next

        'retrieving cases
        Dim mycasefile As String = A
        ' The list file is read again as plain text to build the case objects, using the same
        ' count line and numbered name lines.
        myreader = New Microsoft.VisualBasic.FileIO.TextFieldParser(mycasefile)
        Dim infostring As String = myreader.ReadToEnd
        myreader.Close()
        If infostring.EndsWith(vbCrLf) Then
            infostring.Remove(infostring.Length - 2, 1)
        End If
        Dim QueryCollection1() As String = infostring.Split(Chr(13))
        Dim CasesNo As Integer = QueryCollection1(0)
        Dim casefilename As String = System.IO.Path.GetFileNameWithoutExtension(mycasefile)
        For i = 1 To CasesNo
            If QueryCollection1(i).Trim() <> "" Then
                Dim newcase As New LoadCase
                ' Collapses runs of spaces and trims the line before removing the "i " prefix. For
                ' example, "  2   LL " becomes "LL".
                Dim name As String = System.Text.RegularExpressions.Regex.Replace(QueryCollection1(i), " {2,}", " ")
                name = name.TrimStart()
                name = name.TrimEnd()
                name = Replace(name, i & " ", "")
                newcase.Name = name
                ' The path is the list file's directory, then whatever InputPath holds on a new
                ' LoadCase, then the case folder, then "<listname>.<case>.in". GetFullPath then
                ' normalizes the result.
                Dim currentpath As String = System.IO.Path.GetDirectoryName(mycasefile)
                currentpath += newcase.InputPath
                currentpath += System.IO.Path.DirectorySeparatorChar
                currentpath += newcase.Name
                currentpath += System.IO.Path.DirectorySeparatorChar

                currentpath += casefilename
                currentpath += "."
                currentpath += newcase.Name
                currentpath += ".in"
                newcase.InputPath = System.IO.Path.GetFullPath(currentpath)
                Cases.Add(newcase)
            End If
        Next
        ' At least one case must have been read, or Cases(0) throws.
        Dim lastcase As LoadCase = Cases(0)
        OpenInput(lastcase.InputPath)
        InitializeContours()
        InitializeColumns()
        ' The dialog is created after Cases is complete, so it sees every case added above.
        casedialog = New CasesDialog(Cases)
        Finally
            FileSystem.FileClose(1, 2, 3)
        End Try

    End Sub


    ''' <summary>
    ''' Splits a path on either slash. WhichPart 0 gives the text after the last dot, 1 the name
    ''' before the first dot, 2 the full file name, and 3 the path with the file name removed. For
    ''' "C:\w\proj.lst" these are "lst", "proj", "proj.lst" and "C:\w\". In case 0 with no dot, Temp
    ''' stays unassigned, so Nothing is returned.
    ''' </summary>
    Public Function FilePart(ByVal FullPath As String, ByVal WhichPart As Integer) As String
        'retrieves the filename from a full path
        Dim Temp As String
        Dim x As Object
        Select Case WhichPart

            Case 0
                If InStr(FullPath, ".") Then
                    x = Split(FullPath, ".")
                    Temp = x(UBound(x))
                End If
            Case 1, 2
                x = FullPath.Split("\"c, "/"c)
                Temp = x(UBound(x))
                If WhichPart = 1 Then
                    x = Split(Temp, ".")
                    Temp = x(LBound(x))
                End If
            Case 3
                Dim name As String
                name = FilePart(FullPath, 2)
                Temp = Replace(FullPath, name, "")
        End Select

        Return Temp
    End Function

    Private Sub PanelContextMenu_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs)

    End Sub

    Private Sub PathsManagerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PathsManagerToolStripMenuItem.Click
        PathForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Registers three DesignCode entries, each built from parameters given as a name, a
    ''' description and a numeric value. They are added to SmartCodes in the fixed order ACI, EC2,
    ''' ECP, so list positions follow that order.
    ''' </summary>
    Sub loadcodes()
        Dim cname As String = "ACI"
        Dim code As String = "C002"
        Dim newcode As New DesignCode(cname, code)
        Dim phi As String = "PHI-Flexure"
        Dim phi1 As String = "Strength reduction factor."
        Dim phi3 As Double = 0.9
        newcode.AddParameter(phi, phi1, phi3)
        Dim phi00 As String = "PHI-Shear & Torsion"
        Dim phi11 As String = "Strength reduction factor."
        Dim phi33 As Double = 0.75
        newcode.AddParameter(phi00, phi11, phi33)
        Dim ecu As String = "Maximum concrete strain."
        Dim ecu1 As String = "Maximum concrete strain."
        Dim ecu2 As Double = 0.003
        newcode.AddParameter(ecu, ecu1, ecu2)
        Dim Etamin As String = "Minimum steel strain."
        Dim Etamin1 As String = "Minimum steel strain."
        Dim Etamin2 As Double = 0.005
        newcode.AddParameter(Etamin, Etamin1, Etamin2)
        SmartCodes.Add(newcode)

        ' EC2 and ECP share the parameter names gammC, gammS and "Maximum concrete strain.", so
        ' code reading parameters by name finds all three in both codes.
        cname = "EC2"
        code = "C003"
        newcode = New DesignCode(cname, code)
        Dim gammC As String = "gammC"
        Dim gammC1 As String = "Strength reduction factor for Concrete."
        Dim gammC2 As Double = 1.5
        newcode.AddParameter(gammC, gammC1, gammC2)
        Dim gammS As String = "gammS"
        Dim gammS1 As String = "Strength reduction factor for Steel."
        Dim gammS2 As Double = 1.15
        newcode.AddParameter(gammS, gammS1, gammS2)
        Dim ecu3 As String = "Maximum concrete strain."
        Dim ecu4 As String = "Maximum concrete strain."
        Dim ecu5 As Double = 0.0035
        newcode.AddParameter(ecu3, ecu4, ecu5)

        SmartCodes.Add(newcode)

        cname = "ECP"
        code = "C001"
        newcode = New DesignCode(cname, code)
        gammC = "gammC"
        gammC1 = "Strength reduction factor for Concrete."
        gammC2 = 1.5
        newcode.AddParameter(gammC, gammC1, gammC2)
        gammS = "gammS"
        gammS1 = "Strength reduction factor for Steel."
        gammS2 = 1.15
        newcode.AddParameter(gammS, gammS1, gammS2)
        ecu3 = "Maximum concrete strain."
        ecu4 = "Maximum concrete strain."
        ' ECP differs from EC2 only in this strain value.
        ecu5 = 0.003
        newcode.AddParameter(ecu3, ecu4, ecu5)

        SmartCodes.Add(newcode)
    End Sub
    ''' <summary>
    ''' Builds one unit system, S1. Each factor converts one unit to newtons or millimetres; for
    ''' example, ft is 25.4*12 = 304.8 mm. The third argument is True for N, KN, Kgf, Tonf, mm, cm
    ''' and m, and False for lb, Kip, in and ft.
    ''' </summary>
    Sub loadunits()
        Dim sysname As String
        Dim newsys As UnitSystem
        Dim Unitname As String
        Dim convfactor As Double
        sysname = "S1"
        newsys = New UnitSystem(sysname)
        Unitname = "lb"
        convfactor = 4.4482216
        newsys.AddForceUnit(Unitname, convfactor, False)
        Unitname = "Kip"
        convfactor = 4448.2216
        newsys.AddForceUnit(Unitname, convfactor, False)
        Unitname = "N"
        convfactor = 1
        newsys.AddForceUnit(Unitname, convfactor, True)
        Unitname = "KN"
        convfactor = 1000
        newsys.AddForceUnit(Unitname, convfactor, True)
        Unitname = "Kgf"
        convfactor = 9.80665
        newsys.AddForceUnit(Unitname, convfactor, True)
        Unitname = "Tonf"
        convfactor = 9806.65
        newsys.AddForceUnit(Unitname, convfactor, True)
        Unitname = "in"
        convfactor = 25.4
        newsys.AddLengthUnit(Unitname, convfactor, False)
        Unitname = "ft"
        convfactor = 25.4 * 12
        newsys.AddLengthUnit(Unitname, convfactor, False)
        Unitname = "mm"
        convfactor = 1
        newsys.AddLengthUnit(Unitname, convfactor, True)
        Unitname = "cm"
        convfactor = 10
        newsys.AddLengthUnit(Unitname, convfactor, True)
        Unitname = "m"
        convfactor = 1000
        newsys.AddLengthUnit(Unitname, convfactor, True)
        SmartUnits.Add(newsys)

    End Sub

    ''' <summary>
    ''' Stores the chosen force and length units in childForce and childLength for later use.
    ''' </summary>
    Sub setunit(currforce As ForceUnit, currlength As LengthUnit)
        childForce = currforce
        childLength = currlength
    End Sub
    Sub setcode(currcode As DesignCode)
        childCode = currcode
    End Sub
    ''' <summary>
    ''' SmartSlabRegions must already contain at least one region, since every strip goes into the
    ''' first one.
    ''' </summary>
    Friend Sub AddSlabStrip(ByVal aDesignSlab As DesignSlabArea)
        SmartSlabRegions(0).myDesignAreas.Add(aDesignSlab)
    End Sub
End Class
