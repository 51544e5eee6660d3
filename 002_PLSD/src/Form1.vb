' Reads design parameters, an export setting and a list of slabs from three text files in the
' application folder. It then designs flexural reinforcement for each slab with one of three
' formula sets and writes the areas and status codes to a result file. Form1_Load drives the steps
' in order: Import fills the parameter fields and MySlabs, one of SolveECP, SolveACI or SolveEC2
' runs per slab according to CodeID, and Export writes the results. Each solver works through up
' to four moments, picks the tension face from the sign, raises the slab's top and bottom area
' fields with Math.Max and sets ErrorMaj or ErrorMin to 0 or a negative status. When export is
' requested, each moment also fills a protected copy of a workbook template through Office
' interop, saves it and ends spreadsheet processes that were not running when the solver started.
Imports System.IO
Imports System.Math
Imports Microsoft.Office.Interop

''' <summary>
''' Runs as a batch job: all the work happens inside its Load handler, and the form closes itself at
''' the end, so the PLDesign_run_log window is the only progress the user sees.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Holds the slabs in the order Import reads them from $SDD$. The solvers change these objects
    ''' in place (cover, face flag, steel areas, status codes), and Export writes them back in the
    ''' same order, so list index plus one is the slab number in every log line.
    ''' </summary>
    Public MySlabs As New List(Of DesignSlab)

    ''' <summary>
    ''' Chooses the solver: 1 for SolveECP, 2 for SolveACI, 3 for SolveEC2. It comes from the first
    ''' line of $CDF$. Any other value, including 0 from a non-numeric line, leaves every slab
    ''' undesigned, though each is still logged and exported as imported.
    ''' </summary>
    Private CodeID As Integer
    ''' <summary>
    ''' Set only when CodeID is 1, from the next three lines of $CDF$ in this order. SolveECP copies
    ''' them into gamm_concrete, gamm_steel and elim_ec for every moment.
    ''' </summary>
    Public ECPGamC As Double
    Public ECPGamS As Double
    Public ECPEcmax As Double
    ''' <summary>
    ''' Set only when CodeID is 2, from four lines of $CDF$. SolveACI uses ACIPhi as dPhi, and
    ''' ACIEcmax and ACIEsmin for the balanced neutral-axis depth.
    ''' </summary>
    Public ACIPhi As Double
    Public ACIPhiST As Double
    Public ACIEcmax As Double
    Public ACIEsmin As Double
    ''' <summary>
    ''' Set only when CodeID is 3, from three lines of $CDF$. SolveEC2 reads them as gamm_concrete,
    ''' gamm_steel and elim_ec.
    ''' </summary>
    Public EC2GamC As Double
    Public EC2GamS As Double
    Public EC2Ecmax As Double

    ''' <summary>
    ''' True only when the first line of path.txt is 1. Every workbook step in the solvers checks
    ''' this flag, so when it is False no spreadsheet instance is started and myapp, mybook and
    ''' mysheet stay unassigned.
    ''' </summary>
    Public toexport As Boolean
    ''' <summary>
    ''' Folder for the calculation workbooks. Each file name is joined to it with a backslash, so
    ''' every slab and moment writes one file directly into this folder, replacing a file of the
    ''' same name.
    ''' </summary>
    Public Exportpath As String
    ''' <summary>
    ''' Written into cell (7, 8) of every exported sheet, beside the slab name in (6, 8).
    ''' </summary>
    Public regionname As String


#Region "Form startup"
    ''' <summary>
    ''' The order of steps is fixed. Import must come first because CodeID and MySlabs are empty
    ''' until the input files are read. Every slab is designed next, and only then does Export write
    ''' $SDDR$. An exception from a missing file or a failed workbook step stops the sequence before
    ''' Export is reached.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The log is cleared and shown before Import, so messages written while reading the files
        ' appear in it.
        PLDesign_run_log.ListBox1.Items.Clear()
        PLDesign_run_log.Show()
        PLDesign_run_log.ListBox1.Items.Add("Start slab design.....")

        Call Import()

        For Each aslab As DesignSlab In MySlabs

            Dim slabID As Integer
            ' One-based position used only in the log text: with three slabs the lines read "Slab
            ' 1/3", "Slab 2/3" and "Slab 3/3".
            slabID = MySlabs.IndexOf(aslab) + 1

            ' There is no Case Else, so an unknown CodeID skips design but the slab is still
            ' reported as designed below.
            Select Case CodeID
                Case 1
                    Call SolveECP(aslab)
                Case 2
                    Call SolveACI(aslab)
                Case 3
                    Call SolveEC2(aslab)
            End Select

            PLDesign_run_log.ListBox1.Items.Add("Slab " & slabID & "/" & MySlabs.Count & " completely designed.")

        Next

        Call Export()
        Me.Close()

    End Sub

#End Region


#Region "Important Variables"
    ''' <summary>
    ''' Password given to Unprotect before each sheet is filled and to Protect before it is saved. A
    ''' template sheet that is protected must use this same password, or the Unprotect call fails.
    ''' </summary>
    Public pass As String = "<SHEET_PASSWORD>"

#End Region

#Region "Import"
    ''' <summary>
    ''' Each of the three files is read strictly line by line, so the order of the ReadLine calls is
    ''' the file format, and one missing line shifts every later value. Val turns each line into a
    ''' Double from its leading number: "12abc" gives 12 and "abc" gives 0.
    ''' </summary>
    Public Sub Import()

        PLDesign_run_log.ListBox1.Items.Add("Retreiving code data")

        ' $CDF$ has CodeID on its first line. Three parameter lines follow for codes 1 and 3, four
        ' for code 2, and nothing more is read for any other code.
        Dim sd1 As New StreamReader(My.Application.Info.DirectoryPath & "\$CDF$")
        CodeID = Val(sd1.ReadLine)
        Select Case CodeID
            Case 1
                ECPGamC = Val(sd1.ReadLine)
                ECPGamS = Val(sd1.ReadLine)
                ECPEcmax = Val(sd1.ReadLine)
            Case 2
                ACIPhi = Val(sd1.ReadLine)
                ACIPhiST = Val(sd1.ReadLine)
                ACIEcmax = Val(sd1.ReadLine)
                ACIEsmin = Val(sd1.ReadLine)
            Case 3
                EC2GamC = Val(sd1.ReadLine)
                EC2GamS = Val(sd1.ReadLine)
                EC2Ecmax = Val(sd1.ReadLine)
        End Select
        sd1.Close()

        PLDesign_run_log.ListBox1.Items.Add("Design code: " & CodeID)

        ' A first line of 1 requests export and must be followed by the export folder and the
        ' region name. Any other first line stops reading there and leaves toexport False.
        Dim spath As New StreamReader(My.Application.Info.DirectoryPath & "\path.txt")
        Dim export As Integer = Val(spath.ReadLine)
        Select Case export
            Case 1
                toexport = True
                Exportpath = spath.ReadLine
                regionname = spath.ReadLine
                PLDesign_run_log.ListBox1.Items.Add("Calculation notes will be exported to: " & Exportpath)
            Case Else
                PLDesign_run_log.ListBox1.Items.Add("Calculation notes are not requested.")
        End Select
        spath.Close()

        ' $SDD$ starts with the slab count. One block per slab follows, and its length depends on
        ' the forced flag and the moment type, so each file must match the read order below
        ' exactly.
        Dim sd2 As New StreamReader(My.Application.Info.DirectoryPath & "\$SDD$")
        ' A count of 0, or a non-numeric first line, skips the loop and leaves MySlabs empty.
        Dim slabcount As Integer = Val(sd2.ReadLine)
        PLDesign_run_log.ListBox1.Items.Add(slabcount & "slabs will be designed.")

        ' Each block is read in this order: name, thickness, cover, top cover, singly flag, major
        ' column, minor column, forced flag (plus two alpha lines when it is F), concrete modulus,
        ' steel modulus, yield strength, concrete strength, moment type, then the moment lines.
        For k = 1 To slabcount
            Dim mslab As New DesignSlab
            mslab.Name = sd2.ReadLine
            mslab.Thickness = Val(sd2.ReadLine)
            mslab.Cover = Val(sd2.ReadLine)
            mslab.CoverTop = Val(sd2.ReadLine)
            ' The first cover line becomes the bottom cover. The solvers overwrite Cover with
            ' CoverTop or CoverBottom for each moment, so CoverBottom is where the bottom value is
            ' kept.
            mslab.CoverBottom = mslab.Cover

            ' Only 1 selects the singly reinforced path in the solvers. A 0, a blank or any other
            ' number sends the slab to the doubly branch.
            Dim singlydouble As Integer = Val(sd2.ReadLine)
            Select Case singlydouble
                Case 1
                    mslab.SinglyRFdBool = True
                Case Else
                    mslab.SinglyRFdBool = False
            End Select

            ' Column numbers into the moment table, from 1 to 18. They are read for every slab but
            ' used only when the moments come from a table.
            Dim majorColumn As Integer = Val(sd2.ReadLine)
            Dim minorColumn As Integer = Val(sd2.ReadLine)
            Dim forcedFlag As String
            forcedFlag = sd2.ReadLine
            ' A line reading F marks the slab as forced double, and two multiplier lines follow
            ' it. Any other text reads no extra lines.
            Select Case forcedFlag
                Case "F"
                    mslab.IsForcedDouble = True
                    ' In each doubly branch, when the moment stays under the limit, the tension
                    ' area is multiplied by AlphaMajor for mx and mx2 or by AlphaMinor for myy and
                    ' myy2. For example, 400 with AlphaMajor 1.25 becomes 500.
                    mslab.AlphaMajor = Val(sd2.ReadLine)
                    mslab.AlphaMinor = Val(sd2.ReadLine)
                Case Else
                    mslab.IsForcedDouble = False
            End Select

            mslab.Econcrete = Val(sd2.ReadLine)
            mslab.Esteel = Val(sd2.ReadLine)
            mslab.Fyield = Val(sd2.ReadLine)
            mslab.fcu = Val(sd2.ReadLine)
            Dim momenttype As String
            momenttype = sd2.ReadLine
            ' This line serves as both a marker and a number. The literal Envelope means four
            ' moment lines follow; any other text is read by Val as the last row index of a
            ' tab-separated table.
            Select Case momenttype
                Case "Envelope"
                    ' Envelope order is mx, myy, mx2, myy2. The solvers design only mx and myy
                    ' when mx2 is 0, so an envelope with a zero mx2 drops myy2 as well.
                    mslab.mx = Val(sd2.ReadLine)
                    mslab.myy = Val(sd2.ReadLine)
                    mslab.mx2 = Val(sd2.ReadLine)
                    mslab.myy2 = Val(sd2.ReadLine)
                    MySlabs.Add(mslab)
                Case Else
                    Dim lastRow As Integer
                    ' A non-numeric line gives 0. One table line is then read, the searches over
                    ' rows 1 and up do not run, and both moments stay 0.
                    lastRow = Val(momenttype)

                    Dim Mom(,) As Double
                    ' Rows run 0..lastRow, so lastRow + 1 lines are read. Columns 1..18 take fields
                    ' 0..17 (SYTALIX writes 18, and its column numbers reach 18), and column 0
                    ' stays unused. A line with fewer than 18 fields throws.
                    ReDim Mom(lastRow, 18)
                    Dim i As Integer
                    i = 0
                    For i = 0 To lastRow
                        Dim sline As String = sd2.ReadLine
                        ' Fields are split on tabs only, and Val turns a blank or text field into
                        ' 0.
                        Dim mline() As String = Split(sline, vbTab)
                        Dim col As Integer = 1
                        Do While (col <= 18)
                            Mom(i, col) = Val(mline(col - 1))
                            col = col + 1
                        Loop
                    Next

                    Dim largestMajor As Double = 0
                    ' Row 0 is read but never searched, so the first table line does not affect
                    ' the moments. The loop keeps the value of largest magnitude with its sign:
                    ' for 12, −30, 25 it keeps −30. Ties keep the first value, and all zeros give
                    ' 0. majorColumn must lie in 0..18.
                    For i = 1 To lastRow
                        If Abs(Mom(i, majorColumn)) > Abs(largestMajor) Then
                            largestMajor = Mom(i, majorColumn)
                        End If
                    Next

                    Dim largestMinor As Double
                    i = 0
                    If minorColumn = -1 Then
                        largestMinor = "-x"
                    Else
                        largestMinor = 0
                        ' Same largest-magnitude search, on the column given by minorColumn.
                        For i = 1 To lastRow
                            If Abs(Mom(i, minorColumn)) > Abs(largestMinor) Then
                                largestMinor = Mom(i, minorColumn)
                            End If
                        Next
                    End If

                    ' The table path sets only mx and myy, so mx2 and myy2 keep whatever value
                    ' DesignSlab starts with.
                    mslab.mx = largestMajor
                    mslab.myy = largestMinor

                    MySlabs.Add(mslab)
            End Select

            ' Logged once per block, whichever moment path was taken.
            PLDesign_run_log.ListBox1.Items.Add(k & "/" & slabcount & "slabs imported.")


        Next

        sd2.Close()

    End Sub


#End Region


#Region "EC2 Environment"
    ''' <summary>
    ''' Designs one slab when CodeID is 3. For each moment it builds a normalised moment Laver and
    ''' compares it with the limit as2. The singly branch then finds one area, and the doubly branch
    ''' finds a tension area A1 and a compression area A2. Areas are raised into the slab's four
    ''' area fields with Math.Max, so each field keeps its largest requirement across moments, and
    ''' the status fields hold the result of the last moment that set them.
    ''' </summary>
    Public Sub SolveEC2(ByVal aslab2 As DesignSlab)
        ' Snapshot of the spreadsheet processes, taken once per call. Each cleanup sweep kills
        ' only processes whose Id is not in it, so instances opened for any moment of this slab
        ' are removed and those running beforehand are left alone.
        Dim excelsBefore As Process() = Process.GetProcessesByName("EXCEL")
        Dim MultipleMoment As Integer
        ' An mx2 of 0 signals a two-moment slab. For example, mx 12, myy −8 and mx2 0 design k = 1
        ' and 2 only.
        If aslab2.mx2 = 0 Then
            MultipleMoment = 2
        Else
            MultipleMoment = 4
        End If

        For k = 1 To MultipleMoment

            Dim msd As Double
            ' k fixes the role of each moment. Odd k (mx, mx2) write the major fields and
            ' ErrorMaj; even k (myy, myy2) write the minor ones. Every "k = 1 Or k = 3" test below
            ' relies on this.
            Select Case k
                Case 1
                    msd = aslab2.mx
                Case 2
                    msd = aslab2.myy
                Case 3
                    msd = aslab2.mx2
                Case 4
                    msd = aslab2.myy2
            End Select

            Dim isbottom As Boolean = False
            ' A negative moment puts tension in the bottom face. Zero and positive moments are
            ' treated as top tension.
            If msd < 0 Then
                isbottom = True
            End If

            ' Cover takes the tension face's cover and dm takes the opposite face's cover, both on
            ' the slab object itself. For example, CoverTop 30, CoverBottom 25 and msd −40 give
            ' Cover 25 and dm 30. Both are reset for every moment, so nothing carries over between
            ' values of k.
            If isbottom = True Then
                aslab2.Istopp = False
                aslab2.Cover = aslab2.CoverBottom
                aslab2.dm = aslab2.CoverTop

            Else
                aslab2.Istopp = True
                aslab2.Cover = aslab2.CoverTop
                aslab2.dm = aslab2.CoverBottom

            End If

            ' Only the magnitude is used from here on; the face choice already records the sign.
            msd = Abs(msd)

            ' Singly branch: one tension area per moment and no compression steel.
            If aslab2.SinglyRFdBool = True Then
                Dim Arease(5) As Double
                Dim Arequiredm2 As Double

                Dim myapp As Excel.Application
                Dim mybook As Excel.Workbook
                Dim mysheet As Excel.Worksheet
                If toexport = True Then
                    Dim filename As String = My.Application.Info.DirectoryPath
                    filename = filename & "\EC Single Flexure Slab.xlsx"
                    Dim newfilename As String
                    newfilename = Exportpath
                    ' Colons are replaced by spaces because Windows file names cannot contain
                    ' them. Slab S1:A with k = 1 becomes Single-mxx-S1 A.xlsx in the export
                    ' folder.
                    Dim stest As String = Replace(aslab2.Name, ":", " ")

                    If k = 1 Then
                        newfilename = newfilename & "\Single-mxx-" & stest & ".xlsx"
                    ElseIf k = 2 Then
                        newfilename = newfilename & "\Single-myy-" & stest & ".xlsx"
                    ElseIf k = 3 Then
                        newfilename = newfilename & "\Single-mxx2-" & stest & ".xlsx"
                    ElseIf k = 4 Then
                        newfilename = newfilename & "\Single-myy2-" & stest & ".xlsx"
                    End If

                    ' A file left from an earlier run is deleted first, because File.Copy without
                    ' the overwrite argument throws when the target already exists.
                    Dim FSO = CreateObject("Scripting.FileSystemObject")
                    If FSO.fileexists(newfilename) = True Then
                        Kill(newfilename)
                        File.Copy(filename, newfilename)
                    Else
                        File.Copy(filename, newfilename)
                    End If

                    ' A new spreadsheet instance is started for every moment, and the copied file
                    ' is opened in it. The template must contain a sheet named sheet1, or the
                    ' lookup fails.
                    myapp = New Excel.Application
                    mybook = myapp.Workbooks.Open(newfilename)
                    mysheet = mybook.Worksheets("sheet1")

                    ' The sheet is unprotected before any cell is written and protected again just
                    ' before saving.
                    mysheet.Unprotect(pass)
                End If

                Dim fcu As Double = Val(aslab2.fcu)
                Dim fy As Double = Val(aslab2.Fyield)
                Dim coverm As Double = Val(aslab2.Cover)
                Dim h As Double = Val(aslab2.Thickness)

                Dim gamm_concrete As Double = Val(EC2GamC)
                Dim gamm_steel As Double = Val(EC2GamS)
                Dim elim_ec As Double = Val(EC2Ecmax)

                ' Cells are addressed as (row, column) and must match the template layout. Inputs
                ' go in rows 19 to 23 of columns 4 and 9.
                If toexport = True Then
                    mysheet.Cells(6, 8).Value = aslab2.Name
                    mysheet.Cells(7, 8).Value = regionname

                    mysheet.Cells(19, 4).Value = msd ' moment
                    mysheet.Cells(20, 4).Value = h  'Total Depth
                    mysheet.Cells(21, 4).Value = coverm
                    mysheet.Cells(22, 4).Value = h - coverm

                    mysheet.Cells(19, 9).Value = fy      'fy
                    mysheet.Cells(20, 9).Value = fcu     'fcu 
                    mysheet.Cells(21, 9).Value = elim_ec  'elimit
                    mysheet.Cells(22, 9).Value = EC2GamC
                    mysheet.Cells(23, 9).Value = EC2GamS
                End If

                Dim Ke, aa, as1, as2, asreinf As Double
                ' Ke is 1 up to fcu 50 and then falls by 1/200 per unit of fcu. For example, fcu
                ' 70 gives 1 − 20/200 = 0.9.
                If fcu <= 50 Then
                    Ke = 1
                Else
                    Ke = 1 - (fcu - 50) / 200
                End If
                If toexport = True Then
                    mysheet.Cells(29, 4).Value = Ke
                End If

                ' Normalised moment for a 1000 mm strip: msd / (1000·d²·Ke·fcu/γc). With h 200 and
                ' cover 25, d = 175. With Ke 1, fcu 30 and γc 1.5, the denominator is
                ' 1000·30625·20 = 612,500,000.
                Dim Laver As Double = msd / (1000 * (h - coverm) ^ 2 * Ke * (fcu / gamm_concrete))
                If toexport = True Then
                    mysheet.Cells(49, 5).Value = Laver
                End If

                ' aa is 0.8 for fcu up to 50. Above that the second expression applies, so fcu 70
                ' gives 0.8·20/400 = 0.04.
                If fcu <= 50 Then
                    aa = 0.8
                Else
                    aa = 0.8 * ((fcu - 50) / 400)
                End If
                If toexport = True Then
                    mysheet.Cells(32, 4).Value = aa
                End If

                Dim c1 As Double = 0.44
                ' b1 and b2 are the same expression, so as1 differs only through c1 or c2. With
                ' elim_ec 0.0035, b1 = 1.25·(0.6 + 0.4) = 1.25. That gives as1 = 0.56/1.25 = 0.448
                ' for fcu up to 50 and 0.46/1.25 = 0.368 above.
                Dim b1 As Double = 1.25 * (0.6 + 0.0014 / elim_ec)
                If toexport = True Then
                    mysheet.Cells(39, 5).Value = b1
                End If

                Dim c2 As Double = 0.54
                Dim b2 As Double = 1.25 * (0.6 + 0.0014 / elim_ec)

                If fcu <= 50 Then
                    as1 = (1 - c1) / b1
                Else
                    as1 = (1 - c2) / b2
                End If
                If toexport = True Then
                    mysheet.Cells(42, 4).Value = as1
                End If

                ' as2 is the limiting normalised moment, y·(1 − y/2) with y = aa·as1, so it never
                ' exceeds 0.5. With aa 0.8 and as1 0.448 it is 0.3584·0.8208 ≈ 0.294.
                as2 = aa * as1 * (1 - aa / 2 * as1)
                If toexport = True Then
                    mysheet.Cells(53, 5).Value = as2
                End If

                ' Above the limit the moment gets status −2 and no area, and fields filled by
                ' earlier moments stay unchanged. A later moment in the same direction overwrites
                ' the status: mx at −2 followed by a passing mx2 leaves ErrorMaj at 0.
                If Laver > as2 Then
                    If k = 1 Or k = 3 Then
                        aslab2.ErrorMaj = -2
                    Else
                        aslab2.ErrorMin = -2
                    End If
                Else
                    If k = 1 Or k = 3 Then
                        aslab2.ErrorMaj = 0
                    Else
                        aslab2.ErrorMin = 0
                    End If

                    ' Because Laver ≤ as2 ≤ 0.5, the root argument is never negative. For Laver
                    ' 0.049, √0.902 ≈ 0.9497, so omega ≈ 0.0503.
                    Dim omega As Double = 1 - (1 - 2 * Laver) ^ 0.5
                    If toexport = True Then
                        mysheet.Cells(56, 5).Value = omega
                    End If

                    ' Area from omega: omega·Ke·(fcu/γc)·1000·d / (fy/γs). With omega 0.0503, d
                    ' 175, fcu 30, γc 1.5, fy 500 and γs 1.15, this is 0.0503·20·175000 / 434.8 ≈
                    ' 405.
                    Arequiredm2 = omega * (Ke * (fcu / gamm_concrete) * 1000 * (h - coverm)) / (fy / gamm_steel) 'reinforcement area per m run of slab

                    If toexport = True Then
                        mysheet.Cells(62, 4).Value = Arequiredm2
                    End If

                    ' Minimum area 0.0013·1000·d. For d 175 it is 227.5, so the 405 above is kept.
                    Dim Asmin As Double = 0.0013 * (h - coverm) * 1000
                    If toexport = True Then
                        mysheet.Cells(62, 9).Value = Asmin
                    End If
                    Dim Asmax As Double = 0.04 * (h - coverm) * 1000
                    If toexport = True Then
                        mysheet.Cells(68, 6).Value = Asmax
                    End If

                    ' The floored area goes through Math.Max into the tension face's field for
                    ' this direction. If mx and mx2 both put tension in the bottom face, the
                    ' larger of the two survives.
                    If aslab2.Istopp = False Then
                        If Arequiredm2 > Asmin Then
                            Arequiredm2 = Arequiredm2
                        Else
                            Arequiredm2 = Asmin
                        End If
                        Arease(k) = Arequiredm2
                        If k = 1 Or k = 3 Then
                            aslab2.BotSteelAreaMajor = Math.Max(aslab2.BotSteelAreaMajor, Arequiredm2)
                            aslab2.ErrorMaj = 0
                        Else
                            aslab2.BotSteelAreaMinor = Math.Max(aslab2.BotSteelAreaMinor, Arequiredm2)
                            aslab2.ErrorMin = 0
                        End If

                    Else
                        If Arequiredm2 > Asmin Then
                            Arequiredm2 = Arequiredm2
                        Else
                            Arequiredm2 = Asmin
                        End If
                        Arease(k) = Arequiredm2


                        If k = 1 Or k = 3 Then
                            aslab2.TopSteelAreaMajor = Math.Max(aslab2.TopSteelAreaMajor, Arequiredm2)
                            aslab2.ErrorMaj = 0
                        Else
                            aslab2.TopSteelAreaMinor = Math.Max(aslab2.TopSteelAreaMinor, Arequiredm2)
                            aslab2.ErrorMin = 0
                        End If

                    End If
                End If

                ' Close-down order: protect, save, close the workbooks, quit, release the COM
                ' object, then drop the references. Saving after Protect keeps the file protected.
                If toexport = True Then
                    mysheet.Protect(pass)
                    mybook.Save()
                    myapp.Workbooks.Close()
                    myapp.Application.Workbooks.Close()
                    myapp.Quit()
                    If System.Runtime.InteropServices.Marshal.IsComObject(myapp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(myapp)
                    mysheet = Nothing
                    mybook = Nothing
                    myapp = Nothing

                    ' closing popup error message (if any)
                    Dim myprocesses() As Process
                    ' Lists every running spreadsheet process and kills any whose Id is missing
                    ' from the snapshot taken at the start of this call. This also ends instances
                    ' left over from earlier moments of the same slab.
                    myprocesses = System.Diagnostics.Process.GetProcessesByName("EXCEL")
                    Dim Excel As Process
                    Dim I As Integer = 0
                    While I < myprocesses.Length
                        Excel = myprocesses(I)
                        If Not excelsBefore.Any(Function(before) before.Id = Excel.Id) Then Excel.Kill()
                        I = I + 1
                    End While

                End If

            Else ' doubly check!
                Dim Arease(5) As Double
                Dim Aseprim(5) As Double
                Dim Arequiredm2 As Double 'required bottom reinforcement area
                Dim Arequiredm2pr As Double 'required top reinforcement area
                Dim A2 As Double

                Dim myapp As Excel.Application
                Dim mybook As Excel.Workbook
                Dim mysheet As Excel.Worksheet
                If toexport = True Then
                    Dim filename As String = My.Application.Info.DirectoryPath
                    filename = filename & "\EC Double Flexure Slab.xlsx"
                    Dim newfilename As String
                    newfilename = Exportpath
                    Dim stest As String = Replace(aslab2.Name, ":", " ")

                    If k = 1 Then
                        newfilename = newfilename & "\Double-mxx-" & stest & ".xlsx"
                    ElseIf k = 2 Then
                        newfilename = newfilename & "\Double-myy-" & stest & ".xlsx"
                    ElseIf k = 3 Then
                        newfilename = newfilename & "\Double-mxx2-" & stest & ".xlsx"
                    ElseIf k = 4 Then
                        newfilename = newfilename & "\Double-myy2-" & stest & ".xlsx"
                    End If

                    Dim FSO = CreateObject("Scripting.FileSystemObject")
                    If FSO.fileexists(newfilename) = True Then
                        Kill(newfilename)
                        File.Copy(filename, newfilename)
                    Else
                        File.Copy(filename, newfilename)
                    End If

                    myapp = New Excel.Application
                    mybook = myapp.Workbooks.Open(newfilename)
                    mysheet = mybook.Worksheets("sheet1")

                    mysheet.Unprotect(pass)
                End If

                Dim fcu As Double = Val(aslab2.fcu)
                Dim fy As Double = Val(aslab2.Fyield)
                Dim coverm As Double = Val(aslab2.Cover)
                Dim h As Double = Val(aslab2.Thickness)
                ' dm is the opposite face's cover set above. It serves as the depth of the
                ' compression steel.
                Dim dm As Double = Val(aslab2.dm)

                Dim gamm_concrete As Double = Val(EC2GamC)
                Dim gamm_steel As Double = Val(EC2GamS)
                Dim elim_ec As Double = Val(EC2Ecmax)
                Dim Es As Double = Val(aslab2.Esteel)

                If toexport = True Then
                    mysheet.Cells(6, 8).Value = aslab2.Name
                    mysheet.Cells(7, 8).Value = regionname

                    mysheet.Cells(19, 4).Value = msd ' moment
                    mysheet.Cells(20, 4).Value = h  'Total Depth
                    mysheet.Cells(21, 4).Value = coverm
                    mysheet.Cells(22, 4).Value = h - coverm

                    mysheet.Cells(19, 9).Value = fy      'fy
                    mysheet.Cells(20, 9).Value = fcu     'fcu 
                    mysheet.Cells(21, 9).Value = elim_ec  'elimit
                    mysheet.Cells(22, 9).Value = EC2GamC
                    mysheet.Cells(23, 9).Value = EC2GamS
                End If

                Dim Ke As Double

                ' d is measured to the tension steel, since Cover already holds the tension face's
                ' cover.
                Dim d As Double = h - coverm
                If fcu <= 50 Then
                    Ke = 1
                Else
                    Ke = 1 - (fcu - 50) / 200
                End If

                If toexport = True Then
                    mysheet.Cells(29, 4).Value = Ke
                End If

                Dim Laver As Double = msd / (1000 * (d) ^ 2 * Ke * (fcu / gamm_concrete))
                If toexport = True Then
                    mysheet.Cells(49, 5).Value = Laver
                End If

                Dim aa, as1, as2, asreinf As Double
                If fcu <= 50 Then
                    aa = 0.8
                Else
                    aa = 0.8 * ((fcu - 50) / 400)
                End If
                If toexport = True Then
                    mysheet.Cells(32, 4).Value = aa
                End If

                Dim c1 As Double = 0.44
                Dim b1 As Double = 1.25 * (0.6 + 0.0014 / elim_ec)
                If toexport = True Then
                    mysheet.Cells(39, 5).Value = b1
                End If
                Dim c2 As Double = 0.54
                Dim b2 As Double = 1.25 * (0.6 + 0.0014 / elim_ec)
                If fcu <= 50 Then
                    as1 = (1 - c1) / b1
                Else
                    as1 = (1 - c2) / b2
                End If
                If toexport = True Then
                    mysheet.Cells(42, 4).Value = as1
                End If
                ' Neutral-axis depth at the limit. For example, as1 0.448 with d 175 gives 78.4.
                Dim x As Double = as1 * d
                as2 = aa * as1 * (1 - aa / 2 * as1)
                If toexport = True Then
                    mysheet.Cells(53, 5).Value = as2
                End If

                ' Above the limit the section gets compression steel. The concrete carries as2,
                ' and the remainder goes to a steel pair.
                If Laver > as2 Then
                    ' Here omega uses as2 rather than Laver, because the concrete share is fixed
                    ' at the limit. For example, as2 0.294 gives 1 − √0.412 ≈ 0.358.
                    Dim omega As Double = 1 - (1 - 2 * as2) ^ 0.5
                    If toexport = True Then
                        mysheet.Cells(56, 9).Value = omega
                    End If

                    ' Excess normalised moment divided by the lever-arm ratio. With Laver 0.35,
                    ' as2 0.294, dm 30 and d 175, this is 0.056/0.829 ≈ 0.068.
                    Dim Mus As Double = (Laver - as2) / (1 - dm / d)
                    If toexport = True Then
                        mysheet.Cells(56, 5).Value = Mus
                    End If

                    ' Total tension ratio, concrete share plus steel-pair share: for example 0.358
                    ' + 0.068 = 0.426.
                    Dim as3 As Double = omega + Mus
                    If toexport = True Then
                        mysheet.Cells(60, 5).Value = as3
                    End If

                    ' Compression steel stress from strain compatibility, capped at fy/γs. With Es
                    ' 200000, elim 0.0035, dm 30 and x 78.4, it is 700·0.617 ≈ 432. That is under
                    ' 500/1.15 ≈ 434.8, so it is kept.
                    Dim esp As Double = (Es * elim_ec) * (1 - dm / x)
                    If esp > (fy / gamm_steel) Then
                        esp = fy / gamm_steel
                    Else
                        esp = esp
                    End If
                    If toexport = True Then
                        mysheet.Cells(64, 5).Value = esp
                    End If

                    ' A forced-double slab that needs compression steel gets status −4, and no
                    ' areas are assigned for this moment.
                    If aslab2.IsForcedDouble = True Then
                        aslab2.ErrorMaj = -4
                    Else
                        ' A2 is the steel-pair ratio times Ke·(fcu/γc)·1000·d, divided by esp
                        ' minus Ke·fcu/γc.
                        A2 = (Mus * (Ke * (fcu / gamm_concrete) * 1000 * d)) / (esp - Ke * fcu / gamm_concrete)
                        If toexport = True Then
                            mysheet.Cells(75, 10).Value = A2
                        End If

                        ' A1 is the tension area for the total ratio as3 at the design stress
                        ' fy/γs.
                        Dim A1 As Double = (as3 * (Ke * (fcu / gamm_concrete) * 1000 * d)) / (fy / gamm_steel)
                        If toexport = True Then
                            mysheet.Cells(68, 10).Value = A1
                        End If

                        aslab2.ErrorMaj = 0

                    End If
                Else
                    ' Under the limit no compression steel is needed, and A1 follows the singly
                    ' formula.
                    Dim omega As Double = 1 - (1 - 2 * Laver) ^ 0.5
                    If toexport = True Then
                        mysheet.Cells(60, 5).Value = omega
                    End If

                    Dim A1 As Double = (omega * (Ke * (fcu / gamm_concrete) * 1000 * d)) / (fy / gamm_steel)
                    If toexport = True Then
                        mysheet.Cells(68, 10).Value = A1
                    End If

                    ' A forced-double slab multiplies A1 by the alpha for its direction. A slab
                    ' that is not forced gets status −5, but its areas are still assigned below.
                    If aslab2.IsForcedDouble = True Then
                        If (k = 1 Or k = 3) Then
                            A1 = A1 * aslab2.AlphaMajor
                        Else
                            A1 = A1 * aslab2.AlphaMinor
                        End If
                        A2 = A2
                        aslab2.ErrorMaj = 0
                    Else
                        aslab2.ErrorMaj = -5
                    End If

                    ' Asmax is 0.04·b·d and acts as an upper cap: an A1 above it is stored as
                    ' this value instead.
                    Dim Asmax As Double = 0.04 * (h - coverm) * 1000
                    If toexport = True Then
                        mysheet.Cells(75, 5).Value = Asmax
                    End If

                    ' With bottom tension, A1 goes to the bottom field and A2 to the top field of
                    ' the direction. The Else below swaps the faces for top tension.
                    If aslab2.Istopp = False Then
                        Arease(k) = A1
                        Aseprim(k) = A2

                        'Assign required areas
                        If k = 1 Or k = 3 Then 'major
                            If A1 > Asmax Then
                                aslab2.BotSteelAreaMajor = Asmax
                            Else
                                aslab2.BotSteelAreaMajor = Math.Max(aslab2.BotSteelAreaMajor, A1)
                            End If

                            aslab2.TopSteelAreaMajor = Math.Max(aslab2.TopSteelAreaMajor, A2)
                        Else 'minor
                            If A1 > Asmax Then
                                aslab2.BotSteelAreaMinor = Asmax
                            Else
                                aslab2.BotSteelAreaMinor = Math.Max(aslab2.BotSteelAreaMinor, A1)
                            End If
                            aslab2.TopSteelAreaMinor = Math.Max(aslab2.TopSteelAreaMinor, A2)
                        End If


                    Else
                        Arease(k) = A1
                        Aseprim(k) = A2

                        'Assign required areas
                        If k = 1 Or k = 3 Then 'major
                            If A1 > Asmax Then
                                aslab2.TopSteelAreaMajor = Asmax
                            Else
                                aslab2.TopSteelAreaMajor = Math.Max(aslab2.TopSteelAreaMajor, A1)
                            End If
                            aslab2.BotSteelAreaMajor = Math.Max(aslab2.BotSteelAreaMajor, A2)
                        Else 'minor
                            If A1 > Asmax Then
                                aslab2.TopSteelAreaMinor = Asmax
                            Else
                                aslab2.TopSteelAreaMinor = Math.Max(aslab2.TopSteelAreaMinor, A1)
                            End If
                            aslab2.BotSteelAreaMinor = Math.Max(aslab2.BotSteelAreaMinor, A2)
                        End If
                    End If
                End If

                If toexport = True Then
                    mysheet.Protect(pass)
                    mybook.Save()
                    myapp.Workbooks.Close()
                    myapp.Application.Workbooks.Close()
                    myapp.Quit()
                    If System.Runtime.InteropServices.Marshal.IsComObject(myapp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(myapp)
                    mysheet = Nothing
                    mybook = Nothing
                    myapp = Nothing

                    ' closing popup error message (if any)
                    Dim myprocesses() As Process
                    myprocesses = System.Diagnostics.Process.GetProcessesByName("EXCEL")
                    Dim Excel As Process
                    Dim I As Integer = 0
                    While I < myprocesses.Length
                        Excel = myprocesses(I)
                        If Not excelsBefore.Any(Function(before) before.Id = Excel.Id) Then Excel.Kill()
                        I = I + 1
                    End While
                End If

            End If


        Next

    End Sub


#End Region

#Region "ACI Environment"
    ''' <summary>
    ''' Designs one slab when CodeID is 2, working in inches and psi. Millimetres are divided by
    ''' 25.4 and strengths by 0.0069, and a 1000 mm strip is taken as 39.37 in wide. For each moment
    ''' it solves for the stress-block depth and compares it with beta1 times the balanced depth.
    ''' Areas are converted back to mm² with 645.16 before being stored through Math.Max.
    ''' </summary>
    Public Sub SolveACI(ByVal aslab1 As DesignSlab)
        Dim excelsBefore As Process() = Process.GetProcessesByName("EXCEL")

        Dim MultipleMoment As Integer
        If aslab1.mx2 = 0 Then
            MultipleMoment = 2
        Else
            MultipleMoment = 4
        End If

        For k = 1 To MultipleMoment

            Dim msd As Double
            Select Case k
                Case 1
                    msd = aslab1.mx
                Case 2
                    msd = aslab1.myy
                Case 3
                    msd = aslab1.mx2
                Case 4
                    msd = aslab1.myy2
            End Select

            Dim isbottom As Boolean = False
            If msd < 0 Then
                isbottom = True
            End If

            If isbottom = True Then
                aslab1.Istopp = False
                aslab1.Cover = aslab1.CoverBottom
                aslab1.dm = aslab1.CoverTop

            Else
                aslab1.Istopp = True
                aslab1.Cover = aslab1.CoverTop
                aslab1.dm = aslab1.CoverBottom

            End If

            msd = Abs(msd)

            If aslab1.SinglyRFdBool = True Then
                Dim Arease(5) As Double
                Dim Arequiredm2 As Double

                Dim myapp As Excel.Application
                Dim mybook As Excel.Workbook
                Dim mysheet As Excel.Worksheet
                If toexport = True Then
                    Dim filename As String = My.Application.Info.DirectoryPath
                    filename = filename & "\ACI Single Flexure Slab.xlsx"

                    Dim newfilename As String
                    newfilename = Exportpath
                    Dim stest As String = Replace(aslab1.Name, ":", " ")
                    If k = 1 Then
                        newfilename = newfilename & "\Single-mxx-" & stest & ".xlsx"
                    ElseIf k = 2 Then
                        newfilename = newfilename & "\Single-myy-" & stest & ".xlsx"
                    ElseIf k = 3 Then
                        newfilename = newfilename & "\Single-mxx2-" & stest & ".xlsx"
                    ElseIf k = 4 Then
                        newfilename = newfilename & "\Single-myy2-" & stest & ".xlsx"
                    End If

                    Dim FSO = CreateObject("Scripting.FileSystemObject")
                    If FSO.fileexists(newfilename) = True Then
                        Kill(newfilename)
                        File.Copy(filename, newfilename)
                    Else
                        File.Copy(filename, newfilename)
                    End If

                    myapp = New Excel.Application
                    mybook = myapp.Workbooks.Open(newfilename)
                    mysheet = mybook.Worksheets("sheet1")

                    mysheet.Unprotect(pass)
                End If

                Dim d1, d2 As Double
                ' For example, a thickness of 200 gives 7.874 in and an fcu of 30 gives about
                ' 4348.
                d1 = Val(aslab1.Thickness) / 25.4 'h
                d2 = Val(aslab1.fcu) / 0.0069 'fcu
                Dim d3 As Double = Val(aslab1.Fyield) / 0.0069 'fy
                msd = msd * 0.00885074579349056 '1kNm = 8.85 kipin
                Dim d4, d5, d6 As Double
                d4 = aslab1.Cover / 25.4  'covery
                d5 = Val(ACIEcmax) 'elimit
                d6 = Val(ACIEsmin) 'esmin
                Dim dPhi, dMu As Double
                dPhi = Val(ACIPhi)
                ' dMu is the value written to the sheet and used in the stress-block quadratic
                ' below.
                dMu = msd * dPhi

                If toexport = True Then
                    mysheet.Cells(6, 8).Value = aslab1.Name
                    mysheet.Cells(7, 8).Value = regionname


                    mysheet.Cells(19, 4).Value = dMu 'msd
                    mysheet.Cells(20, 4).Value = d1 'h
                    mysheet.Cells(21, 4).Value = d4 'covery
                    mysheet.Cells(22, 4).Value = d1 - d4 'dbal

                    mysheet.Cells(19, 9).Value = d3 'fy
                    mysheet.Cells(20, 9).Value = d2 'fcu
                    mysheet.Cells(21, 9).Value = d5 'elimit
                    mysheet.Cells(22, 9).Value = d6 'esmin
                    mysheet.Cells(23, 9).Value = dPhi 'dPhi
                End If

                Dim x As Double
                ' Stress-block depth d − √(d² − 2·Mu/(0.85·fc·φ·b)), with b = 39.37 in and d the
                ' depth to the tension steel.
                x = d1 - d4 - ((d1 - d4) ^ 2 - 2 * dMu / (0.85 * d2 * dPhi * 39.37)) ^ 0.5 'Actual depth of NA (less than x_b)
                If toexport = True Then
                    mysheet.Cells(28, 5).Value = x
                End If
                Dim xb As Double
                ' Balanced neutral-axis depth from the strain ratio. Elim 0.003 and esmin 0.005
                ' give 0.375·d, which is 2.58 in when h is 200 mm and cover 25 mm (d 6.89 in).
                xb = (d5 / (d5 + d6)) * (d1 - d4) 'balanced depth of the neutral axis
                If toexport = True Then
                    mysheet.Cells(32, 4).Value = xb
                End If
                Dim beta1 As Double
                ' beta1 falls by 0.05 for every 1000 psi above 4000 and is held within 0.65 to
                ' 0.85. For example, 4348 psi gives 0.85 − 0.05·0.348 ≈ 0.833.
                beta1 = 0.85 - 0.05 * ((d2 - 4000) / 1000) 'beta factor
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

                If toexport = True Then
                    mysheet.Cells(33, 11).Value = beta1 'beta factor
                End If

                Dim N As Double
                N = beta1 * xb
                If toexport = True Then
                    mysheet.Cells(35, 4).Value = N 'beta1*xb
                End If

                ' A stress block deeper than beta1·xb gets status −2 and no area for this moment.
                If x > N Then
                    If k = 1 Or k = 3 Then
                        aslab1.ErrorMaj = -2
                    Else
                        aslab1.ErrorMin = -2
                    End If
                Else
                    If k = 1 Or k = 3 Then
                        aslab1.ErrorMaj = 0
                    Else
                        aslab1.ErrorMin = 0
                    End If

                    ' Area in in² for the 39.37 in strip. It is converted with 645.16 mm² per in²
                    ' when written and stored.
                    Dim Arequired As Double = dMu / (dPhi * d3 * (d1 - d4 - x / 2))
                    If toexport = True Then
                        mysheet.Cells(38, 5).Value = Arequired
                        mysheet.Cells(39, 5).Value = Arequired * 645.16 'square inch to milimeter conversion
                    End If

                    Dim Asmax As Double = 0.04 * (39.37 * (d1 - d4))
                    If toexport = True Then
                        mysheet.Cells(44, 5).Value = Asmax
                    End If
                    ' Minimum area 0.0018·b·d in in². For d 6.89 it is about 0.488 in², or about
                    ' 315 mm².
                    Dim AsQuartermin As Double = 0.0018 * (39.37 * (d1 - d4))
                    If toexport = True Then
                        mysheet.Cells(48, 5).Value = AsQuartermin
                    End If
                    ' The tension face decides the field, bottom here and top in the Else. Areas
                    ' above the minimum are stored in mm² through Math.Max.
                    If aslab1.Istopp = False Then
                        Arease(k) = Arequired

                        'Assign required areas
                        If k = 1 Or k = 3 Then
                            If Arequired > AsQuartermin Then
                                aslab1.BotSteelAreaMajor = Math.Max(aslab1.BotSteelAreaMajor, Arequired * 645.16)
                            Else
                                aslab1.BotSteelAreaMajor = AsQuartermin * 645.16
                            End If 'major
                            aslab1.ErrorMaj = 0
                        Else
                            If Arequired > AsQuartermin Then
                                aslab1.BotSteelAreaMinor = Math.Max(aslab1.BotSteelAreaMinor, Arequired * 645.16)
                            Else
                                aslab1.BotSteelAreaMinor = AsQuartermin * 645.16
                            End If 'minor
                            aslab1.ErrorMin = 0
                        End If

                    Else
                        Arease(k) = Arequired

                        'Assign required areas
                        If k = 1 Or k = 3 Then
                            If Arequired > AsQuartermin Then
                                aslab1.TopSteelAreaMajor = Math.Max(aslab1.TopSteelAreaMajor, Arequired * 645.16)
                            Else
                                aslab1.TopSteelAreaMajor = AsQuartermin * 645.16
                            End If 'major
                            aslab1.ErrorMaj = 0
                        Else
                            If Arequired > AsQuartermin Then
                                aslab1.TopSteelAreaMinor = Math.Max(aslab1.TopSteelAreaMinor, Arequired * 645.16)
                            Else
                                aslab1.TopSteelAreaMinor = AsQuartermin * 645.16
                            End If 'minor
                            aslab1.ErrorMin = 0
                        End If

                    End If
                End If

                If toexport = True Then
                    mysheet.Protect(pass)
                    mybook.Save()
                    myapp.Workbooks.Close()
                    myapp.Application.Workbooks.Close()
                    myapp.Quit()
                    If System.Runtime.InteropServices.Marshal.IsComObject(myapp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(myapp)
                    mysheet = Nothing
                    mybook = Nothing
                    myapp = Nothing

                    ' closing popup error message (if any)
                    Dim myprocesses() As Process
                    myprocesses = System.Diagnostics.Process.GetProcessesByName("EXCEL")
                    Dim Excel As Process
                    Dim I As Integer = 0
                    While I < myprocesses.Length
                        Excel = myprocesses(I)
                        If Not excelsBefore.Any(Function(before) before.Id = Excel.Id) Then Excel.Kill()
                        I = I + 1
                    End While
                End If

            Else ' doubly check!
                Dim Arease(5) As Double
                Dim Aseprim(5) As Double
                Dim Arequiredm2 As Double 'required bottom reinforcement area
                Dim Arequiredm2pr As Double 'required top reinforcement area

                Dim myapp As Excel.Application
                Dim mybook As Excel.Workbook
                Dim mysheet As Excel.Worksheet
                If toexport = True Then
                    Dim filename As String = My.Application.Info.DirectoryPath
                    filename = filename & "\ACI Double Flexure Slab.xlsx"
                    Dim newfilename As String
                    newfilename = Exportpath
                    Dim stest As String = Replace(aslab1.Name, ":", " ")

                    Dim atest As String = aslab1.Name.Trim
                    If k = 1 Then
                        newfilename = newfilename & "\Double-mxx-" & stest & ".xlsx"
                    ElseIf k = 2 Then
                        newfilename = newfilename & "\Double-myy-" & stest & ".xlsx"
                    ElseIf k = 3 Then
                        newfilename = newfilename & "\Double-mxx2-" & stest & ".xlsx"
                    ElseIf k = 4 Then
                        newfilename = newfilename & "\Double-myy2-" & stest & ".xlsx"
                    End If

                    ' Passing True as the third argument lets File.Copy replace an earlier
                    ' workbook in one step.
                    File.Copy(filename, newfilename, True)

                    myapp = New Excel.Application
                    mybook = myapp.Workbooks.Open(newfilename)
                    mysheet = mybook.Worksheets("sheet1")

                    mysheet.Unprotect(pass)
                End If

                Dim d1, d2 As Double
                d1 = Val(aslab1.Thickness) / 25.4 'h
                Dim d3 As Double = aslab1.CoverTop / 25.4 'dbar
                d2 = Val(aslab1.fcu) / 0.0069 'fcu
                Dim d4 As Double = Val(aslab1.Fyield) / 0.0069 'fy
                msd = msd * 0.00885074579349056 '1kNm = 8.85 kipin
                Dim d5, dElim, d7 As Double
                d5 = aslab1.Cover / 25.4  'covery
                dElim = Val(ACIEcmax) 'elimit
                d7 = Val(ACIEsmin) 'esmin
                Dim d8, dPhi, dMu As Double
                dPhi = Val(ACIPhi)
                d8 = aslab1.Esteel / 0.0069
                ' Effective depth in inches, since Cover already holds the tension face's cover.
                Dim deff As Double = d1 - d5
                dMu = msd * dPhi

                ' The double template starts one row higher, at row 18, and also takes the
                ' compression steel depth in (22, 4).
                If toexport = True Then
                    mysheet.Cells(6, 8).Value = aslab1.Name
                    mysheet.Cells(7, 8).Value = regionname


                    mysheet.Cells(18, 4).Value = dMu 'msd * dPhi
                    mysheet.Cells(19, 4).Value = d1 'h
                    mysheet.Cells(20, 4).Value = d5 'covery
                    mysheet.Cells(21, 4).Value = deff 'Depth to bar
                    mysheet.Cells(22, 4).Value = d3 'Depth to bar

                    mysheet.Cells(18, 9).Value = d4 'fy
                    mysheet.Cells(19, 9).Value = d2 'fcu
                    mysheet.Cells(20, 9).Value = d8 'Es
                    mysheet.Cells(21, 9).Value = dElim 'elimit
                    mysheet.Cells(22, 9).Value = d7 'esmin
                    mysheet.Cells(23, 9).Value = dPhi 'dPhi
                End If

                Dim x As Double
                x = deff - (deff ^ 2 - 2 * dMu / (0.85 * d2 * dPhi * 39.37)) ^ 0.5 'Actual depth of NA (less than x_b)
                If toexport = True Then
                    mysheet.Cells(29, 5).Value = x
                End If
                Dim xb As Double
                xb = (dElim / (dElim + d7)) * deff 'balanced depth of the neutral axis
                If toexport = True Then
                    mysheet.Cells(32, 6).Value = xb
                End If
                Dim beta1 As Double
                beta1 = 0.85 - 0.05 * ((d2 - 4000) / 1000) 'beta factor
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
                If toexport = True Then
                    mysheet.Cells(32, 12).Value = beta1 'beta factor
                End If

                Dim a As Double
                ' a is the limiting stress-block depth. An x above it calls for compression steel.
                a = beta1 * xb
                If toexport = True Then
                    mysheet.Cells(36, 4).Value = a 'beta1*xb
                End If

                Dim s1 As Double 'Maximum bending moment capacity that can be provided by a section with only steel reinforcement
                Dim s2 As Double
                Dim s3 As Double
                Dim s4, s5 As Double
                Dim s6 As Double
                Dim Ast As Double
                If x > a Then
                    ' Compression steel stress at the balanced depth, Es·elim·(xb − d3)/xb, capped
                    ' at fy. Es 200000 MPa is about 28.99e6 psi; with elim 0.003, xb 2.58 and d3
                    ' 1.18, this gives about 47,200 psi, under the 60,870 psi that fy 420 converts
                    ' to.
                    s4 = d8 * dElim * ((xb - d3) / xb)
                    If s4 > d4 Then 's4 = fy
                        s4 = d4
                    Else
                        s4 = s4
                    End If
                    ' s2 is the concrete force at depth a, and s5 is its moment with lever arm
                    ' deff − a/2 and dPhi. s3 is the moment left over for the steel pair.
                    s2 = 0.85 * d2 * 39.37 * a
                    s5 = s2 * (deff - a / 2) * dPhi
                    s3 = dMu - s5
                    ' s6 is the compression area in in² for s3, using the steel stress minus
                    ' 0.85·fc. s1 is the same area in mm².
                    s6 = (s3 / ((s4 - 0.85 * d2) * (deff - d3) * dPhi))
                    s1 = s6 * 645.16
                    ' Ast1 balances the concrete share and Ast2 the steel-pair share. Their sum is
                    ' converted to mm².
                    Dim Ast1 As Double = s5 / (d4 * (deff - a / 2) * dPhi)
                    Dim Ast2 As Double = s3 / (d4 * (deff - d3) * dPhi)
                    Ast = (Ast1 + Ast2) * 645.16 'square inch to milimeter conversion

                    ' A forced-double slab gets status −4, but the minimum, cap and assignment
                    ' below still run for this moment.
                    If aslab1.IsForcedDouble = True Then
                        If k = 1 Or k = 3 Then
                            aslab1.ErrorMaj = -4
                        Else
                            aslab1.ErrorMin = -4
                        End If
                    Else
                        Ast = Ast
                        s6 = s6
                        If k = 1 Or k = 3 Then
                            aslab1.ErrorMaj = 0
                        Else
                            aslab1.ErrorMin = 0
                        End If

                        If toexport = True Then
                            mysheet.Cells(41, 5).Value = s2
                            mysheet.Cells(41, 9).Value = s5
                            mysheet.Cells(45, 4).Value = s3
                            mysheet.Cells(45, 9).Value = s4
                            mysheet.Cells(48, 9).Value = s6
                            mysheet.Cells(51, 6).Value = Ast1
                            mysheet.Cells(51, 11).Value = Ast2
                            mysheet.Cells(55, 7).Value = Ast1 + Ast2
                        End If
                    End If

                Else
                    ' Under the limit the singly formula applies. A forced slab is scaled by its
                    ' alpha and gets status 0; any other slab gets −5.
                    Ast = dMu / (dPhi * d4 * (deff - x / 2))
                    If aslab1.IsForcedDouble = True Then
                        If (k = 1 Or k = 3) Then
                            Ast = Ast * aslab1.AlphaMajor
                            aslab1.ErrorMaj = 0
                        Else
                            Ast = Ast * aslab1.AlphaMinor
                            aslab1.ErrorMin = 0
                        End If

                    Else
                        If k = 1 Or k = 3 Then
                            aslab1.ErrorMaj = -5
                        Else
                            aslab1.ErrorMin = -5
                        End If

                    End If

                End If

                Dim dA, dAs As Double
                ' Minimum 0.0018·39.37·d converted to mm², used as a floor on Ast.
                dA = 0.0018 * (39.37 * (d1 - d5)) * 645.16
                If toexport = True Then
                    mysheet.Cells(62, 5).Value = dA
                End If
                If Ast > dA Then
                    Ast = Ast
                Else
                    Ast = dA
                End If

                ' Since 1.5748 = 0.04·39.37, this cap is 0.04·b·d in mm². For d 6.89 it is about
                ' 7000.
                dAs = 1.5748 * deff * 645.16
                If toexport = True Then
                    mysheet.Cells(58, 5).Value = dAs
                End If
                If Ast > dAs Then
                    Ast = dAs
                Else
                    Ast = Ast
                End If

                Arease(k) = Ast
                Aseprim(k) = s1

                ' Ast goes to the tension face and s6 to the opposite face, both through Math.Max.
                If aslab1.Istopp = True Then
                    If k = 1 Or k = 3 Then
                        aslab1.TopSteelAreaMajor = Math.Max(aslab1.TopSteelAreaMajor, s6)
                        aslab1.BotSteelAreaMajor = Math.Max(aslab1.BotSteelAreaMajor, Ast)
                    Else
                        aslab1.TopSteelAreaMinor = Math.Max(aslab1.TopSteelAreaMinor, s6)
                        aslab1.BotSteelAreaMinor = Math.Max(aslab1.BotSteelAreaMinor, Ast)
                    End If
                Else
                    If k = 1 Or k = 3 Then
                        aslab1.BotSteelAreaMajor = Math.Max(aslab1.BotSteelAreaMajor, s6)
                        aslab1.TopSteelAreaMajor = Math.Max(aslab1.TopSteelAreaMajor, Ast)
                    Else
                        aslab1.BotSteelAreaMinor = Math.Max(aslab1.BotSteelAreaMinor, s6)
                        aslab1.TopSteelAreaMinor = Math.Max(aslab1.TopSteelAreaMinor, Ast)
                    End If
                End If

                If toexport = True Then
                    mysheet.Protect(pass)
                    mybook.Save()
                    myapp.Workbooks.Close()
                    myapp.Application.Workbooks.Close()
                    myapp.Quit()
                    If System.Runtime.InteropServices.Marshal.IsComObject(myapp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(myapp)
                    mysheet = Nothing
                    mybook = Nothing
                    myapp = Nothing

                    ' closing popup error message (if any)
                    Dim myprocesses() As Process
                    myprocesses = System.Diagnostics.Process.GetProcessesByName("EXCEL")
                    Dim Excel As Process
                    Dim I As Integer = 0
                    While I < myprocesses.Length
                        Excel = myprocesses(I)
                        If Not excelsBefore.Any(Function(before) before.Id = Excel.Id) Then Excel.Kill()
                        I = I + 1
                    End While
                End If

            End If

        Next

    End Sub

#End Region

#Region "ECP Environment"
    ''' <summary>
    ''' Designs one slab when CodeID is 1. For each moment it solves a quadratic for the
    ''' stress-block depth, floors that depth at 0.1·d and compares the neutral-axis ratio with a
    ''' limit built from the yield strain. The singly branch takes the smaller of two areas and
    ''' floors it. The doubly branch adds compression steel when the moment exceeds Mu_1.
    ''' </summary>
    Public Sub SolveECP(ByVal aslab As DesignSlab)
        Dim excelsBefore As Process() = Process.GetProcessesByName("EXCEL")

        Dim MultipleMoment As Integer
        If aslab.mx2 = 0 Then
            MultipleMoment = 2
        Else
            MultipleMoment = 4
        End If

        For k = 1 To MultipleMoment

            Dim msd As Double
            Select Case k
                Case 1
                    msd = aslab.mx
                Case 2
                    msd = aslab.myy
                Case 3
                    msd = aslab.mx2
                Case 4
                    msd = aslab.myy2
            End Select

            Dim isbottom As Boolean = False
            If msd < 0 Then
                isbottom = True
            End If

            If isbottom = True Then
                aslab.Istopp = False
                aslab.Cover = aslab.CoverBottom
                aslab.dm = aslab.CoverTop

            Else
                aslab.Istopp = True
                aslab.Cover = aslab.CoverTop
                aslab.dm = aslab.CoverBottom

            End If

            msd = Abs(msd)

            If aslab.SinglyRFdBool = True Then
                Dim Arease(5) As Double
                Dim Arequiredm2 As Double

                Dim myapp As Excel.Application
                Dim mybook As Excel.Workbook
                Dim mysheet As Excel.Worksheet
                If toexport = True Then
                    Dim filename As String
                    filename = My.Application.Info.DirectoryPath
                    filename = filename & "\ECP Single Flexure Slab.xlsx"
                    Dim newfilename As String
                    newfilename = Exportpath
                    Dim stest As String = Replace(aslab.Name, ":", " ")

                    If k = 1 Then
                        newfilename = newfilename & "\Single-mxx-" & stest & ".xlsx"
                    ElseIf k = 2 Then
                        newfilename = newfilename & "\Single-myy-" & stest & ".xlsx"
                    ElseIf k = 3 Then
                        newfilename = newfilename & "\Single-mxx2-" & stest & ".xlsx"
                    ElseIf k = 4 Then
                        newfilename = newfilename & "\Single-myy2-" & stest & ".xlsx"
                    End If

                    Dim FSO = CreateObject("Scripting.FileSystemObject")
                    If FSO.fileexists(newfilename) = True Then
                        Kill(newfilename)
                        File.Copy(filename, newfilename)
                    Else
                        File.Copy(filename, newfilename)
                    End If

                    myapp = New Excel.Application
                    mybook = myapp.Workbooks.Open(newfilename)
                    mysheet = mybook.Worksheets("sheet1")

                    mysheet.Unprotect(pass)
                End If


                Dim fcu As Double = Val(aslab.fcu)
                Dim fy As Double = Val(aslab.Fyield)

                Dim h As Double = aslab.Thickness
                Dim coverm As Double = aslab.Cover
                Dim gamm_concrete As Double = Val(ECPGamC)
                Dim gamm_steel As Double = Val(ECPGamS)
                Dim elim_ec As Double = Val(ECPEcmax)
                Dim Es As Double = Val(aslab.Esteel)
                Dim deff As Double = h - coverm

                ' This template takes Es in (21, 9), so elim and the two factors sit one row lower
                ' than in the other singly sheets.
                If toexport = True Then
                    mysheet.Cells(6, 8).Value = aslab.Name
                    mysheet.Cells(7, 8).Value = regionname

                    mysheet.Cells(19, 4).Value = msd ' moment
                    mysheet.Cells(20, 4).Value = h  'Total Depth
                    mysheet.Cells(21, 4).Value = coverm
                    mysheet.Cells(22, 4).Value = deff

                    mysheet.Cells(19, 9).Value = fy      'fy
                    mysheet.Cells(20, 9).Value = fcu     'fcu 
                    mysheet.Cells(21, 9).Value = Es      'Es
                    mysheet.Cells(22, 9).Value = elim_ec  'elimit
                    mysheet.Cells(23, 9).Value = gamm_concrete
                    mysheet.Cells(24, 9).Value = gamm_steel
                End If

                ' The square root in the next step needs this discriminant to be non-negative.
                ' When it is negative, the moment gets status −1 and no area.
                If (0.67 * fcu * 1000 * (h - coverm)) ^ 2 < 4 * (0.67 * fcu * 1000) * (gamm_concrete * msd) / 2 Then
                    If k = 1 Or k = 3 Then
                        aslab.ErrorMaj = -1
                    Else
                        aslab.ErrorMin = -1
                    End If
                Else

                    Dim blockDepth As Double
                    ' Smaller root of 335·fcu·x² − 670·fcu·d·x + γc·M = 0, which is γc·M =
                    ' 0.67·fcu·1000·x·(d − x/2). The denominator 1.34·fcu·500 equals 670·fcu.
                    blockDepth = (0.67 * fcu * 1000 * (h - coverm) - ((0.67 * fcu * 1000 * (h - coverm)) ^ 2 - 4 * (0.67 * fcu * 1000) * (gamm_concrete * (msd / 2))) ^ 0.5) / (1.34 * fcu * 500)

                    ' Floor on the block depth: for d 175 it is at least 17.5.
                    If blockDepth < 0.1 * deff Then
                        blockDepth = 0.1 * deff
                    Else
                        blockDepth = blockDepth
                    End If

                    If toexport = True Then
                        mysheet.Cells(31, 3).Value = blockDepth
                    End If
                    Dim del As Double
                    ' Neutral-axis ratio: block depth divided by 0.8, then by d. A block depth of
                    ' 20 with d 175 gives 25/175 ≈ 0.143.
                    del = blockDepth / 0.8 / deff

                    If toexport = True Then
                        mysheet.Cells(41, 3).Value = del
                    End If
                    Dim betalim As Double
                    ' Limiting ratio from strains. Fy 360, γs 1.15 and Es 200000 give a yield
                    ' strain of about 0.001565; with elim 0.003, (2/3)·0.003/0.004565 ≈ 0.438.
                    betalim = (2 / 3) * (elim_ec / (elim_ec + (fy / gamm_steel) / Es))

                    If toexport = True Then
                        mysheet.Cells(36, 3).Value = betalim
                    End If

                    ' A ratio above the limit gets status −2 and no area.
                    If del > betalim Then
                        If k = 1 Or k = 3 Then
                            aslab.ErrorMaj = -2
                        Else
                            aslab.ErrorMin = -2
                        End If
                    Else
                        If k = 1 Or k = 3 Then
                            aslab.ErrorMaj = 0
                        Else
                            aslab.ErrorMin = 0
                        End If

                        Dim ase1 As Double '500*XU/FY 'cm^2/m
                        ' Tension area that balances the concrete block. With fcu 25, block depth
                        ' 20, γs 1.15, γc 1.5 and fy 360: 335,000·1.15/540 ≈ 713.
                        ase1 = ((0.67 * fcu * 1000 * blockDepth) * gamm_steel) / (gamm_concrete * fy)
                        If toexport = True Then
                            mysheet.Cells(46, 3).Value = ase1
                        End If

                        Dim abar As Double
                        ' The ranges are half-open. An fy below 240, or at 500 and above, matches
                        ' none of them, so abar and ase2 stay 0.
                        If fy >= 240 And fy < 280 Then
                            abar = 0.0008560000000000001
                        End If
                        If fy >= 280 And fy < 360 Then
                            abar = 0.0007
                        End If
                        If fy >= 360 And fy < 400 Then
                            abar = 0.0005
                        End If
                        If fy >= 400 And fy < 450 Then
                            abar = 0.00043099999999999996
                        End If
                        If fy >= 450 And fy < 500 Then
                            abar = 0.000365
                        End If
                        Dim ase2 As Double
                        ' For example, fy 360, fcu 25 and d 175 give 0.0005·25·175000 = 2187.5.
                        ase2 = abar * fcu * (1000 * (h - coverm))
                        If toexport = True Then
                            mysheet.Cells(50, 5).Value = ase2
                        End If

                        Dim ase3 As Double
                        ' Only an fy of exactly 240 or 280 gets 2.5·d. Any other value gets 1.5·d,
                        ' which is 262.5 for d 175.
                        If fy = 240 Or fy = 280 Then
                            ase3 = 2.5 * (h - coverm)
                        Else
                            ase3 = 1.5 * (h - coverm)
                        End If
                        If toexport = True Then
                            mysheet.Cells(54, 5).Value = ase3
                        End If

                        If aslab.Istopp = False Then
                            Dim Asemaj As Double
                            ' The stored area is the smaller of ase1 and ase2, raised to at least
                            ' ase3. With 713, 2187.5 and 262.5 the result is 713.
                            If ase1 > ase2 Then
                                Asemaj = ase2
                            Else
                                Asemaj = ase1
                            End If

                            If Asemaj > ase3 Then
                                Asemaj = Asemaj
                            Else
                                Asemaj = ase3
                            End If
                            Arease(k) = Asemaj


                            If k = 1 Or k = 3 Then 'major
                                aslab.ErrorMaj = 0
                                aslab.BotSteelAreaMajor = Math.Max(aslab.BotSteelAreaMajor, Asemaj)
                            Else 'minor
                                aslab.ErrorMin = 0
                                aslab.BotSteelAreaMinor = Math.Max(aslab.BotSteelAreaMinor, Asemaj)
                            End If
                        Else
                            Dim Asemaj As Double
                            If ase1 > ase2 Then
                                Asemaj = ase2
                            Else
                                Asemaj = ase1
                            End If
                            If Asemaj > ase3 Then
                                Asemaj = Asemaj
                            Else
                                Asemaj = ase3
                            End If
                            Arease(k) = Asemaj


                            If k = 1 Or k = 3 Then 'major
                                aslab.ErrorMaj = 0
                                aslab.TopSteelAreaMajor = Math.Max(aslab.TopSteelAreaMajor, Asemaj)
                            Else 'minor
                                aslab.ErrorMin = 0
                                aslab.TopSteelAreaMinor = Math.Max(aslab.TopSteelAreaMinor, Asemaj)
                            End If
                        End If

                    End If

                End If

                If toexport = True Then
                    mysheet.Protect(pass)
                    mybook.Save()
                    myapp.Workbooks.Close()
                    myapp.Application.Workbooks.Close()
                    myapp.Quit()
                    If System.Runtime.InteropServices.Marshal.IsComObject(myapp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(myapp)
                    mysheet = Nothing
                    mybook = Nothing
                    myapp = Nothing

                    ' closing popup error message (if any)

                    Dim myprocesses() As Process
                    myprocesses = System.Diagnostics.Process.GetProcessesByName("EXCEL")
                    Dim Excel As Process
                    Dim I As Integer = 0
                    While I < myprocesses.Length
                        Excel = myprocesses(I)
                        If Not excelsBefore.Any(Function(before) before.Id = Excel.Id) Then Excel.Kill()
                        I = I + 1
                    End While
                End If

            Else ' doubly check!
                Dim Arease(5) As Double
                Dim Aseprim(5) As Double
                Dim Arequiredm2 As Double
                Dim Arequiredm2pr As Double

                Dim myapp As Excel.Application
                Dim mybook As Excel.Workbook
                Dim mysheet As Excel.Worksheet
                If toexport = True Then
                    Dim filename As String = My.Application.Info.DirectoryPath
                    filename = filename & "\ECP Double Flexure Slab.xlsx"
                    Dim newfilename As String
                    newfilename = Exportpath
                    Dim stest As String = Replace(aslab.Name, ":", " ")

                    Dim atest As String = aslab.Name.Trim
                    If k = 1 Then
                        newfilename = newfilename & "\Double-mxx-" & stest & ".xlsx"
                    ElseIf k = 2 Then
                        newfilename = newfilename & "\Double-myy-" & stest & ".xlsx"
                    ElseIf k = 3 Then
                        newfilename = newfilename & "\Double-mxx2-" & stest & ".xlsx"
                    ElseIf k = 4 Then
                        newfilename = newfilename & "\Double-myy2-" & stest & ".xlsx"
                    End If

                    ' Passing True as the third argument replaces an earlier workbook in one step.
                    File.Copy(filename, newfilename, True)

                    myapp = New Excel.Application
                    mybook = myapp.Workbooks.Open(newfilename)
                    mysheet = mybook.Worksheets("sheet1")

                    mysheet.Unprotect(pass)
                End If


                Dim fcu As Double = Val(aslab.fcu)
                Dim fy As Double = Val(aslab.Fyield)
                Dim h As Double = aslab.Thickness
                Dim coverm As Double = aslab.Cover
                Dim dm As Double = aslab.CoverTop
                Dim gamm_concrete As Double = Val(ECPGamC)
                Dim gamm_steel As Double = Val(ECPGamS)
                Dim elim_ec As Double = Val(ECPEcmax)
                Dim Es As Double = Val(aslab.Esteel)
                Dim deff As Double = h - coverm
                Dim Mu_1 As Double
                Dim As_prim As Double


                ' The double template uses columns 5 and 10 from row 18 and takes dm in (22, 5).
                If toexport = True Then
                    mysheet.Cells(6, 8).Value = aslab.Name
                    mysheet.Cells(7, 8).Value = regionname

                    mysheet.Cells(18, 5).Value = msd ' moment
                    mysheet.Cells(19, 5).Value = h  'Total Depth
                    mysheet.Cells(20, 5).Value = coverm
                    mysheet.Cells(21, 5).Value = deff
                    mysheet.Cells(22, 5).Value = dm

                    mysheet.Cells(18, 10).Value = fy      'fy
                    mysheet.Cells(19, 10).Value = fcu     'fcu 
                    mysheet.Cells(20, 10).Value = Es      'Es
                    mysheet.Cells(21, 10).Value = elim_ec  'elimit
                    mysheet.Cells(22, 10).Value = gamm_concrete
                    mysheet.Cells(23, 10).Value = gamm_steel
                End If

                ' Same discriminant test as the singly branch, using deff. A negative value gives
                ' status −1.
                If (0.67 * fcu * 1000 * deff) ^ 2 < 4 * (0.67 * fcu * 1000) * (gamm_concrete * msd) / 2 Then
                    If k = 1 Or k = 3 Then
                        aslab.ErrorMaj = -1
                    Else
                        aslab.ErrorMin = -1
                    End If
                Else
                    Dim blockDepth As Double
                    blockDepth = (0.67 * fcu * 1000 * deff - ((0.67 * fcu * 1000 * deff) ^ 2 - 4 * (0.67 * fcu * 1000) * (gamm_concrete * (msd / 2))) ^ 0.5) / (1.34 * fcu * 500)

                    If blockDepth < 0.1 * deff Then
                        blockDepth = 0.1 * deff
                    Else
                        blockDepth = blockDepth
                    End If

                    If toexport = True Then
                        mysheet.Cells(29, 10).Value = blockDepth
                    End If
                    Dim As_tension As Double
                    ' Tension area for the floored block depth, used when msd exceeds Mu_1.
                    As_tension = ((0.67 * fcu * 1000 * blockDepth) * gamm_steel) / (gamm_concrete * fy)

                    Dim delta As Double 'compression or tension steel (Mu/b*deff^deff = ku <= 0.15 no compression force assumed) (2.6.3.5)
                    delta = blockDepth / 0.8 / deff
                    If toexport = True Then
                        mysheet.Cells(36, 5).Value = delta
                    End If
                    Dim XUb_deff As Double
                    ' Same limiting neutral-axis ratio as betalim in the singly branch.
                    XUb_deff = 0.6666666666666666 * (elim_ec / (elim_ec + (fy / gamm_steel) / Es))
                    If toexport = True Then
                        mysheet.Cells(32, 7).Value = XUb_deff
                    End If

                    Dim betalim As Double
                    betalim = 0.8 * XUb_deff * deff

                    Dim Alim As Double
                    Dim abar As Double

                    ' abar ends as 0.2 for fy up to 240, 0.15 for fy above 240 up to 360, and 0.1
                    ' above 360.
                    If fy <= 240 Then
                        abar = 0.2
                    Else
                        abar = 0.2
                    End If

                    If fy > 240 And fy <= 360 Then
                        abar = 0.15
                    ElseIf fy > 360 Then
                        abar = 0.1

                    End If
                    If toexport = True Then
                        mysheet.Cells(35, 10).Value = abar
                    End If

                    ' Limit on the depth of the compression steel. For example, fy 400 and d 175
                    ' give 17.5, so a dm of 30 fails with status −3 and no area.
                    Alim = abar * deff
                    If toexport = True Then
                        mysheet.Cells(36, 10).Value = Alim
                    End If

                    If dm > Alim Then
                        If k = 1 Or k = 3 Then
                            aslab.ErrorMaj = -3
                        Else
                            aslab.ErrorMin = -3
                        End If
                    Else
                        ' Mu_1 is the moment threshold for compression steel and depends only on
                        ' fcu, fy and deff.
                        Mu_1 = 0.67 * fcu * 0.8 * 1000 * deff * 460 * (deff - 0.4 * deff * 460 / (690 + fy)) / ((690 + fy) * 1.5)

                        If toexport = True Then
                            mysheet.Cells(43, 9).Value = Mu_1
                        End If

                        If msd > Mu_1 Then
                            As_tension = As_tension 'fy = 460 N/mm2
                            ' Compression area for the moment above Mu_1, taken over the lever arm
                            ' deff − dm and scaled by γs/fy.
                            As_prim = (msd - Mu_1) * gamm_steel / (fy * (deff - dm))
                            ' A forced-double slab gets status −4, but the face assignment below
                            ' still runs for this moment.
                            If aslab.IsForcedDouble = True Then
                                If k = 1 Or k = 3 Then
                                    aslab.ErrorMaj = -4
                                Else
                                    aslab.ErrorMin = -4
                                End If

                            Else
                                As_tension = As_tension
                                As_prim = As_prim
                                If k = 1 Or k = 3 Then
                                    aslab.ErrorMaj = 0
                                Else
                                    aslab.ErrorMin = 0
                                End If

                                If toexport = True Then
                                    mysheet.Cells(39, 7).Value = As_tension
                                    mysheet.Cells(47, 8).Value = As_prim
                                End If
                            End If

                        Else
                            'calculate As_tension and As_prim again
                            As_tension = (0.67 * fcu * 1000 * blockDepth * gamm_steel) / (gamm_concrete * fy)
                            ' Under Mu_1, a forced slab scales the tension area by its alpha and
                            ' gets status 0. Any other slab gets −5 and still goes through the
                            ' assignment.
                            If aslab.IsForcedDouble = True Then
                                If k = 1 Or k = 3 Then
                                    As_tension = As_tension * aslab.AlphaMajor
                                Else
                                    As_tension = As_tension * aslab.AlphaMinor
                                End If
                                As_prim = As_prim
                                If k = 1 Or k = 3 Then
                                    aslab.ErrorMaj = 0
                                Else
                                    aslab.ErrorMin = 0
                                End If
                            Else
                                If k = 1 Or k = 3 Then
                                    aslab.ErrorMaj = -5
                                Else
                                    aslab.ErrorMin = -5
                                End If

                            End If

                        End If

                        If aslab.Istopp = False Then
                            Dim abar2 As Double
                            If fy >= 240 And fy < 280 Then
                                abar2 = 0.0008560000000000001
                            End If
                            If fy >= 280 And fy < 360 Then
                                abar2 = 0.0007
                            End If
                            If fy >= 360 And fy < 400 Then
                                abar2 = 0.0005
                            End If
                            If fy >= 400 And fy < 450 Then
                                abar2 = 0.00043099999999999996
                            End If
                            If fy >= 450 And fy < 500 Then
                                abar2 = 0.000365
                            End If

                            Dim apmin7 As Double
                            ' apmin7 caps the tension area: a value above it is stored as apmin7
                            ' directly rather than through Math.Max. With fy 360, fcu 25 and d 175
                            ' it is 2187.5 plus As_prim.
                            apmin7 = abar2 * fcu * (1000 * deff) + As_prim
                            If toexport = True Then
                                mysheet.Cells(52, 9).Value = apmin7
                            End If

                            Arease(k) = As_tension
                            Aseprim(k) = As_prim

                            If k = 1 Or k = 3 Then
                                If As_tension > apmin7 Then
                                    aslab.BotSteelAreaMajor = apmin7
                                Else
                                    aslab.BotSteelAreaMajor = Math.Max(aslab.BotSteelAreaMajor, As_tension)
                                End If
                                aslab.TopSteelAreaMajor = Math.Max(aslab.TopSteelAreaMajor, As_prim)
                            Else
                                If As_tension > apmin7 Then
                                    aslab.BotSteelAreaMinor = apmin7
                                Else
                                    aslab.BotSteelAreaMinor = Math.Max(aslab.BotSteelAreaMinor, As_tension)
                                End If
                                aslab.TopSteelAreaMinor = Math.Max(aslab.TopSteelAreaMinor, As_prim)
                            End If

                            ' The sheet receives the accumulated field values, so a larger area
                            ' from an earlier moment can appear in this moment's sheet.
                            If k = 1 Or k = 3 Then
                                If toexport = True Then
                                    mysheet.Cells(39, 7).Value = aslab.BotSteelAreaMajor
                                    mysheet.Cells(47, 8).Value = aslab.TopSteelAreaMajor
                                End If
                            Else
                                If toexport = True Then
                                    mysheet.Cells(39, 7).Value = aslab.BotSteelAreaMinor
                                    mysheet.Cells(47, 8).Value = aslab.TopSteelAreaMinor
                                End If
                            End If
                        Else
                            Dim abar2 As Double
                            If fy >= 240 And fy < 280 Then
                                abar2 = 0.0008560000000000001
                            End If
                            If fy >= 280 And fy < 360 Then
                                abar2 = 0.0007
                            End If
                            If fy >= 360 And fy < 400 Then
                                abar2 = 0.0005
                            End If
                            If fy >= 400 And fy < 450 Then
                                abar2 = 0.00043099999999999996
                            End If
                            If fy >= 450 And fy < 500 Then
                                abar2 = 0.000365
                            End If

                            Dim apmin7 As Double
                            apmin7 = abar2 * fcu * (1000 * deff) + As_prim
                            If toexport = True Then
                                mysheet.Cells(52, 9).Value = apmin7
                            End If

                            Arease(k) = As_tension
                            Aseprim(k) = As_prim

                            If k = 1 Or k = 3 Then 'major
                                If As_tension > apmin7 Then
                                    aslab.TopSteelAreaMajor = apmin7
                                Else
                                    aslab.TopSteelAreaMajor = Math.Max(aslab.TopSteelAreaMajor, As_tension)
                                End If
                                aslab.BotSteelAreaMajor = Math.Max(aslab.BotSteelAreaMajor, As_prim)
                            Else 'minor
                                If As_tension > apmin7 Then
                                    aslab.TopSteelAreaMinor = apmin7
                                Else
                                    aslab.TopSteelAreaMinor = Math.Max(aslab.TopSteelAreaMinor, As_tension)
                                End If
                                aslab.BotSteelAreaMinor = Math.Max(aslab.BotSteelAreaMinor, As_prim)
                            End If

                            If k = 1 Or k = 3 Then
                                If toexport = True Then
                                    mysheet.Cells(39, 7).Value = aslab.TopSteelAreaMajor
                                    mysheet.Cells(47, 8).Value = aslab.BotSteelAreaMajor
                                End If
                            Else
                                If toexport = True Then
                                    mysheet.Cells(39, 7).Value = aslab.TopSteelAreaMinor
                                    mysheet.Cells(47, 8).Value = aslab.BotSteelAreaMinor
                                End If
                            End If
                        End If

                    End If

                End If

                If toexport = True Then
                    mysheet.Protect(pass)
                    mybook.Save()
                    myapp.Workbooks.Close()
                    myapp.Application.Workbooks.Close()
                    myapp.Quit()
                    If System.Runtime.InteropServices.Marshal.IsComObject(myapp) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(myapp)
                    mysheet = Nothing
                    mybook = Nothing
                    myapp = Nothing

                    ' closing popup error message (if any)
                    Dim myprocesses() As Process
                    myprocesses = System.Diagnostics.Process.GetProcessesByName("EXCEL")
                    Dim Excel As Process
                    Dim I As Integer = 0
                    While I < myprocesses.Length
                        Excel = myprocesses(I)
                        If Not excelsBefore.Any(Function(before) before.Id = Excel.Id) Then Excel.Kill()
                        I = I + 1
                    End While
                End If

            End If

        Next

    End Sub
#End Region

#Region "Export"

    ''' <summary>
    ''' Writes the slab count, then for each slab its name, ErrorMaj and ErrorMin. After each status
    ''' come the top and bottom areas for that direction, but only when the status is 0. A reader
    ''' must branch on every status line: ErrorMaj −2 is followed directly by the ErrorMin line.
    ''' </summary>
    Public Sub Export()

        ' A StreamWriter opened with only a path replaces any existing $SDDR$.
        Dim s As New StreamWriter(My.Application.Info.DirectoryPath & "\$SDDR$")

        s.WriteLine(MySlabs.Count)
        For Each dslab As DesignSlab In MySlabs
            Dim slabID As Integer
            slabID = MySlabs.IndexOf(dslab) + 1
            s.WriteLine(dslab.Name)

            s.WriteLine(dslab.ErrorMaj)
            Select Case dslab.ErrorMaj
                Case 0
                    ' Top comes before bottom, here and for the minor direction.
                    s.WriteLine(dslab.TopSteelAreaMajor)
                    s.WriteLine(dslab.BotSteelAreaMajor)
            End Select

            s.WriteLine(dslab.ErrorMin)
            Select Case dslab.ErrorMin
                Case 0
                    s.WriteLine(dslab.TopSteelAreaMinor)
                    s.WriteLine(dslab.BotSteelAreaMinor)
            End Select

            PLDesign_run_log.ListBox1.Items.Add("Slab " & slabID & "/" & MySlabs.Count & " design results exported")
        Next

        s.Close()

    End Sub
#End Region


End Class
