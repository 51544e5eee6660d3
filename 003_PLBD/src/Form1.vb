' Runs a batch reinforced beam design as soon as the form loads. Import reads the chosen design
' code and its factors, the export choice, and every beam with its sections from text files beside
' the executable into MyBeams. The load handler then sends each section through flexure, shear and
' torsion solvers picked by CodeID, logging progress to the run log list box. Export then writes
' the results to another text file, and the form closes. CodeID and the per-code factor fields are
' shared state that Import must fill before any solver runs.
Imports System.IO
Imports PLBD.designobjects
Imports Excel = Microsoft.Office.Interop.Excel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filled by Import in file order; a beam's position in this list plus one is the beam number
    ''' shown in log messages.
    ''' </summary>
    Public MyBeams As New List(Of DesignBeam)
    ' code data
    Dim CodeID As Integer
    ' Egyptian Code ECP 203-2007 data ONLY
    Public ECPGamC As Double
    Public ECPGamS As Double
    Public ECPEcmax As Double
    ' ACI 318-11 data 
    Public ACIPhi As Double
    Public ACIPhiST As Double
    Public ACIEcmax As Double
    Public ACIEsmin As Double
    ' EC2 data
    Public EC2GamC As Double
    Public EC2GamS As Double
    Public EC2Ecmax As Double
    ' path data
    Public toexport As Boolean ' to export calculations detialled design report to excel or no
    ''' <summary>
    ''' Read from the second line of path.txt only in that case; otherwise it stays Nothing.
    ''' </summary>
    Public Exportpath As String ' if export, exportpath notes will be recorded
    Public pass As String = "PLACEHOLDER_PASSWORD"

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The whole program runs here. Import must come first because it sets CodeID and the factors
    ''' the solvers use. If CodeID is not 1, 2 or 3, no Select branch matches, so sections go
    ''' undesigned but Export still writes them. The form then closes with no user interaction.
    ''' </summary>
    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' import, design, export
        PLDesign_run_log.ListBox1.Items.Clear()
        PLDesign_run_log.Show()
        PLDesign_run_log.ListBox1.Items.Add("Start beam design.....")
        Import()


        For Each designtk As DesignBeam In MyBeams
            ' IndexOf scans the list to get the 1-based number used only in log text; with 3
            ' beams, the second logs as 2/3.
            Dim itemNO As Integer = MyBeams.IndexOf(designtk) + 1
            PLDesign_run_log.ListBox1.Items.Add("Beam " & itemNO & "/" & MyBeams.Count & "design started: " & designtk.Sections.Count & "sections")
            For Each item As designobjects.designsection In designtk.Sections
                Dim sectionNo As Integer = designtk.Sections.IndexOf(item) + 1
                ' Each section is solved in the fixed order flexure, shear, torsion, with a log
                ' line after each step.
                Select Case Me.CodeID
                    Case 1 ' ECP
                        Me.SolveECPFlexure(designtk, item)
                        PLDesign_run_log.ListBox1.Items.Add("Beam " & itemNO & "/" & MyBeams.Count & " : section" & sectionNo & "/" & designtk.Sections.Count & " designed for flexure.")
                        Me.SolveECPShear(designtk, item)
                        PLDesign_run_log.ListBox1.Items.Add("Beam " & itemNO & "/" & MyBeams.Count & " : section" & sectionNo & "/" & designtk.Sections.Count & " designed for shear.")
                        Me.SolveECPTorsion(designtk, item)
                        PLDesign_run_log.ListBox1.Items.Add("Beam " & itemNO & "/" & MyBeams.Count & " : section" & sectionNo & "/" & designtk.Sections.Count & " designed for torsion.")
                    Case 2 ' ACI
                        Me.SolveACIFlexure(designtk, item)
                        PLDesign_run_log.ListBox1.Items.Add("Beam " & itemNO & "/" & MyBeams.Count & " : section" & sectionNo & "/" & designtk.Sections.Count & " designed for flexure.")
                        Me.SolveACIShear(designtk, item)
                        PLDesign_run_log.ListBox1.Items.Add("Beam " & itemNO & "/" & MyBeams.Count & " : section" & sectionNo & "/" & designtk.Sections.Count & " designed for shear.")
                        Me.SolveACITorsion(designtk, item)
                        PLDesign_run_log.ListBox1.Items.Add("Beam " & itemNO & "/" & MyBeams.Count & " : section" & sectionNo & "/" & designtk.Sections.Count & " designed for torsion.")
                    Case 3 ' EC2
                        Me.SolveECFlexure(designtk, item)
                        PLDesign_run_log.ListBox1.Items.Add("Beam " & itemNO & "/" & MyBeams.Count & " : section" & sectionNo & "/" & designtk.Sections.Count & " designed for flexure.")
                        Me.SolveECShear(designtk, item)
                        PLDesign_run_log.ListBox1.Items.Add("Beam " & itemNO & "/" & MyBeams.Count & " : section" & sectionNo & "/" & designtk.Sections.Count & " designed for shear.")
                        Me.SolveECTorsion(designtk, item)
                        PLDesign_run_log.ListBox1.Items.Add("Beam " & itemNO & "/" & MyBeams.Count & " : section" & sectionNo & "/" & designtk.Sections.Count & " designed for torsion.")
                End Select

            Next
            PLDesign_run_log.ListBox1.Items.Add("Beam " & itemNO & "/" & MyBeams.Count & " completely designed.")

        Next

        Export()
        Me.Close()
    End Sub
    Public Sub Import()
        PLDesign_run_log.ListBox1.Items.Add("Retreiving code data")
        ' The file holds the code ID on its first line, then factor lines in the order assigned
        ' below: three for ECP or EC2, four for ACI. Val turns a missing or non-numeric line into
        ' 0.
        Dim CodeReader As New System.IO.StreamReader(My.Application.Info.DirectoryPath & "\" & "$CDF$")
        Me.CodeID = CInt(Val(CodeReader.ReadLine)) ' code ID: 1:ECP, 2:ACI, 3:EC2
        Select Case Me.CodeID
            Case 1 ' ECP
                Me.ECPGamC = Val(CodeReader.ReadLine)
                Me.ECPGamS = Val(CodeReader.ReadLine)
                Me.ECPEcmax = Val(CodeReader.ReadLine)
            Case 2 ' ACI
                Me.ACIPhi = Val(CodeReader.ReadLine)
                Me.ACIPhiST = Val(CodeReader.ReadLine)
                Me.ACIEcmax = Val(CodeReader.ReadLine)
                Me.ACIEsmin = Val(CodeReader.ReadLine)
            Case 3 ' EC2
                Me.EC2GamC = Val(CodeReader.ReadLine)
                Me.EC2GamS = Val(CodeReader.ReadLine)
                Me.EC2Ecmax = Val(CodeReader.ReadLine)
        End Select
        CodeReader.Close()
        PLDesign_run_log.ListBox1.Items.Add("Design code: " & Me.CodeID)

        Dim pathreader As New StreamReader(My.Application.Info.DirectoryPath & "\" & "path.txt")
        ' A first line of 1 turns export on, and the next line is the path. Any other value,
        ' including an empty line that gives 0, leaves export off.
        Dim q As Integer = CInt(Val(pathreader.ReadLine))
        If q <> 1 Then
        Else
            Me.toexport = True
            Me.Exportpath = pathreader.ReadLine
            PLDesign_run_log.ListBox1.Items.Add("Calculation notes will be exported to: " & Me.Exportpath)
            ' Skips the "not requested" log line, so only one of the two messages appears.
            GoTo jump
        End If
        PLDesign_run_log.ListBox1.Items.Add("Calculation notes are not requested.")
jump:
        pathreader.Close()
        '----- import data for each DesignBeam in a loop
        Dim BReader As New StreamReader(My.Application.Info.DirectoryPath & "\" & "$BDD$")
        ' Layout: the beam count, then per beam its name, breadth, depth and section count,
        ' followed by that many section blocks. Lines are read strictly in sequence, so a missing
        ' or extra line shifts every later value. For example, NOB of 2 with section counts 3 and
        ' 1 reads four section blocks.
        Dim NOB As Integer = CInt(Val(BReader.ReadLine))
        PLDesign_run_log.ListBox1.Items.Add(NOB & "beams will be designed.")
        For l1 As Integer = 1 To NOB 'iterate for each beam
            Dim tbeam As New designobjects.DesignBeam
            tbeam.BeamName = BReader.ReadLine
            tbeam.Breadth = Val(BReader.ReadLine)
            tbeam.Depth = Val(BReader.ReadLine)
            Dim nos As Integer = CInt(Val(BReader.ReadLine))
            For l2 As Integer = 1 To nos 'iterate for each section
                Dim tsec As New designobjects.designsection
                tsec.SectionName = BReader.ReadLine
                tsec.CoverBot = Val(BReader.ReadLine)
                tsec.CoverTop = Val(BReader.ReadLine)
                Dim singlyDouble As Integer = CInt(Val(BReader.ReadLine))
                If singlyDouble = 1 Then
                    tsec.SinglyRFdBool = True
                Else
                    tsec.SinglyRFdBool = False
                End If
                ' Only the exact text F adds an alpha line; any other value reads no extra line.
                Dim reinftype As String = BReader.ReadLine
                If reinftype = "F" Then ' in case of forcedouble, read alpha line
                    tsec.IsForcedDouble = True
                    tsec.Alpha = Val(BReader.ReadLine)
                Else
                    tsec.IsForcedDouble = False
                End If
                tsec.Econcrete = Val(BReader.ReadLine)
                tsec.Esteel = Val(BReader.ReadLine)
                tsec.Fyield = Val(BReader.ReadLine)
                tsec.Fyieldstirrups = Val(BReader.ReadLine)
                tsec.fcu = Val(BReader.ReadLine)
                ' This line is either the word Envelope or, for user input, the moment value
                ' itself, so the two branches consume a different number of lines.
                Dim envluser As String = BReader.ReadLine 'if envelope, read 2 val, else read 1 value. 
                ' this reads either envelope or user line.
                'in case of envelope read 2 values
                If envluser = "Envelope" Then
                    tsec.Moment = Val(BReader.ReadLine)
                    tsec.Moment1 = Val(BReader.ReadLine)
                    ' In the envelope branch, Istopp is set only when the first moment is
                    ' positive; otherwise it keeps the value it had on construction. Both moments
                    ' keep their sign.
                    If tsec.Moment > 0 Then
                        tsec.Istopp = True
                    End If
                    tsec.IsEnvelope = True
                Else 'in case of user line read the second line (that is stored in envluser), convert then and detect if top or bottom
                    tsec.Moment = Val(envluser)
                    ' The sign picks the face: +50 gives Istopp False and a stored moment of 50,
                    ' while -50 or 0 gives Istopp True, and -50 is stored as 50.
                    If tsec.Moment > 0 Then
                        'Istopp = Reinforce with bottom steel at this section, 
                        '   so if Mu is positive, bottom will be reinforced with steel
                        tsec.Istopp = False
                    Else
                        tsec.Istopp = True
                    End If
                    tsec.Moment = Math.Abs(tsec.Moment)
                End If
                ' Shear and torsion keep only their magnitude, so their sign in the file is lost.
                tsec.Shear = Math.Abs(Val(BReader.ReadLine))
                tsec.Torsion = Math.Abs(Val(BReader.ReadLine))

                ' When Sections has not been created, Add throws and the catch puts a new one-item
                ' list in its place; the same pattern guards MyBeams below.
                Try
                    tbeam.Sections.Add(tsec)
                Catch ex As Exception
                    Dim tlist As New List(Of designsection)
                    tlist.Add(tsec)
                    tbeam.Sections = tlist
                End Try
            Next
            Try
                MyBeams.Add(tbeam)
            Catch ex As Exception
                Dim tlist As New List(Of DesignBeam)
                tlist.Add(tbeam)
                Me.MyBeams = tlist
            End Try
            PLDesign_run_log.ListBox1.Items.Add(l1 & "/" & NOB & "beams imported.")
        Next
        BReader.Close()

    End Sub

    ''' <summary>
    ''' Writes $BDDR$: the beam count, then per beam its name and section count, then per section
    ''' its name, ErrorFlexure with the top and bottom areas only when it is 0, ErrorShear with
    ''' ShearReinf only when it is 0, and ErrorTorsion with the stirrup and longitudinal areas only
    ''' when it is 0 (read back by SYTALIX, Geometry.BeamDesign.vb).
    ''' </summary>
    Public Sub Export()

        ' The file is written on every run in the executable's folder and overwrites any earlier
        ' one. Result lines are conditional, so a reader must take each error value first to know
        ' whether values follow. A section with ErrorFlexure 0, ErrorShear 2 and ErrorTorsion 0
        ' gives eight lines: name, 0, top, bottom, 2, 0, stirrup, longitudinal.
        Dim s As New StreamWriter(My.Application.Info.DirectoryPath & "\" & "$BDDR$")

        s.WriteLine(MyBeams.Count)
        For Each dbeam As DesignBeam In MyBeams
            s.WriteLine(dbeam.BeamName)
            s.WriteLine(dbeam.Sections.Count)
            For Each dsec As designsection In dbeam.Sections
                s.WriteLine(dsec.SectionName)

                s.WriteLine(dsec.ErrorFlexure)
                If dsec.ErrorFlexure = 0 Then
                    s.WriteLine(dsec.TopSteelAreaMajor)
                    s.WriteLine(dsec.BotSteelAreaMajor)
                End If

                s.WriteLine(dsec.ErrorShear)
                If dsec.ErrorShear = 0 Then
                    s.WriteLine(dsec.ShearReinf)
                End If

                s.WriteLine(dsec.ErrorTorsion)
                If dsec.ErrorTorsion = 0 Then
                    s.WriteLine(dsec.TorsionStirReinf)
                    s.WriteLine(dsec.TorsionLongReinf)
                End If
            Next
            PLDesign_run_log.ListBox1.Items.Add("Beam " & MyBeams.IndexOf(dbeam) + 1 & "/" & MyBeams.Count & " design results exported")
        Next

        s.Close()

    End Sub

End Class
