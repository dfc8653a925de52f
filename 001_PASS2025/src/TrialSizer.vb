''' <summary>
''' Computes statistical power for comparing two proportions in a three-level clustered trial.
''' LoadTrialParameters copies one column of a value grid into a Mix3PropLevel3Type record. It takes
''' whichever effect measure the parameter type selects, turns it into P1 and fills in the other
''' measures. ComputeClusterPower reads that record's sizes, correlations, proportions and Alpha,
''' then writes CC2, PowerTrial, BetaTrial and N back into it. Both take the record ByRef, so
''' results reach the caller in place.
''' </summary>
Module TrialSizer

    ''' <summary>
    ''' Uses a normal approximation: the effect scaled by effective size, minus the two-sided
    ''' critical value times the null SD, divided by the alternative SD.
    ''' </summary>
    Private Sub ComputeClusterPower(ByRef t As PowerTypes.Mix3PropLevel3Type, ByRef frmA As PASS_2025.PanelFrm)
        Dim Denom As Double
        Dim Denomb As Double
        Dim Ratio As Double
        Dim DesignEffect As Double
        Dim P As Double
        Dim V As Double
        Dim Diff As Double
        Dim Xbar As Double
        Dim Shift As Double
        Dim Sd As Double
        Dim SdAlt As Double
        Dim Prob As Double
        Dim ZAlpha As Double
        Dim Z As Double

        Denom = t.C1

        Denomb = t.C2
        ' A negative C2 is read as a multiple of C1; for example, C1 = 10 and C2 = -2 gives
        ' ceil(20) = 20.
        If Denomb < 0 Then
            Denomb = Math.Ceiling(Math.Abs(t.C2 * t.C1))
        End If
        t.CC2 = Denomb

        ' Returns before dividing by zero in Ratio, leaving BetaTrial and N unchanged.
        If Denomb = 0 Then
            t.PowerTrial = 0
            Exit Sub
        End If
        Ratio = Denom / Denomb

        ' Inflation from both correlation levels; M = 5, K = 4, Rho2 = 0.01 and Rho1 = 0.05 give 1
        ' + 0.15 + 0.2 = 1.35.
        DesignEffect = 1 + t.M * (t.K - 1) * t.Rho2 + (t.M - 1) * t.Rho1
        P = t.P1
        V = t.P2
        Diff = Math.Abs(P - V)
        Xbar = (P * Denom + V * Denomb) / (Denom + Denomb)
        Shift = Diff * Math.Sqrt(Math.Abs(Denomb * t.K * t.M / DesignEffect))
        Sd = Math.Sqrt(Math.Abs((1 + 1 / Ratio) * Xbar * (1 - Xbar)))
        SdAlt = Math.Sqrt(Math.Abs(P * (1 - P) / Ratio + V * (1 - V)))

        If SdAlt > 0 Then
            Prob = 1 - t.Alpha / 2
            ZAlpha = ApproximationMath.StandardNormalQuantile(Prob)
            Z = (Shift - ZAlpha * Sd) / SdAlt
            t.PowerTrial = ApproximationMath.StandardNormalCdf(Z)
            t.BetaTrial = 1 - t.PowerTrial
        Else
            t.PowerTrial = 0
            t.BetaTrial = 1
        End If

        ' Counts both groups across K clusters of M units each, rounded up.
        t.N = Math.Ceiling((t.C1 + t.CC2) * t.K * t.M)
    End Sub

    Private Sub LoadTrialParameters(ByRef errCode As Integer, ByRef errColumn As Integer, ByRef col As Integer, ByRef lowerBound As Double, ByRef upperBound As Double, ByRef t As PowerTypes.Mix3PropLevel3Type, ByRef values As Double(,), ByRef parms As PowerTypes.MixM2Type)
        Dim Temp As Double
        Dim PtrN As Integer
        Dim termA As Double

        errCode = 0
        errColumn = 0

        t.AltHypo = parms.AltHypo

        t.Alpha = values(SlotIndex.Alpha, col)
        t.Power = values(SlotIndex.Power, col)
        ' When Power equals 1.0E+299, that value is carried into Beta and row 12 instead of 1 -
        ' Power.
        If t.Power <> 1.0E+299 Then
            t.Beta = 1 - t.Power
            values(SlotIndex.AlphaSlot, col) = t.Beta
        Else
            t.Beta = 1.0E+299
            values(SlotIndex.AlphaSlot, col) = 1.0E+299
        End If
        t.Rho1 = values(SlotIndex.OddsSlot, col)
        t.Rho2 = values(SlotIndex.ScaleSlot, col)
        t.C1 = values(SlotIndex.P2Value, col)
        t.C2 = values(SlotIndex.RhoSlot, col)
        t.M = values(SlotIndex.M, col)
        t.K = values(SlotIndex.K, col)
        SurvivalPowerCalc.ComputeSumAndProduct(t.C1, t.C2, t.CC2, Temp)
        t.P1H1.Value = values(SlotIndex.Difference, col)
        t.P2 = values(SlotIndex.RatioSlot, col)

        PtrN = parms.ParmType
        ' ParmType decides which measure row 1 holds; the rest are derived from P1 and P2.
        Select Case PtrN
            Case 0
                t.P1 = values(SlotIndex.Difference, col)
                t.Difference = t.P1 - t.P2
                t.Ratio = t.P1 / t.P2
                t.OddsRatio = t.P1 / (1 - t.P1) * ((1 - t.P2) / t.P2)
            Case 1
                t.Difference = values(SlotIndex.Difference, col)
                t.P1 = t.Difference + t.P2
                ' Clamps P1 so the odds ratio stays finite; P2 = 0.9 with a difference of 0.2
                ' gives 1.1, which becomes 0.999.
                If t.P1 >= 1 Then t.P1 = 0.999
                If t.P1 <= 0 Then t.P1 = 0.001
                t.Ratio = t.P1 / t.P2
                t.OddsRatio = t.P1 / (1 - t.P1) * ((1 - t.P2) / t.P2)
            Case 2
                t.Ratio = values(SlotIndex.Difference, col)
                t.P1 = t.P2 * t.Ratio
                If t.P1 >= 1 Then t.P1 = 0.999
                If t.P1 <= 0 Then t.P1 = 0.001
                t.Difference = t.P1 - t.P2
                t.OddsRatio = t.P1 / (1 - t.P1) * ((1 - t.P2) / t.P2)
            Case 3
                t.OddsRatio = values(SlotIndex.Difference, col)
                ' Inverts the odds ratio; P2 = 0.2 and OddsRatio = 2 give termA = 0.5 and P1 =
                ' 1/3.
                termA = t.P2 * t.OddsRatio / (1 - t.P2)
                t.P1 = termA / (1 + termA)
                t.Difference = t.P1 - t.P2
                t.Ratio = t.P1 / t.P2
        End Select

        t.P1H1.Difference = t.Difference
        t.P1H1.Ratio = t.Ratio
        t.P1H1.OddsRatio = t.OddsRatio
        parms.Active = 1
        parms.ActAlpha = 0
        parms.PowerTrial = 0
        lowerBound = 1.0E+299
        upperBound = 1.0E+299
    End Sub

    ''' <summary>
    ''' Row indices into the first dimension of values; three names share row 13.
    ''' </summary>
    Private Enum SlotIndex As Integer
        P1Value = 0
        Difference = 1
        RatioSlot = 2
        Alpha = 3
        Power = 4
        P2Value = 5
        RhoSlot = 6
        K = 7
        M = 8
        OddsSlot = 9
        ScaleSlot = 10
        N = 11
        AlphaSlot = 12
        TrialSlot = 13
        BetaSlot = 13
        CountSlot = 13
        ParmSlot = 14
        CoeffSlot = 15
        LimitSlot = 16
    End Enum

End Module
