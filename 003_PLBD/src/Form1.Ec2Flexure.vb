' Designs the flexural reinforcement of one beam section using Eurocode 2 style expressions and
' stores the required bottom and top steel areas on the section. It can also write intermediate
' values into a copy of an Excel template. SolveECFlexure runs one pass for an ordinary section
' and two for an envelope; the second pass uses the opposite moment with the covers and the steel
' face swapped. Each pass takes the singly or doubly reinforced route chosen by SinglyRFdBool and
' compares kbal with the limit kz. Every store into BotSteelAreaMajor or TopSteelAreaMajor goes
' through Max, so earlier results are never lowered.
Imports System.Math
Imports System.Data.Common
Imports System.IO
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads dimensions from abeam and material values, covers, moments and flags from asection.
    ''' Writes ErrorFlexure and the steel areas back to asection, and flips Istopp only for the
    ''' length of the loop.
    ''' </summary>
    Sub SolveECFlexure(ByVal abeam As designobjects.DesignBeam, ByVal asection As designobjects.designsection)
        ' The snapshot is taken before any Excel instance is created here; both cleanup loops
        ' compare running processes against these IDs.
        Dim excelsBefore As Process() = Process.GetProcessesByName("EXCEL")

        ' The number of passes is 2 for an envelope section and 1 otherwise. The same value
        ' decides whether Istopp is restored after the loop.
        Dim dSecType As Integer
        Select Case asection.IsEnvelope
            Case True
                dSecType = 2
            Case False
                dSecType = 1
        End Select

        ' Val returns 0 for text without a leading number. cgs2 is the cover that enters the
        ' compression-steel terms of the doubly reinforced route.
        Dim cgs1 As Double = Val(asection.CoverBot)
        Dim cgs2 As Double = Val(asection.CoverTop)
        Dim M As Double = Val(asection.Moment)

        Dim sectypei As Integer
        For sectypei = 1 To dSecType

            ' The second pass swaps the covers, designs for the negated Moment1 and flips Istopp,
            ' so its steel goes to the opposite face. Istopp is flipped back after the loop
            ' ends.
            If sectypei = 2 Then
                cgs1 = asection.CoverTop
                cgs2 = asection.CoverBot
                M = -asection.Moment1
                asection.Istopp = Not asection.Istopp
            End If

            ' Both routes repeat the same template handling and the same alphacc, kbal, stress_bl
            ' and kappbal steps, so a change to a shared formula must be made in both branches.
            If asection.SinglyRFdBool Then

                Dim EC2Design As Excel.Application = Nothing
                Dim EC2DesignWB As Excel.Workbook
                Dim EC2DesignWS As Excel.Worksheet

                ' Export Calculations initialization
                If toexport Then
                    ' The template must sit in the application directory, because FileCopy throws
                    ' if the source file is missing.
                    Dim strFileName As String
                    strFileName = My.Application.Info.DirectoryPath
                    strFileName = strFileName & "\EC Single Flexure Beam.xlsx"

                    Dim exportnameandfilepath As String = Exportpath
                    ' The file name is the prefix plus beam and section name, with 2 after it for
                    ' an envelope's second pass. Sections with the same names write to the same
                    ' file and the later one replaces the earlier.
                    exportnameandfilepath = exportnameandfilepath & "\" & "Single-Flexure-" & abeam.BeamName & asection.SectionName & If(sectypei = 2, "2", "") & ".xlsx"

                    ' The Scripting.FileSystemObject COM object is used here only to check whether
                    ' the export file already exists.
                    Dim fs As Object = CreateObject("Scripting.FileSystemObject")
                    Dim vbFlagExcelFileExists As Object = fs.fileexists(exportnameandfilepath)

                    ' An existing export is deleted before the copy, so each run starts from the
                    ' blank template rather than from an earlier run's values.
                    If vbFlagExcelFileExists = True Then 'delete old file, copy new file
                        Kill(exportnameandfilepath)
                        FileCopy(strFileName, exportnameandfilepath)
                    Else 'copy file
                        FileCopy(strFileName, exportnameandfilepath)
                    End If

                    ' Open excel, open the target workbook
                    EC2Design = New Excel.Application
                    EC2DesignWB = EC2Design.Workbooks.Open(exportnameandfilepath)
                    ' The template sheet is named sheet1 and is protected with pass. It must be
                    ' unprotected before any cell is written and is protected again before saving.
                    EC2DesignWS = EC2DesignWB.Worksheets("sheet1")
                    EC2DesignWS.Unprotect(pass)
                End If

                ' Variables
                'inputs
                Dim b As Double = Val(abeam.Breadth)
                ' A blank or non-numeric breadth or depth becomes 0 through Val. That makes kbal
                ' infinite, or NaN when M is also 0.
                Dim d As Double = Val(abeam.Depth)
                Dim fc As Double = Val(asection.fcu)
                Dim fy As Double = Val(asection.Fyield)
                Dim gamc As Double = EC2GamC
                Dim gams As Double = EC2GamS
                Dim Ecmax As Double = EC2Ecmax
                ' put inputs to excel sheet
                If toexport Then
                    ' These row and column numbers are fixed positions in the template, so moving
                    ' a cell in the workbook means changing them here.
                    EC2DesignWS.Cells(6, 8).Value = abeam.BeamName
                    EC2DesignWS.Cells(7, 8).Value = asection.SectionName
                    EC2DesignWS.Cells(19, 4).Value = M
                    EC2DesignWS.Cells(20, 4).Value = b
                    EC2DesignWS.Cells(21, 4).Value = asection.CoverBot + d
                    EC2DesignWS.Cells(22, 4).Value = asection.CoverBot
                    EC2DesignWS.Cells(23, 4).Value = d

                    EC2DesignWS.Cells(19, 9).Value = fy
                    EC2DesignWS.Cells(20, 9).Value = fc
                    EC2DesignWS.Cells(21, 9).Value = Ecmax
                    EC2DesignWS.Cells(22, 9).Value = gamc
                    EC2DesignWS.Cells(23, 9).Value = gams
                End If
                'size calculation
                Dim stress_bl As Double
                Dim alphacc As Double
                ' alphacc falls linearly above fc 50; for example, fc 60 gives 1 - 10/200 = 0.95.
                If fc <= 50 Then
                    alphacc = 1
                Else
                    alphacc = 1 - ((fc - 50) / 200)
                End If
                If toexport Then EC2DesignWS.Cells(29, 4).Value = alphacc
                ' kbal is the moment divided by b times d squared times alphacc times fc/gamc. It
                ' is compared with kz to decide whether the section needs more than tension steel.
                Dim kbal = M / (b * d ^ 2 * alphacc * (fc / gamc))
                If toexport Then EC2DesignWS.Cells(49, 5).Value = kbal
                ' stress_bl also falls linearly above 50; for example, fc 60 gives 0.8 - 10/400 =
                ' 0.775.
                If fc <= 50 Then
                    stress_bl = 0.8
                Else
                    stress_bl = 0.8 - ((fc - 50) / 400)
                End If
                If toexport Then EC2DesignWS.Cells(32, 4).Value = stress_bl
                Dim kappbal1 = 0.44
                ' kappbal2 and kappbal4 use the same expression, so the two strength ranges differ
                ' only in the 0.44 or 0.54 term. If Ecmax were 0.0035, the divisor would be 1.25 ×
                ' (0.6 + 0.4) = 1.25, giving kappbal = 0.56/1.25 = 0.448.
                Dim kappbal2 = 1.25 * (0.6 + (0.0014 / Ecmax))
                If toexport Then EC2DesignWS.Cells(39, 5).Value = kappbal2
                Dim kappbal3 = 0.54
                Dim kappbal4 = 1.25 * (0.6 + (0.0014 / Ecmax))
                Dim kappbal As Double
                If fc <= 50 Then
                    kappbal = (1 - kappbal1) / kappbal2
                Else
                    kappbal = (1 - kappbal3) / kappbal4
                End If
                If toexport Then EC2DesignWS.Cells(42, 4).Value = kappbal
                ' kz is the kbal limit at depth ratio kappbal. With stress_bl 0.8 and kappbal
                ' 0.448 it is 0.3584 × (1 - 0.1792) ≈ 0.294.
                Dim kz = stress_bl * kappbal * (1 - (stress_bl / 2) * kappbal)
                If toexport Then EC2DesignWS.Cells(53, 5).Value = kz

                'main rft calculation
                If kbal > kz Then
                    ' Above the limit this route stores no steel and only flags the section. This
                    ' route sets no other ErrorFlexure value.
                    asection.ErrorFlexure = -2 'Not acceptable

                Else
                    ' Lever arm and main reinforcement for mid-span [G17.9-21]
                    Dim kapp = 1 - (1 - (2 * kbal)) ^ (1 / 2)
                    ' kapp solves the quadratic in kbal; for example, kbal 0.18 gives 1 - √0.64 =
                    ' 0.2.
                    If toexport Then EC2DesignWS.Cells(56, 5).Value = kapp

                    ' Despite its name, zbal here is a tension steel area: kapp times the concrete
                    ' force alphacc·fc/gamc·b·d, divided by the design steel stress fy/gams.
                    Dim zbal = kapp * ((alphacc * (fc / gamc)) * b * d) / (fy / gams)

                    If toexport Then EC2DesignWS.Cells(62, 4).Value = zbal

                    Dim Asmax = 0.04 * b * d
                    If toexport Then EC2DesignWS.Cells(68, 6).Value = Asmax

                    ' The stored area is the larger of zbal and this 0.0013·b·d floor, then the
                    ' larger of that and the value already on the section.
                    Dim Aconc As Double = 0.0013 * d * b
                    If toexport Then EC2DesignWS.Cells(62, 9).Value = Aconc
                    ' When Istopp is true the tension steel goes to the bottom face; when it is
                    ' false it goes to the top face.
                    If asection.Istopp Then
                        If zbal > Aconc Then
                            asection.BotSteelAreaMajor = Max(zbal, asection.BotSteelAreaMajor)
                        Else
                            asection.BotSteelAreaMajor = Max(Aconc, asection.BotSteelAreaMajor)
                        End If
                    Else
                        If zbal > Aconc Then
                            asection.TopSteelAreaMajor = Max(zbal, asection.TopSteelAreaMajor)
                        Else
                            asection.TopSteelAreaMajor = Max(Aconc, asection.TopSteelAreaMajor)
                        End If
                    End If
                End If

                ' Export Single Flexure Calculation
                If toexport Then

                    ' Protecting before saving keeps the saved file locked.
                    EC2DesignWS.Protect(pass)

                    EC2DesignWB.Save()
                    EC2DesignWB.Save()
                    EC2Design.Workbooks.Close()
                    EC2Design.Application.Workbooks.Close()
                    EC2Design.Quit()
                    ' Quit, release and null the COM references so the instance can end. The
                    ' process loop below ends any new instance that is still running.
                    If Marshal.IsComObject(EC2Design) Then Marshal.ReleaseComObject(EC2Design)
                    EC2DesignWS = Nothing
                    EC2DesignWB = Nothing
                    EC2Design = Nothing

                    Dim p As System.Diagnostics.Process
                    ' This ends only EXCEL processes started after this method began.
                    For Each p In System.Diagnostics.Process.GetProcessesByName("EXCEL")
                        If Not excelsBefore.Any(Function(before) before.Id = p.Id) Then p.Kill()
                    Next
                End If

            Else
                Dim EC2Design As Excel.Application = Nothing
                Dim EC2DesignWB As Excel.Workbook
                Dim EC2DesignWS As Excel.Worksheet

                ' Export Calculations initialization
                If toexport Then
                    ' The double route uses its own template and the Double-Flexure- prefix, with
                    ' the same naming and replacement rules as the single route.
                    Dim strFileName As String = My.Application.Info.DirectoryPath
                    strFileName = strFileName & "\EC Double Flexure Beam.xlsx"

                    Dim exportnameandfilepath As String = Exportpath
                    exportnameandfilepath = exportnameandfilepath & "\" & "Double-Flexure-" & abeam.BeamName & asection.SectionName & If(sectypei = 2, "2", "") & ".xlsx"

                    Dim fs As Object = CreateObject("Scripting.FileSystemObject")
                    Dim vbFlagExcelFileExists As Object = fs.fileexists(exportnameandfilepath)

                    If vbFlagExcelFileExists = True Then 'delete old file, copy new file
                        Kill(exportnameandfilepath)
                        FileCopy(strFileName, exportnameandfilepath)
                    Else 'copy file
                        FileCopy(strFileName, exportnameandfilepath)
                    End If

                    ' Open excel, open the target workbook
                    EC2Design = New Excel.Application
                    EC2DesignWB = EC2Design.Workbooks.Open(exportnameandfilepath)
                    EC2DesignWS = EC2DesignWB.Worksheets("sheet1")
                    EC2DesignWS.Unprotect(pass)
                End If

                ' Variables
                'inputs
                Dim b As Double = Val(abeam.Breadth)
                Dim d As Double = Val(abeam.Depth)
                Dim fc As Double = Val(asection.fcu)
                Dim fy As Double = Val(asection.Fyield)
                Dim gamc As Double = EC2GamC
                Dim gams As Double = EC2GamS
                Dim Ecmax As Double = EC2Ecmax
                ' Es is used only in this route, for the compression-steel stress.
                Dim Es As Double = asection.Esteel
                ' put inputs to excel sheet
                If toexport Then
                    EC2DesignWS.Cells(6, 8).Value = abeam.BeamName
                    EC2DesignWS.Cells(7, 8).Value = asection.SectionName
                    EC2DesignWS.Cells(19, 4).Value = M
                    EC2DesignWS.Cells(20, 4).Value = b
                    EC2DesignWS.Cells(21, 4).Value = asection.CoverBot + d
                    EC2DesignWS.Cells(22, 4).Value = asection.CoverBot
                    EC2DesignWS.Cells(23, 4).Value = d
                    ' The double template has one more input row than the single template, so Es,
                    ' Ecmax, gamc and gams sit one row lower than in the single sheet.
                    EC2DesignWS.Cells(24, 4).Value = cgs2

                    EC2DesignWS.Cells(19, 9).Value = fy
                    EC2DesignWS.Cells(20, 9).Value = fc
                    EC2DesignWS.Cells(21, 9).Value = Es
                    EC2DesignWS.Cells(22, 9).Value = Ecmax
                    EC2DesignWS.Cells(23, 9).Value = gamc
                    EC2DesignWS.Cells(24, 9).Value = gams
                End If
                'size calculation
                Dim stress_bl As Double
                Dim alphacc As Double
                If fc <= 50 Then
                    alphacc = 1
                Else
                    alphacc = 1 - ((fc - 50) / 200)
                End If
                If toexport Then EC2DesignWS.Cells(29, 4).Value = alphacc
                Dim kbal = M / (b * d ^ 2 * alphacc * (fc / gamc))
                If toexport Then EC2DesignWS.Cells(49, 5).Value = kbal

                If fc <= 50 Then
                    stress_bl = 0.8
                Else
                    stress_bl = 0.8 - ((fc - 50) / 400)
                End If
                If toexport Then EC2DesignWS.Cells(32, 4).Value = stress_bl
                Dim kappbal1 = 0.44
                Dim kappbal2 = 1.25 * (0.6 + (0.0014 / Ecmax))
                If toexport Then EC2DesignWS.Cells(39, 5).Value = kappbal2
                Dim kappbal3 = 0.54
                Dim kappbal4 = 1.25 * (0.6 + (0.0014 / Ecmax))
                Dim kappbal As Double
                If fc <= 50 Then
                    kappbal = (1 - kappbal1) / kappbal2
                Else
                    kappbal = (1 - kappbal3) / kappbal4
                End If
                If toexport Then EC2DesignWS.Cells(42, 4).Value = kappbal
                ' In this route zbal is a depth, kappbal·d, and is used only in the
                ' compression-steel expression below.
                Dim zbal = kappbal * d
                Dim kz = stress_bl * kappbal * (1 - (stress_bl / 2) * kappbal)
                If toexport Then EC2DesignWS.Cells(53, 5).Value = kz

                'main rft calculation
                If kbal > kz Then

                    ' Above the limit the section is designed at kz. kapp2 is the concrete part
                    ' from kz, and kapp_using carries the excess over the arm between the steel
                    ' layers. For example, kbal 0.2, kz 0.15 and cgs2/d 0.1 give 0.05/0.9 ≈ 0.056.
                    Dim kapp2 As Double = 1 - (1 - (2 * kz)) ^ (1 / 2)
                    Dim kapp_using As Double = (kbal - kz) / (1 - (cgs2 / d))
                    Dim zbal_using As Double = kapp2 + kapp_using

                    ' epssc is Es·Ecmax scaled by 1 - cgs2/zbal. The next step caps it at fy/gams.
                    Dim epssc As Double = Es * Ecmax * (1 - (cgs2 / zbal))
                    Dim fssc_easy As Double
                    If epssc > fy / gams Then
                        fssc_easy = fy / gams
                    Else
                        fssc_easy = epssc
                    End If
                    If toexport Then
                        EC2DesignWS.Cells(56, 9).Value = kapp2
                        EC2DesignWS.Cells(56, 5).Value = kapp_using
                        EC2DesignWS.Cells(60, 5).Value = zbal_using

                        EC2DesignWS.Cells(64, 5).Value = fssc_easy
                    End If

                    ' A2bal divides the excess force by the compression-steel stress less
                    ' alphacc·fc/gamc. A1bal divides the combined kapp2 + kapp_using force by
                    ' fy/gams.
                    Dim A2bal = (kapp_using * (alphacc * (fc / gamc)) * b * d) / (fssc_easy - ((alphacc * fc) / gamc))
                    Dim A1bal = zbal_using * (alphacc * (fc / gamc)) * b * d / (fy / gams)

                    ' In this branch an accepted section stores A1bal and A2bal on the faces
                    ' chosen by Istopp.
                    If asection.IsForcedDouble Then
                        ' In this branch a forced-double section is rejected with -4 and no steel
                        ' is stored.
                        asection.ErrorFlexure = -4 'Not acceptable

                    Else
                        asection.ErrorFlexure = 0 'Acceptable
                        If toexport Then
                            EC2DesignWS.Cells(75, 10).Value = A2bal
                            EC2DesignWS.Cells(68, 10).Value = A1bal
                        End If
                        If asection.Istopp Then
                            asection.BotSteelAreaMajor = Max(A1bal, asection.BotSteelAreaMajor)
                            asection.TopSteelAreaMajor = Max(A2bal, asection.TopSteelAreaMajor)
                        Else
                            asection.BotSteelAreaMajor = Max(A2bal, asection.BotSteelAreaMajor)
                            asection.TopSteelAreaMajor = Max(A1bal, asection.TopSteelAreaMajor)
                        End If
                    End If

                Else
                    ' Area of steel for singly reinforced-section
                    Dim kapp = 1 - (1 - (2 * kbal)) ^ (1 / 2)
                    ' Below the limit this route still computes the singly reinforced area;
                    ' asection.Alpha scales it to give the second face's area, zbal_using.
                    Dim zbal_single = kapp * ((alphacc * (fc / gamc)) * b * d) / (fy / gams)

                    Dim zbal_using = zbal_single * asection.Alpha
                    ' Only a section forced to double reinforcement gets steel here. Otherwise
                    ' ErrorFlexure becomes -5, and zeroing zbal_single skips the storing block
                    ' below.
                    If asection.IsForcedDouble Then
                        asection.ErrorFlexure = 0
                        If toexport Then
                            EC2DesignWS.Cells(75, 10).Value = zbal_using
                            EC2DesignWS.Cells(68, 10).Value = zbal_single
                        End If
                    Else
                        asection.ErrorFlexure = -5
                        zbal_single = 0
                    End If

                    ' Zero is the marker set just above for the rejected case.
                    If zbal_single = 0 Then
                        zbal_single = 0
                    Else
                        ' Lever arm and main reinforcement for mid-span [G17.9-21]
                        zbal_single = kapp * ((alphacc * (fc / gamc)) * b * d) / (fy / gams)
                        ' The tension area is floored at 0.0013·b·d; the Alpha-scaled area
                        ' zbal_using gets no floor.
                        Dim Aconc As Double = 0.0013 * d * b
                        If zbal_single > Aconc Then
                            zbal_single = zbal_single
                        Else
                            zbal_single = Aconc
                        End If

                        ' When Istopp is true the tension area goes to the bottom face and the
                        ' Alpha-scaled area to the top; when it is false the faces are reversed.
                        If asection.Istopp Then
                            asection.BotSteelAreaMajor = Max(zbal_single, asection.BotSteelAreaMajor)
                            asection.TopSteelAreaMajor = Max(zbal_using, asection.TopSteelAreaMajor)
                        Else
                            asection.BotSteelAreaMajor = Max(zbal_using, asection.BotSteelAreaMajor)
                            asection.TopSteelAreaMajor = Max(zbal_single, asection.TopSteelAreaMajor)
                        End If
                    End If

                End If

                ' Asmax is written to the sheet only; no steel value is compared with it in this
                ' method.
                Dim Asmax = 0.04 * b * d
                If toexport Then EC2DesignWS.Cells(75, 5).Value = Asmax

                ' Export Double Flexure Calculation
                If toexport Then

                    ' This is the same close-down sequence as the single route, saved once.
                    EC2DesignWS.Protect(pass)

                    EC2DesignWB.Save()
                    EC2Design.Workbooks.Close()
                    EC2Design.Application.Workbooks.Close()
                    EC2Design.Quit()
                    If Marshal.IsComObject(EC2Design) Then Marshal.ReleaseComObject(EC2Design)
                    EC2DesignWS = Nothing
                    EC2DesignWB = Nothing
                    EC2Design = Nothing

                    Dim p As System.Diagnostics.Process
                    For Each p In System.Diagnostics.Process.GetProcessesByName("EXCEL")
                        If Not excelsBefore.Any(Function(before) before.Id = p.Id) Then p.Kill()
                    Next
                End If

            End If

        Next

        ' Put back the face flag that the second pass flipped.
        If dSecType = 2 Then asection.Istopp = Not asection.Istopp

    End Sub

End Class
