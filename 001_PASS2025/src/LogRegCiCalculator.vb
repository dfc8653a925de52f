''' <summary>
''' Computes sample size and power for a logistic regression with a binary predictor, using a normal
''' approximation. ReadInputs loads one column of a parameter table into scalar inputs.
''' CalcSampleSize and CalcPower share one pipeline: they turn Alpha into a z quantile (one-sided
''' when AltHypo is 0), then call BinaryTable to derive the odds ratio or the second probability.
''' CalcVariance then supplies the slope variance and the logit difference used as the effect. Each
''' routine then solves the z-test relation for N or for power. Every constant comes from
''' ConstantTable2, so the results depend on those entries.
''' </summary>
Module LogRegCiCalculator

    ''' <summary>
    ''' Fills in the missing member of a probability pair. With NoteFlag 0 it sets P0 to the odds of
    ''' Item2 divided by the odds of Item1, where odds means x/(ConstantKeyValue(0)-x). This needs
    ''' both probabilities strictly between ConstantKeyValue(5) and ConstantKeyValue(0); otherwise
    ''' P0 gets the ConstantKeyValue(9) marker. With NoteFlag equal to ConstantHashValue(1) it
    ''' inverts that relation and solves Item2 from Item1 and P0.
    ''' </summary>
    Private Sub BinaryTable(ByRef Item1 As Double,
                            ByRef Item2 As Double,
                            ByRef P0 As Double,
                            ByRef P1 As Double,
                            ByRef NoteFlag As Integer)

        'Set up the appropriate BINARY Table

        If (NoteFlag = 0) Then
            If ((ConstantTable2.ConstantKeyValue(5) < Item2) And (Item2 < ConstantTable2.ConstantKeyValue(0)) And (ConstantTable2.ConstantKeyValue(5) < Item1) And (Item1 < ConstantTable2.ConstantKeyValue(0))) Then
                P0 = (Item2 / (ConstantTable2.ConstantKeyValue(0) - Item2)) / (Item1 / (ConstantTable2.ConstantKeyValue(0) - Item1))
            Else
                P0 = ConstantTable2.ConstantKeyValue(9)
            End If
        ElseIf (NoteFlag = ConstantTable2.ConstantHashValue(1)) Then
            ' Needs Item1 inside the open range and P0 above ConstantKeyValue(5); otherwise Item2
            ' gets the marker.
            If ((ConstantTable2.ConstantKeyValue(5) < Item1) And (Item1 < ConstantTable2.ConstantKeyValue(0)) And (P0 > ConstantTable2.ConstantKeyValue(5))) Then
                Item2 = ((P0 * Item1) / (ConstantTable2.ConstantKeyValue(0) - (Item1 * (ConstantTable2.ConstantKeyValue(0) - P0))))
            Else
                Item2 = ConstantTable2.ConstantKeyValue(9)
            End If
        End If
        If P0 > ConstantTable2.ConstantKeyValue(5) Then
            P1 = Math.Log(P0)
        Else
            P1 = ConstantTable2.ConstantKeyValue(90)
        End If
    End Sub

    ''' <summary>
    ''' Returns the required N from the normal-approximation formula, rounded up. It works on the
    ''' same parameter order and the same BinaryTable and CalcVariance pipeline as CalcPower.
    ''' </summary>
    Private Sub CalcSampleSize(ByRef N As Double,
                               ByRef Proportion As Double,
                               ByRef P0 As Double,
                               ByRef P1 As Double,
                               ByRef OddsRatio As Double,
                               ByRef Alpha As Double,
                               ByRef Power As Double,
                               ByRef Spare As Double,
                               ByRef LogRegTypeR As PowerTypes.PassLogRegType)

        Dim LogOddsRatio As Double
        Dim ZAlpha As Double
        Dim ZBeta As Double
        Dim Variance As Double
        Dim Effect As Double

        ' Equal probabilities mean no effect to detect, so the routine sets Power to Alpha and
        ' exits without touching N.
        If P0 = P1 Then
            Power = Alpha
            Exit Sub
        End If

        ' AltHypo 0 uses the full Alpha as one tail; any other value divides Alpha by
        ' ConstantKeyValue(8) before taking the quantile.
        If (LogRegTypeR.AltHypo = 0) Then
            ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - Alpha)
        Else
            ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - Alpha / ConstantTable2.ConstantKeyValue(8))
        End If

        ZBeta = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - Power)
        ' Item1 and Item2 are P0 and P1, while OddsRatio and LogOddsRatio receive the derived
        ' ratio and its log. Because these are passed ByRef, P1 itself is overwritten when P1orOR
        ' selects the inverse case.
        BinaryTable(P0, P1, OddsRatio, LogOddsRatio, LogRegTypeR.P1orOR)
        ' Both values are preset to the marker; CalcVariance also resets them to it before doing
        ' any work.
        Variance = ConstantTable2.ConstantKeyValue(9)
        Effect = ConstantTable2.ConstantKeyValue(9)
        CalcVariance(Proportion, P0, P1, Variance, Effect)

        ' If the variance is not above ConstantKeyValue(5), or Effect equals the marker or
        ' ConstantKeyValue(5), the guard skips the formula and N keeps whatever value the caller
        ' passed in.
        If (Variance > ConstantTable2.ConstantKeyValue(5) And Effect <> ConstantTable2.ConstantKeyValue(9) And Effect <> ConstantTable2.ConstantKeyValue(5)) Then
            ' N = (zα+zβ)²·Variance/Effect². For example, with zα+zβ = 2.8, Variance 4 and Effect
            ' 0.5, N = 7.84·4/0.25 = 125.44, and the ceiling makes it 126.
            N = (ZAlpha + ZBeta) * (ZAlpha + ZBeta) * Variance / (Effect * Effect)
            N = Math.Ceiling(N)
        End If
    End Sub

    ''' <summary>
    ''' Inverts the sample-size relation: for a given N it returns the probability that the test
    ''' statistic falls in the rejection region.
    ''' </summary>
    Private Sub CalcPower(ByRef N As Double,
                          ByRef Proportion As Double,
                          ByRef P0 As Double,
                          ByRef P1 As Double,
                          ByRef OddsRatio As Double,
                          ByRef Alpha As Double,
                          ByRef Spare As Double,
                          ByRef Power As Double,
                          ByRef LogRegTypeR As PowerTypes.PassLogRegType)

        Dim LogOddsRatio As Double
        Dim ZAlpha As Double
        Dim Variance As Double
        Dim Effect As Double
        Dim Shift As Double
        Dim Upper As Double
        Dim Lower As Double
        Dim UpperTail As Double
        Dim LowerTail As Double

        ' With no effect, the routine reports ConstantKeyValue(0) minus Alpha and exits before any
        ' quantile is taken.
        If P0 = P1 Then
            Power = ConstantTable2.ConstantKeyValue(0) - Alpha
            Exit Sub
        End If

        If (LogRegTypeR.AltHypo = 0) Then
            ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - Alpha)
        Else
            ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - Alpha / ConstantTable2.ConstantKeyValue(8))
        End If

        BinaryTable(P0, P1, OddsRatio, LogOddsRatio, LogRegTypeR.P1orOR)
        Variance = ConstantTable2.ConstantKeyValue(9)
        Effect = ConstantTable2.ConstantKeyValue(9)
        CalcVariance(Proportion, P0, P1, Variance, Effect)
        ' This default remains the result when the variance or effect check below fails.
        Power = ConstantTable2.ConstantKeyValue(0) - Alpha

        If (Variance > ConstantTable2.ConstantKeyValue(5) And Effect <> ConstantTable2.ConstantKeyValue(9)) Then
            ' Shift = √N·Effect/√Variance. For example, N = 100, Effect 0.5 and Variance 4 give
            ' 10·0.5/2 = 2.5.
            Shift = Math.Sqrt(N) * Effect / Math.Sqrt(Variance)
            Upper = -ZAlpha + Shift
            Lower = -ZAlpha - Shift
            UpperTail = ApproximationMath.StandardNormalCdf(Upper)
            LowerTail = ApproximationMath.StandardNormalCdf(Lower)
            ' In the one-sided case the tail facing away from the direction of P1 relative to P0
            ' is set to ConstantKeyValue(5), so only the other tail enters the final subtraction.
            If LogRegTypeR.AltHypo = 0 Then
                'One-sided test: only one tail counts
                If P1 > P0 Then
                    LowerTail = ConstantTable2.ConstantKeyValue(5)
                Else
                    UpperTail = ConstantTable2.ConstantKeyValue(5)
                End If
            End If
            Power = ConstantTable2.ConstantKeyValue(0) - UpperTail - LowerTail
        End If
    End Sub

    ''' <summary>
    ''' Computes the logit of P0 and the logit difference between P1 and P0, which is returned in
    ''' LogOddsRatio and lands in the caller's Effect. It then builds a two-parameter information
    ''' matrix from the group-weighted Bernoulli terms and takes the slope entry after elimination
    ''' as the variance.
    ''' </summary>
    Private Sub CalcVariance(ByVal Proportion As Double,
                             ByVal P0 As Double,
                             ByVal P1 As Double,
                             ByRef Variance As Double,
                             ByRef LogOddsRatio As Double)

        Dim Logit0 As Double
        Dim Odds0 As Double
        Dim OddsRatioValue As Double
        Dim Info(,) As Double
        Dim Odds1 As Double
        Dim Denom1 As Double
        Dim Weight1 As Double
        Dim Weight0 As Double
        Dim Det As Double

        Variance = ConstantTable2.ConstantKeyValue(9)
        LogOddsRatio = ConstantTable2.ConstantKeyValue(9)

        ' Probabilities at or beyond the ends of the range are replaced by the
        ' ConstantKeyValue(90) and ConstantKeyValue(313) entries, so Math.Log never receives a
        ' non-positive ratio.
        If P0 <= ConstantTable2.ConstantKeyValue(5) Then
            Logit0 = ConstantTable2.ConstantKeyValue(90)
        ElseIf P0 >= ConstantTable2.ConstantKeyValue(0) Then
            Logit0 = ConstantTable2.ConstantKeyValue(313)
        Else
            Logit0 = Math.Log(P0 / (ConstantTable2.ConstantKeyValue(0) - P0))
        End If

        If P1 <= ConstantTable2.ConstantKeyValue(5) Then
            LogOddsRatio = ConstantTable2.ConstantKeyValue(90)
        ElseIf P1 >= ConstantTable2.ConstantKeyValue(0) Then
            LogOddsRatio = ConstantTable2.ConstantKeyValue(313)
        Else
            LogOddsRatio = Math.Log(P1 / (ConstantTable2.ConstantKeyValue(0) - P1))
        End If
        LogOddsRatio = LogOddsRatio - Logit0

        Odds0 = Math.Exp(Logit0)
        OddsRatioValue = Math.Exp(LogOddsRatio)
        ' Each dimension has upper bound ConstantHashValue(12)-1. The indices ConstantHashValue(1)
        ' and ConstantHashValue(2) used below must fall inside it.
        ReDim Info(ConstantTable2.ConstantHashValue(12) - 1, ConstantTable2.ConstantHashValue(12) - 1)
        Odds1 = Odds0 * OddsRatioValue
        Denom1 = (ConstantTable2.ConstantKeyValue(0) + Odds1) * (ConstantTable2.ConstantKeyValue(0) + Odds1)
        ' Weight1 applies Proportion to the P1 group and Weight0 applies its complement to the P0
        ' group. Each is the odds over (ConstantKeyValue(0)+odds)².
        Weight1 = Odds1 * Proportion / Denom1
        Weight0 = Odds0 * (ConstantTable2.ConstantKeyValue(0) - Proportion) / ((ConstantTable2.ConstantKeyValue(0) + Odds0) * (ConstantTable2.ConstantKeyValue(0) + Odds0))

        ' If this check fails, Variance stays at the marker, and both callers then skip their
        ' formulas.
        If Denom1 > ConstantTable2.ConstantKeyValue(5) Then
            'Information matrix for intercept and slope
            Info(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1)) = Weight1 + Weight0
            Info(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2)) = Weight1
            Info(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(1)) = Weight1
            Info(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2)) = Weight1
            Det = ConstantTable2.ConstantKeyValue(5)
            MatrixOps.EliminatePivot(Info, ConstantTable2.ConstantHashValue(2), Det, GlobalState.Epsilon)
            ' The value is read back from Info after EliminatePivot, so the result depends on that
            ' routine rewriting the array it was given.
            Variance = Info(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2))
        End If
    End Sub

    ''' <summary>
    ''' Copies one table column into the calculation inputs. It resets both codes to
    ''' ConstantHashValue(0) and presets both results to the marker.
    ''' </summary>
    Private Sub ReadInputs(ByRef ErrorCode As Integer,
                           ByRef WarningCode As Integer,
                           ByRef Col As Integer,
                           ByRef Result1 As Double,
                           ByRef Result2 As Double,
                           ByRef Input1 As Double,
                           ByRef Input2 As Double,
                           ByRef Input3 As Double,
                           ByRef Input4 As Double,
                           ByRef Input5 As Double,
                           ByRef Input6 As Double,
                           ByRef Input7 As Double,
                           ByRef Table As Double(,),
                           ByRef Complement As Double,
                           ByRef LogRegTypeR As PowerTypes.PassLogRegType)

        ErrorCode = ConstantTable2.ConstantHashValue(0)
        WarningCode = ConstantTable2.ConstantHashValue(0)
        Input1 = Table(ConstantTable2.ConstantHashValue(1), Col)

        Select Case LogRegTypeR.P1orOR
            Case 0
                Input2 = Table(ConstantTable2.ConstantHashValue(2), Col)
                ' A probability at or below ConstantKeyValue(5) is replaced by
                ' ConstantKeyValue(47), and one at or above ConstantKeyValue(0) by
                ' ConstantKeyValue(87), which keeps later logits finite. Input3 is left untouched
                ' in this case.
                If Input2 <= ConstantTable2.ConstantKeyValue(5) Then
                    Input2 = ConstantTable2.ConstantKeyValue(47)
                End If
                If Input2 >= ConstantTable2.ConstantKeyValue(0) Then
                    Input2 = ConstantTable2.ConstantKeyValue(87)
                End If
            Case ConstantTable2.ConstantHashValue(1)
                ' In the ratio case the same row feeds Input3 instead of Input2, and Input2 is set
                ' to ConstantKeyValue(5). If P1orOR matches neither case, Input2 and Input3 keep
                ' their incoming values.
                Input2 = ConstantTable2.ConstantKeyValue(5)
                Input3 = Table(ConstantTable2.ConstantHashValue(2), Col)
        End Select

        Input4 = Table(ConstantTable2.ConstantHashValue(12), Col)
        Input5 = Table(ConstantTable2.ConstantHashValue(7), Col)
        Input6 = Table(ConstantTable2.ConstantHashValue(15), Col)
        ' This row is stored scaled, so it is divided by ConstantKeyValue(10) on reading.
        Input7 = Table(ConstantTable2.ConstantHashValue(8), Col) / ConstantTable2.ConstantKeyValue(10)
        Complement = ConstantTable2.ConstantKeyValue(0) - Input5
        Result1 = ConstantTable2.ConstantKeyValue(9)
        Result2 = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Names parameter positions 0 through 8; only P0, Alpha, N and Power get descriptive names.
    ''' </summary>
    Private Enum CiParameter As Integer
        Slot0 = 0
        P0 = 1
        Slot2 = 2
        Alpha = 3
        Slot4 = 4
        N = 5
        Slot6 = 6
        Slot7 = 7
        Power = 8
    End Enum

End Module
