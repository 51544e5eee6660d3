' On load, reads a design code number and its factors from $CDF$ in the application folder, then a
' list of named cases from $PUN$, and writes each name with one shear stress result to $PUNR$
' before closing. $CDF$ must be read first, because CodeID and the code fields it fills decide
' which formulas the case loop uses. For each case the result is the smallest of three candidate
' stresses: flexural, punching and rotation.
Imports System.IO


Public Class Form1
    Dim CodeID As Integer

    Public ECPGamC As Double
    Public ECPGamS As Double
    Public ECPEcmax As Double

    Public ACIPhi As Double
    Public ACIPhiST As Double
    Public ACIEcmax As Double
    Public ACIEsmin As Double

    Public EC2GamC As Double
    Public EC2GamS As Double
    Public EC2Ecmax As Double


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim tmp As Double
        Dim count As Integer
        Dim oname As String
        Dim istr As StreamReader
        Dim ostr As StreamWriter


        istr = New StreamReader(My.Application.Info.DirectoryPath & "\$CDF$")
        ' Val gives 0 for a blank or non-numeric line, so the code falls to Case Else and every
        ' candidate stays 0.
        CodeID = Val(istr.ReadLine)

        Select Case CodeID


            Case Is = 1 ' ECP


                ECPGamC = Val(istr.ReadLine())
                ECPGamS = Val(istr.ReadLine())
                ECPEcmax = Val(istr.ReadLine())


            Case Is = 2 ' ACI


                ACIPhi = Val(istr.ReadLine())
                ACIPhiST = Val(istr.ReadLine())
                ACIEcmax = Val(istr.ReadLine())
                ACIEsmin = Val(istr.ReadLine())


            Case Is = 3 ' EC2


                EC2GamC = Val(istr.ReadLine())
                EC2GamS = Val(istr.ReadLine())
                EC2Ecmax = Val(istr.ReadLine())


            Case Else
        End Select

        istr.Close()


        Dim outl As New List(Of String)
        Dim al As String


        'PUN FILE

        oname = My.Application.Info.DirectoryPath
        oname = oname & "\$PUN$"

        istr = New StreamReader(oname)
        ' The case count leads the output too, so $PUNR$ has the same header as $PUN$; a count of
        ' 0 or less skips the loop.
        count = Val(istr.ReadLine)
        outl.Add(count)

        Dim Alpha As Double
        Dim Li As Integer
        Dim name As String

        Dim D, fcu, Beta, Bo, Ro1, Ro2, SAxial As Double
        Dim Flexb, Punchb, fixb As Double

        Li = 0
        For Li = 1 To count
            ' Each case is a name followed by eight numeric lines in this fixed order; the reads
            ' must match the file layout exactly.
            name = istr.ReadLine()
            outl.Add(name)


            'Generic Variables
            Beta = Val(istr.ReadLine())
            Bo = Val(istr.ReadLine())
            D = Val(istr.ReadLine())
            Alpha = Val(istr.ReadLine())
            fcu = Val(istr.ReadLine())

            Ro1 = Val(istr.ReadLine())
            Ro2 = Val(istr.ReadLine())
            SAxial = Val(istr.ReadLine())

            'Flexural punching 
            Flexb = 0.0

            'Punching shear capacity for normal one sided connection
            Punchb = 0.0

            'Rotation punching  
            fixb = 0.0
            ' Ecp
            Select Case CodeID

                Case Is = 1

                    Flexb = 0.316 * (0.5 + Beta) * Math.Sqrt(fcu / ECPGamC)
                    Punchb = 0.8 * (0.2 + Alpha * D / Bo) * Math.Sqrt(fcu / ECPGamC)
                    fixb = 0.316 * Math.Sqrt(fcu / ECPGamC)
                    ' Only the rotation candidate is capped, at 1.6.
                    If fixb > 1.6 Then fixb = 1.6

                    ' ACI
                Case Is = 2
                    ' convert to inches
                    Dim BoIn, DIn, fPsi, v1 As Double

                    BoIn = Bo / 25.4
                    DIn = D / 25.4
                    ' Lengths and stress are converted before the root term is formed; multiplying
                    ' by 0.0069 afterwards converts each result back.
                    fPsi = fcu / 0.0069
                    v1 = Math.Sqrt(fPsi)
                    ' Caps the root term, which happens once fPsi exceeds 10000.
                    If v1 > 100 Then v1 = 100
                    Flexb = ACIPhiST * (2 + 4 / Beta) * v1 * 0.0069
                    Punchb = ACIPhiST * (2 + Alpha * DIn / BoIn) * v1 * 0.0069
                    fixb = ACIPhiST * 4 * v1 * 0.0069


                    ' EC2
                Case Is = 3

                    Dim kkf, rol, v3f As Double

                    ' Size factor, capped at 2; e.g. D = 800 gives 1 + 0.5 = 1.5, and any D up
                    ' to 200 gives 2.
                    kkf = 1 + Math.Sqrt(200 / D)
                    If kkf > 2.0 Then kkf = 2.0
                    ' Geometric mean of the two ratios, capped; for example 0.01 and 0.04 give
                    ' 0.02.
                    rol = Math.Sqrt(Ro1 * Ro2)
                    If rol > 0.02 Then rol = 0.02
                    Flexb = 0.18 / EC2GamC * (kkf * (100 * rol * fcu) ^ (1 / 3) + 0.15 * SAxial)
                    ' Values this large mean Min never picks them, so under EC2 the result is
                    ' always Flexb.
                    Punchb = 1.0E+18
                    fixb = 1.0E+18
                    v3f = 0.035 * kkf ^ (3 / 2) * fcu ^ 0.5
                    ' Flexb never falls below the minimum stress v3f.
                    If Flexb < v3f Then Flexb = v3f

            End Select

            ' For example, Flexb 1.2, Punchb 0.9 and fixb 1.0 give 0.9.
            tmp = System.Math.Min(Flexb, Punchb)
            tmp = Math.Min(tmp, fixb)

            outl.Add(tmp.ToString)

        Next
        istr.Close()

        Dim onamer As String
        onamer = My.Application.Info.DirectoryPath
        onamer = onamer & "\$PUNR$"
        ' Any existing $PUNR$ is overwritten.
        ostr = New StreamWriter(onamer)

        For Each al In outl
            ostr.WriteLine(al)
        Next

        ostr.Close()

        Me.Close()


    End Sub

End Class
