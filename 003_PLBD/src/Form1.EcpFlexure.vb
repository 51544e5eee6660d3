' Sizes flexural steel for one beam section and, when toexport is set, fills a copy of an Excel
' template with the inputs and intermediate values. SolveECPFlexure runs one pass, or two when the
' section is an envelope. Each pass takes either the singly reinforced branch or the double
' branch, chosen by SinglyRFdBool. Results go back onto the section: ErrorFlexure holds a status
' code, and the top and bottom steel areas are changed only through Math.Max. Existing area values
' therefore act as a floor, and a second pass can only raise what the first pass stored. Excel
' processes that were running before the call are recorded, and after each export any EXCEL
' process missing from that record is killed.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "ECP Functions"

    Sub SolveECPFlexure(ByVal abeam As designobjects.DesignBeam, ByVal asection As designobjects.designsection)
        ' Snapshot of EXCEL processes before any export. The cleanup after each export kills only
        ' processes whose Id is absent here, so instances that were already open survive.
        Dim excelsBefore As Process() = Process.GetProcessesByName("EXCEL")

        ' limitstate is the number of passes: 1 for a plain section and 2 for an envelope.
        Dim limitstate As Integer
        Select Case asection.IsEnvelope
            Case Is = False
                limitstate = 1
            Case Is = True
                limitstate = 2
        End Select

        ' Val turns non-numeric text into 0 instead of throwing, so a blank cover or moment gives
        ' a zero input rather than an error.
        Dim cb = Val(asection.CoverBot)
        Dim ct = Val(asection.CoverTop)
        Dim Msd = Val(asection.Moment)
        Dim i As Integer
        For i = 1 To limitstate
            ' The second pass mirrors the section: the covers swap, the moment is the negated
            ' Moment1, and Istopp flips so the steel goes to the other face. The flip is undone
            ' after the last pass.
            If i = 2 Then
                cb = asection.CoverTop
                ct = asection.CoverBot
                Msd = -asection.Moment1
                asection.Istopp = Not asection.Istopp
            End If

            If asection.SinglyRFdBool = True Then

                Dim xlApp As Microsoft.Office.Interop.Excel.Application
                Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook
                Dim xlWorkSheet As Microsoft.Office.Interop.Excel.Worksheet
                ' The template beside the executable is copied to Exportpath under the beam and
                ' section names. On the second pass a trailing 2 is added so the first pass's
                ' workbook is kept.
                If toexport = True Then

                    Dim stemp = My.Application.Info.DirectoryPath
                    stemp = stemp + "\ECP Single Flexure Beam.xlsx"
                    Dim path = Exportpath
                    path = path + "\Single-Flexure-" + abeam.BeamName + asection.SectionName + If(i = 2, "2", "") + ".xlsx"

                    Dim FSO As Object
                    FSO = CreateObject("Scripting.FileSystemObject")
                    ' An existing export is deleted first because File.Copy without the overwrite
                    ' flag throws when the target file exists.
                    If FSO.fileexists(path) = True Then
                        Kill(path)
                        System.IO.File.Copy(stemp, path)
                    Else
                        System.IO.File.Copy(stemp, path)
                    End If

                    xlApp = New Microsoft.Office.Interop.Excel.Application
                    xlWorkBook = xlApp.Workbooks.Open(path)

                    xlWorkSheet = xlWorkBook.Worksheets("sheet1")
                    ' The template sheet is locked with pass. It is unlocked for writing here and
                    ' locked again before saving.
                    xlWorkSheet.Unprotect(pass)
                End If

                Dim fcu, fy, breadth, D As Double
                Dim GamC, GamS, Ecmax, Ec As Double
                Dim d0, lnz, x, zcomp, zten, Astmajor, Astminor, Ascmajor, Ascminor, Stirupblt, Asc As Double
                Dim Astmin, Asmax, Asminor, asteel As Double

                fcu = Val(asection.fcu)
                fy = Val(asection.Fyield)
                breadth = Val(abeam.Breadth)
                D = Val(abeam.Depth)
                GamC = Val(ECPGamC)
                GamS = Val(ECPGamS)
                Ecmax = Val(ECPEcmax)
                Ec = Val(asection.Esteel)
                ' d0 is only written to the sheet and plays no part in the sizing that follows.
                d0 = D + cb
                If toexport = True Then

                    xlWorkSheet.Cells(6, 8).Value = abeam.BeamName
                    xlWorkSheet.Cells(7, 8).Value = asection.SectionName
                    xlWorkSheet.Cells(19, 4).Value = Msd
                    xlWorkSheet.Cells(20, 4).Value = breadth
                    xlWorkSheet.Cells(21, 4).Value = d0
                    xlWorkSheet.Cells(22, 4).Value = D

                    xlWorkSheet.Cells(19, 9).Value = fy
                    xlWorkSheet.Cells(20, 9).Value = fcu
                    xlWorkSheet.Cells(21, 9).Value = Ec
                    xlWorkSheet.Cells(22, 9).Value = Ecmax
                    xlWorkSheet.Cells(23, 9).Value = GamC
                    xlWorkSheet.Cells(24, 9).Value = GamS
                End If

                ' This tests the discriminant of 0.335·fcu·b·x² − 0.67·fcu·b·D·x + GamC·Msd = 0,
                ' that is 0.67·fcu·b·x·(D − x/2) = GamC·Msd. A negative discriminant means no real
                ' block depth carries the moment, and the pass ends with ErrorFlexure −1.
                If (0.67 * fcu * breadth * D) ^ 2 < 4 * (0.67 * fcu * breadth) * (GamC * Msd) / 2 Then
                    asection.ErrorFlexure = -1
                Else
                    ' Takes the smaller root. Example with fcu=25, b=250, D=500, GamC=1.5,
                    ' Msd=1e8: B=2,093,750, B² − 4ac ≈ 3.1275e12, root ≈ 1,768,490, and x ≈
                    ' 325,260/4187.5 ≈ 77.7.
                    x = (0.67 * fcu * breadth * D - ((0.67 * fcu * breadth * D) ^ 2 - 4 * (0.67 * fcu * breadth) * (GamC * (Msd / 2))) ^ 0.5) / (1.34 * fcu * (breadth / 2))

                    ' x is floored at one tenth of D. With D=500, the example's 77.7 stays, but a
                    ' root of 30 would become 50.
                    If x < 0.1 * D Then
                        x = 0.1 * D
                    Else
                        x = x
                    End If
                    If toexport = True Then xlWorkSheet.Cells(31, 3).Value = x
                    ' With the example values, zcomp = 77.7/0.8/500 ≈ 0.194.
                    zcomp = x / 0.8 / D
                    If toexport = True Then xlWorkSheet.Cells(41, 3).Value = zcomp
                    ' Example with Ecmax=0.003, fy=360, GamS=1.15, Ec=200000: fy/GamS/Ec ≈
                    ' 0.001565, so zten = 2/3·0.003/0.004565 ≈ 0.438. The example's 0.194 passes.
                    zten = 2 / 3 * (Ecmax / (Ecmax + fy / GamS / Ec))
                    If toexport = True Then xlWorkSheet.Cells(36, 3).Value = zten
                    ' If the limit is exceeded, the pass ends with ErrorFlexure −2 and the steel
                    ' areas are left unchanged.
                    If zcomp > zten Then
                        asection.ErrorFlexure = -2
                    Else
                        asection.ErrorFlexure = 0

                        ' With the example values, Astmajor = 4187.5·77.7·1.15/540 ≈ 693.
                        Astmajor = 0.67 * fcu * breadth * x * GamS / (GamC * fy)
                        If toexport = True Then xlWorkSheet.Cells(46, 3).Value = Astmajor

                        ' The ratio is picked by fy band. If fy is below 240, or 500 or more, no
                        ' band matches, Astminor stays 0 and Astmin becomes 0.
                        If (fy >= 240) And (fy < 280) Then Astminor = 0.000856
                        If (fy >= 280) And (fy < 360) Then Astminor = 0.0007
                        If (fy >= 360) And (fy < 400) Then Astminor = 0.0005
                        If (fy >= 400) And (fy < 450) Then Astminor = 0.000431
                        If (fy >= 450) And (fy < 500) Then Astminor = 0.000365
                        ' Example at fy=360: 0.0005·25·250·500 = 1562.5.
                        Astmin = Astminor * fcu * (breadth * D)

                        If toexport = True Then xlWorkSheet.Cells(50, 5).Value = Astmin
                        ' Example: 0.225·5/360·125,000 ≈ 390.6, while Asminor = 1.3·693 ≈ 900.8.
                        Asmax = 0.225 * fcu ^ 0.5 / fy * breadth * D

                        If toexport = True Then xlWorkSheet.Cells(54, 5).Value = Asmax
                        Asminor = 1.3 * Astmajor
                        If toexport = True Then xlWorkSheet.Cells(56, 5).Value = Asminor


                        ' asteel takes the smaller of Asmax and Asminor, which is 390.6 in the
                        ' example.
                        If Asmax < Asminor Then asteel = Asmax
                        If Asminor < Asmax Then asteel = Asminor

                        ' Istopp chooses the face: false writes the bottom area and true writes
                        ' the top area.
                        If Not asection.Istopp Then

                            ' Two Math.Max updates run in turn: first with the larger of Astmajor
                            ' and asteel, then with the smaller of Astmajor and Astmin. In the
                            ' example, the first raises the area to at least 693, and the second
                            ' (693 against 1562.5) adds nothing above that.
                            If Astmajor > asteel Then
                                asection.BotSteelAreaMajor = Math.Max(Astmajor, asection.BotSteelAreaMajor)
                            Else
                                asection.BotSteelAreaMajor = Math.Max(asteel, asection.BotSteelAreaMajor)
                            End If

                            If Astmajor > Astmin Then
                                asection.BotSteelAreaMajor = Math.Max(Astmin, asection.BotSteelAreaMajor)
                            Else
                                asection.BotSteelAreaMajor = Math.Max(Astmajor, asection.BotSteelAreaMajor)
                            End If

                        Else

                            ' The same two updates, applied to the top area.
                            If Astmajor > asteel Then
                                asection.TopSteelAreaMajor = Math.Max(Astmajor, asection.TopSteelAreaMajor)
                            Else
                                asection.TopSteelAreaMajor = Math.Max(asteel, asection.TopSteelAreaMajor)
                            End If

                            If Astmajor > Astmin Then
                                asection.TopSteelAreaMajor = Math.Max(Astmin, asection.TopSteelAreaMajor)
                            Else
                                asection.TopSteelAreaMajor = Math.Max(Astmajor, asection.TopSteelAreaMajor)
                            End If

                        End If

                    End If
                End If
                ' Relocks, saves and closes the workbook, then quits Excel and releases the COM
                ' reference. It then kills any EXCEL process not in the snapshot, which also ends
                ' an instance that the release left running.
                If toexport = True Then

                    xlWorkSheet.Protect(pass)
                    xlWorkBook.Save()
                    xlApp.Workbooks.Close()
                    xlApp.Application.Workbooks.Close()
                    xlApp.Quit()
                    If System.Runtime.InteropServices.Marshal.IsComObject(xlApp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(xlApp)
                    xlWorkSheet = Nothing
                    xlWorkBook = Nothing
                    xlApp = Nothing
                    Dim p As System.Diagnostics.Process
                    For Each p In System.Diagnostics.Process.GetProcessesByName("EXCEL")
                        If Not excelsBefore.Any(Function(before) before.Id = p.Id) Then p.Kill()
                    Next
                End If

            Else

                Dim xlApp As Microsoft.Office.Interop.Excel.Application
                Dim xlWorkBook As Microsoft.Office.Interop.Excel.Workbook
                Dim xlWorkSheet As Microsoft.Office.Interop.Excel.Worksheet
                ' Copy with overwrite set replaces an earlier export in one step. The name again
                ' gets a 2 on the second pass.
                If toexport = True Then

                    Dim stemp = My.Application.Info.DirectoryPath
                    stemp = stemp + "\ECP Double Flexure Beam.xlsx"
                    Dim path = Exportpath
                    path = path + "\Double-Flexure-" + abeam.BeamName + asection.SectionName + If(i = 2, "2", "") + ".xlsx"
                    System.IO.File.Copy(stemp, path, True)
                    xlApp = New Microsoft.Office.Interop.Excel.Application

                    xlWorkBook = xlApp.Workbooks.Open(path)

                    xlWorkSheet = xlWorkBook.Worksheets("sheet1")
                    xlWorkSheet.Unprotect(pass)
                End If
                Dim fcu, fy, breadth, D As Double
                Dim GamC, GamS, Ecmax, Ec As Double
                Dim d0, lnz, x, zcomp, zten, Usteelarea, Lsteelarea As Double
                Dim MomArm, normlimstress, MCREpoint As Double

                fcu = Val(asection.fcu)
                fy = Val(asection.Fyield)
                breadth = Val(abeam.Breadth)
                D = Val(abeam.Depth)
                GamC = Val(ECPGamC)
                GamS = Val(ECPGamS)
                Ecmax = Val(ECPEcmax)
                Ec = Val(asection.Esteel)
                d0 = D + cb
                If toexport = True Then

                    xlWorkSheet.Cells(6, 8).Value = abeam.BeamName
                    xlWorkSheet.Cells(7, 8).Value = asection.SectionName
                    xlWorkSheet.Cells(18, 5).Value = Msd
                    xlWorkSheet.Cells(19, 5).Value = breadth
                    xlWorkSheet.Cells(20, 5).Value = d0
                    xlWorkSheet.Cells(21, 5).Value = cb
                    xlWorkSheet.Cells(22, 5).Value = D
                    xlWorkSheet.Cells(23, 5).value = ct
                    xlWorkSheet.Cells(18, 10).Value = fy
                    xlWorkSheet.Cells(19, 10).Value = fcu
                    xlWorkSheet.Cells(20, 10).Value = Ec
                    xlWorkSheet.Cells(21, 10).Value = Ecmax
                    xlWorkSheet.Cells(22, 10).Value = GamC
                    xlWorkSheet.Cells(23, 10).Value = GamS
                End If

                ' Same discriminant check, block depth and 0.1·D floor as the singly reinforced
                ' branch.
                If (0.67 * fcu * breadth * D) ^ 2 < 4 * (0.67 * fcu * breadth) * (GamC * Msd) / 2 Then
                    asection.ErrorFlexure = -1
                Else
                    x = (0.67 * fcu * breadth * D - ((0.67 * fcu * breadth * D) ^ 2 - 4 * (0.67 * fcu * breadth) * (GamC * (Msd / 2))) ^ 0.5) / (1.34 * fcu * (breadth / 2))
                    If x < 0.1 * D Then
                        x = 0.1 * D
                    Else
                        x = x
                    End If
                    If toexport = True Then
                        xlWorkSheet.Cells(29, 10).Value = x
                    End If


                    zcomp = x / 0.8 / D
                    If toexport = True Then xlWorkSheet.Cells(36, 5).Value = zcomp
                    zten = 2 / 3 * (Ecmax / (Ecmax + fy / GamS / Ec))
                    If toexport = True Then xlWorkSheet.Cells(32, 7).Value = zten

                    ' MomArm is set by the second test alone: fy up to 360 gives 0.15, and
                    ' anything higher gives 0.1.
                    If fy <= 240 Then
                        MomArm = 0.2
                    Else
                        MomArm = 0.2
                    End If
                    If (fy <= 360) And (fy < 400) Then
                        MomArm = 0.15
                    Else
                        MomArm = 0.1
                    End If
                    If toexport = True Then xlWorkSheet.Cells(35, 10).Value = MomArm
                    ' normlimstress limits the top cover. For example, D=500 with fy=360 gives 75,
                    ' so a ct above 75 ends the pass with ErrorFlexure −3.
                    normlimstress = MomArm * D
                    If toexport = True Then xlWorkSheet.Cells(36, 10).Value = normlimstress

                    If ct > normlimstress Then
                        asection.ErrorFlexure = -3
                    Else

                        ' Depends only on fcu, b, D and fy, not on GamC or GamS. Example with
                        ' fcu=25, b=250, D=500, fy=360: 770,500,000·(500 − 87.6)/1575 ≈ 2.02e8, so
                        ' Msd=1e8 lies below it.
                        MCREpoint = 0.67 * fcu * 0.8 * breadth * D * 460 * (D - 0.4 * D * 460 / (690 + fy)) / ((690 + fy) * 1.5)
                        If toexport = True Then xlWorkSheet.Cells(43, 9).Value = MCREpoint

                        'Linear Transition
                        Dim xcr, lincof As Double
                        ' There are four outcomes. Above the limit, a forced-double section gets
                        ' −4 and any other section gets lincof from the excess moment. At or below
                        ' the limit, only a forced-double section continues, with lincof scaled by
                        ' Alpha, and any other section gets −5.
                        If Msd > MCREpoint Then
                            If asection.IsForcedDouble Then
                                asection.ErrorFlexure = -4

                            Else
                                xcr = 0.67 * fcu * breadth * x * GamS / (GamC * fy)
                                ' Example with Msd=2.5e8 and ct=50: (2.5e8 −
                                ' 2.02e8)·1.15/(360·450) ≈ 343. xcr uses the same formula as
                                ' Astmajor, giving about 693.
                                lincof = (Msd - MCREpoint) * GamS / (fy * (D - ct))
                                asection.ErrorFlexure = 0
                                If toexport = True Then
                                    xlWorkSheet.Cells(39, 7).Value = xcr
                                    xlWorkSheet.Cells(47, 8).Value = lincof
                                End If

                            End If
                        Else
                            If asection.IsForcedDouble Then
                                xcr = 0.67 * fcu * breadth * x * GamS / (GamC * fy)
                                ' Here Msd does not exceed MCREpoint, so lincof is zero or
                                ' negative for a positive Alpha. The later Math.Max calls then
                                ' keep the stored area.
                                lincof = (Msd - MCREpoint) * GamS / (fy * (D - ct)) * Val(asection.Alpha)
                                asection.ErrorFlexure = 0
                                If toexport = True Then
                                    xlWorkSheet.Cells(39, 7).Value = xcr
                                    xlWorkSheet.Cells(47, 8).Value = lincof
                                End If
                            Else
                                asection.ErrorFlexure = -5
                            End If


                        End If

                        ' For bottom-face design, the bottom area gets the smaller of xcr and
                        ' Asmax (the minimum-ratio area plus lincof), and the top area gets
                        ' lincof.
                        If Not asection.Istopp Then
                            Dim Asmax, Astmin As Double
                            If (fy >= 240) And (fy < 280) Then Astmin = 0.000856
                            If (fy >= 280) And (fy < 360) Then Astmin = 0.0007
                            If (fy >= 360) And (fy < 400) Then Astmin = 0.0005
                            If (fy >= 400) And (fy < 450) Then Astmin = 0.000431
                            If (fy >= 450) And (fy < 500) Then Astmin = 0.000365

                            ' Example: 1562.5 + 343 ≈ 1905. Since xcr ≈ 693 is smaller, the bottom
                            ' area is raised to at least 693 and the top area to at least 343.
                            Asmax = Astmin * fcu * (breadth * D) + lincof
                            If toexport = True Then xlWorkSheet.Cells(52, 9).Value = Asmax

                            If xcr > Asmax Then
                                asection.BotSteelAreaMajor = Math.Max(Asmax, asection.BotSteelAreaMajor)
                            Else
                                asection.BotSteelAreaMajor = Math.Max(xcr, asection.BotSteelAreaMajor)
                            End If


                            asection.TopSteelAreaMajor = Math.Max(lincof, asection.TopSteelAreaMajor)
                        Else
                            ' Mirror of the bottom-face case: the tension result goes to the top
                            ' area and lincof goes to the bottom area.
                            Dim TAsmax, TAstmin As Double
                            If (fy >= 240) And (fy < 280) Then TAstmin = 0.000856
                            If (fy >= 280) And (fy < 360) Then TAstmin = 0.0007
                            If (fy >= 360) And (fy < 400) Then TAstmin = 0.0005
                            If (fy >= 400) And (fy < 450) Then TAstmin = 0.000431
                            If (fy >= 450) And (fy < 500) Then TAstmin = 0.000365

                            TAsmax = TAstmin * fcu * (breadth * D) + lincof
                            If toexport = True Then xlWorkSheet.Cells(52, 9).Value = TAsmax
                            If xcr > TAsmax Then
                                asection.TopSteelAreaMajor = Math.Max(TAsmax, asection.TopSteelAreaMajor)
                            Else
                                asection.TopSteelAreaMajor = Math.Max(xcr, asection.TopSteelAreaMajor)
                            End If

                            asection.BotSteelAreaMajor = Math.Max(lincof, asection.BotSteelAreaMajor)
                        End If
                    End If
                End If
                ' Same relock, save, quit and process cleanup as the singly reinforced branch.
                If toexport = True Then

                    xlWorkSheet.Protect(pass)
                    xlWorkBook.Save()
                    xlApp.Workbooks.Close()
                    xlApp.Application.Workbooks.Close()
                    xlApp.Quit()
                    If System.Runtime.InteropServices.Marshal.IsComObject(xlApp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(xlApp)
                    xlWorkSheet = Nothing
                    xlWorkBook = Nothing
                    xlApp = Nothing
                    Dim p As System.Diagnostics.Process
                    For Each p In System.Diagnostics.Process.GetProcessesByName("EXCEL")
                        If Not excelsBefore.Any(Function(before) before.Id = p.Id) Then p.Kill()
                    Next
                End If

            End If
        Next
        ' Put back the face flag that the second pass flipped.
        If limitstate = 2 Then asection.Istopp = Not asection.Istopp

    End Sub

#End Region

End Class
