''' <summary>
''' Sets up and scores one trial of a sample-size search that compares the ratio L2/L1 with a fixed
''' ratio RR0. InitializeSampleSizes resets the search fields of the shared BADetailType, logs the
''' incoming N1, N2, Alpha and Beta into column J of BAArray, and turns N1 and N2 into rounded group
''' sizes according to UseR. ComputePowerTrial then reads those sizes together with L1, L2, T1,
''' Disp, TestType and AltHypoDirectionNI to set PowerTrial and BetaTrial. The power step uses the
''' group sizes the setup leaves behind, so InitializeSampleSizes must run first on the same record.
''' </summary>
Friend Module PowerSearchOne

    ''' <summary>
    ''' Both parameters are ByRef, so the rounded sizes and reset counters are written back to the
    ''' caller's record and array. The unrounded N1 and N2 are stored in BAArray before the Select,
    ''' so rows ConstantHashValue(1) and ConstantHashValue(2) keep the caller's input while the
    ''' record receives the adjusted values.
    ''' </summary>
    Private Sub InitializeSampleSizes(ByRef BAObject As AdjustmentModels.BADetailType, ByRef BAArray(,) As Double)
        Dim N11 As Double
        Dim ResultN2 As Double
        Dim Total As Double

        ' Finish and iter are reset, and Old1 and Old2 are set to ConstantKeyValue(9), so a new
        ' search in column J does not inherit state from an earlier one. Beta is derived from the
        ' target Power here, before it is logged below.
        BAObject.Finish = ConstantTable2.ConstantHashValue(0)
        BAObject.iter = ConstantTable2.ConstantHashValue(0)
        BAObject.Beta = ConstantTable2.ConstantKeyValue(0) - BAObject.Power
        BAObject.Old1 = ConstantTable2.ConstantKeyValue(9)
        BAObject.Old2 = ConstantTable2.ConstantKeyValue(9)
        BAArray(ConstantTable2.ConstantHashValue(1), BAObject.J) = BAObject.N1
        BAArray(ConstantTable2.ConstantHashValue(2), BAObject.J) = BAObject.N2

        ' UseR chooses how N1 and N2 are read. In mode 0 both are sizes and are rounded
        ' separately. In mode 1, N2 multiplies the rounded first group: an N11 of 20 with an N2 of
        ' 1.5 gives a Total of 30, so the second group becomes the rounded 30. Mode 2 splits a
        ' rounded N1 into two groups. Any other UseR leaves N11 and ResultN2 at zero, the default
        ' for Double locals.
        Select Case BAObject.UseR
            Case 0
                N11 = NumericHelpers.RoundHalfAway(BAObject.N1)
                ' In mode 0 only the first group is floored here. The second group is floored
                ' after the Select, the same as in every other mode.
                If N11 < ConstantTable2.ConstantKeyValue(0) Then
                    N11 = ConstantTable2.ConstantKeyValue(0)
                End If
                ResultN2 = NumericHelpers.RoundHalfAway(BAObject.N2)
            Case 1
                N11 = NumericHelpers.RoundHalfAway(BAObject.N1)
                ' The floor is applied before the product, so the second group is scaled from the
                ' floored first group.
                If N11 < ConstantTable2.ConstantKeyValue(0) Then
                    N11 = ConstantTable2.ConstantKeyValue(0)
                End If
                Total = N11 * BAObject.N2
                ResultN2 = Math.Abs(NumericHelpers.RoundHalfAway(Total))
            ' Mode 2 takes N11 from the rounded total scaled by N2. The second group is the
            ' remainder of the rounded N1, so N1 must not be overwritten before this Select
            ' ends.
            Case 2
                Total = NumericHelpers.RoundHalfAway(BAObject.N1) * BAObject.N2 / ConstantTable2.ConstantKeyValue(10)
                N11 = Math.Abs(NumericHelpers.RoundHalfAway(Total))
                ' This floor comes before the remainder on the next step. If the share is raised,
                ' the second group shrinks by the same amount: a share of 40 taken from a rounded
                ' 100 leaves 60.
                If N11 < ConstantTable2.ConstantKeyValue(0) Then
                    N11 = ConstantTable2.ConstantKeyValue(0)
                End If
                ResultN2 = Math.Abs(NumericHelpers.RoundHalfAway(BAObject.N1) - N11)
        End Select

        BAObject.N1 = N11
        BAObject.N2 = ResultN2
        If BAObject.N2 < ConstantTable2.ConstantKeyValue(0) Then
            BAObject.N2 = ConstantTable2.ConstantKeyValue(0)
        End If

        ' Alpha and the freshly derived Beta go to rows ConstantHashValue(7) and
        ' ConstantHashValue(12) of column J, so J must be a valid column index of BAArray before
        ' the call.
        BAArray(ConstantTable2.ConstantHashValue(7), BAObject.J) = BAObject.Alpha
        BAArray(ConstantTable2.ConstantHashValue(12), BAObject.J) = BAObject.Beta
    End Sub

    ''' <summary>
    ''' Computes the power of one trial from the current group sizes and stores it in PowerTrial,
    ''' with BetaTrial as its complement. The choice of quantile and the tail that is read both
    ''' depend on AltHypoDirectionNI.
    ''' </summary>
    Private Sub ComputePowerTrial(ByRef BAObject As AdjustmentModels.BADetailType)
        Dim Variance1, Denominator, QuadB, QuadC, Discriminant As Double
        Dim Qalpha, Nratio, Variance0, Numerator As Double
        Dim QuadA As Double
        Dim ZValue As Double

        ' ThetaLessThanFixed takes the quantile at Alpha itself. Every other direction takes it at
        ' ConstantKeyValue(0) minus Alpha.
        If BAObject.AltHypoDirectionNI = PASS_2025.Enums._AltHypoDirection3.ThetaLessThanFixed Then
            Qalpha = ApproximationMath.StandardNormalQuantileCappedTolerance(BAObject.Alpha)
        Else
            Qalpha = ApproximationMath.StandardNormalQuantileCappedTolerance(ConstantTable2.ConstantKeyValue(0) - BAObject.Alpha)
        End If

        ' Nratio is the second group over the first, so N1 50 and N2 100 give 2. When N1 does not
        ' exceed ConstantKeyValue(5), Nratio becomes ConstantKeyValue(5), which then fails the
        ' strict Nratio test in the next guard.
        If BAObject.N1 > ConstantTable2.ConstantKeyValue(5) Then
            Nratio = BAObject.N2 / BAObject.N1
        Else
            Nratio = ConstantTable2.ConstantKeyValue(5)
        End If

        ' Each equality test is turned into a 1 or 0 flag and compared with ConstantHashValue(0).
        ' And evaluates every operand, so no term shields another, and the divisions by T1, L1 and
        ' Nratio happen only inside the branch. When the guard fails, Variance0 becomes
        ' ConstantKeyValue(9) and RR keeps its earlier value.
        If If(BAObject.T1 = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) And BAObject.L1 > ConstantTable2.ConstantKeyValue(5) And BAObject.L2 > ConstantTable2.ConstantKeyValue(5) And Nratio > ConstantTable2.ConstantKeyValue(5) Then
            BAObject.RR = BAObject.L2 / BAObject.L1
            ' The null variance adds a term built from T1, L1, L2 and Nratio to a Disp term scaled
            ' by (ConstantKeyValue(0) + Nratio) / Nratio.
            Variance0 = ConstantTable2.ConstantKeyValue(0) / BAObject.T1 * (ConstantTable2.ConstantKeyValue(0) / BAObject.L1 + ConstantTable2.ConstantKeyValue(0) / (Nratio * BAObject.L2)) + (ConstantTable2.ConstantKeyValue(0) + Nratio) * BAObject.Disp / Nratio
        Else
            Variance0 = ConstantTable2.ConstantKeyValue(9)
        End If

        ' TestType 0 reuses Variance0. Type 1 evaluates the variance at RR0. Type 2 builds QuadA,
        ' QuadB and QuadC and takes a root only when Discriminant reaches ConstantKeyValue(5), so
        ' Math.Sqrt is never given a smaller value.
        Select Case BAObject.TestType
            Case 0
                Variance1 = Variance0
            Case 1
                Numerator = (ConstantTable2.ConstantKeyValue(0) + BAObject.RR0 * Nratio) ^ ConstantTable2.ConstantKeyValue(8)
                Denominator = BAObject.T1 * BAObject.RR0 * Nratio * (BAObject.L1 + Nratio * BAObject.L2)
                If If(Denominator = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) And If(Nratio = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
                    Variance1 = Numerator / Denominator + (ConstantTable2.ConstantKeyValue(0) + Nratio) * BAObject.Disp / Nratio
                Else
                    Variance1 = ConstantTable2.ConstantKeyValue(9)
                End If
            Case 2
                QuadA = -BAObject.Disp * BAObject.T1 * BAObject.RR0 * (ConstantTable2.ConstantKeyValue(0) + Nratio)
                QuadB = BAObject.Disp * BAObject.T1 * (BAObject.L1 * BAObject.RR0 + Nratio * BAObject.L2) - (ConstantTable2.ConstantKeyValue(0) + Nratio * BAObject.RR0)
                QuadC = BAObject.L1 + Nratio * BAObject.L2
                Discriminant = QuadB ^ ConstantTable2.ConstantKeyValue(8) - ConstantTable2.ConstantKeyValue(50) * QuadA * QuadC
                If Discriminant >= ConstantTable2.ConstantKeyValue(5) Then
                    Denominator = BAObject.T1 * (-QuadB - Math.Sqrt(Discriminant))
                    If If(Denominator = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) And If(Nratio = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) And If(BAObject.RR0 = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
                        Variance1 = ConstantTable2.ConstantKeyValue(8) * QuadA / Denominator * (ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(0) / (Nratio * BAObject.RR0)) + (ConstantTable2.ConstantKeyValue(0) + Nratio) * BAObject.Disp / Nratio
                    End If
                Else
                    Variance1 = ConstantTable2.ConstantKeyValue(9)
                End If
        End Select

        ' The power formula runs only when both variances and both L1 and L2 pass the
        ' ConstantKeyValue(5) test; otherwise PowerTrial is set to ConstantKeyValue(5). As an
        ' example of the shift term, N1 100, RR0 2 and L2/L1 1.6 give 10 × (0.693 − 0.470) ≈ 2.23,
        ' before Qalpha times the square root of Variance1 is subtracted.
        If Variance0 > ConstantTable2.ConstantKeyValue(5) And Variance1 > ConstantTable2.ConstantKeyValue(5) And BAObject.L1 > ConstantTable2.ConstantKeyValue(5) And BAObject.L2 > ConstantTable2.ConstantKeyValue(5) Then
            ZValue = Math.Sqrt(BAObject.N1) * (Math.Log(BAObject.RR0) - Math.Log(BAObject.L2 / BAObject.L1)) - Qalpha * Math.Sqrt(Variance1)
            ' The standardised value is read from the upper tail for ThetaLessThanFixed and from
            ' the lower tail for ThetaGreaterThanFixed. Any other direction leaves PowerTrial as
            ' it arrived, and BetaTrial below is still derived from it.
            Select Case BAObject.AltHypoDirectionNI
                Case PASS_2025.Enums._AltHypoDirection3.ThetaLessThanFixed
                    BAObject.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(ZValue / Math.Sqrt(Variance0))
                Case PASS_2025.Enums._AltHypoDirection3.ThetaGreaterThanFixed
                    BAObject.PowerTrial = ApproximationMath.StandardNormalCdf(ZValue / Math.Sqrt(Variance0))
            End Select
        Else
            BAObject.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        End If

        BAObject.BetaTrial = ConstantTable2.ConstantKeyValue(0) - BAObject.PowerTrial
    End Sub

    ''' <summary>
    ''' The members carry explicit values that skip 2 and 18, so casting either of those integers
    ''' gives no named member. Keep these numbers fixed wherever the values are stored or compared
    ''' as integers.
    ''' </summary>
    Private Enum PowerStateOne As Integer
        Idle = 0
        Start = 1
        Check = 3
        Compute = 4
        Update = 5
        NA = 6
        N1 = 7
        Adjust = 8
        Refine = 9
        Finalize = 10
        Verify = 11
        Store = 12
        Report = 13
        Reset = 14
        Pause = 15
        [Resume] = 16
        Abort = 17
        Fail = 19
        Succeed = 20
        Complete = 21
    End Enum
End Module
