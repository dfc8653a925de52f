' Turns two proportions, P1 and P2, the counts M1 and M2 and a correlation Rho1 into a
' normal-approximation power and a total size N. LoadTrialParameters reads column Calc of
' PowerArray into Q. It uses Q2's ParmType to decide whether the entry in row ConstantHashValue(1)
' is P1, a difference, a ratio or an odds ratio, derives the other three from it, and writes Beta
' back to the array. ComputePowerTrial then uses P1 and P2 with the counts to set MM2, PowerTrial,
' BetaTrial and N.
Option Explicit On
Imports System.Math

Module PropLevel1Trials
    Private Sub ComputePowerTrial(ByRef Q As PowerTypes.Mix3PropLevel1Type, ByRef PF As PASS_2025.PanelFrm)
        Dim DeltaStar As Double, Ratio As Double
        Dim M1 As Double
        Dim varY As Double
        Dim varW As Double
        Dim Q1 As Double

        'Updates PowerTrial
        M1 = Q.M1
        DeltaStar = Q.M2
        ' An M2 below ConstantKeyValue(5) is read as a multiple of M1: if M2 = -2 is below it and
        ' M1 = 10, MM2 becomes Abs(-2 * 10) = 20.
        If DeltaStar < ConstantTable2.ConstantKeyValue(5) Then
            ' TwoSampleCompute
            DeltaStar = Abs(Q.M2 * Q.M1)
        End If
        Q.MM2 = DeltaStar
        ' Returning here avoids dividing by DeltaStar at Ratio; BetaTrial and N are left as they
        ' were.
        If DeltaStar = ConstantTable2.ConstantKeyValue(5) Then
            Q.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            Exit Sub
        End If
        Ratio = M1 / DeltaStar
        Dim A As Double, varB As Double, DeltaS As Double, ratio2 As Double
        A = ConstantTable2.ConstantKeyValue(0) - Q.Rho1
        varB = ConstantTable2.ConstantKeyValue(0) - Q.Alpha / ConstantTable2.ConstantKeyValue(8)
        ' DeltaS and ratio2 are just P1 and P2 under other names.
        DeltaS = Q.P1
        ratio2 = Q.P2
        ' varY weights P1's variance term by 1 / Ratio, so a larger MM2 relative to M1 inflates
        ' that term.
        varY = Sqrt(Abs(DeltaS * (ConstantTable2.ConstantKeyValue(0) - DeltaS) / Ratio + ratio2 * (ConstantTable2.ConstantKeyValue(0) - ratio2)))
        Dim VarA As Double
        Dim DeltaSS As Double
        Dim VarZ As Double
        Dim QQ As Double
        VarA = Abs(DeltaS - ratio2)
        ' DeltaSS is the count-weighted pooled proportion: P1 = 0.3, P2 = 0.5, M1 = 10 and MM2 =
        ' 20 give (3 + 10) / 30 ≈ 0.433, which feeds the pooled spread varW.
        DeltaSS = (DeltaS * M1 + ratio2 * DeltaStar) / (M1 + DeltaStar)
        ' Rho1 enters only here, through A = ConstantKeyValue(0) - Rho1 dividing the size term MM2
        ' * C * K.
        VarZ = VarA * Sqrt(Abs(DeltaStar * Q.C * Q.K / A))
        varW = Sqrt(Abs((ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(0) / Ratio) * DeltaSS * (ConstantTable2.ConstantKeyValue(0) - DeltaSS)))
        ' NaN compares False, so a NaN varY also takes this fallback instead of becoming the
        ' divisor of QQ.
        If Not (varY > ConstantTable2.ConstantKeyValue(5)) Then
            Q.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            Q.BetaTrial = ConstantTable2.ConstantKeyValue(0)
        Else
            Q1 = ApproximationMath.StandardNormalQuantile(varB)
            ' QQ subtracts the quantile of varB, scaled by the pooled spread varW, from the scaled
            ' difference VarZ, then divides by varY.
            QQ = (VarZ - Q1 * varW) / varY
            Q.PowerTrial = ApproximationMath.StandardNormalCdf(QQ)
            Q.BetaTrial = ConstantTable2.ConstantKeyValue(0) - Q.PowerTrial
        End If
        ' M1 = 10, MM2 = 20, C = 1.5 and K = 2.5 give N = Ceiling(112.5) = 113.
        Q.N = Ceiling((Q.M1 + Q.MM2) * Q.C * Q.K)
    End Sub

    Private Sub LoadTrialParameters(ByRef Set1 As Integer, ByRef Test As Integer, ByRef Calc As Integer,
                  ByRef Power As Double, ByRef Beta As Double, ByRef Q As PowerTypes.Mix3PropLevel1Type,
                  ByRef PowerArray(,) As Double, ByRef Q2 As PowerTypes.MixM2Type)
        Dim DeltaStar As Double, ParmType As Integer
        Dim OddsP1 As Double
        Set1 = ConstantTable2.ConstantHashValue(0)
        Test = ConstantTable2.ConstantHashValue(0)
        Q.AltHypo = Q2.AltHypo
        Q.Alpha = PowerArray(ConstantTable2.ConstantHashValue(12), Calc)
        Q.Power = PowerArray(ConstantTable2.ConstantHashValue(7), Calc)
        ' A Power other than ConstantKeyValue(9) gets Beta as its complement; that marker value
        ' itself is passed on as Beta.
        If Q.Power <> ConstantTable2.ConstantKeyValue(9) Then
            Q.Beta = ConstantTable2.ConstantKeyValue(0) - Q.Power
            PowerArray(ConstantTable2.ConstantHashValue(31), Calc) = Q.Beta
        Else
            Q.Beta = ConstantTable2.ConstantKeyValue(9)
            PowerArray(ConstantTable2.ConstantHashValue(31), Calc) = ConstantTable2.ConstantKeyValue(9)
        End If
        Q.Rho1 = PowerArray(ConstantTable2.ConstantHashValue(25), Calc)
        ' ParmType comes from Q2, not the array, and picks in the Select below how row
        ' ConstantHashValue(1) is read.
        ParmType = Q2.ParmType
        Q.M1 = PowerArray(ConstantTable2.ConstantHashValue(6), Calc)
        Q.M2 = PowerArray(ConstantTable2.ConstantHashValue(24), Calc)
        Q.K = PowerArray(ConstantTable2.ConstantHashValue(8), Calc)
        Q.C = PowerArray(ConstantTable2.ConstantHashValue(15), Calc)
        SurvivalPowerCalc.ComputeSumAndProduct(Q.M1, Q.M2, Q.MM2, DeltaStar)
        Q.P2 = PowerArray(ConstantTable2.ConstantHashValue(2), Calc)
        ' P1H1.Value keeps the raw row ConstantHashValue(1) entry whatever ParmType says; the
        ' derived measures are copied in after the Select.
        Q.P1H1.Value = PowerArray(ConstantTable2.ConstantHashValue(1), Calc)
        ' A ParmType outside 0 to 3 matches no Case, so P1, Difference, Ratio and OddsRatio keep
        ' their earlier values, and those are what P1H1 receives.
        Select Case ParmType
            Case 0
                Q.P1 = PowerArray(ConstantTable2.ConstantHashValue(1), Calc)
                Q.Ratio = Q.P1 / Q.P2
                Q.Difference = Q.P1 - Q.P2
                Q.OddsRatio = (Q.P1 / (ConstantTable2.ConstantKeyValue(0) - Q.P1)) * ((ConstantTable2.ConstantKeyValue(0) - Q.P2) / Q.P2)
            Case 1
                Q.Difference = PowerArray(ConstantTable2.ConstantHashValue(1), Calc)
                ' Difference 0.1 with P2 = 0.4 gives P1 = 0.5. A P1 at or above
                ' ConstantKeyValue(0) becomes ConstantKeyValue(287), and one at or below
                ' ConstantKeyValue(5) becomes ConstantKeyValue(32), before Ratio and OddsRatio are
                ' formed.
                Q.P1 = Q.Difference + Q.P2
                If Q.P1 >= ConstantTable2.ConstantKeyValue(0) Then Q.P1 = ConstantTable2.ConstantKeyValue(287)
                If Q.P1 <= ConstantTable2.ConstantKeyValue(5) Then Q.P1 = ConstantTable2.ConstantKeyValue(32)
                Q.Ratio = Q.P1 / Q.P2
                Q.OddsRatio = (Q.P1 / (ConstantTable2.ConstantKeyValue(0) - Q.P1)) * ((ConstantTable2.ConstantKeyValue(0) - Q.P2) / Q.P2)
            Case 2
                Q.Ratio = PowerArray(ConstantTable2.ConstantHashValue(1), Calc)
                ' Ratio 1.5 with P2 = 0.4 gives P1 = 0.6, which then passes the same two bounds as
                ' in case 1.
                Q.P1 = Q.P2 * Q.Ratio
                If Q.P1 >= ConstantTable2.ConstantKeyValue(0) Then Q.P1 = ConstantTable2.ConstantKeyValue(287)
                If Q.P1 <= ConstantTable2.ConstantKeyValue(5) Then Q.P1 = ConstantTable2.ConstantKeyValue(32)
                Q.Difference = Q.P1 - Q.P2
                Q.OddsRatio = (Q.P1 / (ConstantTable2.ConstantKeyValue(0) - Q.P1)) * ((ConstantTable2.ConstantKeyValue(0) - Q.P2) / Q.P2)
            Case 3
                Q.OddsRatio = PowerArray(ConstantTable2.ConstantHashValue(1), Calc)
                ' The odds ratio scales P2's odds into OddsP1, which the next line turns back into
                ' a probability.
                OddsP1 = Q.P2 * Q.OddsRatio / (ConstantTable2.ConstantKeyValue(0) - Q.P2)
                Q.P1 = OddsP1 / (ConstantTable2.ConstantKeyValue(0) + OddsP1)
                Q.Difference = Q.P1 - Q.P2
                Q.Ratio = Q.P1 / Q.P2
        End Select
        ' P1H1 ends up holding the entered value and all three derived measures.
        Q.P1H1.Difference = Q.Difference
        Q.P1H1.Ratio = Q.Ratio
        Q.P1H1.OddsRatio = Q.OddsRatio
        Q2.Active = ConstantTable2.ConstantHashValue(1)
        Q2.ActAlpha = ConstantTable2.ConstantKeyValue(5)
        Q2.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        Power = ConstantTable2.ConstantKeyValue(9)
        Beta = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' P1, OddsRatio and Kappa all have the value 13, so these names can't be told apart by number.
    ''' </summary>
    Private Enum PropLevel1Index
        Delta = 0
        Sigma = 1
        P2 = 2
        Alpha = 3
        Power = 4
        C = 5
        K = 6
        M1 = 7
        M2 = 8
        Beta = 9
        Difference = 10
        N = 11
        Ratio = 12
        P1 = 13
        OddsRatio = 13
        Kappa = 13
        Theta = 14
        Lambda = 15
        Omega = 16
    End Enum
End Module
