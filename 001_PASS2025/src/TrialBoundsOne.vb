''' <summary>
''' Computes power for a two-group comparison of means at trial sample sizes. InitializeSampleSizes
''' sets up the record and group sizes. ComputePower calls ComputeCriticalValues to get the quantile
''' Z0, the spread SigmaXbar and the cutoffs Xa or Xa1 and Xa2. It then shifts those cutoffs by the
''' null value and reads PowerTrial and BetaTrial from a normal or noncentral t distribution chosen
''' by TestStatistic, with AltHypo picking the tail handling in both steps.
''' </summary>
Friend Module TrialBoundsOne
    Private Sub InitializeSampleSizes(
           ByRef A As AdjustmentModels.BADetailType,
           ByRef Ns As Double(,))

        Dim nm1 As Double
        Dim nm2 As Double

        '   ---Initialize---
        A.Finish = ConstantTable2.ConstantHashValue(0)
        A.iter = ConstantTable2.ConstantHashValue(0)
        A.Beta = ConstantTable2.ConstantKeyValue(0) - A.Power
        A.Old1 = ConstantTable2.ConstantKeyValue(9)
        A.Old2 = ConstantTable2.ConstantKeyValue(9)
        Ns(ConstantTable2.ConstantHashValue(1), A.J) = A.N1
        Ns(ConstantTable2.ConstantHashValue(2), A.J) = A.N2

        '   Compute M1 and M2 given information
        Select Case A.UseR
            Case 0
                nm1 = NumericHelpers.RoundHalfAway(A.N1)
                If nm1 < ConstantTable2.ConstantKeyValue(0) Then nm1 = ConstantTable2.ConstantKeyValue(0)
                nm2 = NumericHelpers.RoundHalfAway(A.N2)
            ' UseR 0 takes N1 and N2 as the two sizes; only nm1 is raised to the floor inside the
            ' case, while N2 is floored after the Select.
            Case 1
                nm1 = NumericHelpers.RoundHalfAway(A.N1)
                If nm1 < ConstantTable2.ConstantKeyValue(0) Then nm1 = ConstantTable2.ConstantKeyValue(0)
                ' Here N2 multiplies the first size, so N1 of 20 and N2 of 1.5 give tempr = 30 and
                ' nm2 = 30.
                Dim tempr As Double = nm1 * A.N2
                nm2 = Math.Abs(NumericHelpers.RoundHalfAway(tempr))
            ' UseR 2 treats N1 as the total and N2 as a share of it. The second group is the
            ' remainder taken from the rounded total.
            Case 2
                Dim tempr As Double = NumericHelpers.RoundHalfAway(A.N1) * A.N2 / ConstantTable2.ConstantKeyValue(10)
                nm1 = Math.Abs(NumericHelpers.RoundHalfAway(tempr))
                If nm1 < ConstantTable2.ConstantKeyValue(0) Then nm1 = ConstantTable2.ConstantKeyValue(0)
                nm2 = Math.Abs(NumericHelpers.RoundHalfAway(A.N1) - nm1)
        End Select
        A.N1 = nm1
        A.N2 = nm2
        If A.N2 < ConstantTable2.ConstantKeyValue(0) Then
            A.N2 = ConstantTable2.ConstantKeyValue(0)
        End If
        Ns(ConstantTable2.ConstantHashValue(7), A.J) = A.Alpha
        Ns(ConstantTable2.ConstantHashValue(12), A.J) = A.Beta
    End Sub

    ''' <summary>
    ''' Sets Z0, SigmaXbar and either Xa or the pair Xa1, Xa2 for ComputePower. Each output is
    ''' written only in its matching branch, so a TestStatistic outside the two handled values
    ''' leaves Z0 from an earlier call, and a one-sided AltHypo leaves Xa1 and Xa2 untouched.
    ''' </summary>
    Private Sub ComputeCriticalValues(ByRef A As AdjustmentModels.BADetailType)

        Dim Alpha1 As Double

        Select Case A.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                Alpha1 = A.Alpha
            Case ConstantTable2.ConstantHashValue(2)
                Alpha1 = ConstantTable2.ConstantKeyValue(0) - A.Alpha
            Case Else
                Alpha1 = A.Alpha / ConstantTable2.ConstantKeyValue(8)
        End Select

        Select Case A.TestStatistic
            Case 0
                A.Z0 = ApproximationMath.StandardNormalQuantile(Alpha1)
            Case ConstantTable2.ConstantHashValue(1)
                ' df uses whatever group sizes A currently holds, which are the RoundHalfAway
                ' results if InitializeSampleSizes ran on A first.
                A.df = A.N1 + A.N2 - ConstantTable2.ConstantKeyValue(8)
                A.Z0 = ApproximationMath.StudentTQuantile(Alpha1, A.df)
        End Select
        ' A zero N1 or N2 makes this Double division yield an infinity or NaN rather than throw,
        ' and SigmaXbar carries that into every cutoff below.
        A.SigmaXbar = A.SD * Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / A.N1 + ConstantTable2.ConstantKeyValue(0) / A.N2)

        Select Case A.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                A.Xa = A.Z0 * A.SigmaXbar
            Case ConstantTable2.ConstantHashValue(2)
                A.Xa = A.Z0 * A.SigmaXbar
            Case Else
                A.Xa2 = A.Z0 * A.SigmaXbar
                A.Xa1 = -A.Z0 * A.SigmaXbar
                ' With Z0 = -1.96 and SigmaXbar = 2, Xa2 is -3.92 and Xa1 is 3.92, which meets
                ' this condition and calls SwapDoubleRefs on the pair.
                If A.Xa1 > A.Xa2 Then
                    NumericHelpers.SwapDoubleRefs(A.Xa1, A.Xa2)
                End If
        End Select

    End Sub

    Private Sub ComputePower(ByRef A As AdjustmentModels.BADetailType)

        Dim NullValue As Double
        Dim Denominator As Double

        ' SigmaXbar, Xa, Xa1, Xa2, df and Z0 used below all come from this call, so it has to run
        ' first.
        ComputeCriticalValues(A)

        NullValue = A.Delta
        ' A Delta equal to ConstantKeyValue(5) is replaced by a multiple of SD, so the effect
        ' below is then scaled by the spread.
        If NullValue = ConstantTable2.ConstantKeyValue(5) Then NullValue = ConstantTable2.ConstantKeyValue(15) * A.SD

        Denominator = A.SD * Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / A.N1 + ConstantTable2.ConstantKeyValue(0) / A.N2)
        ' Denominator is the same expression as SigmaXbar, so Za reduces to Xa / SigmaXbar.
        ' Example: Xa = 3.92, SigmaXbar = 2, NullValue = 1 give NCP = 0.5 and Za = 2.92 / 2 + 0.5
        ' = 1.96, and the normal branch reads the CDF at Za - NCP = 1.46.
        A.NCP = NullValue / Denominator

        ' An AltHypo matching none of the three cases leaves PowerTrial and BetaTrial as they
        ' were.
        Select Case A.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                A.Za = (A.Xa - NullValue) / A.SigmaXbar + A.NCP
                Select Case A.TestStatistic
                    Case 0
                        A.PowerTrial = ApproximationMath.StandardNormalCdf(A.Za - A.NCP)
                    Case ConstantTable2.ConstantHashValue(1)
                        A.PowerTrial = ApproximationMath.NoncentralTCdf(A.Za, A.df, A.NCP)
                End Select
                A.BetaTrial = ConstantTable2.ConstantKeyValue(0) - A.PowerTrial
            Case ConstantTable2.ConstantHashValue(1) + 1
                A.Za = (A.Xa - NullValue) / A.SigmaXbar + A.NCP
                Select Case A.TestStatistic
                    Case 0
                        A.BetaTrial = ApproximationMath.StandardNormalCdf(A.Za - A.NCP)
                    Case ConstantTable2.ConstantHashValue(1)
                        A.BetaTrial = ApproximationMath.NoncentralTCdf(A.Za, A.df, A.NCP)
                End Select
                A.PowerTrial = ConstantTable2.ConstantKeyValue(0) - A.BetaTrial
            Case ConstantTable2.ConstantHashValue(1) + 2
                A.Za2 = (A.Xa2 - NullValue) / A.SigmaXbar + A.NCP
                A.Za1 = (A.Xa1 - NullValue) / A.SigmaXbar + A.NCP
                If A.Za2 < A.Za1 Then
                    NumericHelpers.SwapDoubleRefs(A.Za2, A.Za1)
                End If
                ' BetaTrial is the probability between the two shifted cutoffs, c2 - c1; a
                ' TestStatistic outside the two handled values leaves c1 and c2 at zero, so
                ' BetaTrial becomes zero.
                Dim c1, c2 As Double
                Select Case A.TestStatistic
                    Case 0
                        c1 = ApproximationMath.StandardNormalCdf(A.Za1 - A.NCP)
                        c2 = ApproximationMath.StandardNormalCdf(A.Za2 - A.NCP)
                    Case ConstantTable2.ConstantHashValue(1)
                        c1 = ApproximationMath.NoncentralTCdf(A.Za1, A.df, A.NCP)
                        c2 = ApproximationMath.NoncentralTCdf(A.Za2, A.df, A.NCP)
                End Select
                A.BetaTrial = c2 - c1
                A.PowerTrial = ConstantTable2.ConstantKeyValue(0) - A.BetaTrial
        End Select
    End Sub

    Private Enum SampleStep
        Initial = 0
        Ready = 1
        Lower = 3
        Upper = 4
        Middle = 5
        NotApplicable = 6
        FirstGroup = 7
        Pending = 8
        [Partial] = 9
        Complete = 10
        Closed = 11
        Reopened = 13
        Archived = 14
        Deferred = 19
        Cancelled = 20
        Expired = 21
    End Enum
End Module
