' Turns Delta, Sigma, two correlations and the counts C1, C2, K and M into a normal-approximation
' power and a total size N. LoadTrialParameters copies column Calc of PowerArray and Q2's
' SlopeType into Q and writes Beta back to the array. ComputePowerTrial reads those fields,
' chooses from SlopeType how Delta is scaled, and sets CC2, PowerTrial, BetaTrial and N.
Option Explicit On
Imports System.Math

Module MeanLevel3Trials
    Private Sub ComputePowerTrial(ByRef Q As PowerTypes.Mix3MeanLevel3Type, ByRef PF As PASS_2025.PanelFrm)
        Dim DeltaStar As Double, Ratio As Double
        Dim DeltaS As Double
        Dim iOrder As Integer, SlopeType As Integer
        Dim ExtP As Double, M1 As Double, M2 As Double
        Dim VarZa As Double
        Dim VarZ11 As Double
        Dim Q1 As Double, Vn As Double
        Dim FReturn As Double, A As Double

        'Updates PowerTrial
        M1 = Q.C1
        M2 = Q.C2
        ' A derived C2 is rounded up to a whole count: if C2 = -1.5 is below ConstantKeyValue(5)
        ' and C1 = 7, M2 becomes Ceiling(10.5) = 11.
        If M2 < ConstantTable2.ConstantKeyValue(5) Then
            ' TwoSampleCompute
            M2 = Ceiling(Abs(Q.C2 * Q.C1))
        End If
        Q.CC2 = M2
        ' Returning here avoids dividing by M2 at Ratio; BetaTrial and N keep their earlier
        ' values.
        If M2 = ConstantTable2.ConstantKeyValue(5) Then
            Q.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            Exit Sub
        End If
        ' ExtP is (M - c) * (M + c) / ConstantKeyValue(138), with c = ConstantKeyValue(0); it
        ' scales both the Rho2 term of VarZa and VarZ11, so its effect on power partly cancels.
        ExtP = (Q.M - ConstantTable2.ConstantKeyValue(0)) * (Q.M + ConstantTable2.ConstantKeyValue(0)) / ConstantTable2.ConstantKeyValue(138)
        SlopeType = Q.SlopeType
        A = ConstantTable2.ConstantKeyValue(0) - Q.Rho1
        Ratio = M1 / M2
        ' SlopeType 0 gives iOrder 1, which divides Delta by M - ConstantKeyValue(0): Delta = 6
        ' with that divisor equal to 3 gives DeltaStar = 2. Other SlopeTypes give iOrder 0.
        If SlopeType = 0 Then
            iOrder = 1
        Else
            iOrder = 0
        End If
        If iOrder = 0 Then
            If SlopeType = ConstantTable2.ConstantHashValue(1) Then
                DeltaStar = Q.Delta
            End If
        Else
            DeltaStar = Q.Delta / (Q.M - ConstantTable2.ConstantKeyValue(0))
        End If
        DeltaS = Abs(DeltaStar / Q.Sigma)
        Vn = ConstantTable2.ConstantKeyValue(0) - Q.Alpha / ConstantTable2.ConstantKeyValue(8)
        ' VarZa carries the correlations, through A and the Rho2 term, times the allocation factor
        ' built from Ratio; VarZ11 carries the size terms M2, K and M.
        VarZa = (Q.Rho2 * Q.M * ExtP + A) * (ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(0) / Ratio)
        VarZ11 = M2 * Q.K * Q.M * ExtP
        ' Not (>) also routes a NaN VarZa to zero power. VarZa is built from the Rho2 term and A
        ' = ConstantKeyValue(0) - Rho1, as in MeanLevel3Solver.
        If Not (VarZa > ConstantTable2.ConstantKeyValue(5)) Then
            Q.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            Q.BetaTrial = ConstantTable2.ConstantKeyValue(0)
        Else
            FReturn = ApproximationMath.StandardNormalQuantile(Vn)
            ' Power grows with the square root of VarZ11 / VarZa, so doubling K multiplies the
            ' first term of Q1 by Sqrt(2).
            Q1 = DeltaS * Sqrt(Abs(VarZ11 / VarZa)) - FReturn
            Q.PowerTrial = ApproximationMath.StandardNormalCdf(Q1)
            Q.BetaTrial = ConstantTable2.ConstantKeyValue(0) - Q.PowerTrial
        End If
        ' CC2 holds the possibly rounded M2, so C1 = 7, CC2 = 11, K = 2 and M = 4 give N =
        ' Ceiling(144) = 144.
        Q.N = Ceiling((Q.C1 + Q.CC2) * Q.K * Q.M)
    End Sub

    Private Sub LoadTrialParameters(ByRef Set1 As Integer, ByRef Test As Integer, ByRef Calc As Integer,
                  ByRef Power As Double, ByRef Beta As Double, ByRef Q As PowerTypes.Mix3MeanLevel3Type,
                  ByRef PowerArray(,) As Double, ByRef Q2 As PowerTypes.MixM2Type)
        Dim DeltaStar As Double
        Set1 = ConstantTable2.ConstantHashValue(0)
        Test = ConstantTable2.ConstantHashValue(0)
        ' ComputePowerTrial branches on Q.SlopeType, so it is copied from Q2 here.
        Q.SlopeType = Q2.SlopeType
        Q.Alpha = PowerArray(ConstantTable2.ConstantHashValue(12), Calc)
        Q.Power = PowerArray(ConstantTable2.ConstantHashValue(7), Calc)
        ' A Power equal to ConstantKeyValue(9) passes through unchanged as Beta into row
        ' ConstantHashValue(31); otherwise Beta is the complement of Power.
        If Q.Power = ConstantTable2.ConstantKeyValue(9) Then
            Q.Beta = ConstantTable2.ConstantKeyValue(9)
            PowerArray(ConstantTable2.ConstantHashValue(31), Calc) = ConstantTable2.ConstantKeyValue(9)
        Else
            Q.Beta = ConstantTable2.ConstantKeyValue(0) - Q.Power
            PowerArray(ConstantTable2.ConstantHashValue(31), Calc) = Q.Beta
        End If
        Q.Delta = PowerArray(ConstantTable2.ConstantHashValue(1), Calc)
        Q.Sigma = PowerArray(ConstantTable2.ConstantHashValue(2), Calc)
        Q.Rho1 = PowerArray(ConstantTable2.ConstantHashValue(25), Calc)
        Q.Rho2 = PowerArray(ConstantTable2.ConstantHashValue(4), Calc)
        Q.C1 = PowerArray(ConstantTable2.ConstantHashValue(15), Calc)
        Q.C2 = PowerArray(ConstantTable2.ConstantHashValue(8), Calc)
        Q.K = PowerArray(ConstantTable2.ConstantHashValue(6), Calc)
        Q.M = PowerArray(ConstantTable2.ConstantHashValue(24), Calc)
        SurvivalPowerCalc.ComputeSumAndProduct(Q.C1, Q.C2, Q.CC2, DeltaStar)
        Q2.Active = ConstantTable2.ConstantHashValue(1)
        Q2.ActAlpha = ConstantTable2.ConstantKeyValue(5)
        Q2.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        Power = ConstantTable2.ConstantKeyValue(9)
        Beta = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Kappa and Lambda share the values 12 and 13 with Rho1 and Rho2, so a number alone can't tell
    ''' those pairs apart.
    ''' </summary>
    Private Enum MeanLevel3Index
        Delta = 0
        Sigma = 1
        Beta = 2
        Alpha = 3
        Power = 4
        C1 = 5
        C2 = 6
        K = 7
        M = 8
        CC2 = 9
        N = 11
        Rho1 = 12
        Rho2 = 13
        Kappa = 12
        Lambda = 13
    End Enum
End Module
