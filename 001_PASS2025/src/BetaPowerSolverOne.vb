' Computes trial power and beta for comparing two means whose groups have their own standard
' deviations, SD1 and SD2. ComputePower first calls ComputeCriticalValues, which sets SigmaXbar,
' A, df and either Xa or Xa1/Xa2 on detail. It then scales the mean difference into NCP and takes
' a value from the noncentral t CDF. StoreSampleSizes writes N1, N2, Alpha and Beta into column J
' of results and replaces N1 and N2 with rounded sizes. All state passes through the BADetailType
' given ByRef.
Imports System.Math

Module BetaPowerSolverOne
    Private Enum SolverStepOne
        Start = 0
        Load = 1
        Compute = 3
        Store = 4
        Finish = 5
        NotAvailable = 6
        FirstSample = 7
        Retry = 8
        Check = 9
        Adjust = 10
        Iterate = 11
        Complete = 15
        Validate = 12
        Report = 13
        Reset = 14
        Cleanup = 19
        Pause = 20
        [Resume] = 21
    End Enum

    ''' <summary>
    ''' Writes column J of results and rewrites N1 and N2 in place, so any later ComputePower call
    ''' on detail sees the rounded sizes, not the raw ones stored in results.
    ''' </summary>
    Private Sub StoreSampleSizes(ByRef detail As AdjustmentModels.BADetailType, ByRef results(,) As Double)
        Dim roundedN1 As Double
        Dim scaled, roundedN2 As Double
        detail.Finish = ConstantTable2.ConstantHashValue(0)
        detail.iter = ConstantTable2.ConstantHashValue(0)
        detail.Beta = ConstantTable2.ConstantKeyValue(0) - detail.Power
        detail.Old1 = ConstantTable2.ConstantKeyValue(9)
        detail.Old2 = ConstantTable2.ConstantKeyValue(9)
        results(ConstantTable2.ConstantHashValue(1), detail.J) = detail.N1
        results(ConstantTable2.ConstantHashValue(2), detail.J) = detail.N2
        ' UseR picks how N1 and N2 are read. In case 0 both are rounded separately. In case 1, N2
        ' is a multiplier on the rounded N1. In case 2, N1 is a total: the first group gets the
        ' rounded scaled share, and the second gets what is left of the rounded N1.
        Select Case detail.UseR
            Case 0
                roundedN1 = NumericHelpers.RoundHalfAway(detail.N1)
                If roundedN1 < ConstantTable2.ConstantKeyValue(0) Then
                    roundedN1 = ConstantTable2.ConstantKeyValue(0)
                End If
                roundedN2 = NumericHelpers.RoundHalfAway(detail.N2)
            Case 1
                roundedN1 = NumericHelpers.RoundHalfAway(detail.N1)
                If roundedN1 < ConstantTable2.ConstantKeyValue(0) Then
                    roundedN1 = ConstantTable2.ConstantKeyValue(0)
                End If
                scaled = roundedN1 * detail.N2
                roundedN2 = Abs(NumericHelpers.RoundHalfAway(scaled))
            Case 2
                scaled = NumericHelpers.RoundHalfAway(detail.N1) * detail.N2 / ConstantTable2.ConstantKeyValue(10)
                roundedN1 = Abs(NumericHelpers.RoundHalfAway(scaled))
                If roundedN1 < ConstantTable2.ConstantKeyValue(0) Then
                    roundedN1 = ConstantTable2.ConstantKeyValue(0)
                End If
                ' Abs keeps the second group's size non-negative even when the scaled share is
                ' larger than the rounded total.
                roundedN2 = Abs(NumericHelpers.RoundHalfAway(detail.N1) - roundedN1)
        End Select
        detail.N1 = roundedN1
        detail.N2 = roundedN2
        ' This floor on N2 runs after every case, and it is the only bound that case 0 puts on N2;
        ' if UseR is outside 0 to 2, no case runs and both locals keep Double's default of 0.
        If detail.N2 < ConstantTable2.ConstantKeyValue(0) Then
            detail.N2 = ConstantTable2.ConstantKeyValue(0)
        End If
        results(ConstantTable2.ConstantHashValue(7), detail.J) = detail.Alpha
        results(ConstantTable2.ConstantHashValue(12), detail.J) = detail.Beta
    End Sub

    ''' <summary>
    ''' Reads only SD1, SD2, N1, N2, Alpha, AltHypo, SigmasKnown and SigmasEqual, and it must run
    ''' before anything uses SigmaXbar, Xa, Xa1 or Xa2.
    ''' </summary>
    Private Sub ComputeCriticalValues(ByRef detail As AdjustmentModels.BADetailType)
        Dim z As Double

        ' For example, SD1 = 4, N1 = 16, SD2 = 3 and N2 = 9 give Sqrt(1 + 1), about 1.414.
        detail.SigmaXbar = Sqrt(detail.SD1 * detail.SD1 / detail.N1 + _
            detail.SD2 * detail.SD2 / detail.N2)
        Select Case detail.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                detail.A = ConstantTable2.ConstantKeyValue(0) - detail.Alpha
            Case ConstantTable2.ConstantHashValue(2)
                detail.A = detail.Alpha
            Case Else
                detail.A = detail.Alpha / ConstantTable2.ConstantKeyValue(8)
        End Select

        Select Case detail.SigmasKnown
            Case ConstantTable2.ConstantHashValue(0)
                Select Case detail.SigmasEqual
                    Case ConstantTable2.ConstantHashValue(0)
                        detail.V = detail.SD1 * detail.SD1 / detail.N1
                        detail.U = detail.SD2 * detail.SD2 / detail.N2
                        detail.W = detail.V + detail.U
                        ' For unequal sigmas, df is the Satterthwaite-style W*W / (V*V/(N1 - k) +
                        ' U*U/(N2 - k)), with k = ConstantKeyValue(0); W is also read later by
                        ' ComputePower.
                        detail.df = detail.W / (detail.V * detail.V / (detail.N1 - ConstantTable2.ConstantKeyValue(0)) + _
                            detail.U * detail.U / (detail.N2 - ConstantTable2.ConstantKeyValue(0))) * detail.W
                    Case Else
                        detail.df = detail.N1 + detail.N2 - ConstantTable2.ConstantKeyValue(8)
                End Select
                ' df is set only on this path; with known sigmas the normal quantile is used, and
                ' df keeps whatever detail already held, which ComputePower still passes to
                ' NoncentralTCdf.
                z = ApproximationMath.StudentTQuantile(detail.A, detail.df)
            Case Else
                z = ApproximationMath.StandardNormalQuantile(detail.A)
        End Select

        Select Case detail.AltHypo
            Case ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(1) * 2
                detail.Xa = z * detail.SigmaXbar
            Case Else
                detail.Xa2 = z * detail.SigmaXbar
                detail.Xa1 = -z * detail.SigmaXbar
                ' For example, z = -2 and SigmaXbar = 0.5 give Xa2 = -1 and Xa1 = 1; the swap
                ' leaves Xa1 = -1 as the lower bound.
                If detail.Xa1 > detail.Xa2 Then
                    Call NumericHelpers.SwapDoubleRefs(detail.Xa1, detail.Xa2)
                End If
        End Select
    End Sub

    'Given defined values, compute POWER or BETA
    Private Sub ComputePower(ByRef detail As AdjustmentModels.BADetailType)
        Dim difference As Double

        Call ComputeCriticalValues(detail)

        difference = detail.SM - detail.Delta
        ' The substitute is taken before NCP and Za are formed, so both use ConstantKeyValue(15)
        ' times SD1 whenever the raw difference equals ConstantKeyValue(5).
        If difference = ConstantTable2.ConstantKeyValue(5) Then
            difference = ConstantTable2.ConstantKeyValue(15) * detail.SD1
        End If
        ' Sigma comes from W rather than from SigmaXbar; when W was set during this call the two
        ' are equal, so NCP = difference / SigmaXbar and Za below reduces to Xa / SigmaXbar.
        detail.Sigma = Sqrt(Abs(detail.W))
        detail.NCP = difference / detail.Sigma
        ' Only ConstantHashValue(1) and (2) assign the trial values; for any other AltHypo,
        ' BetaTrial and PowerTrial keep whatever detail already held.
        Select Case detail.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                detail.Za = (detail.Xa - difference) / _
                    detail.SigmaXbar + detail.NCP
                detail.BetaTrial = ApproximationMath.NoncentralTCdf(detail.Za, detail.df, detail.NCP)
                detail.PowerTrial = ConstantTable2.ConstantKeyValue(0) - detail.BetaTrial
            Case ConstantTable2.ConstantHashValue(2)
                detail.Za = (detail.Xa - difference) / _
                    detail.SigmaXbar + detail.NCP
                detail.PowerTrial = ApproximationMath.NoncentralTCdf(detail.Za, detail.df, detail.NCP)
                detail.BetaTrial = ConstantTable2.ConstantKeyValue(0) - detail.PowerTrial
        End Select
    End Sub

End Module
