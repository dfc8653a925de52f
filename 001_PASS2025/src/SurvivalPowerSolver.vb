''' <summary>
''' Computes the power of a survival comparison that pools new events with historical ones.
''' LoadInputs copies one column of a parameter matrix into a NoninferiorityInputs record, with N1
''' and Factor held at a minimum of 1. It then fills hazards, the hazard ratio and the ln 2 / hazard
''' values M0 and M1 from whichever two of them InputMode marks as given. ComputePower reads only
''' that record: it estimates new events from accrual and total time, forms standard errors, and
''' applies one of three normal-approximation formulas chosen by Method and Sides. LoadInputs has to
''' run first.
''' </summary>
Module SurvivalPowerSolver

    ''' <summary>
    ''' Reads column b.ColumnIndex of a and resets both error codes. Every derived field is zeroed
    ''' before the mode switch, so any value a mode cannot compute stays 0.
    ''' </summary>
    Private Sub LoadInputs(ByRef a As Double(,), ByRef b As PassStructures.NoninferiorityInputs)
        b.ErrorCode = ConstantTable2.ConstantHashValue(0)
        b.WarningCode = ConstantTable2.ConstantHashValue(0)
        b.HistAlpha = a(3, b.ColumnIndex)
        b.HistBeta = a(4, b.ColumnIndex)
        b.HistEvents = a(ConstantTable2.ConstantHashValue(6), b.ColumnIndex)
        b.Alpha = a(ConstantTable2.ConstantHashValue(2), b.ColumnIndex)
        b.Power = a(1, b.ColumnIndex)
        b.N1 = a(ConstantTable2.ConstantHashValue(15), b.ColumnIndex)
        ' A count below 1 is raised to 1 (0.4 becomes 1), which keeps the new-event estimate away
        ' from zero when the event fraction is positive.
        If b.N1 < 1 Then
            b.N1 = 1
        End If
        b.Factor = a(ConstantTable2.ConstantHashValue(8), b.ColumnIndex)
        If b.Factor < 1 Then
            b.Factor = 1
        End If
        b.Aux1 = 0
        b.Aux2 = 0
        b.AccrualTime = a(ConstantTable2.ConstantHashValue(24), b.ColumnIndex)
        b.TotalTime = a(ConstantTable2.ConstantHashValue(25), b.ColumnIndex)
        b.HazardRatio = 0
        b.Hazard0 = 0
        b.Hazard1 = 0
        b.M0 = 0
        b.M1 = 0
        b.Aux3 = 0
        b.S1 = 0
        ' InputMode chooses which pair is read from the two rows. A mode outside 0 to 3 leaves
        ' hazards and the ratio at 0, and ComputePower then reports power 0.
        Select Case b.InputMode
            Case 0
                b.Hazard0 = a(ConstantTable2.ConstantHashValue(3), b.ColumnIndex)
                b.Hazard1 = a(ConstantTable2.ConstantHashValue(4), b.ColumnIndex)
                ' Both hazards given. The ratio is formed only when both are positive. Hazard0 0.2
                ' and Hazard1 0.1 give HazardRatio 0.5, M0 about 3.47 and M1 about 6.93.
                If b.Hazard0 > 0 And b.Hazard1 > 0 Then
                    b.HazardRatio = b.Hazard1 / b.Hazard0
                End If
                If b.Hazard0 > 0 Then
                    b.M0 = Math.Log(2) / b.Hazard0
                End If
                If b.Hazard1 > 0 Then
                    b.M1 = Math.Log(2) / b.Hazard1
                End If
            Case 1
                ' Control hazard and ratio given. Hazard0 0.2 with ratio 0.5 gives Hazard1 0.1.
                b.Hazard0 = a(ConstantTable2.ConstantHashValue(3), b.ColumnIndex)
                b.HazardRatio = a(ConstantTable2.ConstantHashValue(4), b.ColumnIndex)
                If b.Hazard0 > 0 And b.HazardRatio > 0 Then
                    b.Hazard1 = b.Hazard0 * b.HazardRatio
                End If
                If b.Hazard0 > 0 Then
                    b.M0 = Math.Log(2) / b.Hazard0
                End If
                If b.Hazard1 > 0 Then
                    b.M1 = Math.Log(2) / b.Hazard1
                End If
            Case 2
                ' Both M values given, and each hazard is ln 2 / M. M0 3 and M1 6 give Hazard0
                ' about 0.231, Hazard1 about 0.116 and ratio 0.5.
                b.M0 = a(ConstantTable2.ConstantHashValue(3), b.ColumnIndex)
                b.M1 = a(ConstantTable2.ConstantHashValue(4), b.ColumnIndex)
                If b.M0 > 0 Then
                    b.Hazard0 = Math.Log(2) / b.M0
                End If
                If b.M1 > 0 Then
                    b.Hazard1 = Math.Log(2) / b.M1
                End If
                If b.Hazard0 > 0 And b.Hazard1 > 0 Then
                    b.HazardRatio = b.Hazard1 / b.Hazard0
                End If
            Case 3
                ' M0 and ratio given, so M1 works out to M0 / ratio, e.g. M0 3 with ratio 0.5
                ' gives M1 6.
                b.M0 = a(ConstantTable2.ConstantHashValue(3), b.ColumnIndex)
                b.HazardRatio = a(ConstantTable2.ConstantHashValue(4), b.ColumnIndex)
                If b.M0 > 0 Then
                    b.Hazard0 = Math.Log(2) / b.M0
                End If
                If b.Hazard0 > 0 And b.HazardRatio > 0 Then
                    b.Hazard1 = b.Hazard0 * b.HazardRatio
                End If
                If b.Hazard1 > 0 Then
                    b.M1 = Math.Log(2) / b.Hazard1
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Leaves ComputedPower and ComputedBeta at 0 whenever a required input is not positive. Method
    ''' or Sides values outside the handled cases leave both untouched.
    ''' </summary>
    Private Sub ComputePower(ByRef a As PassStructures.NoninferiorityInputs)
        Dim lowerPower, upperPower As Double
        ' TotalTime is not checked here. A zero TotalTime makes the event fraction 1 - (1 -
        ' e^(-A*h)) / (A*h).
        If a.Hazard1 > 0 And a.Hazard0 > 0 And a.AccrualTime > 0 And a.HazardRatio > 0 And a.HistEvents > 0 Then
            ' Expected events are N1 times 1 - e^(-T*h) (1 - e^(-A*h)) / (A*h), with h = Hazard1,
            ' A = AccrualTime and T = TotalTime. With h 0.1, A 2, T 5 and N1 100 this gives about
            ' 45.0.
            a.NewEvents = (1 - Math.Exp(-a.TotalTime * a.Hazard1) * (1 - Math.Exp(-a.AccrualTime * a.Hazard1)) / (a.AccrualTime * a.Hazard1)) * a.N1
            a.TotalEvents = a.NewEvents + a.HistEvents
            ' seDiff pools both event counts. HistEvents 50 and NewEvents 45 give sqrt(0.0422),
            ' about 0.2055, while seNew is sqrt(1/45), about 0.1491. Abs keeps Sqrt from failing
            ' if NewEvents is negative.
            Dim seDiff As Double = Math.Sqrt(Math.Abs(1 / a.HistEvents + 1 / a.NewEvents))
            Dim seNew As Double = Math.Sqrt(Math.Abs(1 / a.NewEvents))
            Select Case a.Method
                Case 0
                    If seDiff > 0 Then
                        ' Sides 1 takes the quantile at Alpha, Sides 2 at 1 - Alpha, and Sides 3
                        ' splits Alpha in half across both tails.
                        Select Case a.Sides
                            Case 1
                                a.ZAlpha = ApproximationMath.StandardNormalQuantile(a.Alpha)
                                ' With ZAlpha -1.96, HazardRatio 1.5 (log 0.405) and seDiff
                                ' 0.2055, the value passed to StandardNormalCdf is 1.96 - 1.973 =
                                ' -0.013.
                                a.ComputedPower = 1 - ApproximationMath.StandardNormalCdf(-a.ZAlpha - Math.Log(a.HazardRatio) / seDiff)
                                a.ComputedBeta = 1 - a.ComputedPower
                            Case 2
                                a.ZAlpha = ApproximationMath.StandardNormalQuantile(1 - a.Alpha)
                                a.ComputedPower = 1 - ApproximationMath.StandardNormalCdf(a.ZAlpha + Math.Log(a.HazardRatio) / seDiff)
                                a.ComputedBeta = 1 - a.ComputedPower
                            Case 3
                                ' ZAlpha is overwritten by the second quantile call, so after this
                                ' case it holds the value for 1 - Alpha/2.
                                a.ZAlpha = ApproximationMath.StandardNormalQuantile(a.Alpha / 2)
                                lowerPower = 1 - ApproximationMath.StandardNormalCdf(-a.ZAlpha - Math.Log(a.HazardRatio) / seDiff)
                                a.ZAlpha = ApproximationMath.StandardNormalQuantile(1 - a.Alpha / 2)
                                upperPower = 1 - ApproximationMath.StandardNormalCdf(a.ZAlpha + Math.Log(a.HazardRatio) / seDiff)
                                ' The larger of the two one-sided results is reported as the
                                ' power.
                                a.ComputedPower = NumericHelpers.MaxDouble(lowerPower, upperPower)
                                a.ComputedBeta = 1 - a.ComputedPower
                        End Select
                    Else
                        a.ComputedBeta = 0
                        a.ComputedPower = 0
                    End If
                Case 1
                    If seNew > 0 Then
                        Select Case a.Sides
                            Case 1
                                a.ZAlpha = ApproximationMath.StandardNormalQuantile(a.Alpha)
                                ' The critical value is rescaled by seDiff / seNew and the log
                                ' ratio is divided by seNew. With the numbers above, 1.96 * 1.378
                                ' - 2.719 gives about -0.018.
                                a.ComputedPower = 1 - ApproximationMath.StandardNormalCdf(-a.ZAlpha * seDiff / seNew - Math.Log(a.HazardRatio) / seNew)
                                a.ComputedBeta = 1 - a.ComputedPower
                            Case 2
                                a.ZAlpha = ApproximationMath.StandardNormalQuantile(1 - a.Alpha)
                                a.ComputedPower = 1 - ApproximationMath.StandardNormalCdf(a.ZAlpha * seDiff / seNew + Math.Log(a.HazardRatio) / seNew)
                                a.ComputedBeta = 1 - a.ComputedPower
                            Case 3
                                a.ZAlpha = ApproximationMath.StandardNormalQuantile(a.Alpha / 2)
                                lowerPower = 1 - ApproximationMath.StandardNormalCdf(-a.ZAlpha * seDiff / seNew - Math.Log(a.HazardRatio) / seNew)
                                a.ZAlpha = ApproximationMath.StandardNormalQuantile(1 - a.Alpha / 2)
                                upperPower = 1 - ApproximationMath.StandardNormalCdf(a.ZAlpha * seDiff / seNew + Math.Log(a.HazardRatio) / seNew)
                                a.ComputedPower = NumericHelpers.MaxDouble(lowerPower, upperPower)
                                a.ComputedBeta = 1 - a.ComputedPower
                        End Select
                    Else
                        a.ComputedBeta = 0
                        a.ComputedPower = 0
                    End If
                Case 2
                    ' HistEvents is rechecked here even though the outer test has already required
                    ' it to be positive.
                    If seNew > 0 And a.HistEvents > 0 Then
                        ' The shift sums the quantiles at HistAlpha and HistBeta and scales them
                        ' by sqrt(1 / HistEvents), about 0.1414 for 50 events.
                        Dim histShift As Double = (ApproximationMath.StandardNormalQuantile(a.HistAlpha) + ApproximationMath.StandardNormalQuantile(a.HistBeta)) * Math.Sqrt(1 / a.HistEvents)
                        Select Case a.Sides
                            Case 1
                                a.ZAlpha = ApproximationMath.StandardNormalQuantile(a.Alpha)
                                ' The lower side subtracts the shift from the log ratio before
                                ' dividing by seNew.
                                Dim shiftLower As Double = (Math.Log(a.HazardRatio) - histShift) / seNew
                                a.ComputedPower = 1 - ApproximationMath.StandardNormalCdf(-a.ZAlpha - shiftLower)
                                a.ComputedBeta = 1 - a.ComputedPower
                            Case 2
                                a.ZAlpha = ApproximationMath.StandardNormalQuantile(1 - a.Alpha)
                                ' The upper side negates the log ratio, and the shift enters the
                                ' CDF argument with a minus sign after ZAlpha.
                                Dim shiftUpper As Double = (-Math.Log(a.HazardRatio) - histShift) / seNew
                                a.ComputedPower = 1 - ApproximationMath.StandardNormalCdf(a.ZAlpha - shiftUpper)
                                a.ComputedBeta = 1 - a.ComputedPower
                            Case 3
                                a.ZAlpha = ApproximationMath.StandardNormalQuantile(a.Alpha / 2)
                                Dim shiftLower As Double = (Math.Log(a.HazardRatio) - histShift) / seNew
                                lowerPower = 1 - ApproximationMath.StandardNormalCdf(-a.ZAlpha - shiftLower)
                                a.ZAlpha = ApproximationMath.StandardNormalQuantile(1 - a.Alpha / 2)
                                Dim shiftUpper As Double = (-Math.Log(a.HazardRatio) - histShift) / seNew
                                upperPower = 1 - ApproximationMath.StandardNormalCdf(a.ZAlpha - shiftUpper)
                                a.ComputedPower = NumericHelpers.MaxDouble(lowerPower, upperPower)
                                a.ComputedBeta = 1 - a.ComputedPower
                        End Select
                    Else
                        a.ComputedBeta = 0
                        a.ComputedPower = 0
                    End If
            End Select
        Else
            ' The fallback when a required input is not positive: both outputs are reported as 0.
            a.ComputedBeta = 0
            a.ComputedPower = 0
        End If
    End Sub

    Private Enum ParamIndex As Integer
        Index0 = 0
        Index1 = 1
        Index2 = 2
        Index3 = 3
        Index4 = 4
        Index5 = 5
        Index6 = 6
        Index7 = 7
        Index8 = 8
        Index9 = 9
        Index10 = 10
        Index11 = 11
        Index17 = 17
        Index18 = 18
        Index16 = 16
        Index12 = 12
        Index13 = 13
        Index14 = 14
        Index15 = 15
    End Enum
End Module
