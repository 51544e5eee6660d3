' Stand-in for mcalc.exe, the moment calculator that SYTALIX starts for "Calculate moment"
' (Geometry.InternalResultsAndPunching.vb calculateBasicSteelMoment), which can't be had here. It reads $CDF$ and
' $PROP$ from its own folder and writes $MCALCRES$: the moment capacities MMajorP, MMajorN,
' MMinorP, MMinorN of the singly reinforced slab section, in N.mm per 1000 mm strip, with a
' rectangular stress block and the factors of the code in $CDF$, as PLSD designs slabs.
' A positive moment puts the top face in tension (PLSD), so P uses the top steel and top cover
' (CoverD), N the bottom steel and cover. Codes: -1 steel below the code minimum, -2 steel
' above the singly reinforced limit, -3 bottom cover and -4 top cover not above zero.
Module MCalc

    Dim CodeID As Integer
    Dim GamC, GamS, Ecu, Phi, Esmin As Double
    Dim h, fy, fcu As Double

    Sub Main()
        Dim folder As String = My.Application.Info.DirectoryPath

        ' 1 ECP gC gS ecu | 2 ACI phi phiST ecu esmin | 3 EC2 gC gS ecu
        Dim cdf As New IO.StreamReader(folder & "\$CDF$")
        CodeID = Val(cdf.ReadLine)
        Select Case CodeID
            Case 1, 3
                GamC = Val(cdf.ReadLine)
                GamS = Val(cdf.ReadLine)
                Ecu = Val(cdf.ReadLine)
            Case 2
                Phi = Val(cdf.ReadLine)
                cdf.ReadLine()
                Ecu = Val(cdf.ReadLine)
                Esmin = Val(cdf.ReadLine)
        End Select
        cdf.Close()

        ' Thickness, cover, CoverD (mm), steel areas top major, top minor, bottom major, bottom
        ' minor (mm2 per 1000 mm strip), fy, fcu (N/mm2).
        Dim prop As New IO.StreamReader(folder & "\$PROP$")
        h = Val(prop.ReadLine)
        Dim cover As Double = Val(prop.ReadLine)
        Dim coverD As Double = Val(prop.ReadLine)
        Dim AsTopMajor As Double = Val(prop.ReadLine)
        Dim AsTopMinor As Double = Val(prop.ReadLine)
        Dim AsBotMajor As Double = Val(prop.ReadLine)
        Dim AsBotMinor As Double = Val(prop.ReadLine)
        fy = Val(prop.ReadLine)
        fcu = Val(prop.ReadLine)
        prop.Close()

        Dim res As New IO.StreamWriter(folder & "\$MCALCRES$")
        res.NewLine = vbCrLf
        res.WriteLine(Capacity(AsTopMajor, coverD, -4).ToString)
        res.WriteLine(Capacity(AsBotMajor, cover, -3).ToString)
        res.WriteLine(Capacity(AsTopMinor, coverD, -4).ToString)
        res.WriteLine(Capacity(AsBotMinor, cover, -3).ToString)
        res.Close()
    End Sub

    ' Steel force As.fyd balances the block fcd.b.a (b = 1000), M = phi.As.fyd.(d - a/2), and
    ' the neutral axis a / lambda may not pass xlim.
    Function Capacity(ByVal Ast As Double, ByVal cover As Double, ByVal coverCode As Integer) As Double
        If cover <= 0 Then Return coverCode
        Dim d As Double = h - cover
        Dim fyd, fcd, lambda, Asmin, xlim As Double
        Dim factor As Double = 1
        Select Case CodeID
            Case 1
                ' ECP: 0.67 fcu / gC over 0.8 x, c/d up to 2/3 of the balanced ratio (Es 200000),
                ' minimum 0.25% b.d for fy 240 and 280, otherwise 0.15% b.d.
                fyd = fy / GamS
                fcd = 0.67 * fcu / GamC
                lambda = 0.8
                xlim = (2 / 3) * (Ecu / (Ecu + fyd / 200000)) * d
                If fy = 240 Or fy = 280 Then
                    Asmin = 2.5 * d
                Else
                    Asmin = 1.5 * d
                End If
            Case 2
                ' ACI: 0.85 f'c over beta1 c, c/d up to ecu / (ecu + esmin), phi on the moment,
                ' minimum 0.0018 b.d; beta1 from f'c in psi as PLSD takes it.
                factor = Phi
                fyd = fy
                fcd = 0.85 * fcu
                lambda = 0.85 - 0.05 * ((fcu / 0.0069 - 4000) / 1000)
                If lambda < 0.65 Then lambda = 0.65
                If lambda > 0.85 Then lambda = 0.85
                xlim = Ecu / (Ecu + Esmin) * d
                Asmin = 0.0018 * 1000 * d
            Case 3
                ' EC2: Ke.fck / gC over lambda x (PLSD's Ke, no further alpha), x/d up to
                ' (1 - 0.44) / 1.25 (0.6 + 0.0014 / ecu) (0.54 above fck 50), minimum 0.13% b.d.
                fyd = fy / GamS
                If fcu <= 50 Then
                    fcd = fcu / GamC
                    lambda = 0.8
                    xlim = (1 - 0.44) / (1.25 * (0.6 + 0.0014 / Ecu)) * d
                Else
                    fcd = (1 - (fcu - 50) / 200) * fcu / GamC
                    lambda = 0.8 - (fcu - 50) / 400
                    xlim = (1 - 0.54) / (1.25 * (0.6 + 0.0014 / Ecu)) * d
                End If
                Asmin = 0.0013 * 1000 * d
        End Select
        If Ast < Asmin Then Return -1
        Dim a As Double = Ast * fyd / (fcd * 1000)
        If a / lambda > xlim Then Return -2
        Return factor * Ast * fyd * (d - a / 2)
    End Function

End Module
