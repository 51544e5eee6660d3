' Checks a rectangular reinforced concrete beam section for torsion by two routes, ACI and EC2,
' and stores an error code and the required stirrup and longitudinal torsion steel back on the
' section object. Each Solve routine reads its inputs from the beam and section, derives the
' torsion geometry, runs its checks and writes ErrorTorsion, TorsionStirReinf and
' TorsionLongReinf. When the shared toexport flag is set, each routine also copies an Excel
' template from the program folder into Exportpath. It then fills fixed cells of sheet1 with
' inputs and intermediate results, and re-protects, saves and closes the workbook. Both routines
' also read the form-level values pass, ACIPhiST, EC2GamC and EC2GamS.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports Mar = System.Runtime.InteropServices.Marshal
Imports PLBD.DesignObjects


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "TORSION"

    ''' <summary>
    ''' ErrorTorsion ends as -14 when the combined stress eqn15 exceeds eqn16, -12 when eqn17
    ''' exceeds Tu, and 0 otherwise; the reinforcement fields are assigned only on the 0 path, so
    ''' after an error they keep whatever values they already held.
    ''' </summary>
    Sub SolveACITorsion(ByVal abeam As DesignBeam, ByVal asection As designsection)

        Dim ExcelApp As Excel.Application
        ' The list of running Excel processes is captured before any Excel instance is created
        ' here, so the cleanup loop at the end can tell the instance started by this call from
        ' ones already open.
        Dim excelsBefore As Process() = Process.GetProcessesByName("EXCEL")
        Dim ExcelWb As Excel.Workbook
        Dim ExcelWs As Excel.Worksheet


        If toexport Then

            Dim pathstr As String
            pathstr = My.Application.Info.DirectoryPath
            pathstr = pathstr & "\ACI Beam Torsion.xlsx"

            Dim pathtoexp As String
            pathtoexp = Exportpath

            ' The output name is BeamName-SectionName-Torsion.xlsx inside Exportpath, so running
            ' the same beam and section again targets the same file.
            pathtoexp = pathtoexp & "\" & abeam.BeamName & "-" & asection.SectionName & "-Torsion" & ".xlsx"
            Dim fso = CreateObject("Scripting.FileSystemObject")

            ' An existing export is deleted first, so the new file always starts as a fresh copy
            ' of the template.
            If fso.fileexists(pathtoexp) = True Then
                Kill(pathtoexp)
                FileCopy(pathstr, pathtoexp)

            Else
                FileCopy(pathstr, pathtoexp)
            End If

            ExcelApp = New Excel.Application
            ExcelWb = ExcelApp.Workbooks.Open(pathtoexp)
            ExcelWs = ExcelWb.Worksheets("sheet1")
            ' The template sheet is protected with pass; it must be unprotected before the cell
            ' writes below, and it is protected again just before saving.
            ExcelWs.Unprotect(pass)

        End If

        Dim Tu As Double  'ULTIMATE TORSION(kNm)
        Dim b As Double   'Breadth(mm)
        Dim h As Double   'Depth(mm)
        Dim fcu As Double 'Concrete strength(N/mm2)
        Dim fyv As Double 'Yield stirrup (N/mm2)
        Dim fy As Double  'Yield longitudinal (N/mm2)  
        Dim perMetre As Double 'Run length for areas per metre (mm)
        Dim cover As Double  'Cover of beam(mm)
        Dim phist As Double  'ACI Phist
        Dim Vu As Double     'Shear Action(kN)
        Dim Acp As Double  'Area enclosed by the outer perimeter of the cross-section, including cavities
        Dim Ag As Double
        Dim pcp As Double  'perimeter of the outer boundary of Acp
        Dim Ph As Double
        Dim Aoh As Double
        Dim eqn13 As Double
        Dim eqn14tor As Double
        Dim eqn15 As Double
        Dim eqn16 As Double

        ' Val turns a non-numeric or empty string into 0; a zero breadth or depth then gives
        ' Infinity or NaN in the Double divisions below rather than an exception.
        Tu = Val(asection.Torsion)
        b = Val(abeam.Breadth)
        h = Val(abeam.Depth)
        fcu = Val(asection.fcu)
        fyv = Val(asection.Fyieldstirrups)
        fy = Val(asection.Fyield)
        perMetre = 1000
        cover = Val(asection.CoverBot)
        phist = ACIPhiST
        Vu = asection.Shear

        If toexport Then
            ExcelWs.Cells(6, 8).Value = abeam.BeamName
            ExcelWs.Cells(7, 8).Value = asection.SectionName
            ExcelWs.Cells(18, 4).Value = Tu
            ExcelWs.Cells(19, 4).Value = b
            ' The sheet receives h + cover as the overall depth, and that same sum is the outer
            ' depth used for Acp and pcp.
            ExcelWs.Cells(20, 4).Value = h + cover
            ExcelWs.Cells(21, 4).Value = cover
            ExcelWs.Cells(22, 4).Value = h
            ExcelWs.Cells(18, 9).Value = fyv
            ExcelWs.Cells(19, 9).Value = fy
            ExcelWs.Cells(20, 9).Value = fcu
            ExcelWs.Cells(21, 9).Value = phist

        End If

        ' For b = 300, h = 500 and cover = 40: Acp = 300*540 = 162000, Ag = 220*460 = 101200, Ph =
        ' 0.85*101200 = 86020, and pcp = 2*300 + 2*540 = 1680.
        Acp = b * (h + cover)
        ' The inner dimensions subtract the cover from each face, giving b - 2*cover wide and (h +
        ' cover) - 2*cover deep.
        Ag = (b - 2 * cover) * (h + cover - 2 * cover)
        Ph = 0.85 * Ag
        pcp = 2 * b + 2 * (h + cover)
        ' This is a sum of sides, in mm. With the same numbers it is 2*220+2*460 = 1360.
        Aoh = 2 * (b - 2 * cover) + 2 * (h + cover - 2 * cover)

        If toexport Then
            ExcelWs.Cells(30, 4).Value = Acp
            ExcelWs.Cells(30, 7).Value = Ph
            ExcelWs.Cells(30, 9).Value = pcp
            ExcelWs.Cells(32, 9).Value = Aoh
            ExcelWs.Cells(32, 5).Value = Ag
        End If

        'Torsion and Shear stress [17.23]
        eqn13 = Pow(Vu / (b * h), 2)
        ' Takes Aoh and Ag as computed above; the two squared terms are added and rooted on the
        ' next line to form the combined stress that is compared with eqn16.
        eqn14tor = Pow(Tu * Aoh / (1.7 * Pow(Ag, 2)), 2)
        eqn15 = Pow(eqn13 + eqn14tor, 0.5)
        If toexport Then ExcelWs.Cells(39, 4).Value = eqn15

        'Maximum Shear Stress [17.21]
        eqn16 = phist * ((Vu / (b * h)) + 0.66 * Pow(fcu, 0.5))

        ' Only when eqn15 does not exceed eqn16 does the routine go on to the next check;
        ' otherwise no reinforcement is computed.
        If eqn15 > eqn16 Then
            asection.ErrorTorsion = -14
        Else
            asection.ErrorTorsion = 0

            'Check Inclined Diagonal Compression [17.22]
            Dim eqn17 As Double
            ' Grows with Acp squared over pcp; with the worked values that ratio is 162000^2/1680
            ' ≈ 15621429, before the phi, strength and constant factors are applied.
            eqn17 = phist * 0.083 * 0.85 * Pow(fcu, 0.5) * (Pow(Acp, 2) / pcp)

            If eqn17 > Tu Then
                asection.ErrorTorsion = -12
            Else
                asection.ErrorTorsion = 0

                'Check Stirrups [Diagonal Stirrups, 17.25]
                'Let theta = 45 deg
                Dim AcpAss_eq17 As Double

                ' Stirrup area per metre run, from Tu, Ph and fyv; perMetre scales it to a 1000 mm
                ' length.
                AcpAss_eq17 = Tu * perMetre / (2 * Ph * fyv)

                If toexport Then ExcelWs.Cells(48, 5).Value = AcpAss_eq17

                Dim Ammin_tor As Double
                ' Minimum stirrup area per metre; for b = 300 and fyv = 420 it is
                ' 0.175*300/420*1000 = 125, and the larger of this value and AcpAss_eq17 is
                ' stored.
                Ammin_tor = 0.175 * b / fyv * perMetre
                If toexport Then ExcelWs.Cells(54, 5).Value = Ammin_tor

                If AcpAss_eq17 > Ammin_tor Then
                    asection.TorsionStirReinf = AcpAss_eq17
                Else
                    asection.TorsionStirReinf = Ammin_tor
                End If

                'Check Longitudinal Reinforcement

                Dim eq20 As Double

                ' Converts the per-metre stirrup value back to per mm, then multiplies it by Aoh
                ' and scales it by fyv/fy.
                eq20 = AcpAss_eq17 / perMetre * Aoh * (fyv / fy)

                If toexport Then ExcelWs.Cells(59, 5).Value = eq20

                ' eqn13 is reused here for a different quantity, 0.42*sqrt(fcu)*Acp; its earlier
                ' value is no longer needed at this point.
                eqn13 = 0.42 * Pow(fcu, 0.5) * Acp

                Dim eq21 As Double

                ' eq21 subtracts the same term that forms eq20 from eqn13/fy, so it can come out
                ' negative; the larger of eq20 and eq21 is stored.
                eq21 = eqn13 / fy - AcpAss_eq17 / perMetre * Aoh * (fyv / fy)

                If toexport Then ExcelWs.Cells(63, 5).Value = eq21

                If eq20 > eq21 Then
                    asection.TorsionLongReinf = eq20
                Else
                    asection.TorsionLongReinf = eq21
                End If
            End If
        End If

        If toexport Then
            ' Re-protecting before Save means the exported workbook is stored protected, like the
            ' template.
            ExcelWs.Protect(pass)
            ExcelWb.Save()
            ExcelApp.Workbooks.Close()
            ExcelApp.Application.Workbooks.Close()
            ExcelApp.Quit()
            ' Releasing the COM reference and clearing the variables drops this code's hold on
            ' Excel before the process sweep below.
            If Mar.IsComObject(ExcelApp) Then Mar.ReleaseComObject(ExcelApp)

            ExcelWs = Nothing
            ExcelWb = Nothing
            ExcelApp = Nothing

            ' This ends only EXCEL processes started after this method began.
            Dim p As Process
            For Each p In Process.GetProcessesByName("EXCEL")
                If Not excelsBefore.Any(Function(before) before.Id = p.Id) Then p.Kill()
            Next
        End If

    End Sub

    ''' <summary>
    ''' ErrorTorsion is set to -14 when the section has no top or bottom major steel, and no
    ''' reinforcement is stored in that case; otherwise both reinforcement fields are always stored,
    ''' and ErrorTorsion is -13 when eqn15 is below 1 and 0 otherwise.
    ''' </summary>
    Sub SolveECTorsion(ByVal abeam As DesignBeam, ByVal asection As designsection)

        Dim ExcelApp As Excel.Application
        ' This list is captured before New Excel.Application, so the final loop only ends Excel
        ' processes that appeared during this call.
        Dim excelsBefore As Process() = Process.GetProcessesByName("EXCEL")
        Dim ExcelWb As Excel.Workbook
        Dim ExcelWs As Excel.Worksheet


        If toexport Then

            Dim pathstr As String
            pathstr = My.Application.Info.DirectoryPath
            pathstr = pathstr & "\EC Beam Torsion.xlsx"
            Dim pathtoexp As String
            pathtoexp = Exportpath

            pathtoexp = pathtoexp & "\" & abeam.BeamName & "-" & asection.SectionName & "-Torsion" & ".xlsx"
            Dim fso = CreateObject("Scripting.FileSystemObject")

            If fso.fileexists(pathtoexp) = True Then
                Kill(pathtoexp)
                FileCopy(pathstr, pathtoexp)

            Else
                FileCopy(pathstr, pathtoexp)
            End If

            ExcelApp = New Excel.Application
            ExcelWb = ExcelApp.Workbooks.Open(pathtoexp)
            ExcelWs = ExcelWb.Worksheets("sheet1")

            ExcelWs.Unprotect(pass)
        End If

        Dim Tu As Double  'ULTIMATE TORSION(kNm)
        Dim b As Double   'Breadth(mm)
        Dim h As Double   'Depth(mm)
        Dim fcu As Double 'Concrete strength(N/mm2)
        Dim fyv As Double 'Yield stirrup (N/mm2)
        Dim fy As Double  'Yield longitudinal (N/mm2)  
        Dim perMetre As Double 'Run length for areas per metre (mm)
        Dim cover As Double  'Cover of beam(mm)
        Dim Vu As Double 'Shear

        Dim gammaC As Double
        Dim gammaS As Double

        Tu = Val(asection.Torsion)
        b = Val(abeam.Breadth)
        h = Val(abeam.Depth)
        fcu = Val(asection.fcu)
        fyv = Val(asection.Fyieldstirrups)
        fy = Val(asection.Fyield)
        perMetre = 1000
        cover = Val(asection.CoverBot)
        Vu = asection.Shear
        gammaC = EC2GamC
        gammaS = EC2GamS


        If toexport Then
            ExcelWs.Cells(6, 8).Value = abeam.BeamName
            ExcelWs.Cells(7, 8).Value = asection.SectionName
            ExcelWs.Cells(18, 4).Value = Tu
            ' Unlike the ACI sheet, row 19 receives Vu and row 20 the breadth, so the two
            ' templates use different cell layouts.
            ExcelWs.Cells(19, 4).Value = Vu
            ExcelWs.Cells(20, 4).Value = b
            ExcelWs.Cells(21, 4).Value = cover
            ExcelWs.Cells(22, 4).Value = h
            ExcelWs.Cells(18, 9).Value = fyv
            ExcelWs.Cells(19, 9).Value = fy
            ExcelWs.Cells(20, 9).Value = fcu
            ExcelWs.Cells(21, 9).Value = gammaC
            ExcelWs.Cells(22, 9).Value = gammaS

        End If

        Dim Acp As Double
        Dim pcp As Double
        Dim AoV As Double
        Dim Ph As Double
        Dim Aoh As Double

        ' Here h alone is the outer depth, with no cover added as in the ACI routine.
        Acp = b * h

        pcp = 2 * b + 2 * h
        ' AoV is an area over a perimeter, in mm. For b = 300 and h = 500: Acp = 150000, pcp =
        ' 1600, AoV = 93.75, Ph = 206.25*406.25 ≈ 83789, and Aoh = 2*206.25 + 2*406.25 = 1225.
        AoV = Acp / pcp
        Ph = (b - AoV) * (h - AoV)

        Aoh = 2 * (b - AoV) + 2 * (h - AoV)

        If toexport Then
            ExcelWs.Cells(29, 4).Value = Acp
            ExcelWs.Cells(29, 7).Value = pcp
            ExcelWs.Cells(29, 9).Value = AoV
            ExcelWs.Cells(31, 4).Value = Ph
            ExcelWs.Cells(31, 8).Value = Aoh

        End If

        Dim Ed As Double
        Dim eqn13 As Double
        Dim eqn14 As Double
        Dim eqn15 As Double
        'Check Torsional Resistance
        Ed = Tu


        ' Reads the steel areas already stored on the section, so they must be nonzero before this
        ' runs or the torsion check is skipped.
        If (asection.BotSteelAreaMajor = 0 And asection.TopSteelAreaMajor = 0) Then
            asection.ErrorTorsion = -14
        Else

            Dim VRD1 As Double
            ' With fcu = 30 the factor (1 - fcu/250) is 0.88, so eqn14 below becomes 0.6*0.88 =
            ' 0.528; an fcu above 250 would make both eqn13 and eqn14 negative.
            eqn13 = 0.124 * b * h * (1 - fcu / 250) * fcu
            If toexport Then
                ExcelWs.Cells(36, 5).Value = eqn13
            End If

            eqn14 = 0.6 * (1 - fcu / 250)
            If toexport Then
                ExcelWs.Cells(39, 5).Value = eqn14
            End If
            VRD1 = 1.33 * eqn14 * fcu * AoV * Ph / 2.9
            If toexport Then
                ExcelWs.Cells(42, 5).Value = VRD1
            End If

            ''eq. 6.29
            eqn15 = (Ed / VRD1) + (Vu / eqn13)
            If toexport Then
                ExcelWs.Cells(45, 5).Value = eqn15
            End If
            ' This ratio test only sets the error code; the reinforcement below is computed and
            ' stored either way.
            If eqn15 < 1 Then
                asection.ErrorTorsion = -13
            Else
                asection.ErrorTorsion = 0
            End If

            ''eq 6.30
            Dim AswOnS As Double

            ' Stirrup area per metre, with Ph, fyv, 0.87 and 2.5 all in the denominator and
            ' perMetre scaling the result.
            AswOnS = (Ed / (2 * Ph * 0.87 * fyv * 2.5)) * perMetre
            asection.TorsionStirReinf = AswOnS
            If toexport Then
                ExcelWs.Cells(51, 5).Value = AswOnS
            End If

            Dim AslmaxOnu As Double

            ' The longitudinal area uses Aoh and fy with the same 0.87 and 2.5 constants, but here
            ' 2.5 is in the numerator and no perMetre scaling is applied.
            AslmaxOnu = Ed * Aoh * 2.5 / (2 * Ph * 0.87 * fy)

            asection.TorsionLongReinf = AslmaxOnu
            If toexport Then
                ExcelWs.Cells(56, 5).Value = AslmaxOnu
            End If
        End If

        If toexport Then

            ExcelWs.Protect(pass)
            ExcelWb.Save()
            ExcelApp.Workbooks.Close()
            ExcelApp.Application.Workbooks.Close()
            ExcelApp.Quit()
            If Mar.IsComObject(ExcelApp) Then Mar.ReleaseComObject(ExcelApp)

            ExcelWs = Nothing
            ExcelWb = Nothing
            ExcelApp = Nothing

            Dim p As Process
            ' Ends only the Excel processes whose ids were not in the list captured at the start
            ' of this call.
            For Each p In Process.GetProcessesByName("EXCEL")
                If Not excelsBefore.Any(Function(before) before.Id = p.Id) Then p.Kill()
            Next
        End If

    End Sub

#End Region

End Class
