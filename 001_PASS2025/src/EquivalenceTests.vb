''' <summary>
''' Computes trial power and beta for a log-ratio equivalence setup held in a PASSEquivRType record,
''' and moves values between such records and a Double grid whose rows are ConstantHashValue keys
''' and whose column is J. ComputeCriticalBounds turns Alpha, COV and the sizes into Xa, or into Xa1
''' and Xa2. ComputeLogStatistics then reads those bounds to build its t edges, so the bounds must
''' be set first for the same inputs. RecordResultsToGrid rounds the sizes, recomputes the bounds on
''' a second record and writes its inputs out, and ReadGridValues reads a column back. Two short
''' routines turn a power into a beta through chi-square functions.
''' </summary>
Module EquivalenceTests

    Public Sub ComputeLogStatistics(ByRef p As AdjustmentModels.PASSEquivRType)

        Dim Lower As Double
        Dim Upper As Double
        Dim BetaLow As Double
        Dim BetaHigh As Double
        Dim Shift As Double
        Dim Edge As Double
        Dim AltHypo As Integer

        'COMPUTE THE LOGS
        If p.R0Val > ConstantTable2.ConstantKeyValue(5) Then
            p.LnR0Val = Math.Log(p.R0Val)
        Else
            p.LnR0Val = ConstantTable2.ConstantKeyValue(90)
        End If
        If p.RVal > ConstantTable2.ConstantKeyValue(5) Then
            p.LnRVal = Math.Log(p.RVal)
        Else
            p.LnRVal = ConstantTable2.ConstantKeyValue(90)
        End If

        p.Sigma = Math.Sqrt(Math.Log(p.COV * p.COV + ConstantTable2.ConstantKeyValue(0)))
        p.DF = p.N1 + p.N2 - ConstantTable2.ConstantKeyValue(8)
        ' The sizes scale the standard error only when all three checks pass; otherwise SigmaXbar
        ' is just Sigma and there is no division by N1 or N2, while DF above is set on every path.
        If p.N1 > ConstantTable2.ConstantKeyValue(5) And p.N2 > ConstantTable2.ConstantKeyValue(5) And p.N1 + p.N2 > ConstantTable2.ConstantKeyValue(8) Then
            p.SigmaXbar = p.Sigma * Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / p.N1 + ConstantTable2.ConstantKeyValue(0) / p.N2)
        Else
            p.SigmaXbar = p.Sigma
        End If
        ' When the log difference equals the ConstantKeyValue(5) entry, LnRVal is moved away by a
        ' multiple of twice Sigma, which changes Shift and every edge below.
        If p.LnR0Val - p.LnRVal = ConstantTable2.ConstantKeyValue(5) Then
            p.LnRVal = p.LnR0Val + ConstantTable2.ConstantKeyValue(15) * (p.Sigma + p.Sigma)
        End If
        ' Each edge adds back the log difference it subtracts, so it reduces to bound over
        ' SigmaXbar: Xa 0.4, difference 0.1 and SigmaXbar 0.2 give 1.5 + 0.5 = 2.0.
        Shift = (p.LnR0Val - p.LnRVal) / p.SigmaXbar

        AltHypo = p.AltHypo
        ' The two one-sided codes differ only in whether the CDF value lands in BetaTrial or in
        ' PowerTrial; any other code is treated as a band between two edges.
        If AltHypo = ConstantTable2.ConstantHashValue(1) Then
            Edge = (p.Xa - (p.LnR0Val - p.LnRVal)) / p.SigmaXbar + Shift
            p.BetaTrial = ApproximationMath.NoncentralTCdf(Edge, p.DF, Shift)
            p.PowerTrial = ConstantTable2.ConstantKeyValue(0) - p.BetaTrial
        ElseIf AltHypo = ConstantTable2.ConstantHashValue(2) Then
            Edge = (p.Xa - (p.LnR0Val - p.LnRVal)) / p.SigmaXbar + Shift
            p.PowerTrial = ApproximationMath.NoncentralTCdf(Edge, p.DF, Shift)
            p.BetaTrial = ConstantTable2.ConstantKeyValue(0) - p.PowerTrial
        Else
            Upper = (p.Xa2 - (p.LnR0Val - p.LnRVal)) / p.SigmaXbar + Shift
            Lower = (p.Xa1 - (p.LnR0Val - p.LnRVal)) / p.SigmaXbar + Shift
            ' Ordering the edges makes BetaTrial the CDF at the larger edge minus the CDF at the
            ' smaller one.
            If Upper < Lower Then
                NumericHelpers.SwapDoubleRefs(Upper, Lower)
            End If
            BetaLow = ApproximationMath.NoncentralTCdf(Lower, p.DF, Shift)
            BetaHigh = ApproximationMath.NoncentralTCdf(Upper, p.DF, Shift)
            p.BetaTrial = BetaHigh - BetaLow
            p.PowerTrial = ConstantTable2.ConstantKeyValue(0) - p.BetaTrial
        End If
    End Sub

    ''' <summary>
    ''' Sigma and SigmaXbar are recomputed exactly as in ComputeLogStatistics, and the t quantile is
    ''' then scaled by SigmaXbar into the bounds.
    ''' </summary>
    Public Sub ComputeCriticalBounds(ByRef p As AdjustmentModels.PASSEquivRType)

        Dim T0 As Double
        Dim T1 As Double
        Dim AltHypo As Integer

        AltHypo = p.AltHypo
        If AltHypo = ConstantTable2.ConstantHashValue(1) Then
            T1 = ConstantTable2.ConstantKeyValue(0) - p.Alpha
        ElseIf AltHypo = ConstantTable2.ConstantHashValue(2) Then
            T1 = p.Alpha
        Else
            T1 = p.Alpha / ConstantTable2.ConstantKeyValue(8)
        End If

        p.Sigma = Math.Sqrt(Math.Log(p.COV * p.COV + ConstantTable2.ConstantKeyValue(0)))
        If p.N1 > ConstantTable2.ConstantKeyValue(5) And p.N2 > ConstantTable2.ConstantKeyValue(5) And p.N1 + p.N2 > ConstantTable2.ConstantKeyValue(8) Then
            p.SigmaXbar = p.Sigma * Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / p.N1 + ConstantTable2.ConstantKeyValue(0) / p.N2)
            p.DF = p.N1 + p.N2 - ConstantTable2.ConstantKeyValue(8)
            T0 = ApproximationMath.StudentTQuantile(T1, p.DF)
        Else
            ' When the size checks fail, DF keeps its prior value in p and the quantile uses the
            ' ConstantKeyValue(154) entry as its degrees of freedom.
            T0 = ApproximationMath.StudentTQuantile(T1, ConstantTable2.ConstantKeyValue(154))
            p.SigmaXbar = p.Sigma
        End If

        AltHypo = p.AltHypo
        If AltHypo >= ConstantTable2.ConstantHashValue(1) And AltHypo <= ConstantTable2.ConstantHashValue(1) + ConstantTable2.ConstantHashValue(1) Then
            p.Xa = T0 * p.SigmaXbar
        Else
            p.Xa2 = T0 * p.SigmaXbar
            p.Xa1 = -T0 * p.SigmaXbar
            ' A negative T0 leaves Xa1 above Xa2; for example T0 -1.5 and SigmaXbar 0.2 give Xa2
            ' -0.3 and Xa1 0.3, so the two are swapped.
            If p.Xa1 > p.Xa2 Then
                NumericHelpers.SwapDoubleRefs(p.Xa1, p.Xa2)
            End If
        End If
    End Sub

    Public Sub RecordResultsToGrid(ByRef p1 As AdjustmentModels.PASSEquivRType, ByRef p2 As AdjustmentModels.PASSEquivRType, ByRef Amatrix As Double(,))
        Dim TN1 As Double
        Dim TN2 As Double

        p1.Finish = ConstantTable2.ConstantHashValue(0)
        p1.iter = ConstantTable2.ConstantHashValue(0)
        p1.Old1 = ConstantTable2.ConstantKeyValue(9)
        p1.Old2 = ConstantTable2.ConstantKeyValue(9)
        p1.Power = ConstantTable2.ConstantKeyValue(0) - p1.Beta
        ' The grid keeps the unrounded sizes, and only p1 and p2 receive the rounded ones.
        Amatrix(ConstantTable2.ConstantHashValue(6), p1.J) = p1.N1
        Amatrix(ConstantTable2.ConstantHashValue(24), p1.J) = p1.N2

        ' UseR 0 rounds both sizes. UseR 1 scales the rounded N1 by N2, so 10.4 and 1.5 give 10
        ' and 15. UseR 2 splits the rounded total N1 using N2 over the ConstantKeyValue(10) entry
        ' and gives group two the rest. Any other UseR leaves both sizes at zero.
        Select Case p1.UseR
            Case 0
                TN1 = NumericHelpers.RoundHalfAway(p1.N1)
                If TN1 < ConstantTable2.ConstantKeyValue(0) Then
                    TN1 = ConstantTable2.ConstantKeyValue(0)
                End If
                TN2 = NumericHelpers.RoundHalfAway(p1.N2)
            Case 1
                TN1 = NumericHelpers.RoundHalfAway(p1.N1)
                If TN1 < ConstantTable2.ConstantKeyValue(0) Then
                    TN1 = ConstantTable2.ConstantKeyValue(0)
                End If
                TN2 = Math.Abs(NumericHelpers.RoundHalfAway(TN1 * p1.N2))
            Case 2
                TN1 = Math.Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(p1.N1) * p1.N2 / ConstantTable2.ConstantKeyValue(10)))
                If TN1 < ConstantTable2.ConstantKeyValue(0) Then
                    TN1 = ConstantTable2.ConstantKeyValue(0)
                End If
                TN2 = Math.Abs(NumericHelpers.RoundHalfAway(p1.N1) - TN1)
        End Select
        ' Case 2 still needs the input total in p1.N1, so N1 and N2 are assigned only after
        ' the Select.
        p1.N1 = TN1
        p1.N2 = TN2
        If p1.N2 < ConstantTable2.ConstantKeyValue(0) Then
            p1.N2 = ConstantTable2.ConstantKeyValue(0)
        End If

        p2 = p1
        ' Recomputing on p2 makes its bounds match the rounded sizes before its fields go to the
        ' grid.
        ComputeCriticalBounds(p2)
        Amatrix(ConstantTable2.ConstantHashValue(1), p2.J) = p2.R0Val
        Amatrix(ConstantTable2.ConstantHashValue(2), p2.J) = p2.RVal
        ' COV fills both the ConstantHashValue(12) and (7) rows, which ReadGridValues returns as
        ' LimitValue and BoundValue; Alpha comes back as TargetValue.
        Amatrix(ConstantTable2.ConstantHashValue(12), p2.J) = p2.COV
        Amatrix(ConstantTable2.ConstantHashValue(7), p2.J) = p2.COV
        Amatrix(ConstantTable2.ConstantHashValue(15), p2.J) = p2.Alpha
        Amatrix(ConstantTable2.ConstantHashValue(8), p2.J) = p2.Beta
        Amatrix(ConstantTable2.ConstantHashValue(25), p2.J) = p2.HoldInputPower
    End Sub

    Public Sub ComputeAreaTerm(ByRef EffectSize As Double, ByRef DegreesOfFreedom As Double, ByRef HoldInputRSquare As Double, ByRef HoldInputQuantileF As Double, ByRef PowerTrial As Double, ByRef BetaOutputTrial As Double)
        'THIS ROUTINE IS PRIMARY FOR COMPUTING POWER.

        Dim LambdaOnDF As Double
        ' The noncentrality is HoldInputRSquare times EffectSize squared, so 50 and 0.3 give 4.5;
        ' power is the noncentral chi-square CDF at HoldInputQuantileF.
        LambdaOnDF = HoldInputRSquare * EffectSize * EffectSize
        PowerTrial = ApproximationMath.NoncentralChiSquareCdf(HoldInputQuantileF, DegreesOfFreedom, LambdaOnDF)
        BetaOutputTrial = ConstantTable2.ConstantKeyValue(0) - PowerTrial
    End Sub

    Public Sub ComputePowerFromAlpha(ByRef PowerTrial As Double, ByRef BetaOutputTrial As Double, ByRef AlphaTrial As Double, ByRef BetaInputTrial As Double)

        BetaOutputTrial = ConstantTable2.ConstantKeyValue(0) - PowerTrial
        ' BetaOutputTrial is refreshed first because it is the probability handed to
        ' ChiSquareInverseCdf.
        BetaInputTrial = ApproximationMath.ChiSquareInverseCdf(BetaOutputTrial, AlphaTrial)

    End Sub

    Public Sub ReadGridValues(ByRef BF As Integer, ByRef DFType As Integer, ByRef Column As Integer, _
                              ByRef N1Min As Double, ByRef N2Min As Double, ByRef FirstValue As Double, ByRef SecondValue As Double, _
                              ByRef BoundValue As Double, ByRef TargetValue As Double, ByRef LimitValue As Double, _
                              ByRef AMatrix As Double(,), ByRef Complement As Double)
        BF = ConstantTable2.ConstantHashValue(0)
        DFType = ConstantTable2.ConstantHashValue(0)
        FirstValue = AMatrix(ConstantTable2.ConstantHashValue(1), Column)
        SecondValue = AMatrix(ConstantTable2.ConstantHashValue(2), Column)
        LimitValue = AMatrix(ConstantTable2.ConstantHashValue(12), Column)
        ' LimitValue is raised to at least the ConstantKeyValue(0) entry, while BoundValue is
        ' taken as stored.
        If LimitValue < ConstantTable2.ConstantKeyValue(0) Then
            LimitValue = ConstantTable2.ConstantKeyValue(0)
        End If
        BoundValue = AMatrix(ConstantTable2.ConstantHashValue(7), Column)
        TargetValue = AMatrix(ConstantTable2.ConstantHashValue(15), Column)
        Complement = ConstantTable2.ConstantKeyValue(0) - TargetValue
        N1Min = ConstantTable2.ConstantKeyValue(9)
        N2Min = ConstantTable2.ConstantKeyValue(9)
    End Sub

End Module
