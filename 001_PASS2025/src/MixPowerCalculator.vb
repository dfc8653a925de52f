''' <summary>
''' Computes a trial power and total size for a mixed-design mean comparison stored in a
''' Mix3MeanLevel3Type record, and loads that record from a results grid. LoadMixInputs copies one
''' column of results into the record, derives Beta and writes it back, and resets the caller's
''' flags and MixM2Type state. It must run before ComputeMixPower, which reads those fields.
''' ComputeMixPower then applies a normal approximation and rounds up N.
''' </summary>
Module MixPowerCalculator

    ''' <summary>
    ''' Power is the standard normal CDF of effect size times the square root of sampleTerm over
    ''' varianceTerm, less the normal quantile at ConstantKeyValue(0) minus Alpha over
    ''' ConstantKeyValue(8).
    ''' </summary>
    Private Sub ComputeMixPower(ByRef mixData As PowerTypes.Mix3MeanLevel3Type, ByRef panel As PASS_2025.PanelFrm)

        Dim cc2Value, effectSize, sampleTerm, varianceTerm, criticalValue, statistic, quantileArg As Double

        Dim c1Value As Double = mixData.C1

        cc2Value = mixData.C2
        ' A C2 below ConstantKeyValue(5) is treated as relative to C1 and turned into a count by
        ' rounding up; for example, a product of 3.5 gives 4.
        If cc2Value < ConstantTable2.ConstantKeyValue(5) Then cc2Value = System.Math.Ceiling(System.Math.Abs(mixData.C2 * mixData.C1))

        mixData.CC2 = cc2Value

        ' This exit comes before C1 / CC2 is formed, so BetaTrial and N keep whatever values they
        ' held before.
        If cc2Value = ConstantTable2.ConstantKeyValue(5) Then mixData.PowerTrial = ConstantTable2.ConstantKeyValue(5) : Exit Sub

        Dim sizeRatio As Double = c1Value / cc2Value

        '--------------------------------- Test Statistic

        Dim compositeVariance As Double = ConstantTable2.ConstantKeyValue(0) + mixData.M * (mixData.K - ConstantTable2.ConstantKeyValue(0)) * mixData.Rho2 + (mixData.M - ConstantTable2.ConstantKeyValue(0)) * mixData.Rho1
        effectSize = System.Math.Abs(mixData.Delta / mixData.Sigma)
        sampleTerm = cc2Value * mixData.K * mixData.M
        varianceTerm = compositeVariance * (ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(0) / sizeRatio)

        ' Power is computed only when varianceTerm exceeds ConstantKeyValue(5); otherwise
        ' PowerTrial and BetaTrial are set to fixed constants.
        If varianceTerm > ConstantTable2.ConstantKeyValue(5) Then
            '--------------------Power
            quantileArg = ConstantTable2.ConstantKeyValue(0) - mixData.Alpha / ConstantTable2.ConstantKeyValue(8)
            criticalValue = ApproximationMath.StandardNormalQuantile(quantileArg)
            statistic = effectSize * System.Math.Sqrt(System.Math.Abs(sampleTerm / varianceTerm)) - criticalValue
            mixData.PowerTrial = ApproximationMath.StandardNormalCdf(statistic)
            mixData.BetaTrial = ConstantTable2.ConstantKeyValue(0) - mixData.PowerTrial
        Else
            mixData.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            mixData.BetaTrial = ConstantTable2.ConstantKeyValue(0)
        End If

        ' Both group sizes are spread over K and M: C1 = 10, CC2 = 20, K = 3, M = 2 gives
        ' ceiling(30 × 6) = 180.
        mixData.N = System.Math.Ceiling((mixData.C1 + mixData.CC2) * mixData.K * mixData.M)

    End Sub
    ''' <summary>
    ''' Reads column col of results into mixData, taking each field from the row given by a
    ''' ConstantHashValue index. If Power holds the ConstantKeyValue(9) marker, Beta and results get
    ''' that marker too.
    ''' </summary>
    Private Sub LoadMixInputs(ByRef errFlag As Integer, ByRef warnFlag As Integer, ByRef col As Integer, ByRef firstValue As Double, ByRef secondValue As Double, ByRef mixData As PowerTypes.Mix3MeanLevel3Type, ByRef results As Double(,), ByRef mixState As PowerTypes.MixM2Type)

        Dim extra As Double

        errFlag = ConstantTable2.ConstantHashValue(0)

        warnFlag = ConstantTable2.ConstantHashValue(0)
        mixData.Alpha = results(ConstantTable2.ConstantHashValue(12), col)
        mixData.Power = results(ConstantTable2.ConstantHashValue(7), col)

        If mixData.Power = ConstantTable2.ConstantKeyValue(9) Then
            mixData.Beta = ConstantTable2.ConstantKeyValue(9)
            results(ConstantTable2.ConstantHashValue(31), col) = ConstantTable2.ConstantKeyValue(9)
        Else
            mixData.Beta = ConstantTable2.ConstantKeyValue(0) - mixData.Power
            results(ConstantTable2.ConstantHashValue(31), col) = mixData.Beta
        End If

        mixData.Delta = results(ConstantTable2.ConstantHashValue(1), col)
        mixData.Sigma = results(ConstantTable2.ConstantHashValue(2), col)
        mixData.Rho1 = results(ConstantTable2.ConstantHashValue(25), col)
        mixData.Rho2 = results(ConstantTable2.ConstantHashValue(4), col)
        mixData.C1 = results(ConstantTable2.ConstantHashValue(15), col)
        mixData.C2 = results(ConstantTable2.ConstantHashValue(8), col)
        mixData.M = results(ConstantTable2.ConstantHashValue(24), col)
        mixData.K = results(ConstantTable2.ConstantHashValue(6), col)

        ' CC2 is passed by reference, so after this routine its value is whatever
        ' ComputeSumAndProduct leaves; ComputeMixPower recomputes it from C2.
        Call SurvivalPowerCalc.ComputeSumAndProduct(mixData.C1, mixData.C2, mixData.CC2, extra)

        mixState.Active = ConstantTable2.ConstantHashValue(1)
        mixState.ActAlpha = ConstantTable2.ConstantKeyValue(5)
        mixState.PowerTrial = ConstantTable2.ConstantKeyValue(5)

        firstValue = ConstantTable2.ConstantKeyValue(9)
        secondValue = ConstantTable2.ConstantKeyValue(9)

    End Sub

    Private Enum MixParameterKey As Integer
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
        Rho1 = 10
        N = 11
        Rho2 = 12
        Theta = 13
        ActAlpha = 12
        PowerTrial = 13
    End Enum

End Module
