''' <summary>
''' Computes the power of a regression test on slope and intercept for one column of a parameter
''' array. Get_DemReg_ArrayData must run first: it resets the loop counters, copies that column of A
''' into R, and derives SD from CV or CV from SD. PowerBasedCriterion then turns R into t statistics
''' for the slope (against NUM1) and the intercept (against zero). It subtracts a two-sided Student
''' t critical value from each and converts each result to power with the t CDF. It stores the power
''' that Search selects in PowerTrial.
''' </summary>
Module PowerSolver10

    Private Sub PowerBasedCriterion(ByRef R As PowerTypes.DemRegType)
        Dim Root2, SD, Mxsx, DF, Xi1 As Double
        Dim PowerSlope, PowerIntercept As Double
        With R
            ' The midpoint is recomputed here rather than read from .Xm, and SD is derived from
            ' .CV divided by Root2, so the .SD set during loading does not feed this calculation.
            Dim Xm As Double = (.MinX + .MaxX) / NUM2
            Root2 = Math.Sqrt(NUM2)
            SD = .CV / Root2
            ' A zero midpoint would make the intercept scale zero, so SD alone is used in that
            ' case; otherwise, for example, Xm of -4 with SD 0.5 gives Mxsx 2.
            If Xm = NUM0 Then
                Mxsx = SD
            Else
                Mxsx = Math.Abs(Xm) * SD
            End If
            Dim SS As Double = Math.Sqrt(.N)
            DF = .N - NUM2
            ' SumOfSquares chooses how the X spread term Xi1 is built: case 0 uses the squared
            ' range, and the other case uses N evenly spaced points with step Xi. Any other value,
            ' or N below NUM2, leaves Xi1 at zero.
            Select Case .SumOfSquares
                Case 0
                    Xi1 = (.MaxX - .MinX) ^ NUM2 / ConstantTable2.ConstantKeyValue(138)
                Case ConstantTable2.ConstantHashValue(1)
                    If .N >= NUM2 Then
                        Dim Xi As Double = (.MaxX - .MinX) / (.N - NUM1)
                        Dim SumXi As Double = Xi * Xi * (.N * .N - NUM1) * .N / ConstantTable2.ConstantKeyValue(138)
                        Xi1 = SumXi / .N
                    Else
                        Xi1 = NUM0
                    End If
            End Select
            ' The slope is compared with NUM1 and the intercept with zero, each divided by its own
            ' scale.
            Dim SlopeDiff As Double = (.Slope - NUM1) / SD
            Dim InterceptDiff As Double = .Intercept / Mxsx
            Dim SlopeScale As Double = Math.Abs(Xm) / Math.Sqrt(Xi1)
            Dim InterceptScale As Double = Math.Sqrt(Math.Abs(NUM1 + Xm * Xm / Xi1))
            Dim HalfAlpha As Double = .Alpha / NUM2
            ' The magnitude of the quantile at Alpha/NUM2 gives a two-sided critical value on N -
            ' NUM2 degrees of freedom.
            Dim Critical As Double = Math.Abs(ApproximationMath.StudentTQuantile(HalfAlpha, DF))
            PowerSlope = Math.Abs(SlopeDiff) * SS / SlopeScale / Root2 - Critical
            PowerIntercept = Math.Abs(InterceptDiff) * SS / InterceptScale / Root2 - Critical
            .PowerTrialB = ApproximationMath.StudentTCdf(PowerSlope, DF)
            .PowerTrialA = ApproximationMath.StudentTCdf(PowerIntercept, DF)
            ' Search picks which power the solver tracks: the intercept, the slope, or the smaller
            ' of the two, so that both tests must reach it.
            Select Case .Search
                Case 0
                    .PowerTrial = .PowerTrialA
                Case 1
                    .PowerTrial = .PowerTrialB
                Case 2
                    .PowerTrial = NumericHelpers.MinDouble(.PowerTrialA, .PowerTrialB)
            End Select
        End With
    End Sub

    Private Sub Get_DemReg_ArrayData(ByRef Finish As Integer, ByRef Iter As Integer, ByRef Counter As Integer, ByRef Old1 As Double, ByRef Old2 As Double, ByRef A As Double(,), ByRef R As PowerTypes.DemRegType)
        ' Resets the loop state and loads column Counter of A into R; each field comes from a
        ' fixed row.
        Finish = 0
        Iter = 0
        With R
            .PowerTrial = ConstantTable2.ConstantKeyValue(9)
            .Power = A(ConstantTable2.ConstantHashValue(1), Counter)
            .Alpha = A(2, Counter)
            .Slope = A(ConstantTable2.ConstantHashValue(15), Counter)
            .Intercept = A(4, Counter)
            .N = A(3, Counter)
            .MaxX = A(7, Counter)
            .MinX = A(ConstantTable2.ConstantHashValue(8), Counter)
            .Xm = (.MinX + .MaxX) / NUM2
            ' Row 8 holds CV or SD depending on CVorSD, and the other value is derived through the
            ' midpoint. A zero midpoint copies the value across unchanged instead of dividing by
            ' zero.
            Select Case .CVorSD
                Case 0
                    .CV = A(8, Counter)
                    If .Xm = NUM0 Then
                        .SD = .CV
                    Else
                        .SD = .CV * .Xm
                    End If
                Case ConstantTable2.ConstantHashValue(1)
                    'for SD
                    .SD = A(8, Counter)
                    If .Xm = NUM0 Then
                        .CV = .SD
                    Else
                        .CV = .SD / .Xm
                    End If
            End Select
        End With
        Old1 = ConstantTable2.ConstantKeyValue(9)
        Old2 = ConstantTable2.ConstantKeyValue(9)
    End Sub

    Private Enum DemRegStage As Integer
        Test = 0
        Setup = 1
        Compute = 2
        Bound = 3
        Sample = 4
        Adjust = 5
        Scale = 6
        Normalize = 7
        Clamp = 8
        Accumulate = 9
        SD = 10
    End Enum

End Module
