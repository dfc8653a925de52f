' Turns two proportions, P1 and P2, the counts K1 and K2, a count M and two correlations into a
' normal-approximation power and a total size N. LoadTrialParameters reads column Calc of
' PowerArray into Q and uses Q2's ParmType to derive P1, Difference, Ratio and OddsRatio from the
' single row ConstantHashValue(1) entry. It also writes Beta and KK2 back to the array.
' ComputePowerTrial uses those fields to set KK2, PowerTrial, BetaTrial and N.
Option Explicit On
Imports System.Math

Module PropLevel2Trials
    Private Sub ComputePowerTrial(ByRef Q As PowerTypes.Mix3PropLevel2Type, ByRef PF As PASS_2025.PanelFrm)
        Dim DeltaStar As Double, Ratio As Double
        Dim varW As Double, varY As Double
        Dim M1 As Double
        Dim Q1 As Double

        'Updates PowerTrial
        M1 = Q.K1
        DeltaStar = Q.K2
        ' A K2 below ConstantKeyValue(5) is read as a multiple of K1: if K2 = -2 is below it and
        ' K1 = 10, KK2 becomes Abs(-2 * 10) = 20.
        If DeltaStar < ConstantTable2.ConstantKeyValue(5) Then
            ' TwoSampleCompute
            DeltaStar = Abs(Q.K2 * Q.K1)
        End If
        Q.KK2 = DeltaStar
        ' Returning here avoids dividing by DeltaStar at Ratio; BetaTrial and N keep their earlier
        ' values.
        If DeltaStar = ConstantTable2.ConstantKeyValue(5) Then
            Q.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            Exit Sub
        End If
        Ratio = M1 / DeltaStar

        Dim varA As Double, p1 As Double, p2 As Double, Rho2Star As Double
        ' Rho2Star is the only place Rho1, Rho2 and M combine, and it divides the size term in
        ' VarZ, so raising it lowers the power.
        Rho2Star = ConstantTable2.ConstantKeyValue(0) + (Q.M - ConstantTable2.ConstantKeyValue(0)) * Q.Rho1 - Q.M * Q.Rho2
        varA = ConstantTable2.ConstantKeyValue(0) - Q.Alpha / ConstantTable2.ConstantKeyValue(8)
        p1 = Q.P1
        p2 = Q.P2
        ' varY is the spread with each proportion's own variance, P1's term weighted by 1 / Ratio
        ' = KK2 / K1.
        varY = Sqrt(Abs(p1 * (ConstantTable2.ConstantKeyValue(0) - p1) / Ratio + p2 * (ConstantTable2.ConstantKeyValue(0) - p2)))

        Dim DeltaSS As Double, DeltaStarSS As Double
        Dim VarZ As Double, QQ As Double
        DeltaSS = Abs(p1 - p2)
        ' DeltaStarSS pools the proportions by count: p1 = 0.3, p2 = 0.5, K1 = 10 and KK2 = 20
        ' give (3 + 10) / 30 ≈ 0.433, the basis of varW.
        DeltaStarSS = (p1 * M1 + p2 * DeltaStar) / (M1 + DeltaStar)
        ' VarZ grows with the square root of KK2 * C * M, so quadrupling C doubles it.
        VarZ = DeltaSS * Sqrt(Abs(DeltaStar * Q.C * Q.M / Rho2Star))
        varW = Sqrt(Abs((ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(0) / Ratio) * DeltaStarSS * (ConstantTable2.ConstantKeyValue(0) - DeltaStarSS)))
        ' NaN compares False, so a NaN varY takes this fallback as well instead of dividing QQ.
        If Not (varY > ConstantTable2.ConstantKeyValue(5)) Then
            Q.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            Q.BetaTrial = ConstantTable2.ConstantKeyValue(0)
        Else
            Q1 = ApproximationMath.StandardNormalQuantile(varA)
            ' QQ is the scaled difference VarZ, less the quantile of varA times varW, over varY;
            ' StandardNormalCdf turns it into PowerTrial.
            QQ = (VarZ - Q1 * varW) / varY
            Q.PowerTrial = ApproximationMath.StandardNormalCdf(QQ)
            Q.BetaTrial = ConstantTable2.ConstantKeyValue(0) - Q.PowerTrial
        End If
        ' N is set on both branches: K1 = 10, KK2 = 20, C = 1.5 and M = 2.5 give Ceiling(112.5) =
        ' 113.
        Q.N = Ceiling((Q.K1 + Q.KK2) * Q.C * Q.M)
    End Sub

    Private Sub LoadTrialParameters(ByRef Set1 As Integer, ByRef Test As Integer, ByRef Calc As Integer,
              ByRef Power As Double, ByRef Beta As Double, ByRef Q As PowerTypes.Mix3PropLevel2Type,
              ByRef PowerArray(,) As Double, ByRef Q2 As PowerTypes.MixM2Type)
        Dim DeltaStar As Double, ParmType As Integer
        Dim OddsP1 As Double
        Set1 = ConstantTable2.ConstantHashValue(0)
        Test = ConstantTable2.ConstantHashValue(0)
        Q.AltHypo = Q2.AltHypo
        Q.Alpha = PowerArray(ConstantTable2.ConstantHashValue(12), Calc)
        Q.Power = PowerArray(ConstantTable2.ConstantHashValue(7), Calc)
        ' Any Power but ConstantKeyValue(9) gets Beta = ConstantKeyValue(0) - Power; the marker
        ' itself is copied through as Beta.
        If Q.Power <> ConstantTable2.ConstantKeyValue(9) Then
            Q.Beta = ConstantTable2.ConstantKeyValue(0) - Q.Power
            PowerArray(ConstantTable2.ConstantHashValue(31), Calc) = Q.Beta
        Else
            Q.Beta = ConstantTable2.ConstantKeyValue(9)
            PowerArray(ConstantTable2.ConstantHashValue(31), Calc) = ConstantTable2.ConstantKeyValue(9)
        End If
        Q.Rho1 = PowerArray(ConstantTable2.ConstantHashValue(25), Calc)
        ' ParmType is taken from Q2 and decides below what row ConstantHashValue(1) holds.
        ParmType = Q2.ParmType
        Q.K1 = PowerArray(ConstantTable2.ConstantHashValue(8), Calc)
        Q.K2 = PowerArray(ConstantTable2.ConstantHashValue(6), Calc)
        Q.C = PowerArray(ConstantTable2.ConstantHashValue(15), Calc)
        Q.Rho2 = PowerArray(ConstantTable2.ConstantHashValue(4), Calc)
        Q.M = PowerArray(ConstantTable2.ConstantHashValue(24), Calc)
        SurvivalPowerCalc.ComputeSumAndProduct(Q.K1, Q.K2, Q.KK2, DeltaStar)
        ' Whatever Q.KK2 holds after ComputeSumAndProduct is stored in row ConstantHashValue(48)
        ' of column Calc.
        PowerArray(ConstantTable2.ConstantHashValue(48), Calc) = Q.KK2
        Q.P2 = PowerArray(ConstantTable2.ConstantHashValue(2), Calc)
        ' The raw row ConstantHashValue(1) entry is kept in P1H1.Value before the Select
        ' reinterprets it.
        Q.P1H1.Value = PowerArray(ConstantTable2.ConstantHashValue(1), Calc)
        ' A ParmType outside 0 to 3 matches no Case, leaving P1, Difference, Ratio and OddsRatio
        ' as they were; those values then flow into P1H1.
        Select Case ParmType
            Case 0
                Q.P1 = PowerArray(ConstantTable2.ConstantHashValue(1), Calc)
                Q.Ratio = Q.P1 / Q.P2
                Q.Difference = Q.P1 - Q.P2
                Q.OddsRatio = (Q.P1 / (ConstantTable2.ConstantKeyValue(0) - Q.P1)) * ((ConstantTable2.ConstantKeyValue(0) - Q.P2) / Q.P2)
            Case 1
                Q.Difference = PowerArray(ConstantTable2.ConstantHashValue(1), Calc)
                ' Difference 0.1 with P2 = 0.4 gives P1 = 0.5; a P1 at or above
                ' ConstantKeyValue(0) becomes ConstantKeyValue(287), one at or below
                ' ConstantKeyValue(5) becomes ConstantKeyValue(32).
                Q.P1 = Q.Difference + Q.P2
                If Q.P1 >= ConstantTable2.ConstantKeyValue(0) Then Q.P1 = ConstantTable2.ConstantKeyValue(287)
                If Q.P1 <= ConstantTable2.ConstantKeyValue(5) Then Q.P1 = ConstantTable2.ConstantKeyValue(32)
                Q.Ratio = Q.P1 / Q.P2
                Q.OddsRatio = (Q.P1 / (ConstantTable2.ConstantKeyValue(0) - Q.P1)) * ((ConstantTable2.ConstantKeyValue(0) - Q.P2) / Q.P2)
            Case 2
                Q.Ratio = PowerArray(ConstantTable2.ConstantHashValue(1), Calc)
                ' Ratio 1.5 with P2 = 0.4 gives P1 = 0.6 before the same bounds are applied.
                Q.P1 = Q.P2 * Q.Ratio
                If Q.P1 >= ConstantTable2.ConstantKeyValue(0) Then Q.P1 = ConstantTable2.ConstantKeyValue(287)
                If Q.P1 <= ConstantTable2.ConstantKeyValue(5) Then Q.P1 = ConstantTable2.ConstantKeyValue(32)
                Q.Difference = Q.P1 - Q.P2
                Q.OddsRatio = (Q.P1 / (ConstantTable2.ConstantKeyValue(0) - Q.P1)) * ((ConstantTable2.ConstantKeyValue(0) - Q.P2) / Q.P2)
            Case 3
                Q.OddsRatio = PowerArray(ConstantTable2.ConstantHashValue(1), Calc)
                ' P2's odds times the odds ratio give P1's odds, converted back to a probability
                ' on the next line.
                OddsP1 = Q.P2 * Q.OddsRatio / (ConstantTable2.ConstantKeyValue(0) - Q.P2)
                Q.P1 = OddsP1 / (ConstantTable2.ConstantKeyValue(0) + OddsP1)
                Q.Difference = Q.P1 - Q.P2
                Q.Ratio = Q.P1 / Q.P2
        End Select
        Q.P1H1.Difference = Q.Difference
        Q.P1H1.Ratio = Q.Ratio
        Q.P1H1.OddsRatio = Q.OddsRatio
        ' Q2's Active, ActAlpha and PowerTrial are reset, and the Power and Beta outputs get the
        ' marker ConstantKeyValue(9).
        Q2.Active = ConstantTable2.ConstantHashValue(1)
        Q2.ActAlpha = ConstantTable2.ConstantKeyValue(5)
        Q2.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        Power = ConstantTable2.ConstantKeyValue(9)
        Beta = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' PowerTrial, BetaTrial and Gamma all have the value 13, so a number alone can't tell them
    ''' apart.
    ''' </summary>
    Private Enum PropLevel2Index
        Delta = 0
        Sigma = 1
        P2 = 2
        Alpha = 3
        Power = 4
        C = 5
        K2 = 6
        Rho1 = 7
        M = 8
        Beta = 9
        Rho2 = 10
        N = 11
        KK2 = 12
        PowerTrial = 13
        BetaTrial = 13
        Gamma = 13
        Kappa = 14
        Lambda = 15
        Omega = 16
        Theta = 17
    End Enum
End Module
