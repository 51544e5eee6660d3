' Drives an external slab reinforcement design: startslabdesign writes the slab data to a
' temporary file in the application folder, runs plsd.exe there, and reads the required steel
' areas back onto each DesignSlab. Each span still marked ToBeSolved becomes one block, written by
' one of the two SDDExporter overloads under the name "strip:span"; the reader splits that name
' again to find the span. The first overload lists every result point inside the span for the
' strip's single load case. The second writes four envelope moments that startslabdesign picks
' from the strip's factored cases. Outgoing values are scaled by the childLength and childForce
' factors, and returned steel areas are divided by the squared length factor.
Imports SYTALIX.Results
Partial Public Class Geometry
    Inherits System.Windows.Forms.Form
#Region "Slabs Module"
    ''' <summary>
    ''' Writes one table-style block for a span: the name, section data, the reinforcement flag, the
    ''' major and minor column numbers, the optional alpha pair, four material values, the count of
    ''' inside points, and then the padded table. Every value goes on its own line in a fixed order,
    ''' so the lines of each block must stay in this sequence. The point count and the table rows
    ''' both use isInside on the same span, which keeps the count equal to the number of rows.
    ''' </summary>
    Friend Sub SDDExporter(ByVal name As String, ByVal aDStrip As DesignSlabArea, adesignSpan As DesignSlab, slabexportWriter As IO.StreamWriter)
        slabexportWriter.WriteLine(name)
        ' Thickness and both covers are multiplied by the length factor once; for example, a
        ' thickness of 0.2 with a factor of 1000 is written as 200.
        slabexportWriter.WriteLine(adesignSpan.Thickness * childLength.ConvFactor)
        slabexportWriter.WriteLine(adesignSpan.Cover * childLength.ConvFactor)
        slabexportWriter.WriteLine(adesignSpan.CoverD * childLength.ConvFactor)
        Dim sr As Integer
        ' Exactly one line is written either way: 1 when the span is singly reinforced, 2
        ' otherwise.
        If adesignSpan.SinglyRFdBool Then
            sr = 1
            slabexportWriter.WriteLine(sr)
        Else
            sr = 2
            slabexportWriter.WriteLine(sr)
        End If
        Dim Maj As Integer = 0
        ' Maps the design result to its 1-based column in the table written below: Mxx is column
        ' 7, Mii is column 10, and Mxxdes to Mjjdes keep their numbers 15 to 18. Any other result
        ' writes 0.
        Select Case aDStrip.MajorDesignParameterID
            Case SmartPoint.AResult.Mxx
                Maj = 7
            Case SmartPoint.AResult.Mxy
                Maj = 8
            Case SmartPoint.AResult.Myy
                Maj = 9
            Case SmartPoint.AResult.Mii
                Maj = 10
            Case SmartPoint.AResult.Mij
                Maj = 11
            Case SmartPoint.AResult.Mjj
                Maj = 12
            Case SmartPoint.AResult.Mxxdes
                Maj = 15
            Case SmartPoint.AResult.Myydes
                Maj = 16
            Case SmartPoint.AResult.Miides
                Maj = 17
            Case SmartPoint.AResult.Mjjdes
                Maj = 18
        End Select
        slabexportWriter.WriteLine(Maj)
        ' The minor parameter uses the same column numbers as the major one, so Mii gives 10 and
        ' Mjjdes gives 18. A result without a table moment column, such as Qx, writes 0.
        Dim Min As Integer = 0
        Select Case aDStrip.MinorDesignParameterID
            Case SmartPoint.AResult.Mxx
                Min = 7
            Case SmartPoint.AResult.Mxy
                Min = 8
            Case SmartPoint.AResult.Myy
                Min = 9
            Case SmartPoint.AResult.Mii
                Min = 10
            Case SmartPoint.AResult.Mij
                Min = 11
            Case SmartPoint.AResult.Mjj
                Min = 12
            Case SmartPoint.AResult.Mxxdes
                Min = 15
            Case SmartPoint.AResult.Myydes
                Min = 16
            Case SmartPoint.AResult.Miides
                Min = 17
            Case SmartPoint.AResult.Mjjdes
                Min = 18
        End Select
        slabexportWriter.WriteLine(Min)
        ' The block length varies here: "F" is followed by AlphaMajor and AlphaMinor, written
        ' unscaled, while "NF" stands alone. Anything that reads the block has to branch on this
        ' line.
        If adesignSpan.IsForcedDouble Then
            slabexportWriter.WriteLine("F")
            slabexportWriter.WriteLine(adesignSpan.AlphaMajor)
            slabexportWriter.WriteLine(adesignSpan.AlphaMinor)
        Else
            slabexportWriter.WriteLine("NF")
        End If
        ' Each of the four material values is multiplied by the force factor and divided by the
        ' squared length factor, and they are written in the order concrete E, steel E, fy, fcu.
        ' For example, 2e10 with a force factor of 0.001 and a length factor of 1000 gives 2e10 ×
        ' 0.001 / 1e6 = 20.
        Dim E As Double = aDStrip.Material.EConcrete
        E *= childForce.ConvFactor
        E = E / (childLength.ConvFactor * childLength.ConvFactor)
        slabexportWriter.WriteLine(E)
        Dim ES As Double = aDStrip.Material.ESteel
        ES *= childForce.ConvFactor
        ES = ES / (childLength.ConvFactor * childLength.ConvFactor)
        slabexportWriter.WriteLine(ES)
        Dim fySt As Double = aDStrip.Material.fySteel
        fySt *= childForce.ConvFactor
        fySt = fySt / (childLength.ConvFactor * childLength.ConvFactor)
        slabexportWriter.WriteLine(fySt)
        Dim fcu As Double = aDStrip.Material.fcuConcrete
        fcu *= childForce.ConvFactor
        fcu = fcu / (childLength.ConvFactor * childLength.ConvFactor)
        slabexportWriter.WriteLine(fcu)
        ' This pass only counts points; it runs before the table is built. When no point lies
        ' inside the span, it writes 0 and the table that follows holds only the header row.
        Dim countS As Integer = 0
        For Each sm As SmartPoint In aDStrip.DesSlabResult
            If isInside(sm.X, sm.Y, adesignSpan) Then
                countS += 1
            End If
        Next
        slabexportWriter.WriteLine(countS)
        ' The whole table is built in memory and written with one call at the end. Every field is
        ' padded to 50 characters and followed by a tab, and the last field of each line ends with
        ' CRLF instead. The 18 header columns are the ones that the Maj and Min numbers point to.
        Dim str As String = ""
        str += "Loadcase".PadRight(50) & vbTab
        str += "X".PadRight(50) & vbTab
        str += "Y".PadRight(50) & vbTab
        str += "Rx".PadRight(50) & vbTab
        str += "Ry".PadRight(50) & vbTab
        str += "Uz".PadRight(50) & vbTab
        str += "Mxx".PadRight(50) & vbTab
        str += "Mxy".PadRight(50) & vbTab
        str += "Myy".PadRight(50) & vbTab
        str += "Mii".PadRight(50) & vbTab
        str += "Mij".PadRight(50) & vbTab
        str += "Mjj".PadRight(50) & vbTab
        str += "Qx".PadRight(50) & vbTab
        str += "Qy".PadRight(50) & vbTab
        str += "Mxxdes".PadRight(50) & vbTab
        str += "Myydes".PadRight(50) & vbTab
        str += "Miides".PadRight(50) & vbTab
        str += "Mjjdes".PadRight(50) & vbCrLf
        ' Every row uses the strip's single load case. Its position in childform.Cases selects the
        ' result slot that sm.Result reads for each quantity.
        Dim lc As LoadCase = aDStrip.LC
        For Each sm As SmartPoint In aDStrip.DesSlabResult
            If isInside(sm.X, sm.Y, adesignSpan) Then
                ' Rx and Ry are written unconverted, Uz takes the length factor, moments take force
                ' times length, and shears take force over length.
                str += lc.Name.PadRight(50) & vbTab
                ' The coordinates are written as stored, with no factor applied.
                str += sm.X.ToString().PadRight(50) & vbTab
                str += sm.Y.ToString().PadRight(50) & vbTab
                str += sm.Result(SmartPoint.AResult.Rx, childform.Cases.IndexOf(lc)).ToString().PadRight(50) & vbTab
                str += sm.Result(SmartPoint.AResult.Ry, childform.Cases.IndexOf(lc)).ToString().PadRight(50) & vbTab
                Dim tostream As Double = sm.Result(SmartPoint.AResult.Uz, childform.Cases.IndexOf(lc)) * childLength.ConvFactor
                str += tostream.ToString().PadRight(50) & vbTab
                tostream = sm.Result(SmartPoint.AResult.Mxx, childform.Cases.IndexOf(lc)) * childForce.ConvFactor * childLength.ConvFactor
                str += tostream.ToString().PadRight(50) & vbTab
                tostream = sm.Result(SmartPoint.AResult.Mxy, childform.Cases.IndexOf(lc)) * childForce.ConvFactor * childLength.ConvFactor
                str += tostream.ToString().PadRight(50) & vbTab
                tostream = sm.Result(SmartPoint.AResult.Myy, childform.Cases.IndexOf(lc)) * childForce.ConvFactor * childLength.ConvFactor
                str += tostream.ToString().PadRight(50) & vbTab
                tostream = sm.Result(SmartPoint.AResult.Mii, childform.Cases.IndexOf(lc)) * childForce.ConvFactor * childLength.ConvFactor
                str += tostream.ToString().PadRight(50) & vbTab
                tostream = sm.Result(SmartPoint.AResult.Mij, childform.Cases.IndexOf(lc)) * childForce.ConvFactor * childLength.ConvFactor
                str += tostream.ToString().PadRight(50) & vbTab
                tostream = sm.Result(SmartPoint.AResult.Mjj, childform.Cases.IndexOf(lc)) * childForce.ConvFactor * childLength.ConvFactor
                str += tostream.ToString().PadRight(50) & vbTab
                ' Worked example of the shear scaling: a Qx of 5 with a force factor of 2 and a
                ' length factor of 10 gives 5 × 2 / 10 = 1, while an Mxx of 5 with the same
                ' factors gives 100.
                tostream = sm.Result(SmartPoint.AResult.Qx, childform.Cases.IndexOf(lc)) * childForce.ConvFactor / childLength.ConvFactor
                str += tostream.ToString().PadRight(50) & vbTab
                tostream = sm.Result(SmartPoint.AResult.Qy, childform.Cases.IndexOf(lc)) * childForce.ConvFactor / childLength.ConvFactor
                str += tostream.ToString().PadRight(50) & vbTab
                tostream = sm.Result(SmartPoint.AResult.Mxxdes, childform.Cases.IndexOf(lc)) * childForce.ConvFactor * childLength.ConvFactor
                str += tostream.ToString().PadRight(50) & vbTab
                tostream = sm.Result(SmartPoint.AResult.Myydes, childform.Cases.IndexOf(lc)) * childForce.ConvFactor * childLength.ConvFactor
                str += tostream.ToString().PadRight(50) & vbTab
                tostream = sm.Result(SmartPoint.AResult.Miides, childform.Cases.IndexOf(lc)) * childForce.ConvFactor * childLength.ConvFactor
                str += tostream.ToString().PadRight(50) & vbTab
                tostream = sm.Result(SmartPoint.AResult.Mjjdes, childform.Cases.IndexOf(lc)) * childForce.ConvFactor * childLength.ConvFactor
                str += tostream.ToString().PadRight(50) & vbCrLf
            End If
        Next
        ' Writes
        slabexportWriter.Write(str.ToCharArray)
    End Sub

    ''' <summary>
    ''' Writes an envelope block for a span. The header lines through fcu are the same as in the
    ''' table overload; after them come an "Envelope" marker and four factored moments. EnvPindex
    ''' and EnvCasesCR must each hold at least four entries, aligned by index, so that entry k of
    ''' the point list goes with the factored case in entry k of the case list.
    ''' </summary>
    Friend Sub SDDExporter(ByVal name As String, ByVal aDStrip As DesignSlabArea, adesignSpan As DesignSlab, slabexportWriter As IO.StreamWriter, EnvPindex As List(Of SmartPoint), EnvCasesCR As List(Of factoredcase))

        slabexportWriter.WriteLine(name)
        slabexportWriter.WriteLine(adesignSpan.Thickness * childLength.ConvFactor)
        slabexportWriter.WriteLine(adesignSpan.Cover * childLength.ConvFactor)
        slabexportWriter.WriteLine(adesignSpan.CoverD * childLength.ConvFactor)

        Dim sr As Integer
        If adesignSpan.SinglyRFdBool Then
            sr = 1
            slabexportWriter.WriteLine(sr)
        Else
            sr = 2
            slabexportWriter.WriteLine(sr)
        End If
        Dim Maj As Integer = 0
        Select Case aDStrip.MajorDesignParameterID
            Case SmartPoint.AResult.Mxx
                Maj = 7
            Case SmartPoint.AResult.Mxy
                Maj = 8
            Case SmartPoint.AResult.Myy
                Maj = 9
            Case SmartPoint.AResult.Mii
                Maj = 10
            Case SmartPoint.AResult.Mij
                Maj = 11
            Case SmartPoint.AResult.Mjj
                Maj = 12
            Case SmartPoint.AResult.Mxxdes
                Maj = 15
            Case SmartPoint.AResult.Myydes
                Maj = 16
            Case SmartPoint.AResult.Miides
                Maj = 17
            Case SmartPoint.AResult.Mjjdes
                Maj = 18
        End Select
        slabexportWriter.WriteLine(Maj)
        Dim Min As Integer = 0
        Select Case aDStrip.MinorDesignParameterID
            Case SmartPoint.AResult.Mxx
                Min = 7
            Case SmartPoint.AResult.Mxy
                Min = 8
            Case SmartPoint.AResult.Myy
                Min = 9
            Case SmartPoint.AResult.Mii
                Min = 10
            Case SmartPoint.AResult.Mij
                Min = 11
            Case SmartPoint.AResult.Mjj
                Min = 12
            Case SmartPoint.AResult.Mxxdes
                Min = 15
            Case SmartPoint.AResult.Myydes
                Min = 16
            Case SmartPoint.AResult.Miides
                Min = 17
            Case SmartPoint.AResult.Mjjdes
                Min = 18
        End Select
        slabexportWriter.WriteLine(Min)
        If adesignSpan.IsForcedDouble Then
            slabexportWriter.WriteLine("F")
            slabexportWriter.WriteLine(adesignSpan.AlphaMajor)
            slabexportWriter.WriteLine(adesignSpan.AlphaMinor)
        Else
            slabexportWriter.WriteLine("NF")
        End If
        Dim E As Double = aDStrip.Material.EConcrete
        E *= childForce.ConvFactor
        E = E / (childLength.ConvFactor * childLength.ConvFactor)
        slabexportWriter.WriteLine(E)
        Dim ES As Double = aDStrip.Material.ESteel
        ES *= childForce.ConvFactor
        ES = ES / (childLength.ConvFactor * childLength.ConvFactor)
        slabexportWriter.WriteLine(ES)
        Dim fySt As Double = aDStrip.Material.fySteel
        fySt *= childForce.ConvFactor
        fySt = fySt / (childLength.ConvFactor * childLength.ConvFactor)
        slabexportWriter.WriteLine(fySt)
        Dim fcu As Double = aDStrip.Material.fcuConcrete
        fcu *= childForce.ConvFactor
        fcu = fcu / (childLength.ConvFactor * childLength.ConvFactor)
        slabexportWriter.WriteLine(fcu)
        ' The "Envelope" marker takes the place where the table overload writes its point count,
        ' so the two block forms differ from this line on.
        slabexportWriter.WriteLine("Envelope")
        ' PLSD reads major, minor, major, minor: max major, max minor, min major, min minor, in
        ' the units of the moment tables.
        slabexportWriter.WriteLine(EnvPindex(0).Result(aDStrip.MajorDesignParameterID, childform.Cases.IndexOf(EnvCasesCR(0).Lcase)) * EnvCasesCR(0).factor * childForce.ConvFactor * childLength.ConvFactor)
        slabexportWriter.WriteLine(EnvPindex(2).Result(aDStrip.MinorDesignParameterID, childform.Cases.IndexOf(EnvCasesCR(2).Lcase)) * EnvCasesCR(2).factor * childForce.ConvFactor * childLength.ConvFactor)
        slabexportWriter.WriteLine(EnvPindex(1).Result(aDStrip.MajorDesignParameterID, childform.Cases.IndexOf(EnvCasesCR(1).Lcase)) * EnvCasesCR(1).factor * childForce.ConvFactor * childLength.ConvFactor)
        slabexportWriter.WriteLine(EnvPindex(3).Result(aDStrip.MinorDesignParameterID, childform.Cases.IndexOf(EnvCasesCR(3).Lcase)) * EnvCasesCR(3).factor * childForce.ConvFactor * childLength.ConvFactor)
    End Sub

#End Region

    ''' <summary>
    ''' Runs the design in four steps: the CDF export, writing $SDD$, running plsd.exe and waiting
    ''' for it, then reading $SDDR$ back onto the spans and deleting both files. A1 to A4 are base
    ''' steel areas, used only when isBasAdd is set. They are assigned to the first span of each
    ''' strip and subtracted from the areas that plsd returns.
    ''' </summary>
    Friend Sub startslabdesign(ByVal slabs As List(Of DesignSlabArea), isBasAdd As Boolean, Optional ByVal A1 As Double = 0, Optional ByVal A2 As Double = 0, Optional ByVal A3 As Double = 0, Optional ByVal A4 As Double = 0)

        '1.CDF TO *FCC
        If Not CDFExporter() Then Exit Sub
        '2.SDDs TO *SDD
        Dim sw As IO.StreamWriter
        Dim address As String = My.Application.Info.DirectoryPath
        address = address & "\$SDD$"
        ' The file name is fixed in the application folder, and this constructor replaces any
        ' existing file. Because AutoFlush is off, the text reaches the disk only when the writer
        ' is closed, which happens before plsd starts.
        sw = New IO.StreamWriter(address)
        sw.AutoFlush = False
        ' The first line of the file must equal the number of blocks that follow. It starts as the
        ' number of ToBeSolved spans across all strips.
        Dim numOfDesSt As Integer = 0
        For Each aDstrip In slabs
            For Each adesignSpan In aDstrip.myDesignSlabs
                If adesignSpan.Status = SolStatus.ToBeSolved Then numOfDesSt += 1
            Next
        Next
        ' In base-addition mode, the first span of each strip takes A1 to A4 as its areas and is
        ' not exported, so its ToBeSolved entry leaves the count. For example, two strips with
        ' three ToBeSolved spans each give 6 − 2 = 4 blocks.
        If isBasAdd Then
            For Each aDstrip In slabs
                aDstrip.myDesignSlabs(0).TopSteelAreaMajor = A1
                aDstrip.myDesignSlabs(0).BotSteelAreaMajor = A2
                aDstrip.myDesignSlabs(0).TopSteelAreaMinor = A3
                aDstrip.myDesignSlabs(0).BotSteelAreaMinor = A4
                If aDstrip.myDesignSlabs(0).Status = SolStatus.ToBeSolved Then numOfDesSt -= 1
            Next
        End If
        sw.WriteLine(numOfDesSt)
        For Each aDstrip In slabs
            For Each adesignSpan In aDstrip.myDesignSlabs
                ' This skip matches the decrement above: the span at index 0 is left out whenever
                ' isBasAdd is set.
                If isBasAdd And aDstrip.myDesignSlabs.IndexOf(adesignSpan) = 0 Then Continue For
                If adesignSpan.Status = SolStatus.ToBeSolved Then
                    Dim EnvPointIndex As New List(Of SmartPoint) 'P.I
                    Dim EnvCasesCR As New List(Of factoredcase)
                    Dim meNv As Envelope
                    'return not the values but the points and cases for Excel FrontEnd
                    If aDstrip.IsEnvelopeDesign Then
                        meNv = aDstrip.Envelopee
                        ' The extreme seeds of ±1e18 make the first factored value that is
                        ' compared replace each of them.
                        Dim MaxMi As Double = -1000000000000000000
                        Dim MaxMii As Double = -1000000000000000000
                        Dim MinMi As Double = 1000000000000000000
                        Dim MinMii As Double = 1000000000000000000
                        For Each sp As SmartPoint In aDstrip.DesSlabResult
                            ' On the first point only, four copies of that point and four new
                            ' factoredcase placeholders are added. This creates slots 0 to 3,
                            ' which the comparisons below overwrite by index. The padding runs
                            ' before the inside test, so it happens even when the first point lies
                            ' outside the span.
                            If EnvPointIndex.Count < 4 Then
                                EnvPointIndex.Add(sp)
                                EnvPointIndex.Add(sp)
                                EnvPointIndex.Add(sp)
                                EnvPointIndex.Add(sp)
                                For index = 1 To 4
                                    Dim tmp As New factoredcase
                                    EnvCasesCR.Add(tmp)
                                Next
                            End If
                            ' Only points inside the span compete for the four slots.
                            If Not isInside(sp.X, sp.Y, adesignSpan) Then Continue For
                            ' Each factored value is the result times the case factor. Slot 0
                            ' keeps the maximum major moment, slot 1 the minimum major, slot 2 the
                            ' maximum minor and slot 3 the minimum minor. Because the comparisons
                            ' are strict, ties keep the earlier point and case. For example, a
                            ' result of 10 with factors 1.4 and 0.9 gives 14 and 9.
                            For Each fcase In meNv.Loadcases
                                If sp.Result(aDstrip.MajorDesignParameterID, childform.Cases.IndexOf(fcase.Lcase)) * fcase.factor > MaxMi Then
                                    MaxMi = sp.Result(aDstrip.MajorDesignParameterID, childform.Cases.IndexOf(fcase.Lcase)) * fcase.factor
                                    EnvPointIndex(0) = sp
                                    EnvCasesCR(0) = fcase
                                End If
                                If sp.Result(aDstrip.MajorDesignParameterID, childform.Cases.IndexOf(fcase.Lcase)) * fcase.factor < MinMi Then
                                    MinMi = sp.Result(aDstrip.MajorDesignParameterID, childform.Cases.IndexOf(fcase.Lcase)) * fcase.factor
                                    EnvPointIndex(1) = sp
                                    EnvCasesCR(1) = fcase
                                End If
                                If sp.Result(aDstrip.MinorDesignParameterID, childform.Cases.IndexOf(fcase.Lcase)) * fcase.factor > MaxMii Then
                                    MaxMii = sp.Result(aDstrip.MinorDesignParameterID, childform.Cases.IndexOf(fcase.Lcase)) * fcase.factor
                                    EnvPointIndex(2) = sp
                                    EnvCasesCR(2) = fcase
                                End If
                                If sp.Result(aDstrip.MinorDesignParameterID, childform.Cases.IndexOf(fcase.Lcase)) * fcase.factor < MinMii Then
                                    MinMii = sp.Result(aDstrip.MinorDesignParameterID, childform.Cases.IndexOf(fcase.Lcase)) * fcase.factor
                                    EnvPointIndex(3) = sp
                                    EnvCasesCR(3) = fcase
                                End If
                            Next fcase
                        Next sp
                        ' The reader later splits this combined name on ":" to find the strip and
                        ' the span again.
                        Dim name As String = aDstrip.Name & ":" & adesignSpan.Name
                        SDDExporter(name, aDstrip, adesignSpan, sw, EnvPointIndex, EnvCasesCR)
                    Else
                        Dim name As String = aDstrip.Name & ":" & adesignSpan.Name
                        SDDExporter(name, aDstrip, adesignSpan, sw)
                    End If

                End If
            Next
        Next
        ' Closing flushes the buffered text, so plsd sees the complete file.
        sw.Close()
        '3.OPEN *plsd.exe
        Dim DesignPath As String = IO.Path.Combine(My.Application.Info.DirectoryPath, "plsd.exe")
        Dim psi As New ProcessStartInfo(DesignPath)
        psi.WindowStyle = ProcessWindowStyle.Hidden
        ' The window is hidden, and WaitForExit blocks this call until plsd ends, so $SDDR$ is
        ' read only after plsd has finished.
        Dim plsdProcess As Process = Process.Start(psi)
        plsdProcess.WaitForExit()
        '4.Result TO *SDDR
        Dim st As IO.StreamReader
        Dim resultaddress2 As String = My.Application.Info.DirectoryPath
        resultaddress2 = resultaddress2 & "\$SDDR$"
        ' The result file starts with an entry count. Each entry is a "strip:span" line, then a
        ' major code, with top and bottom area lines only when that code is 0, then a minor code
        ' with the same rule.
        st = New IO.StreamReader(resultaddress2)
        Dim Appsdone As Integer = Val(st.ReadLine())
        For i = 1 To Appsdone
            Dim cont = st.ReadLine()
            ' arrsp(0) is the strip name and arrsp(1) is the span name, matching the name the
            ' exporter wrote.
            Dim arrsp() = cont.Split(":")

            Dim aDstripname As String = arrsp(0)
            Dim adesignSpanname As String = arrsp(1)

            ' Each returned name must match exactly one span, because the code and area lines of
            ' an entry are read only inside the matching branch.
            For Each aDstrip In slabs
                If aDstripname = aDstrip.Name Then
                    For Each adesignSpan As DesignSlab In aDstrip.myDesignSlabs
                        If adesignSpan.Name = adesignSpanname Then
                            ' Code 0 reads two area lines. Codes -1 to -5 set the error flag and
                            ' message, set both areas to 0 and read no area lines. Any other code
                            ' reads nothing and leaves the major fields as they were.
                            Dim numOfext As Integer = Val(st.ReadLine())
                            Select Case numOfext
                                Case 0
                                    If isBasAdd Then
                                        ' The returned area is divided by the squared length
                                        ' factor, reduced by the base area, clamped at 0 and
                                        ' rounded to 7 places. For example, 900 with a length
                                        ' factor of 1000 gives 0.0009; minus A1 = 0.0004 this
                                        ' leaves 0.0005, while an A1 of 0.001 gives 0.
                                        adesignSpan.TopSteelAreaMajor = Math.Round(Math.Max((Val(st.ReadLine()) / (childLength.ConvFactor ^ 2) - A1), 0), 7)
                                        adesignSpan.BotSteelAreaMajor = Math.Round(Math.Max((Val(st.ReadLine()) / (childLength.ConvFactor ^ 2) - A2), 0), 7)
                                    Else
                                        ' Without base areas, the major values are only divided by
                                        ' the squared length factor and are not rounded.
                                        adesignSpan.TopSteelAreaMajor = Val(st.ReadLine()) / (childLength.ConvFactor ^ 2)
                                        adesignSpan.BotSteelAreaMajor = Val(st.ReadLine()) / (childLength.ConvFactor ^ 2)
                                    End If
                                    adesignSpan.ErrMsgMajor = "No errors."
                                Case -1
                                    adesignSpan.HasErrorMajor = True
                                    adesignSpan.ErrMsgMajor = "Bending moment is too high, please increse slab thickness."
                                    adesignSpan.TopSteelAreaMajor = 0
                                    adesignSpan.BotSteelAreaMajor = 0
                                Case -2
                                    adesignSpan.HasErrorMajor = True
                                    adesignSpan.ErrMsgMajor = "Bending moment is too high, please increse slab thickness or use a doubly reinforced section."
                                    adesignSpan.TopSteelAreaMajor = 0
                                    adesignSpan.BotSteelAreaMajor = 0
                                Case -3
                                    adesignSpan.HasErrorMajor = True
                                    adesignSpan.ErrMsgMajor = "Please use a lower value of cover for double reinforcement steel."
                                    adesignSpan.TopSteelAreaMajor = 0
                                    adesignSpan.BotSteelAreaMajor = 0
                                Case -4
                                    adesignSpan.HasErrorMajor = True
                                    adesignSpan.ErrMsgMajor = "Bending moment too high, alpha can not be predefined and doubly reinforced section can not be forced."
                                    adesignSpan.TopSteelAreaMajor = 0
                                    adesignSpan.BotSteelAreaMajor = 0
                                Case -5
                                    adesignSpan.HasErrorMajor = True
                                    adesignSpan.ErrMsgMajor = "Please force doubly reinforced section and define alpha or use a singly reinforced section."
                                    adesignSpan.TopSteelAreaMajor = 0
                                    adesignSpan.BotSteelAreaMajor = 0
                            End Select

                            'and the minor
                            Dim numOfextMinor As Integer = Val(st.ReadLine())
                            Select Case numOfextMinor
                                Case 0
                                    If isBasAdd Then
                                        adesignSpan.TopSteelAreaMinor = Math.Round(Math.Max((Val(st.ReadLine()) / (childLength.ConvFactor ^ 2) - A3), 0), 7)
                                        adesignSpan.BotSteelAreaMinor = Math.Round(Math.Max((Val(st.ReadLine()) / (childLength.ConvFactor ^ 2) - A4), 0), 7)
                                    Else
                                        ' Unlike the major values, the minor areas are rounded to
                                        ' 7 places even when no base areas are used.
                                        adesignSpan.TopSteelAreaMinor = Math.Round((Val(st.ReadLine()) / (childLength.ConvFactor ^ 2)), 7)
                                        adesignSpan.BotSteelAreaMinor = Math.Round((Val(st.ReadLine()) / (childLength.ConvFactor ^ 2)), 7)
                                    End If
                                    adesignSpan.ErrMsgMinor = "No errors."
                                Case -1
                                    adesignSpan.HasErrorMinor = True
                                    adesignSpan.ErrMsgMinor = "Bending moment is too high, please increse slab thickness."
                                    adesignSpan.TopSteelAreaMinor = 0
                                    adesignSpan.BotSteelAreaMinor = 0
                                Case -2
                                    adesignSpan.HasErrorMinor = True
                                    adesignSpan.ErrMsgMinor = "Bending moment is too high, please increse slab thickness or use a doubly reinforced section."
                                    adesignSpan.TopSteelAreaMinor = 0
                                    adesignSpan.BotSteelAreaMinor = 0
                                Case -3
                                    adesignSpan.HasErrorMinor = True
                                    adesignSpan.ErrMsgMinor = "Please use a lower value of cover for double reinforcement steel."
                                    adesignSpan.TopSteelAreaMinor = 0
                                    adesignSpan.BotSteelAreaMinor = 0
                                Case -4
                                    adesignSpan.HasErrorMinor = True
                                    adesignSpan.ErrMsgMinor = "Bending moment too high, alpha can not be predefined and doubly reinforced section can not be forced."
                                    adesignSpan.TopSteelAreaMinor = 0
                                    adesignSpan.BotSteelAreaMinor = 0
                                Case -5
                                    adesignSpan.HasErrorMinor = True
                                    adesignSpan.ErrMsgMinor = "Please force doubly reinforced section and define alpha or use a singly reinforced section."
                                    adesignSpan.TopSteelAreaMinor = 0
                                    adesignSpan.BotSteelAreaMinor = 0
                            End Select
                            ' The span becomes Solved only when both codes are 0; otherwise its
                            ' status is left unchanged.
                            If numOfext = 0 And numOfextMinor = 0 Then
                                adesignSpan.Status = SolStatus.Solved
                            End If
                        End If
                    Next

                End If
            Next
        Next i
        ' The reader is closed before both temporary files are deleted with Kill.
        st.Close()
        Kill(address)
        Kill(resultaddress2)
    End Sub
End Class
