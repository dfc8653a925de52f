''' <summary>
''' Computes power-type probabilities and t critical limits for a two-group comparison, and reloads
''' working values from one column of a Double grid. SolveBoundaryValue picks a noncentral or a
''' central t formula from where CVActual sits relative to a constant. DeriveTailBound and
''' DeriveSecondaryBound each take the difference of two OwensQ values at a pair of standardized
''' edges that share one slope; they return it as MOS2, with MOS1 as its complement.
''' ComputeDifferenceLimits and ComputeVarianceRatio return a symmetric pair of t quantiles and
''' overwrite DF. UpdateCurveAndBounds and UpdateBioMeanCurve fix the bound signs, write them back
''' to the grid and round the sizes by UseR.
''' </summary>
Module PowerCalculations3

    ''' <summary>
    ''' EType records whether CVActual equals, is below or is above the ConstantKeyValue(0) entry,
    ''' and the Select dispatches on EType offset by ConstantHashValue(1). An offset outside 0 to 2
    ''' leaves ActualPower as the caller passed it.
    ''' </summary>
    Public Sub SolveBoundaryValue(ByRef v As Double, ByRef MeanBound As Double, ByRef CVTarget As Double, ByRef CVBound As Double, _
                                  ByRef CVActual As Double, ByRef DF As Double, ByRef ActualPower As Double)

        Dim Threshold As Double
        Dim Tail As Double
        Dim ArcMeanCV As Double
        Dim R As Double
        Dim X As Double
        Dim Y As Double
        Dim EType As Integer

        EType = ConstantTable2.ConstantHashValue(0)
        If CVActual = ConstantTable2.ConstantKeyValue(0) Then
            EType = ConstantTable2.ConstantHashValue(1)
        ElseIf CVActual < ConstantTable2.ConstantKeyValue(0) Then
            EType = ConstantTable2.ConstantHashValue(2)
        Else
            EType = ConstantTable2.ConstantHashValue(12)
        End If
        ' ArcMeanCV is the degrees of freedom for the quantile and for every CDF below, and
        ' Threshold is the t quantile at the complement of v.
        ArcMeanCV = MeanBound + MeanBound - ConstantTable2.ConstantKeyValue(8)
        Tail = ConstantTable2.ConstantKeyValue(0) - v
        Threshold = ApproximationMath.StudentTQuantile(Tail, ArcMeanCV)

        Select Case EType - ConstantTable2.ConstantHashValue(1)
            Case 0
                ' R keeps the sign of CVActual minus CVTarget, so the noncentral CDF sees a signed
                ' shift; cases 1 and 2 take the absolute difference instead.
                R = (CVActual - CVTarget) / DF
                R = R * Math.Sqrt(MeanBound / (ConstantTable2.ConstantKeyValue(0) + CVTarget * CVTarget))
                ActualPower = ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(8) * ApproximationMath.NoncentralTCdf(Threshold, ArcMeanCV, R)
                ' Only this case clamps, lower limit first, then upper limit. Cases 1 and 2 return
                ' StudentTCdf unclamped.
                If ActualPower < ConstantTable2.ConstantKeyValue(5) Then
                    ActualPower = ConstantTable2.ConstantKeyValue(5)
                End If
                If ActualPower > ConstantTable2.ConstantKeyValue(0) Then
                    ActualPower = ConstantTable2.ConstantKeyValue(0)
                End If
            Case 1
                ' With CVActual 0.15 and CVTarget 0.25 the absolute gap 0.1 is used, the same as
                ' with the two swapped. It is divided by DF and scaled, and Threshold is
                ' subtracted before the central CDF is taken.
                X = Math.Abs(CVActual - CVTarget) / DF * Math.Sqrt(MeanBound / (ConstantTable2.ConstantKeyValue(0) + CVTarget * CVTarget)) - Threshold
                ActualPower = ApproximationMath.StudentTCdf(X, ArcMeanCV)
            Case 2
                ' This works like case 1, but the gap is measured against CVBound and scaled by
                ' CVBound instead of CVTarget.
                Y = Math.Abs(CVActual - CVBound) / DF * Math.Sqrt(MeanBound / (ConstantTable2.ConstantKeyValue(0) + CVBound * CVBound)) - Threshold
                ActualPower = ApproximationMath.StudentTCdf(Y, ArcMeanCV)
        End Select
    End Sub

    ''' <summary>
    ''' Writes only MOS1 and MOS2. RS and SC are reused: they first hold MeanR and MeanC over the
    ''' square root of N, then the OwensQ results, so Slope must be computed before they are
    ''' overwritten.
    ''' </summary>
    Public Sub DeriveTailBound(ByRef NTest As Integer, ByRef MeanS As Double, ByRef MeanC As Double, ByRef MeanR As Double, _
                               ByRef N As Double, ByRef MeanBound As Double, ByRef CVTarget As Double, ByRef CVBound As Double, _
                               ByRef HoldSampleSize1 As Double, ByRef HoldSampleSize2 As Double, _
                               ByRef tValue As Double, ByRef RRatio As Double, ByRef MOS1 As Double, ByRef MOS2 As Double)

        Dim RS As Double
        Dim SC As Double
        Dim Factor As Double
        Dim tDenom As Double
        Dim Y_LTO As Double
        Dim Y_RTO As Double
        Dim Slope As Double

        RS = Math.Sqrt(N)
        SC = MeanC / RS
        RS = MeanR / RS
        ' NTest 0 takes the ConstantKeyValue(11) entry as the factor and any other NTest takes the
        ' ConstantKeyValue(0) entry; the factor scales the denominator shared by both edges.
        If NTest = 0 Then
            Factor = ConstantTable2.ConstantKeyValue(11)
        Else
            Factor = ConstantTable2.ConstantKeyValue(0)
        End If
        tDenom = HoldSampleSize2 * Math.Sqrt(Factor * (ConstantTable2.ConstantKeyValue(0) / tValue + ConstantTable2.ConstantKeyValue(0) / RRatio))
        ' The two edges share the numerator MeanBound minus CVTarget and differ only in
        ' subtracting CVBound or HoldSampleSize1.
        Y_RTO = (MeanBound - CVTarget - CVBound) / tDenom
        Y_LTO = (MeanBound - CVTarget - HoldSampleSize1) / tDenom
        ' Equal scaled values would divide by zero, so the plain edge gap is the slope: edges 2.5
        ' and -1.5 give 4 when SC equals RS, and 8 when SC is 0.8 and RS is 0.3.
        If SC = RS Then
            Slope = Y_RTO - Y_LTO
        Else
            Slope = (Y_RTO - Y_LTO) / (SC - RS)
        End If
        SC = ApproximationMath.OwensQ(N, MeanC, Y_RTO, Slope)
        ' An edge equal to the ConstantKeyValue(5) entry skips OwensQ and takes MeanS; MOS2 ends
        ' as the Y_LTO value minus the Y_RTO value.
        If Y_LTO = ConstantTable2.ConstantKeyValue(5) Then
            RS = MeanS
        Else
            RS = ApproximationMath.OwensQ(N, MeanR, Y_LTO, Slope)
        End If
        MOS2 = RS - SC
        MOS1 = ConstantTable2.ConstantKeyValue(0) - MOS2
    End Sub

    ''' <summary>
    ''' Same shape as DeriveTailBound with the arguments in different roles: MeanR is under the
    ''' square root and is the first OwensQ argument, N heads the edge numerators, and Fallback
    ''' takes the place of MeanS.
    ''' </summary>
    Public Sub DeriveSecondaryBound(ByRef Fallback As Double, ByRef MeanS As Double, ByRef MeanC As Double, ByRef MeanR As Double, _
                                    ByRef N As Double, ByRef MeanBound As Double, ByRef CVTarget As Double, ByRef CVBound As Double, _
                                    ByRef HoldSampleSize1 As Double, ByRef HoldSampleSize2 As Double, _
                                    ByRef tValue As Double, ByRef RRatio As Double, ByRef MOS1 As Double, ByRef MOS2 As Double)

        Dim SB As Double
        Dim SC As Double
        Dim SNMin As Double
        Dim SDMin As Double
        Dim tDenom As Double
        Dim Y_LTO As Double
        Dim Y_RTO As Double
        Dim Slope As Double

        SC = Math.Sqrt(MeanR)
        SB = MeanS / SC
        SC = MeanC / SC
        ' Each size enters squared over its own divisor: HoldSampleSize1 3 with tValue 9 and
        ' HoldSampleSize2 4 with RRatio 16 give 1 + 1, so tDenom is the square root of 2.
        SNMin = HoldSampleSize1 * HoldSampleSize1 / tValue
        SDMin = HoldSampleSize2 * HoldSampleSize2 / RRatio
        tDenom = Math.Sqrt(SNMin + SDMin)
        Y_RTO = (N - MeanBound - CVTarget) / tDenom
        Y_LTO = (N - MeanBound - CVBound) / tDenom
        If SB = SC Then
            Slope = Y_RTO - Y_LTO
        Else
            Slope = (Y_RTO - Y_LTO) / (SB - SC)
        End If
        SB = ApproximationMath.OwensQ(MeanR, MeanS, Y_RTO, Slope)
        ' As in DeriveTailBound, this edge value skips OwensQ and uses Fallback, and MOS2 is the
        ' Y_LTO value minus the Y_RTO value.
        If Y_LTO = ConstantTable2.ConstantKeyValue(5) Then
            SC = Fallback
        Else
            SC = ApproximationMath.OwensQ(MeanR, MeanC, Y_LTO, Slope)
        End If
        MOS2 = SC - SB
        MOS1 = ConstantTable2.ConstantKeyValue(0) - MOS2
    End Sub

    Public Sub ComputeDifferenceLimits(ByRef Alpha As Double, ByRef N1 As Double, ByRef N2 As Double, ByRef DF As Double, _
                                       ByRef UpperLimit As Double, ByRef LowerLimit As Double)

        Dim Tail As Double
        Dim Limit As Double

        ' DF is overwritten from the sizes on every call, and LowerLimit is always the negation of
        ' the t quantile at the complement of Alpha.
        DF = N1 + N2 - ConstantTable2.ConstantKeyValue(8)
        Tail = ConstantTable2.ConstantKeyValue(0) - Alpha
        Limit = ApproximationMath.StudentTQuantile(Tail, DF)
        UpperLimit = Limit
        LowerLimit = -Limit
    End Sub

    Public Sub ComputeVarianceRatio(ByRef Alpha As Double, ByRef N1 As Double, ByRef N2 As Double, ByRef DF As Double, _
                                    ByRef UpperLimit As Double, ByRef LowerLimit As Double, ByRef SD1 As Double, ByRef SD2 As Double)

        Dim n1Term As Double
        Dim n2Term As Double
        Dim Term As Double
        Dim Tail As Double
        Dim Limit As Double

        ' Equal SDs and sizes use the pooled count. Otherwise DF takes the Welch–Satterthwaite
        ' shape: Term squared over the sum of each squared group term divided by its size less the
        ' ConstantKeyValue(0) entry. For example SD1 2, N1 4, SD2 3, N2 9 give group terms 1 and 1
        ' and a Term of 2.
        If SD1 = SD2 And N1 = N2 Then
            DF = N1 + N2 - ConstantTable2.ConstantKeyValue(8)
        Else
            n1Term = SD1 * SD1 / N1
            n2Term = SD2 * SD2 / N2
            Term = n1Term + n2Term
            DF = Term / (n1Term * n1Term / (N1 - ConstantTable2.ConstantKeyValue(0)) + n2Term * n2Term / (N2 - ConstantTable2.ConstantKeyValue(0))) * Term
        End If
        Tail = ConstantTable2.ConstantKeyValue(0) - Alpha
        Limit = ApproximationMath.StudentTQuantile(Tail, DF)
        UpperLimit = Limit
        LowerLimit = -Limit
    End Sub

    ''' <summary>
    ''' Reads one grid column into working variables for a new solve. It clears BF and DFType, sets
    ''' StartValue and both minimum sizes from constants, and writes the bounds back into the same
    ''' column with fixed signs.
    ''' </summary>
    Public Sub UpdateCurveAndBounds(ByRef BF As Integer, ByRef DFType As Integer, ByRef Column As Integer, _
                                    ByRef N1Min As Double, ByRef N2Min As Double, ByRef StartValue As Double, ByRef FirstValue As Double, ByRef SecondValue As Double, _
                                    ByRef LowerBound As Double, ByRef UpperBound As Double, ByRef N1 As Double, ByRef N2 As Double, _
                                    ByRef LimitValue As Double, ByRef TargetValue As Double, ByRef Complement As Double, ByRef HoldTarget As Double, _
                                    ByRef AMatrix As Double(,), ByRef Settings As PowerTypes.PASSBioMeanType)
        BF = ConstantTable2.ConstantHashValue(0)
        DFType = ConstantTable2.ConstantHashValue(0)
        StartValue = ConstantTable2.ConstantKeyValue(5)
        FirstValue = AMatrix(ConstantTable2.ConstantHashValue(1), Column)
        SecondValue = AMatrix(ConstantTable2.ConstantHashValue(2), Column)
        ' One bound is made positive and one negative. With LimitsEqual matching, the lower bound
        ' mirrors the upper one; otherwise a ConstantHashValue(7) row of -0.2 and a (12) row of
        ' 0.25 give 0.2 and -0.25.
        If Settings.LimitsEqual = ConstantTable2.ConstantHashValue(1) Then
            UpperBound = Math.Abs(AMatrix(ConstantTable2.ConstantHashValue(7), Column))
            LowerBound = -Math.Abs(UpperBound)
        Else
            UpperBound = Math.Abs(AMatrix(ConstantTable2.ConstantHashValue(7), Column))
            LowerBound = -Math.Abs(AMatrix(ConstantTable2.ConstantHashValue(12), Column))
        End If
        ' After this write-back, later reads of these rows see the signed values, whatever signs
        ' were stored before.
        AMatrix(ConstantTable2.ConstantHashValue(12), Column) = LowerBound
        AMatrix(ConstantTable2.ConstantHashValue(7), Column) = UpperBound

        ' Sizes come from the (6) and (24) rows with the same UseR rules as RecordResultsToGrid;
        ' an unmatched UseR leaves N1 and N2 as the caller passed them, apart from the N2 clamp.
        Select Case Settings.UseR
            Case 0
                N1 = NumericHelpers.RoundHalfAway(AMatrix(ConstantTable2.ConstantHashValue(6), Column))
                If N1 < ConstantTable2.ConstantKeyValue(0) Then
                    N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                N2 = NumericHelpers.RoundHalfAway(AMatrix(ConstantTable2.ConstantHashValue(24), Column))
            Case 1
                N1 = NumericHelpers.RoundHalfAway(AMatrix(ConstantTable2.ConstantHashValue(6), Column))
                If N1 < ConstantTable2.ConstantKeyValue(0) Then
                    N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                N2 = Math.Abs(NumericHelpers.RoundHalfAway(N1 * AMatrix(ConstantTable2.ConstantHashValue(24), Column)))
            Case 2
                N1 = Math.Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(AMatrix(ConstantTable2.ConstantHashValue(6), Column)) * AMatrix(ConstantTable2.ConstantHashValue(24), Column) / ConstantTable2.ConstantKeyValue(10)))
                If N1 < ConstantTable2.ConstantKeyValue(0) Then
                    N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                N2 = Math.Abs(AMatrix(ConstantTable2.ConstantHashValue(6), Column) - N1)
        End Select
        If N2 < ConstantTable2.ConstantKeyValue(0) Then
            N2 = ConstantTable2.ConstantKeyValue(0)
        End If

        LimitValue = AMatrix(ConstantTable2.ConstantHashValue(15), Column)
        TargetValue = AMatrix(ConstantTable2.ConstantHashValue(8), Column)
        ' HoldTarget keeps a second copy of the (8) row value, and Complement is taken from that
        ' value.
        HoldTarget = TargetValue
        Complement = ConstantTable2.ConstantKeyValue(0) - TargetValue
        N1Min = ConstantTable2.ConstantKeyValue(9)
        N2Min = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Same steps as UpdateCurveAndBounds on a shifted row layout: bounds come from the (15) and
    ''' (7) rows and are written back there, sizes from (24) and (25), ThirdValue from (12), and
    ''' PowerValue from (6) feeds HoldPower and Complement.
    ''' </summary>
    Public Sub UpdateBioMeanCurve(ByRef BF As Integer, ByRef DFType As Integer, ByRef Column As Integer, _
                                  ByRef N1Min As Double, ByRef N2Min As Double, ByRef StartValue As Double, ByRef FirstValue As Double, ByRef SecondValue As Double, _
                                  ByRef ThirdValue As Double, ByRef LowerBound As Double, ByRef UpperBound As Double, ByRef N1 As Double, ByRef N2 As Double, _
                                  ByRef TargetValue As Double, ByRef PowerValue As Double, ByRef Complement As Double, ByRef HoldPower As Double, _
                                  ByRef AMatrix As Double(,), ByRef Settings As PowerTypes.PASSBioMeanType)
        BF = ConstantTable2.ConstantHashValue(0)
        DFType = ConstantTable2.ConstantHashValue(0)
        StartValue = ConstantTable2.ConstantKeyValue(5)
        FirstValue = AMatrix(ConstantTable2.ConstantHashValue(1), Column)
        SecondValue = AMatrix(ConstantTable2.ConstantHashValue(2), Column)
        ThirdValue = AMatrix(ConstantTable2.ConstantHashValue(12), Column)
        If Settings.LimitsEqual = ConstantTable2.ConstantHashValue(1) Then
            UpperBound = Math.Abs(AMatrix(ConstantTable2.ConstantHashValue(15), Column))
            LowerBound = -Math.Abs(UpperBound)
        Else
            UpperBound = Math.Abs(AMatrix(ConstantTable2.ConstantHashValue(15), Column))
            LowerBound = -Math.Abs(AMatrix(ConstantTable2.ConstantHashValue(7), Column))
        End If
        AMatrix(ConstantTable2.ConstantHashValue(7), Column) = LowerBound
        AMatrix(ConstantTable2.ConstantHashValue(15), Column) = UpperBound

        Select Case Settings.UseR
            Case 0
                N1 = NumericHelpers.RoundHalfAway(AMatrix(ConstantTable2.ConstantHashValue(24), Column))
                If N1 < ConstantTable2.ConstantKeyValue(0) Then
                    N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                N2 = NumericHelpers.RoundHalfAway(AMatrix(ConstantTable2.ConstantHashValue(25), Column))
            Case 1
                N1 = NumericHelpers.RoundHalfAway(AMatrix(ConstantTable2.ConstantHashValue(24), Column))
                If N1 < ConstantTable2.ConstantKeyValue(0) Then
                    N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                N2 = Math.Abs(NumericHelpers.RoundHalfAway(N1 * AMatrix(ConstantTable2.ConstantHashValue(25), Column)))
            Case 2
                N1 = Math.Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(AMatrix(ConstantTable2.ConstantHashValue(24), Column)) * AMatrix(ConstantTable2.ConstantHashValue(25), Column) / ConstantTable2.ConstantKeyValue(10)))
                If N1 < ConstantTable2.ConstantKeyValue(0) Then
                    N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                N2 = Math.Abs(AMatrix(ConstantTable2.ConstantHashValue(24), Column) - N1)
        End Select
        If N2 < ConstantTable2.ConstantKeyValue(0) Then
            N2 = ConstantTable2.ConstantKeyValue(0)
        End If

        TargetValue = AMatrix(ConstantTable2.ConstantHashValue(8), Column)
        PowerValue = AMatrix(ConstantTable2.ConstantHashValue(6), Column)
        HoldPower = PowerValue
        Complement = ConstantTable2.ConstantKeyValue(0) - PowerValue
        N1Min = ConstantTable2.ConstantKeyValue(9)
        N2Min = ConstantTable2.ConstantKeyValue(9)
    End Sub

End Module
