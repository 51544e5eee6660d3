Imports Microsoft.Office.Interop


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Shear Solver"
    ''' <summary>
    ''' Works out the EC2 shear stirrups for one section and stores them in ShearReinf, or sets
    ''' ErrorShear to -6 when the shear passes the steepest strut's capacity. It also fills the
    ''' shear sheet when toexport is set.
    ''' </summary>
    Public Sub SolveECShear(ByVal abeam As designobjects.DesignBeam, ByVal asection As designobjects.designsection)
        Dim excelsBefore As Process() = Process.GetProcessesByName("EXCEL")

        '*******************************************************************************
        'housekeeping
        Dim xlapp As Excel.Application
        Dim thisworkbook As Excel.Workbook
        Dim thissheet As Excel.Worksheet

        If toexport = True Then 'Export to EXCEL then set up comms
            Dim tempfile As String
            tempfile = My.Application.Info.DirectoryPath
            tempfile = tempfile & "\EC Beam Shear.xlsx"

            Dim outputfile As String
            outputfile = Exportpath
            ' The file name is built from the beam and section names, so those names must be valid
            ' in a Windows path.
            outputfile = outputfile & "\" & abeam.BeamName & "-" & asection.SectionName & "-Shear.xlsx"

            Dim fs As Object
            fs = CreateObject("Scripting.FileSystemObject")
            If fs.fileexists(outputfile) = True Then
                Kill(outputfile)
                FileCopy(tempfile, outputfile)
            Else
                FileCopy(tempfile, outputfile)
            End If
            xlapp = New Excel.ApplicationClass
            thisworkbook = xlapp.Workbooks.Open(outputfile)
            ' The template must contain a sheet named "sheet1".
            thissheet = thisworkbook.Worksheets("sheet1")
            ' Cells can only be written while the sheet is unprotected. The same pass protects it
            ' again before saving, so it must match the template's password.
            thissheet.Unprotect(pass)
        End If
        'Set up variables
        Dim b, d, cover, Vst, fcu, fyw, kCH, gams, gamm As Double
        ' Val reads the leading number and gives 0 for blank or non-numeric text. A zero d or fyw
        ' makes the divisions below give Infinity or NaN rather than throw.
        b = Val(abeam.Breadth)
        d = Val(abeam.Depth)
        cover = Val(asection.CoverBot)
        Vst = Val(asection.Shear)
        fcu = Val(asection.fcu)
        fyw = Val(asection.Fyieldstirrups)
        kCH = 1000

        gamm = EC2GamC
        gams = EC2GamS


        Dim defaultweb As Double
        Dim webdistconc As Double
        Dim thisStRacking As Double
        webdistconc = d + cover 'assumes stirrups take whole section

        If toexport = True Then 'Export to EXCEL
            thissheet.Cells(6, 8).Value = abeam.BeamName
            thissheet.Cells(7, 8).Value = asection.SectionName

            thissheet.Cells(17, 4).Value = Vst
            thissheet.Cells(18, 4).Value = b
            thissheet.Cells(19, 4).Value = cover
            thissheet.Cells(20, 4).Value = d

            thissheet.Cells(17, 9).Value = fyw
            thissheet.Cells(18, 9).Value = fcu
            thissheet.Cells(19, 9).Value = gamm
            thissheet.Cells(20, 9).Value = gams
        End If

        ' Capacity at the shallowest strut. For example, b=300, d=500, fcu=30 gives
        ' 0.124*300*500*0.88*30 = 491040.
        defaultweb = 0.124 * b * d * (1 - fcu / 250) * fcu
        If toexport = True Then thissheet.Cells(30, 3).Value = defaultweb

        'find the required stirrups assuming a strut angle of 45deg (limit as recommended in the code)
        If defaultweb > Vst Then 'total required stirrups assuming angle lim=45deg
            ' The 2.5 is the strut factor for this branch. For example, Vst=200000, d=500, fyw=500
            ' gives 200000/487500*1000 = 410.
            thisStRacking = Vst / (0.78 * d * fyw * 2.5) * kCH
            If toexport = True Then thissheet.Cells(42, 6).Value = thisStRacking
        Else 'if not a greater angle is reqd
            Dim max_vrdc As Double
            max_vrdc = 0.18 * b * d * (1 - fcu / 250) * fcu
            If max_vrdc > Vst Then '2nd check satisfied with increase in stirrup strut angle (iterate cos thetasd from 2.5-1)=1.0-0.4
                Dim Tancostetasd As Double
                Tancostetasd = Vst / max_vrdc
                Dim thetainrad As Double
                ' This is the arcsine of the ratio written with Atan. The branch guarantees Vst <
                ' max_vrdc, so the ratio stays below 1 and the square root stays real.
                thetainrad = Math.Atan(Tancostetasd / Math.Sqrt(-Tancostetasd * Tancostetasd + 1))
                Dim thetatan_deg As Double
                thetatan_deg = 0.5 * thetainrad
                If toexport = True Then thissheet.Cells(38, 4).Value = thetatan_deg

                thisStRacking = Vst / (0.78 * d * fyw * (1 / Math.Tan(thetatan_deg))) * kCH
                If toexport = True Then thissheet.Cells(42, 6).Value = thisStRacking

            Else 'slab thickness is insufficent
                asection.ShearReinf = 0 'reset value
                asection.ErrorShear = -6
            End If
        End If


        'min stirrups to satisfy code
        Dim stirruplim As Double
        ' Every path reaches this minimum. Where no stirrup amount was worked out above,
        ' thisStRacking is still 0 and the minimum is what gets stored.
        stirruplim = 0.08 * (fcu ^ 0.5) * b / fyw * kCH
        If toexport = True Then thissheet.Cells(49, 5).Value = stirruplim

        'report the stirrups for shear
        If thisStRacking > stirruplim Then
            asection.ShearReinf = thisStRacking
        Else : asection.ShearReinf = stirruplim
        End If

        If toexport = True Then
            '*******************************************************************************

            'housekeeping
            thissheet.Protect(pass)
            thisworkbook.Save()
            xlapp.Workbooks.Close()
            xlapp.Application.Workbooks.Close()
            xlapp.Quit()
            If System.Runtime.InteropServices.Marshal.IsComObject(xlapp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(xlapp)
            thissheet = Nothing
            thisworkbook = Nothing
            xlapp = Nothing

            Dim proc As Process
            For Each proc In Process.GetProcessesByName("EXCEL")
                If Not excelsBefore.Any(Function(before) before.Id = proc.Id) Then proc.Kill()
            Next
        End If

    End Sub
#End Region

#Region "Torsion Solver"
    ''' <summary>
    ''' Works out ECP torsion stirrups and longitudinal steel for one section. It stores them, or
    ''' sets ErrorTorsion to -11 when the section stress is too high.
    ''' </summary>
    Public Sub SolveECPTorsion(ByVal abeam As designobjects.DesignBeam, ByVal asection As designobjects.designsection)
        Dim excelsBefore As Process() = Process.GetProcessesByName("EXCEL")


        'prerequisite data
        Dim fcu, fyv, fyw, b, d, Tu, gammc, gammsd, consp As Double
        Dim cover, drange, Ak, s As Double


        'housekeeping
        Dim xlapp As Excel.Application
        Dim thisworkbook As Excel.Workbook
        Dim thissheet As Excel.Worksheet

        If toexport = True Then 'Export to EXCEL then set up comms
            Dim tempfile As String
            tempfile = My.Application.Info.DirectoryPath
            tempfile = tempfile & "\ECP Beam Torsion.xlsx"

            Dim outputfile As String
            outputfile = Exportpath
            outputfile = outputfile & "\" & abeam.BeamName & "-" & asection.SectionName & "-Torsion.xlsx"

            Dim fs As Object
            fs = CreateObject("Scripting.FileSystemObject")
            If fs.fileexists(outputfile) = True Then
                Kill(outputfile)
                ' File.Copy without an overwrite flag throws if the target exists, so any earlier
                ' output is deleted first and each run starts from a fresh template copy.
                System.IO.File.Copy(tempfile, outputfile)
            Else
                System.IO.File.Copy(tempfile, outputfile)
            End If

            xlapp = New Excel.ApplicationClass
            thisworkbook = xlapp.Workbooks.Open(outputfile)
            thissheet = thisworkbook.Worksheets("sheet1")

            thissheet.Unprotect(pass)
        End If


        'assuming one strength class for torsion checks d and b and open area.
        fcu = Val(asection.fcu)
        fyw = Val(asection.Fyieldstirrups)
        fyv = Val(asection.Fyield)
        b = Val(abeam.Breadth)
        d = Val(abeam.Depth)
        Tu = Val(asection.Torsion)
        gammc = Val(ECPGamC)
        gammsd = Val(ECPGamS)
        consp = 1000

        cover = Val(asection.CoverBot)
        drange = d + cover 'to foc for vert stirrups along d


        If toexport = True Then 'Export to EXCEL
            thissheet.Cells(6, 8).Value = abeam.BeamName
            thissheet.Cells(7, 8).Value = asection.SectionName

            thissheet.Cells(17, 4).Value = Tu
            thissheet.Cells(18, 4).Value = b
            thissheet.Cells(19, 4).Value = cover
            thissheet.Cells(20, 4).Value = drange
            thissheet.Cells(21, 4).Value = d

            thissheet.Cells(17, 9).Value = fyw
            thissheet.Cells(18, 9).Value = fyv
            thissheet.Cells(19, 9).Value = fcu
            thissheet.Cells(20, 9).Value = gammc
            thissheet.Cells(21, 9).Value = gammsd

            thissheet.Cells(26, 4).Value = cover + d
        End If

        'determine core sections and open area
        Dim bCore, dcore, Acore, Aef As Double
        bCore = (b - 2 * cover)
        If toexport = True Then thissheet.Cells(28, 4).Value = bCore

        ' drange already adds cover to d, so dcore comes to d - cover.
        dcore = (drange - 2 * cover)
        If toexport = True Then thissheet.Cells(26, 7).Value = dcore

        ' Core perimeter. For example, b=300, d=500, cover=40 gives bCore=220, dcore=460, Ak=1360,
        ' Acore=101200, Aef=86020, s≈74.4.
        Ak = 2 * (bCore + dcore)
        If toexport = True Then thissheet.Cells(28, 7).Value = Ak


        Acore = bCore * dcore
        If toexport = True Then thissheet.Cells(26, 9).Value = Acore

        Aef = 0.85 * Acore
        If toexport = True Then thissheet.Cells(28, 9).Value = Aef

        'Determine Perimeter
        s = Acore / (Ak) ' Size of Perimeter Ao =Aef Concomittant, 0.9Uk
        If toexport = True Then thissheet.Cells(31, 4).Value = s

        'calculate stirrups from table on stirrup dia to depth of section

        Dim stirrupsT As Double
        stirrupsT = Tu / (2 * Aef * s)
        If toexport = True Then thissheet.Cells(37, 4).Value = stirrupsT

        'ecompare with code table stirrups req:
        Dim VrdcMint As Double
        VrdcMint = 0.06 * ((fcu / gammc) ^ 0.5)
        If toexport = True Then thissheet.Cells(37, 8).Value = VrdcMint
        ' Stresses below the minimum are treated as needing no torsion stirrups.
        If stirrupsT < VrdcMint Then stirrupsT = 0

        'find the longitudinal for the torsion effect:

        Dim VrdMin As Double
        VrdMin = 0.7 * ((fcu / gammc) ^ 0.5)
        If toexport = True Then thissheet.Cells(40, 5).Value = VrdMin
        ' When the stress is above VrdMin, only ErrorTorsion is set. TorsionStirReinf and
        ' TorsionLongReinf keep whatever they held before.
        If stirrupsT > VrdMin Then
            asection.ErrorTorsion = -11
        Else
            asection.ErrorTorsion = 0
            Dim asw As Double
            asw = Tu * consp / (2 * Aef * (fyw / gammsd))
            If toexport = True Then thissheet.Cells(45, 5).Value = asw

            Dim aswmin As Double
            aswmin = 0.35 / (fyw / gammsd) * b * consp
            If toexport = True Then thissheet.Cells(50, 5).Value = aswmin

            If 2 * asw > aswmin Then
                asection.TorsionStirReinf = asw
            Else
                asection.TorsionStirReinf = aswmin
            End If

            'force in top and bottom long reinf or top or bottom
            Dim ftor As Double
            ftor = Val(asection.TorsionStirReinf) * Ak / consp * (fyw / fyv)
            If toexport = True Then thissheet.Cells(54, 5).Value = ftor

            Dim AstTorreq As Double
            AstTorreq = 0.4 * ((fcu / gammc) ^ 0.5) * b * (drange) / (fyv / gammsd) - ftor
            If toexport = True Then thissheet.Cells(59, 7).Value = AstTorreq


            ' The larger of the two amounts is stored as the longitudinal torsion steel.
            If ftor > AstTorreq Then  'take this as only one no capacity tor stir rbf is ok for all
                asection.TorsionLongReinf = ftor
            Else
                asection.TorsionLongReinf = AstTorreq
            End If
        End If

        If toexport = True Then
            'housekeeping
            thissheet.Protect(pass)
            thisworkbook.Save()
            xlapp.Workbooks.Close()
            xlapp.Application.Workbooks.Close()
            xlapp.Quit()
            If System.Runtime.InteropServices.Marshal.IsComObject(xlapp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(xlapp)
            thissheet = Nothing
            thisworkbook = Nothing
            xlapp = Nothing

            Dim proc As Process
            For Each proc In Process.GetProcessesByName("EXCEL")
                If Not excelsBefore.Any(Function(before) before.Id = proc.Id) Then proc.Kill()
            Next
        End If

    End Sub
#End Region

End Class
