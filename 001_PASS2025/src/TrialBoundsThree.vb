''' <summary>
''' Computes power for comparing two groups by a hazard ratio, working from the group sizes and the
''' per-group values d1 and d2. InitializeSampleSizes prepares the record and sizes.
''' ComputeHazardRatioPower derives the total, the group shares, a weighted dBar and the counts E,
''' E1 and E2. It then sets the log of SMHR against the log of HR, scales the gap by sdh, adds a
''' quantile from ComputeZAlpha and reads PowerTrial from the standard normal CDF.
''' </summary>
Friend Module TrialBoundsThree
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
            Case 1
                nm1 = NumericHelpers.RoundHalfAway(A.N1)
                If nm1 < ConstantTable2.ConstantKeyValue(0) Then nm1 = ConstantTable2.ConstantKeyValue(0)
                Dim tempr As Double = nm1 * A.N2
                nm2 = Math.Abs(NumericHelpers.RoundHalfAway(tempr))
            Case 2
                ' nm1 is RoundHalfAway of N1 times N2 over a table constant, and nm2 is what
                ' remains of RoundHalfAway(N1), so the two sum to that value whenever nm1 does not
                ' exceed it.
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
    ''' Turns Alpha into the point handed to StandardNormalQuantile for the given tail. The two-sided case
    ''' splits Alpha across both tails.
    ''' </summary>
    Private Sub ComputeZAlpha(
           ByRef Alpha As Double,
           ByRef zAlpha As Double,
           ByRef Tail As Integer)

        ' A Tail matching none of the cases leaves za at its default of zero, which is still
        ' passed to StandardNormalQuantile.
        Dim za As Double
        Select Case Tail
            Case ConstantTable2.ConstantHashValue(1)
                za = ConstantTable2.ConstantKeyValue(0) - Alpha
            Case ConstantTable2.ConstantHashValue(1) + 1
                za = Alpha
            Case ConstantTable2.ConstantHashValue(1) + 2
                za = ConstantTable2.ConstantKeyValue(0) - Alpha / ConstantTable2.ConstantKeyValue(8)
        End Select
        zAlpha = ApproximationMath.StandardNormalQuantile(za)
    End Sub

    Private Sub ComputeHazardRatioPower(ByRef A As AdjustmentModels.BADetailType)

        Dim z1Beta As Double
        Dim sd As Double
        Dim sdh As Double
        Dim ca As Double
        Dim dBar As Double
        Dim Z As Double
        Dim ZNeg As Double
        Dim Alpha1 As Double

        A.N = A.N1 + A.N2
        ' If N1 and N2 are both zero, this divides zero by zero and yields NaN, which then runs
        ' through every later value.
        A.Prop1 = A.N1 / A.N
        A.Prop2 = ConstantTable2.ConstantKeyValue(0) - A.Prop1
        dBar = A.Prop1 * A.d1 + A.Prop2 * A.d2
        ' Int rounds toward negative infinity, so E and E1 are whole numbers after the table
        ' offset is added; E2 is taken as the difference so that E1 + E2 equals E exactly.
        A.E = Int(dBar * A.N + ConstantTable2.ConstantKeyValue(100))
        A.E1 = Int(A.d1 * A.N1 + ConstantTable2.ConstantKeyValue(100))
        A.E2 = A.E - A.E1

        ' This starting value is always replaced by one of the two branches below.
        ca = ConstantTable2.ConstantKeyValue(5)
        If A.HR > ConstantTable2.ConstantKeyValue(5) Then
            ca = Math.Log(A.HR)
        Else
            ca = ConstantTable2.ConstantKeyValue(0)
        End If

        ' Math.Log gives negative infinity for an SMHR of zero and NaN for a negative SMHR;
        ' neither throws.
        sd = Math.Log(A.SMHR)

        ' Abs keeps the square root defined if the product turns negative, for example when dBar
        ' is negative.
        sdh = Math.Sqrt(Math.Abs(A.Prop1 * A.Prop2 * dBar * A.N))

        '   Compute z_Alpha
        Select Case A.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                ' Alpha is complemented here and again inside ComputeZAlpha, so StandardNormalQuantile
                ' receives Alpha itself.
                Alpha1 = ConstantTable2.ConstantKeyValue(0) - A.Alpha
                ComputeZAlpha(Alpha1, z1Beta, A.AltHypo)
                ZNeg = -(sd - ca) * sdh + z1Beta
                A.PowerTrial = ApproximationMath.StandardNormalCdf(ZNeg)
            Case ConstantTable2.ConstantHashValue(2)
                ComputeZAlpha(A.Alpha, z1Beta, A.AltHypo)
                ' Example: sd - ca = 0.5, sdh = 4 and z1Beta = -1.645 give Z = 2 - 1.645 = 0.355,
                ' the point at which the normal CDF is read.
                Z = (sd - ca) * sdh + z1Beta
                A.PowerTrial = ApproximationMath.StandardNormalCdf(Z)
        End Select

        ' BetaTrial is recomputed even when AltHypo matched neither case, and it is then derived
        ' from whatever PowerTrial already held.
        A.BetaTrial = ConstantTable2.ConstantKeyValue(0) - A.PowerTrial

    End Sub

    ''' <summary>
    ''' Primary and FirstGroup share the value 1, and Secondary and Alternate share 2, so converting
    ''' those numbers back to a name cannot tell the members apart.
    ''' </summary>
    Private Enum HypothesisCode
        Unset = 0
        Primary = 1
        Secondary = 2
        Tertiary = 3
        Quaternary = 4
        Group = 6
        FirstGroup = 1
        Alternate = 2
    End Enum

    Private Enum ResultCode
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
        Reopened = 15
        HeaderOne = 16
        Archived = 12
        Deferred = 13
        Cancelled = 14
        Expired = 19
        Valid = 20
        Invalid = 21
        Stale = 22
        Fresh = 23
        Final = 24
    End Enum

End Module
