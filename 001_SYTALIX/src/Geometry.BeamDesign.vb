' Reads beam assemblies from a file the user picks, turns them into design beams, writes them to a
' solver input file with converted units, runs plbd.exe and stores the reinforcement results on
' the beams. readBeamAssemblies builds each DesignBeam from three sources: the assembly file, an
' optional cell table and a companion "drp" file. The drp file's element count gives a node
' offset, and each finished beam is added to SmartBeams. startBeamDesign first needs CDFExporter
' to write the design code file; it then writes "$BDD$" in the application folder, runs the solver
' and waits for it. It then parses "$BDDR$" and matches results to beams and regions by name.
' Every file here is read and written one value per line, so the order of the WriteLine and
' ReadLine calls is the file format.
Imports XLS = Microsoft.Office.Interop.Excel
Imports System.Math
Partial Public Class Geometry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each beam record becomes a DesignBeam with one start break, one end break and one design
    ''' region spanning them, and is appended to SmartBeams. If the dialog is cancelled, nothing is
    ''' read, but generateBeamCell2ElementArray still runs.
    ''' </summary>
    Friend Sub readBeamAssemblies()
        If ImportFileDialog.ShowDialog() = DialogResult.OK Then
            Dim fileName As String = ImportFileDialog.FileName
            Dim i As Integer = 0
            ' The cell table is looked for beside the chosen file, not in the application folder.
            Dim insertionpath As String = System.IO.Path.GetDirectoryName(fileName)
            Dim somedirs() As String = IO.Directory.GetDirectories(insertionpath)
            ' Only the first subdirectory of the chosen file's folder is searched for the cell
            ' table; without a subdirectory no table is read.
            If somedirs.Length > 0 Then insertionpath = somedirs(0)
            insertionpath = insertionpath & "\$blog$"
            Dim noofelements As Integer = 0
            ' With no table, cellnoADR stays a 1-by-2 array of zeros and noofelements stays 0. The
            ' node lookup below is then skipped and the cross-section numbers are used as nodes
            ' directly.
            Dim cellnoADR(noofelements, 1) As Integer
            If somedirs.Length > 0 AndAlso IO.File.Exists(insertionpath) Then
                Using sr As New IO.StreamReader(insertionpath)
                ' Val returns 0 when the first line does not start with a number, which gives an
                ' empty table. ReDim to (n, 1) makes n+1 rows because VB upper bounds are
                ' inclusive; only rows 0 to n-1 are filled.
                noofelements = Val(sr.ReadLine)
                ReDim cellnoADR(noofelements, 1)
                i = 0
                Do Until i >= noofelements
                    Dim getParts(1) As String
                    Dim line3 As String = sr.ReadLine()
                    ' Each row is split on single spaces, so every row must have at least four
                    ' fields. Example: "c 12 n 40" gives cell 12 from field 1 and node 40 from
                    ' field 3.
                    getParts = line3.Split(" ")
                    cellnoADR(i, 0) = Val(getParts(1))
                    cellnoADR(i, 1) = Val(getParts(3))
                    i = i + 1
                Loop
                sr.Close()
                End Using
            End If
            ' The table is handed to the child form whether or not a file was read, so it replaces
            ' any table from an earlier import.
            MultipleFormsAccess.childform.cellnoARRAY = cellnoADR
            ' The assembly file holds a beam count, then for each beam: a name line, a
            ' cross-section count, that many cross-section numbers, then width, depth and length.
            Dim sr2 As New IO.StreamReader(fileName)
            Dim noofbeams As Integer = Val(sr2.ReadLine)
            i = 0
            Do Until i >= noofbeams
                ' The name line is prefixed, so a line "3" gives "Design Beam3". startBeamDesign
                ' later matches solver results back on this exact string.
                Dim beamName As String = "Design Beam" & sr2.ReadLine
                Dim CrossSectionsNumbers As New List(Of Integer)

                ' read no. of crosssections
                Dim NoOfCSs As Integer = Val(sr2.ReadLine)
                Dim c As Integer = 0
                Do Until c >= NoOfCSs
                    CrossSectionsNumbers.Add(Val(sr2.ReadLine))
                    c = c + 1
                Loop

                ' loop through selection and define start, end breaks and beamdesignregions

                Dim nodesarray As New List(Of Integer)

                ' Each cross-section number is compared with every table row, and each matching
                ' row adds its node. For rows after index 1, a node equal to the previous row's
                ' node is skipped. Example: rows (5,10),(5,10),(6,10),(6,11) and cross-section 6
                ' match rows 2 and 3. Row 2's node 10 equals row 1's and is skipped; row 3's node
                ' 11 differs from 10 and is added.
                If noofelements > 0 Then
                    Dim cont As Integer
                    For Each elm As Integer In CrossSectionsNumbers
                        Dim k As Integer = 0
                        Dim n As Integer = 0
                        Do Until k >= noofelements
                            If elm.Equals(cellnoADR(k, 0)) = True Then
                                If k > 1 Then
                                    If cellnoADR(k, 1).Equals(cellnoADR(k - 1, 1)) = False Then
                                        nodesarray.Add(cellnoADR(k, 1))
                                    End If
                                Else
                                    nodesarray.Add(cellnoADR(k, 1))
                                End If
                            End If
                            k = k + 1
                        Loop
                        cont = cont + 1
                    Next
                Else
                    ' This assigns the same list object, so nodesarray and CrossSectionsNumbers
                    ' are one list here.
                    nodesarray = CrossSectionsNumbers
                End If

                Dim elements As New List(Of Integer)
                Try
                    ' Every "basm" in the file name is replaced, not just the extension; the folder
                    ' part is kept.
                    fileName = IO.Path.Combine(IO.Path.GetDirectoryName(fileName), IO.Path.GetFileName(fileName).Replace("basm", "drp"))
                    Dim srr3 As New IO.StreamReader(fileName)
                    Dim nodecount As Integer = 0
                    ' The drp file holds an element count. For each element, two lines are
                    ' skipped, two numbers are multiplied, and that product plus 8 further lines
                    ' are skipped.
                    Dim totalelmentcount As Integer = CInt(Val(srr3.ReadLine))
                    Dim l, v As Integer
                    Dim linenoarray As String
                    For l = 1 To totalelmentcount
                        linenoarray = srr3.ReadLine
                        linenoarray = srr3.ReadLine
                        Dim cont As Integer = 0
                        ' cont starts at 0, so it takes the first value, then becomes the product
                        ' of both. Example: 2 and 3 give cont 6, so 14 lines are skipped and
                        ' nodecount grows by 6.
                        cont = cont + Val(srr3.ReadLine)
                        cont = Val(srr3.ReadLine) * cont
                        nodecount = nodecount + cont
                        For v = 1 To cont + 8
                            linenoarray = srr3.ReadLine
                        Next

                    Next

                    srr3.Close()
                    ' Every node is shifted down by the node count summed over all drp elements.
                    ' Example: node 40 with nodecount 30 becomes element 10.
                    For Each node As Integer In nodesarray
                        elements.Add(node - nodecount)
                    Next

                Catch ex As Exception
                    ' On any failure, such as a missing drp file, a message is shown and the beam
                    ' is still built. Its elements list keeps whatever was added, which is empty
                    ' if the failure came before this loop.
                    MsgBox("Beam elements could not be read for " & beamName & ": " & ex.Message)
                End Try

                Dim NewBeam As New Results.DesignBeam(beamName, elements)
                ' These three values follow the cross-section numbers in the assembly file and are
                ' read only now, after the drp step. The drp step uses its own reader, so sr2's
                ' position is unchanged.
                NewBeam.Widgth = Val(sr2.ReadLine)
                NewBeam.Depth = Val(sr2.ReadLine)
                NewBeam.Length = Val(sr2.ReadLine)

                'Define breaks and adding
                Dim sp As New PointF
                ' Both breaks get the same pair of beam end points sp and ep, in addition to their
                ' own position.
                sp.X = NewBeam.BeamStartPtX
                sp.Y = NewBeam.BeamStartPtY
                Dim ep As New PointF
                ep.X = NewBeam.BeamEndPtX
                ep.Y = NewBeam.BeamEndPtY
                Dim stratbrk As New Results.BeamBreak("Start break", NewBeam.BeamStartPtX, NewBeam.BeamStartPtY, sp, ep)
                Dim endbrk As New Results.BeamBreak("End break", NewBeam.BeamEndPtX, NewBeam.BeamEndPtY, sp, ep)
                Dim breaks As New List(Of Results.BeamBreak)
                breaks.Add(stratbrk)
                breaks.Add(endbrk)
                'Adding design region for gorup of crossection.
                Dim cs As New Results.BeamDesignRegion("X section", stratbrk, endbrk, 0, True)
                Dim beamdesignregions As New List(Of Results.BeamDesignRegion)
                beamdesignregions.Add(cs)

                NewBeam.Breaks = breaks
                NewBeam.DesignRegions = beamdesignregions
                NewBeam.StratBreak = stratbrk
                NewBeam.EndBreak = endbrk
                SmartBeams.Add(NewBeam)

                i = i + 1
            Loop
            sr2.Close()
        End If

        ' Runs after every import attempt, including a cancelled dialog.
        generateBeamCell2ElementArray()

    End Sub
    ''' <summary>
    ''' Stops before writing anything if CDFExporter fails. Stops after the code file is written if
    ''' the force unit factor cannot be read. Otherwise it writes all ToBeSolved beams, runs the
    ''' solver and reads the results back.
    ''' </summary>
    Friend Sub startBeamDesign()
        If Not CDFExporter() Then Exit Sub
        Dim beamdesignpath As String = My.Application.Info.DirectoryPath & "\$BDD$"
        Dim forceFactor As Double
        Try
            ' Any exception while reading ConvFactor is treated as units not being defined.
            forceFactor = MultipleFormsAccess.childform.childForce.ConvFactor
        Catch ex As Exception
            MsgBox("Please define model units.")
            Exit Sub
        End Try
        Using BDW As New IO.StreamWriter(beamdesignpath)

        ' The header count comes from childform.SmartBeams, but beam records are written for beams
        ' in the list box's data source. The solver expects as many records as this count.
        Dim noofcasesforenvestatic As Integer = 0
        For Each selectedBeam As Results.DesignBeam In MultipleFormsAccess.childform.SmartBeams
            If selectedBeam.Status = Results.SolStatus.ToBeSolved Then
                noofcasesforenvestatic = noofcasesforenvestatic + 1
            End If
        Next
        BDW.WriteLine(noofcasesforenvestatic)
        For Each selectedBeam As Results.DesignBeam In Design_Beams.ListBox1.DataSource

            If selectedBeam.Status = Results.SolStatus.ToBeSolved Then
                Try
                    ' For each beam to be solved, a reinforcement details form is created for its
                    ' first region, then refreshed and closed before the beam is written. Any
                    ' exception it raises is ignored so the export goes on.
                    Dim dbr As New Define_reinforcement_details(selectedBeam, selectedBeam.Name, selectedBeam.Depth, CType(selectedBeam.DesignRegions(0), Results.BeamDesignRegion))
                    dbr.Refresh()
                    dbr.Close()
                Catch ex As Exception
                End Try
                BDW.WriteLine(selectedBeam.Name)
                ' Lengths are multiplied by childLength.ConvFactor on the way out; reinforcement
                ' areas coming back are divided by its square.
                BDW.WriteLine(selectedBeam.Widgth * childLength.ConvFactor)
                BDW.WriteLine(selectedBeam.Depth * childLength.ConvFactor)
                ' StreamWriter buffers text, so BaseStream.Position is correct only after a flush.
                ' That makes regionStart the exact byte offset where this beam's region count
                ' begins.
                BDW.Flush()
                Dim regionStart As Long = BDW.BaseStream.Position
                Try
                    BDW.WriteLine(selectedBeam.DesignRegions.Count)
                    For Each csection As Results.BeamDesignRegion In selectedBeam.DesignRegions
                        BDW.WriteLine(csection.Name)
                        BDW.WriteLine(csection.Cover * childLength.ConvFactor)
                        BDW.WriteLine(csection.CoverD * childLength.ConvFactor)

                        ' 1 marks a singly reinforced region, 2 any other.
                        Dim RFTCase As Integer
                        If csection.IsSinglyRFT = True Then
                            RFTCase = 1
                            BDW.WriteLine(RFTCase)
                        Else
                            RFTCase = 2
                            BDW.WriteLine(RFTCase)
                        End If
                        ' "F" is followed by alpha on its own line; "NF" is followed by nothing.
                        ' The solver's line count therefore depends on this flag.
                        If csection.IsForcedDouble = True Then
                            BDW.WriteLine("F")
                            BDW.WriteLine(csection.Alpha)
                        Else
                            BDW.WriteLine("NF")
                        End If

                        ' E values, yield strengths and fcu are all scaled by the force factor
                        ' over the squared length factor. Example: with a force factor of 1000 and
                        ' a length factor of 1000, 30 becomes 30*1000/1000000 = 0.03.
                        Dim EC As Double = csection.Material.EConcrete
                        EC = EC * childForce.ConvFactor
                        EC = EC / (childLength.ConvFactor * childLength.ConvFactor)
                        BDW.WriteLine(EC)

                        Dim Es As Double = csection.Material.ESteel
                        Es = Es * childForce.ConvFactor
                        Es = Es / (childLength.ConvFactor * childLength.ConvFactor)
                        BDW.WriteLine(Es)

                        Dim fyt As Double = csection.Material.fySteel
                        fyt = fyt * childForce.ConvFactor
                        fyt = fyt / (childLength.ConvFactor * childLength.ConvFactor)
                        BDW.WriteLine(fyt)

                        Dim fyw As Double = csection.Material.fyStStirrups
                        fyw = fyw * childForce.ConvFactor
                        fyw = fyw / (childLength.ConvFactor * childLength.ConvFactor)
                        BDW.WriteLine(fyw)

                        Dim fcu As Double = csection.Material.fcuConcrete
                        fcu = fcu * childForce.ConvFactor
                        fcu = fcu / (childLength.ConvFactor * childLength.ConvFactor)
                        BDW.WriteLine(fcu)


                        If selectedBeam.IsEnvelopeDesign = True Then
                            ' PLBD reads the forces straight after fcu, with no load case count.
                            ' With zero cases, the moment, shear and torsion all come out as 0.
                            Dim Mmoment As New List(Of Double)
                            Dim Vshear As New List(Of Double)
                            Dim Ttorsion As New List(Of Double)
                            For Each fc As Results.factoredcase In selectedBeam.Envelopee.Loadcases

                                ' The region's Moment, Shear and Torsion are read only after its
                                ' load case properties are set to fc.Lcase. Each value is then
                                ' scaled by the units and by the case factor.
                                csection.LCMoment = fc.Lcase
                                csection.LCShear = fc.Lcase
                                csection.LCTorsion = fc.Lcase

                                Mmoment.Add(csection.Moment * childForce.ConvFactor * childLength.ConvFactor * fc.factor)
                                Vshear.Add(csection.Shear * childForce.ConvFactor * fc.factor)
                                Ttorsion.Add(csection.Torsion * childForce.ConvFactor * childLength.ConvFactor * fc.factor)

                            Next
                            ' MPos starts at 0 and only rises; MNeg starts at 0 and only falls.
                            ' Example: moments 50, -80 and 20 give both signs, so "Envelope", 50
                            ' and -80 are written. Moments 50 and 20 give MPos 50 and MNeg 0, so
                            ' only 50 is written.
                            Dim MPos As Double = 0
                            Dim MNeg As Double = 0
                            For Each md As Double In Mmoment
                                If MPos < md Then MPos = md
                                If MNeg > md Then MNeg = md
                            Next
                            If MPos > 0 And MNeg < 0 Then
                                BDW.WriteLine("Envelope")
                                BDW.WriteLine(MPos)
                                BDW.WriteLine(MNeg)
                            Else
                                ' With only one sign present, the value of larger magnitude is
                                ' written with its sign, and a tie goes to MNeg. Example: MPos 0
                                ' and MNeg -30 write -30.
                                If MPos > Abs(MNeg) Then
                                    BDW.WriteLine(MPos)
                                Else
                                    BDW.WriteLine(MNeg)
                                End If
                            End If
                            ' PV keeps the signed value of largest magnitude, and a later value of
                            ' equal magnitude does not replace it. Example: shears 40, -60 and 60
                            ' give -60. Torsion below is chosen the same way.
                            Dim PV As Double = 0
                            For Each vd As Double In Vshear
                                If Abs(PV) < Abs(vd) Then PV = vd
                            Next
                            BDW.WriteLine(PV)

                            Dim TV As Double = 0
                            For Each td As Double In Ttorsion
                                If Abs(TV) < Abs(td) Then TV = td
                            Next
                            BDW.WriteLine(TV)
                        Else
                            ' Without an envelope, the region's current values are written with
                            ' unit conversion only and no load factor.
                            BDW.WriteLine(csection.Moment * childForce.ConvFactor * childLength.ConvFactor)
                            BDW.WriteLine(csection.Shear * childForce.ConvFactor)
                            BDW.WriteLine(csection.Torsion * childForce.ConvFactor * childLength.ConvFactor)
                        End If
                    Next
                Catch ex As Exception
                    ' The region lines this beam had already written are dropped before the 0 is
                    ' written.
                    BDW.Flush()
                    ' Flushing first puts buffered region text on the stream before the cut, so
                    ' none of it lands after the truncation. The beam's name, width and depth
                    ' stay, and the 0 tells the solver this beam has no regions.
                    BDW.BaseStream.SetLength(regionStart)
                    ' Moving Position back makes the 0 and every later beam start at the cut.
                    BDW.BaseStream.Position = regionStart
                    BDW.WriteLine(0)
                End Try
            End If
        Next

        BDW.Close()
        End Using
        ' The solver runs hidden. Results are read only after it exits. The path is joined with the
        ' system's separator: Mono looks for plbd's dlls beside the path it is started with.
        Dim bdp As String = IO.Path.Combine(My.Application.Info.DirectoryPath, "plbd.exe")

        Dim sii As New ProcessStartInfo(bdp)
        sii.WindowStyle = ProcessWindowStyle.Hidden
        Dim pbd As Process
        ' WaitForExit blocks the calling thread until the solver ends, so "$BDDR$" is read only
        ' after it is complete.
        pbd = Process.Start(sii)
        pbd.WaitForExit()

        ' The result file holds a beam count, then for each beam: a name, a region count, and for
        ' each region its name followed by flexure, shear and torsion codes. Each code of 0 is
        ' followed by its areas.
        Dim BDResults As String = My.Application.Info.DirectoryPath & "\$BDDR$"
        Using BDR As New IO.StreamReader(BDResults)
        Dim cs As Integer = Val(BDR.ReadLine)
        For cID As Integer = 1 To cs
            Dim beamname As String = BDR.ReadLine
            For Each dbm As Results.DesignBeam In MultipleFormsAccess.childform.SmartBeams
                ' Only a beam whose name matches exactly has its region lines read. Each result
                ' name therefore has to match a beam in SmartBeams.
                If dbm.Name = beamname Then
                    Dim no As Integer = CInt(Val(BDR.ReadLine))
                    For csec As Integer = 1 To no
                        Dim csname As String = BDR.ReadLine
                        For Each dcs As Results.BeamDesignRegion In dbm.DesignRegions
                            If dcs.Name = csname Then
                                Dim errorcode As Integer = CInt(Val(BDR.ReadLine))
                                ' Code 0 carries top then bottom areas, each divided by the
                                ' squared length factor and rounded to 7 decimals. Example: 1500
                                ' with a length factor of 1000 becomes 0.0015. Codes -1 to -5
                                ' carry no area lines; they set HasError, zero both areas and set
                                ' the message. Any other code reads nothing and changes nothing.
                                Select Case errorcode
                                    Case 0
                                        dcs.BendingRFTTop = Math.Round(Val(BDR.ReadLine) / ((childLength.ConvFactor) ^ 2), 7)
                                        dcs.BendingRFTBottom = Math.Round(Val(BDR.ReadLine) / ((childLength.ConvFactor) ^ 2), 7)
                                        dcs.ErrMsgMajor = "No errors in flexure design,"
                                    Case -1
                                        dcs.HasError = True
                                        dcs.ErrMsgMajor = "Bending Moment is very high, please increase beam size. "
                                        dcs.BendingRFTTop = 0
                                        dcs.BendingRFTBottom = 0
                                    Case -2
                                        dcs.HasError = True
                                        dcs.ErrMsgMajor = "Bending Moment is very high, please increase beam size. "
                                        dcs.BendingRFTTop = 0
                                        dcs.BendingRFTBottom = 0
                                    Case -3
                                        dcs.HasError = True
                                        dcs.ErrMsgMajor = "Please increase top cover. "
                                        dcs.BendingRFTTop = 0
                                        dcs.BendingRFTBottom = 0
                                    Case -4
                                        dcs.HasError = True
                                        dcs.ErrMsgMajor = "Bending moment too high, alpha can not be predefined and doubly reinforced section can not be forced."
                                        dcs.BendingRFTTop = 0
                                        dcs.BendingRFTBottom = 0
                                    Case -5
                                        dcs.HasError = True
                                        dcs.ErrMsgMajor = "Bending moment too high, alpha can not be predefined and doubly reinforced section can not be forced."
                                        dcs.BendingRFTTop = 0
                                        dcs.BendingRFTBottom = 0
                                End Select
                                Dim VErr As Integer = CInt(Val(BDR.ReadLine))
                                ' Shear code 0 carries one area line. Codes -6 to -10 carry none;
                                ' they set HasError, zero ShearRFT and add their text to
                                ' ErrMsgMajor. Any other code reads nothing more.
                                Select Case VErr
                                    Case 0
                                        dcs.ShearRFT = Math.Round(Val(BDR.ReadLine) / ((childLength.ConvFactor) ^ 2), 7)
                                        If dcs.ErrMsgMajor = "No errors." Then
                                            dcs.ErrMsgMajor = "no errors in shear design,"
                                        Else
                                            dcs.ErrMsgMajor = dcs.ErrMsgMajor & "no errors in shear design,"
                                        End If
                                    Case -6
                                        dcs.HasError = True
                                        If dcs.ErrMsgMajor = "No errors." Then
                                            dcs.ErrMsgMajor = "Please increase concrete dimensions for shear design."
                                        Else
                                            dcs.ErrMsgMajor = dcs.ErrMsgMajor & "Please increase concrete dimensions for shear design."
                                        End If
                                        dcs.ShearRFT = 0

                                    Case -7
                                        dcs.HasError = True
                                        If dcs.ErrMsgMajor = "No errors." Then
                                            dcs.ErrMsgMajor = "Shear reinforcement is not required."
                                        Else
                                            dcs.ErrMsgMajor = dcs.ErrMsgMajor & "Shear reinforcement is not required."
                                        End If
                                        dcs.ShearRFT = 0

                                    Case -8
                                        dcs.HasError = True
                                        If dcs.ErrMsgMajor = "No errors." Then
                                            dcs.ErrMsgMajor = "Please increase concrete dimensions for shear design."
                                        Else
                                            dcs.ErrMsgMajor = dcs.ErrMsgMajor & "Please increase concrete dimensions for shear design."
                                        End If
                                        dcs.ShearRFT = 0

                                    Case -9
                                        dcs.HasError = True
                                        If dcs.ErrMsgMajor = "No errors." Then
                                            dcs.ErrMsgMajor = "High tension ratio for shear design, please increase concrete dimensions."
                                        Else
                                            dcs.ErrMsgMajor = dcs.ErrMsgMajor & "High tension ratio for shear design, please increase concrete dimensions."
                                        End If
                                        dcs.ShearRFT = 0

                                    Case -10
                                        dcs.HasError = True
                                        If dcs.ErrMsgMajor = "No errors." Then
                                            dcs.ErrMsgMajor = "Please increase concrete dimensions for shear design."
                                        Else
                                            dcs.ErrMsgMajor = dcs.ErrMsgMajor & "Please increase concrete dimensions for shear design."
                                        End If
                                        dcs.ShearRFT = 0

                                End Select

                                ' torsion error checking
                                Dim TErr As Integer = CInt(Val(BDR.ReadLine))
                                ' Code 0 carries two area lines, stirrup then longitudinal. -11
                                ' and every code below it set HasError and zero both areas, each
                                ' with its own message. Codes from -10 to -1 and codes above 0
                                ' read nothing and change nothing.
                                Select Case TErr
                                    Case 0
                                        dcs.TorsionRFTStirrup = Math.Round(Val(BDR.ReadLine) / ((childLength.ConvFactor) ^ 2), 7)
                                        dcs.TorsionRFTLong = Math.Round(Val(BDR.ReadLine) / ((childLength.ConvFactor) ^ 2), 7)
                                        If dcs.ErrMsgMajor = "No errors." Then
                                            dcs.ErrMsgMajor = "no errors in torsion design,"
                                        Else
                                            dcs.ErrMsgMajor = dcs.ErrMsgMajor & "no errors in torsion design,"
                                        End If
                                    Case -11
                                        dcs.HasError = True
                                        If dcs.ErrMsgMajor = "No errors." Then
                                            dcs.ErrMsgMajor = "Torsion stresses are too high, please increase concrete dimensions."
                                        Else
                                            dcs.ErrMsgMajor = dcs.ErrMsgMajor & "Torsion stresses are too high, please increase concrete dimensions."
                                        End If
                                        dcs.TorsionRFTStirrup = 0
                                        dcs.TorsionRFTLong = 0

                                    Case Is < -11
                                        dcs.HasError = True
                                        If dcs.ErrMsgMajor = "No errors." Then
                                            dcs.ErrMsgMajor = "Torsion reinforcement is not required."
                                        Else
                                            dcs.ErrMsgMajor = dcs.ErrMsgMajor & "Torsion reinforcement is not required."
                                        End If
                                        dcs.TorsionRFTStirrup = 0
                                        dcs.TorsionRFTLong = 0

                                End Select


                                ' Only the first region with a matching name is filled, so a
                                ' duplicate region name gets no results.
                                Exit For
                            End If
                        Next
                    Next
                    ' A beam is marked Solved once its records are consumed, even if regions carry
                    ' errors. startBeamDesign writes only beams still ToBeSolved.
                    dbm.Status = Results.SolStatus.Solved
                    Exit For
                End If
            Next
        Next

        BDR.Close()
        End Using

    End Sub

    ''' <summary>
    ''' Writes the design code number and its parameters to "$CDF$" in the application folder: 1 for
    ''' ECP, 2 for ACI, 3 for EC2. ACI writes four parameters; the other two write three. A code
    ''' name that matches none of these leaves the file empty and still returns True.
    ''' </summary>
    Friend Function CDFExporter() As Boolean
        Dim cdfpath As String = My.Application.Info.DirectoryPath & "\$CDF$"
        Dim CDF As New IO.StreamWriter(cdfpath)
        Try
            ' A missing childCode, or fewer parameters than are read, throws here; the catch turns
            ' that into a message and False.
            Select Case childCode.Name
                Case "ECP"
                    CDF.WriteLine("1")
                    CDF.WriteLine(childCode.myParams(0).paramVAL)
                    CDF.WriteLine(childCode.myParams(1).paramVAL)
                    CDF.WriteLine(childCode.myParams(2).paramVAL)
                Case "ACI"
                    CDF.WriteLine("2")
                    CDF.WriteLine(childCode.myParams(0).paramVAL)
                    CDF.WriteLine(childCode.myParams(1).paramVAL)
                    CDF.WriteLine(childCode.myParams(2).paramVAL)
                    CDF.WriteLine(childCode.myParams(3).paramVAL)
                Case "EC2"
                    CDF.WriteLine("3")
                    CDF.WriteLine(childCode.myParams(0).paramVAL)
                    CDF.WriteLine(childCode.myParams(1).paramVAL)
                    CDF.WriteLine(childCode.myParams(2).paramVAL)
            End Select

        Catch ex As Exception
            MsgBox("Please define the design code.")
            Return False
        Finally
            ' The writer is closed on both paths, so after a failure the file keeps the lines
            ' written before it.
            CDF.Close()
        End Try
        Return True
    End Function

End Class
