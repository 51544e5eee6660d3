' Sizes the flexural steel of one beam section in inch-pound units and stores the required areas
' back on the section in square millimetres. Lengths are converted from millimetres and strengths
' from megapascals before any design step. SolveACIFlexure makes one pass, or two for an envelope
' section; the second pass swaps the covers, negates Moment1 and flips Istopp. Each pass follows
' the singly or doubly reinforced path chosen by SinglyRFdBool, and either path can also fill a
' copy of a workbook template with its intermediate values. Steel areas are merged with Math.Max,
' so neither envelope pass lowers the other's result.
Option Strict Off
Imports System.IO
Imports System.Math
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub SolveACIFlexure(ByVal abeam As PLBD.designobjects.DesignBeam, ByVal asection As PLBD.designobjects.designsection)
        Dim loads As Integer
        ' A plain section gets one pass and an envelope section gets two; the loop below runs once
        ' per pass.
        Select Case asection.IsEnvelope
            Case False : loads = 1
            Case True : loads = 2
        End Select
        Dim as_dback As Double
        Dim as_dfront As Double
        Dim Mu As Double
        as_dback = Val(asection.CoverBot) / 25.4
        as_dfront = Val(asection.CoverTop) / 25.4
        ' The first pass uses Moment scaled by this fixed factor, and the second pass replaces it
        ' with the negated Moment1 scaled the same way.
        Mu = Val(asection.Moment) * 0.00885074579349056
        For index As Integer = 1 To loads
            If index = 2 Then
                ' Swapping the covers here lets the second pass treat the top face as the tension
                ' side.
                as_dback = asection.CoverTop / 25.4
                as_dfront = asection.CoverBot / 25.4
                Mu = -(asection.Moment1) * 0.00885074579349056
                ' Istopp is flipped on the section itself and restored after the last pass.
                asection.Istopp = Not asection.Istopp
            End If


            If asection.SinglyRFdBool Then
                Dim app As Excel.ApplicationClass
                ' This snapshot of running EXCEL processes is taken before any Excel instance is
                ' created here, so the cleanup loop can tell the new instance from ones the user
                ' already had.
                Dim excelsBefore As Process() = Process.GetProcessesByName("EXCEL")
                Dim excel_file As String
                Dim wb As Excel.Workbook
                Dim ws As Excel.Worksheet
                ' app, wb and ws are only assigned inside this block, so every later use of them
                ' has to stay behind a toexport check.
                If toexport Then
                    excel_file = My.Application.Info.DirectoryPath
                    excel_file = excel_file & "\ACI Single Flexure Beam.xlsx"
                    Dim strFileName As String = Exportpath
                    ' The suffix "2" on the second envelope pass gives it its own file instead of
                    ' overwriting the first pass's workbook.
                    strFileName = strFileName & "\Single-Flexure-" & abeam.BeamName & asection.SectionName & If(index = 2, "2", "") & ".xlsx"
                    With CreateObject("Scripting.FileSystemObject")
                        ' File.Copy without the overwrite flag throws if the target exists, so an
                        ' earlier export is deleted before the template is copied again.
                        If .fileexists(strFileName) = True Then
                            Kill(strFileName)
                            File.Copy(excel_file, strFileName)
                        Else
                            File.Copy(excel_file, strFileName)
                        End If
                    End With

                    app = New Excel.ApplicationClass
                    wb = app.Workbooks.Open(strFileName)
                    ws = wb.Worksheets("sheet1")
                    ' The sheet is unprotected with pass before the cell writes and protected
                    ' again just before the save.
                    ws.Unprotect(pass)
                End If
                Dim Bw As Double
                Dim D As Double
                Dim fcu As Double
                Dim fy As Double
                Dim EC As Double
                Dim ES As Double
                Dim Phi As Double
                Dim Mud As Double
                Dim Da, a, beta1, Ac, TotalAs, At, As1min, Atot As Double
                'get all unit in correct sysem
                Bw = Val(abeam.Breadth) / 25.4
                D = Val(abeam.Depth) / 25.4
                fcu = Val(asection.fcu) / 0.00689476
                fy = Val(asection.Fyield) / 0.00689476
                EC = Val(ACIEcmax)
                ES = Val(ACIEsmin)
                Phi = Val(ACIPhi)
                ' Mud is the moment already multiplied by Phi, and the Da and steel formulas below
                ' divide by Phi again.
                Mud = Mu * Phi
                If toexport Then
                    ws.Cells(6, 8).Value = abeam.BeamName
                    ws.Cells(7, 8).Value = asection.SectionName
                    ws.Cells(19, 4).Value = Mud
                    ws.Cells(20, 4).Value = Bw
                    ws.Cells(21, 4).Value = D + as_dback
                    ws.Cells(22, 4).Value = as_dback
                    ws.Cells(23, 4).Value = D
                    ws.Cells(19, 9).Value = fy
                    ws.Cells(20, 9).Value = fcu
                    ws.Cells(21, 9).Value = EC
                    ws.Cells(22, 9).Value = ES
                    ws.Cells(23, 9).Value = Phi
                End If
                ' Stress-block depth from solving Mud = 0.85*fcu*Bw*Da*(D - Da/2)*Phi for Da. A
                ' negative root term gives NaN, which is treated as over reinforced below.
                Da = D - ((D ^ 2) - 2 * Mud / (0.85 * fcu * Phi * Bw)) ^ 0.5
                If toexport Then
                    ws.Cells(28, 5).Value = Da
                End If

                ' Neutral-axis depth by similar triangles, where concrete strain EC and steel
                ' strain ES occur together; for example EC 0.003 and ES 0.005 with D 20 give a =
                ' 0.375 * 20 = 7.5.
                a = EC / (EC + ES) * D

                If toexport Then
                    ws.Cells(32, 4).Value = a
                End If

                ' beta1 falls 0.05 for every 1000 above 4000 and is clamped to 0.65 through 0.85;
                ' fcu 5000 gives 0.80, fcu 3000 gives 0.90 clamped to 0.85, and fcu 9000 gives
                ' 0.60 raised to 0.65.
                beta1 = 0.85 - 0.05 * ((fcu - 4000) / 1000)

                If beta1 < 0.65 Then
                    beta1 = 0.65
                Else
                    beta1 = beta1
                End If

                If beta1 > 0.85 Then
                    beta1 = 0.85
                Else
                    beta1 = beta1
                End If

                If toexport Then
                    ws.Cells(33, 11).Value = beta1
                End If

                ' Ac is the largest stress-block depth allowed for a singly reinforced section.
                Ac = beta1 * a

                If toexport Then
                    ws.Cells(35, 4).Value = Ac
                End If

                ' On the over reinforced result, no steel area is written, so the section's stored
                ' areas keep whatever they held before this pass.
                If Double.IsNaN(Da) OrElse Da > Ac Then
                    asection.ErrorFlexure = -2 'over reinforced
                Else
                    ' Tension steel from the moment about the stress-block centroid; for example
                    ' Mud 1,000,000, Phi 0.9, fy 60000, Bw 12, fcu 4000 and D 20 give Da about
                    ' 1.41 and TotalAs = 1,000,000 / (54000 * 19.29), about 0.96.
                    TotalAs = Mud / (Phi * fy * (D - (Da / 2)))

                    If toexport Then
                        ws.Cells(38, 5).Value = TotalAs
                        ws.Cells(39, 5).Value = TotalAs * (25.4 ^ 2)
                    End If

                    ' The larger of this and As1min is the minimum steel. For example, fy 60000,
                    ' Bw 12 and D 20 give 0.8 here against about 0.76 for As1min at fcu 4000.
                    At = 200 / fy * Bw * D

                    If toexport Then
                        ws.Cells(48, 5).Value = At
                    End If

                    As1min = 3 * fcu ^ 0.5 / fy * Bw * D

                    If toexport Then
                        ws.Cells(51, 5).Value = As1min
                    End If

                    Atot = 0.004 * Bw * D

                    If toexport Then
                        ws.Cells(44, 5).Value = Atot
                    End If

                    ' Istopp decides which face receives the result, so the swapped second
                    ' envelope pass writes to the opposite face.
                    If Not asection.Istopp Then
                        Dim asstemp As Double

                        If At > As1min Then
                            asstemp = At
                        Else
                            asstemp = As1min
                        End If

                        ' The result is the larger of the computed steel and the minimum; in the
                        ' worked numbers above, 0.96 beats 0.8 and is kept.
                        If TotalAs > asstemp Then
                            TotalAs = TotalAs
                        Else
                            TotalAs = asstemp
                        End If
                        ' Multiplying by 25.4 squared (645.16) returns the area in square
                        ' millimetres before the merge with the stored value.
                        asection.BotSteelAreaMajor = Math.Max(Val(TotalAs) * (25.4 ^ 2), asection.BotSteelAreaMajor)
                    Else
                        Dim asstemp As Double

                        If At > As1min Then
                            asstemp = At
                        Else
                            asstemp = As1min
                        End If

                        If TotalAs > asstemp Then
                            TotalAs = TotalAs
                        Else
                            TotalAs = asstemp
                        End If
                        asection.TopSteelAreaMajor = Math.Max(Val(TotalAs) * (25.4 ^ 2), asection.TopSteelAreaMajor)
                    End If
                End If


                If toexport Then
                    ' The sheet is protected before the save so the saved file keeps its
                    ' protection, and the workbooks are closed before Quit.
                    ws.Protect(pass)
                    wb.Save()
                    app.Workbooks.Close()
                    app.Application.Workbooks.Close()
                    app.Quit()
                    If Marshal.IsComObject(app) Then Marshal.ReleaseComObject(app)
                    ws = Nothing
                    wb = Nothing
                    app = Nothing
                    For Each proc As Process In
                                    Process.GetProcessesByName("EXCEL")
                        ' Only processes that were not in the earlier snapshot are killed.
                        If Not excelsBefore.Any(Function(before) before.Id = proc.Id) Then proc.Kill()
                    Next
                End If
            Else
                Dim app As Excel.ApplicationClass
                Dim excelsBefore As Process() = Process.GetProcessesByName("EXCEL")
                Dim excel_file As String
                Dim wb As Excel.Workbook
                Dim ws As Excel.Worksheet
                If toexport Then
                    excel_file = My.Application.Info.DirectoryPath
                    excel_file = excel_file & "\ACI Double Flexure Beam.xlsx"
                    Dim strFileName As String = Exportpath
                    strFileName = strFileName & "\Double-Flexure-" & abeam.BeamName & asection.SectionName & If(index = 2, "2", "") & ".xlsx"
                    With CreateObject("Scripting.FileSystemObject")
                        If .fileexists(strFileName) = True Then
                            Kill(strFileName)
                            File.Copy(excel_file, strFileName)
                        Else
                            File.Copy(excel_file, strFileName)
                        End If
                    End With

                    app = New Excel.ApplicationClass
                    wb = app.Workbooks.Open(strFileName)
                    ws = wb.Worksheets("sheet1")
                    ws.Unprotect(pass)
                End If
                Dim Bw As Double
                Dim D As Double
                Dim fcu As Double
                Dim fy As Double
                Dim EC As Double
                Dim ES As Double
                Dim Phi As Double
                Dim ESteel As Double
                Dim Mud As Double
                Dim Da, a, beta1, Ac, AsBot, At, As1min, Atot, AsTop, Asst As Double
                ' Starting at zero means that when no compression steel is found, the Math.Max
                ' merges below leave the stored area of the compression face unchanged.
                Asst = 0
                'get all unit in correct sysem
                Bw = Val(abeam.Breadth) / 25.4
                D = Val(abeam.Depth) / 25.4
                fcu = Val(asection.fcu) / 0.00689476
                fy = Val(asection.Fyield) / 0.00689476
                EC = Val(ACIEcmax)
                ES = Val(ACIEsmin)
                Phi = Val(ACIPhi)
                ' The steel modulus is converted like the strengths, because it is multiplied by a
                ' strain to give a stress in the same units as fy.
                ESteel = Val(asection.Esteel) / 0.00689476
                Mud = Mu * Phi
                If toexport Then
                    ws.Cells(6, 8).Value = abeam.BeamName
                    ws.Cells(7, 8).Value = asection.SectionName
                    ws.Cells(18, 4).Value = Mud
                    ws.Cells(19, 4).Value = Bw
                    ws.Cells(20, 4).Value = as_dback + D
                    ws.Cells(21, 4).Value = as_dback
                    ws.Cells(22, 4).Value = D
                    ws.Cells(23, 4).Value = as_dfront
                    ws.Cells(18, 9).Value = fy
                    ws.Cells(19, 9).Value = fcu
                    ws.Cells(20, 9).Value = ESteel
                    ws.Cells(21, 9).Value = EC
                    ws.Cells(22, 9).Value = ES
                    ws.Cells(23, 9).Value = Phi
                End If

                ' Same stress-block depth solution as the singly reinforced branch, compared below
                ' against the same Ac limit.
                Da = D - ((D ^ 2) - 2 * Mud / (0.85 * fcu * Phi * Bw)) ^ 0.5

                If toexport Then
                    ws.Cells(29, 5).Value = Da
                End If

                a = EC / (EC + ES) * D

                If toexport Then
                    ws.Cells(32, 6).Value = a
                End If

                beta1 = 0.85 - 0.05 * ((fcu - 4000) / 1000)

                If beta1 < 0.65 Then
                    beta1 = 0.65
                Else
                    beta1 = beta1
                End If

                If beta1 > 0.85 Then
                    beta1 = 0.85
                Else
                    beta1 = beta1
                End If

                If toexport Then
                    ws.Cells(32, 12).Value = beta1
                End If

                Ac = beta1 * a

                If toexport Then
                    ws.Cells(36, 4).Value = Ac
                End If

                ' When the required block is deeper than Ac, the concrete is capped at Ac and the
                ' remaining moment is carried by a steel couple.
                If Da > Ac Then

                    Dim fses, TCOMP, CCOMP, RCOMP, ASTENSION As Double

                    ' Compression steel stress from its strain at depth as_dfront below the
                    ' neutral axis a, capped at fy; for example ESteel 29,000,000, EC 0.003, a 7.5
                    ' and as_dfront 2.5 give 87000 * 5 / 7.5 = 58000, which stays below 60000.
                    fses = ESteel * EC * ((a - as_dfront) / a)

                    If fses > fy Then
                        fses = fy
                    Else
                        fses = fses
                    End If
                    'A2COMPRESSION
                    RCOMP = 0.85 * fcu * Bw * Ac
                    ' CCOMP is the moment the capped concrete block resists, and TCOMP is the
                    ' remainder left for the steel couple over the lever D - as_dfront.
                    CCOMP = RCOMP * (D - (Ac / 2)) * Phi
                    TCOMP = Mud - CCOMP
                    ' Subtracting 0.85 * fcu from fses removes the concrete stress that the
                    ' compression bars displace.
                    Asst = TCOMP / ((fses - 0.85 * fcu) * (D - as_dfront) * Phi)
                    ' AsTop is the tension steel that balances the concrete block, and ASTENSION
                    ' the extra tension steel for the couple; their sum is the tension face's
                    ' area.
                    AsTop = CCOMP / (fy * (D - (Ac / 2)) * Phi)
                    ASTENSION = TCOMP / (fy * (D - as_dfront) * Phi)
                    AsBot = AsTop + ASTENSION
                    If asection.IsForcedDouble Then
                        asection.ErrorFlexure = -4 ' over reinforced
                    Else
                        AsBot = AsBot
                        ' Asst is converted to square millimetres here, while AsBot is converted
                        ' only after the limits further down.
                        Asst = Asst * (25.4 ^ 2)
                        asection.ErrorFlexure = 0
                        If toexport Then
                            ws.Cells(41, 5).Value = RCOMP
                            ws.Cells(41, 9).Value = CCOMP
                            ws.Cells(45, 4).Value = TCOMP
                            ws.Cells(45, 9).Value = fses
                            ws.Cells(48, 9).Value = Asst
                            ws.Cells(51, 6).Value = AsTop
                            ws.Cells(51, 11).Value = ASTENSION
                            ws.Cells(55, 7).Value = AsTop + ASTENSION
                        End If
                    End If
                    'A2COMPRESSION
                Else
                    ' If the block fits within Ac, the tension steel comes from the same
                    ' single-steel formula as the singly reinforced branch.
                    AsBot = Mud / (Phi * fy * (D - (Da / 2)))
                    If toexport Then
                        ws.Cells(51, 6).Value = AsBot
                        ws.Cells(55, 7).Value = AsBot
                        ws.Cells(51, 11).value = "NA"
                    End If

                    If asection.IsForcedDouble Then
                        ' A forced double section gets compression steel equal to Alpha times the
                        ' tension steel, already in square millimetres.
                        Asst = AsBot * Val(asection.Alpha) * (25.4 ^ 2)
                        AsBot = AsBot
                        asection.ErrorFlexure = 0
                    Else
                        asection.ErrorFlexure = -5 'Under reinforced
                    End If
                End If

                ' The minimum is the larger of At and As1min, and Atot (4% of Bw * D) is the cap;
                ' for example Bw 12 and D 20 give a cap of 9.6.
                At = 200 / fy * Bw * D

                If toexport Then
                    ws.Cells(62, 5).Value = At
                End If

                As1min = 3 * fcu ^ 0.5 / fy * Bw * D

                If toexport Then
                    ws.Cells(62, 9).Value = As1min
                End If

                Atot = 0.04 * Bw * D

                If toexport Then
                    ws.Cells(58, 5).Value = Atot
                End If

                Dim asstemp As Double

                If At > As1min Then
                    asstemp = At
                Else
                    asstemp = As1min
                End If

                If AsBot > asstemp Then
                    AsBot = AsBot
                Else
                    AsBot = asstemp
                End If

                ' The cap is applied after the minimum, so when the minimum exceeds Atot the cap
                ' wins.
                If AsBot > Atot Then
                    AsBot = Atot
                Else
                    AsBot = AsBot
                End If
                AsBot = AsBot * (25.4 ^ 2)

                ' With Istopp set, the tension steel goes to the top face and the compression
                ' steel to the bottom.
                If Not asection.Istopp Then
                    asection.BotSteelAreaMajor = Math.Max(AsBot, asection.BotSteelAreaMajor)
                    asection.TopSteelAreaMajor = Math.Max(Asst, asection.TopSteelAreaMajor)
                Else

                    asection.BotSteelAreaMajor = Math.Max(Asst, asection.BotSteelAreaMajor)
                    asection.TopSteelAreaMajor = Math.Max(AsBot, asection.TopSteelAreaMajor)
                End If

                If toexport Then
                    ws.Protect(pass)
                    wb.Save()
                    app.Workbooks.Close()
                    app.Application.Workbooks.Close()
                    app.Quit()
                    If Marshal.IsComObject(app) Then Marshal.ReleaseComObject(app)
                    ws = Nothing
                    wb = Nothing
                    app = Nothing
                    ' This ends only EXCEL processes started after this section began, not the
                    ' workbooks the user already had open.
                    For Each proc As Process In Process.GetProcessesByName("EXCEL")
                        If Not excelsBefore.Any(Function(before) before.Id = proc.Id) Then proc.Kill()
                    Next
                End If
            End If
        Next
        ' A second flip after an envelope's two passes returns Istopp to the value it had on
        ' entry.
        If loads = 2 Then
            asection.Istopp = Not asection.Istopp
        End If
    End Sub

End Class
