''' <summary>
''' Reads one column of a two-dimensional parameter array into a cluster-design record and computes
''' power for an equivalence-style test against lower and upper bounds EL and EU. LoadRow copies the
''' column's inputs into cr and settings. When InSolveFor is 0, it also derives the cluster and
''' subject counts for the allocation mode and writes them back into the array.
''' ComputeEquivalencePower then uses K1, M1 and N2 to build a standard error, a Student t critical
''' value and two ApproximationMath.OwensQ terms, whose difference becomes PowerTrial. Every numeric
''' constant comes from a ConstantTable2 lookup.
''' </summary>
Friend Module ClusterPowerMath

    ''' <summary>
    ''' Picks the next trial value from the size of distance. Three falling thresholds (keys 42, 44,
    ''' 46) each select a step fraction (keys 43, 45, 47) of distance to add to lastValue. Below the
    ''' last threshold, the result is lastValue plus highValue, divided by the key 8 value. Fix
    ''' truncates toward zero, so the result is a whole number; lowValue is never read.
    ''' </summary>
    Private Function NextTrialValue(ByRef lowValue As Double, ByRef lastValue As Double, ByRef highValue As Double, ByRef distance As Double) As Double
        Dim result As Double
        If distance > ConstantTable2.ConstantKeyValue(42) Then
            result = Fix(lastValue + distance * ConstantTable2.ConstantKeyValue(43))
        ElseIf distance > ConstantTable2.ConstantKeyValue(44) Then
            result = Fix(lastValue + distance * ConstantTable2.ConstantKeyValue(45))
        ElseIf distance > ConstantTable2.ConstantKeyValue(46) Then
            result = Fix(lastValue + distance * ConstantTable2.ConstantKeyValue(47))
        Else
            result = Fix((lastValue + highValue) / ConstantTable2.ConstantKeyValue(8))
        End If
        Return result
    End Function

    ''' <summary>
    ''' n2 is taken as given and never written. For example, 7 clusters of 3.5 gives 24.5, so n1 is
    ''' 25, and with n2 at 20 the total is 45.
    ''' </summary>
    Private Sub ComputeSampleSizes(ByRef clusters As Double, ByRef clusterSize As Double, ByRef n1 As Double, ByRef n2 As Double, ByRef total As Double)
        n1 = Math.Ceiling(clusters * clusterSize)
        total = n1 + n2
    End Sub

    ''' <summary>
    ''' Computes equivalence-test power into PowerTrial and BetaTrial from the current K1, M1 and
    ''' N2. When solving for size (InSolveFor 1), N1 and N are first refreshed from the trial K1.
    ''' </summary>
    Private Sub ComputeEquivalencePower(ByRef cr As PowerTypes.CRMeanType)
        Dim clusterFactor1, weight1, n2Size, df, variance1, variance2, upperT, lowerT, lowerValue, upperValue, zLower, zUpper, slope As Double
        Dim n1Size As Double

        ' The counts are rebuilt from the trial K1 by allocation mode. Mode 0 mirrors N1 into N2,
        ' modes 1 and 2 keep the N2 already loaded, and mode 3 sets N2 to K1·M1/R rounded up.
        ' Example: K1 10, M1 5 and R 2 give N1 50, N2 25 and N 75. With InSolveFor 0 the counts
        ' set by LoadRow are used unchanged.
        Select Case cr.InSolveFor
            Case 0
            Case 1
                Select Case cr.Allocation
                    Case 0
                        cr.N1 = Math.Ceiling(cr.K1 * cr.M1)
                        cr.N2 = cr.N1
                        cr.N = cr.N1 + cr.N2
                    Case 1
                        cr.N1 = Math.Ceiling(cr.K1 * cr.M1)
                        cr.N = cr.N1 + cr.N2
                    Case 2
                        cr.N1 = Math.Ceiling(cr.K1 * cr.M1)
                        cr.N = cr.N1 + cr.N2
                    Case 3
                        cr.N1 = Math.Ceiling(cr.K1 * cr.M1)
                        cr.N2 = Math.Ceiling(cr.K1 * cr.M1 / cr.R)
                        cr.N = cr.N1 + cr.N2
                End Select
        End Select

        ' MM2 is set to the key 0 value, so DE2 works out to exactly that value, while DE1 grows
        ' linearly with M1 through Rho.
        cr.MM2 = ConstantTable2.ConstantKeyValue(0)
        cr.DE1 = ConstantTable2.ConstantKeyValue(0) + (cr.M1 - ConstantTable2.ConstantKeyValue(0)) * cr.Rho
        cr.DE2 = ConstantTable2.ConstantKeyValue(0) + (cr.MM2 - ConstantTable2.ConstantKeyValue(0)) * cr.Rho
        clusterFactor1 = cr.M1 * cr.Rho + (ConstantTable2.ConstantKeyValue(0) - cr.Rho)
        ' weight1 is M1·Rho over clusterFactor1, but the division is skipped when the factor
        ' equals the key 5 value. RE1 then subtracts COV² times weight1 times its complement.
        weight1 = ConstantTable2.ConstantKeyValue(5)
        If clusterFactor1 = ConstantTable2.ConstantKeyValue(5) Then
            weight1 = ConstantTable2.ConstantKeyValue(5)
        Else
            weight1 = cr.M1 * cr.Rho / clusterFactor1
        End If
        cr.RE1 = ConstantTable2.ConstantKeyValue(0) - cr.COV * cr.COV * weight1 * (ConstantTable2.ConstantKeyValue(0) - weight1)
        cr.RE2 = ConstantTable2.ConstantKeyValue(0)

        ' Any factor equal to the key 5 value is replaced by the key 0 value, so neither DE nor
        ' the RE divisor takes the key 5 value in the variance lines below.
        If cr.DE1 = ConstantTable2.ConstantKeyValue(5) Then
            cr.DE1 = ConstantTable2.ConstantKeyValue(0)
        End If
        If cr.DE2 = ConstantTable2.ConstantKeyValue(5) Then
            cr.DE2 = ConstantTable2.ConstantKeyValue(0)
        End If
        If cr.RE1 = ConstantTable2.ConstantKeyValue(5) Then
            cr.RE1 = ConstantTable2.ConstantKeyValue(0)
        End If
        If cr.RE2 = ConstantTable2.ConstantKeyValue(5) Then
            cr.RE2 = ConstantTable2.ConstantKeyValue(0)
        End If

        ' n1Size is recomputed from K1 and M1 rather than read from N1, so the standard error
        ' follows the current trial K1. Each arm's variance is Sigma² scaled by DE/RE and divided
        ' by that arm's size.
        n1Size = Math.Ceiling(cr.K1 * cr.M1)
        n2Size = cr.N2
        df = n1Size + n2Size - ConstantTable2.ConstantKeyValue(8)
        variance1 = cr.Sigma * cr.Sigma * cr.DE1 / cr.RE1
        variance2 = cr.Sigma * cr.Sigma * cr.DE2 / cr.RE2
        cr.SigmaXbar = Math.Sqrt(variance1 / n1Size + variance2 / n2Size)
        ' A single quantile at the key 0 value minus Alpha serves as both bounds, with opposite
        ' signs.
        cr.TCrit = ApproximationMath.StudentTQuantile(ConstantTable2.ConstantKeyValue(0) - cr.Alpha, df)

        Dim dfTotal As Double = n1Size + n2Size - ConstantTable2.ConstantKeyValue(8)
        upperT = cr.TCrit
        lowerT = -cr.TCrit
        ' Both bounds are divided by √dfTotal. slope is the spread of the standardized distances
        ' to EL and EU over the spread of those scaled bounds. Example: TCrit 2 and df 16 give
        ' bounds ±0.5, a spread of 1. With EL −1, EU 1 and SigmaXbar 0.5 the z spread is 4, so
        ' slope is 4. Equal scaled bounds fall back to the raw z spread.
        lowerValue = Math.Sqrt(dfTotal)
        upperValue = upperT / lowerValue
        lowerValue = lowerT / lowerValue
        zLower = (cr.Delta - cr.EL) / cr.SigmaXbar
        zUpper = (cr.Delta - cr.EU) / cr.SigmaXbar
        If upperValue = lowerValue Then
            slope = zLower - zUpper
        Else
            slope = (zLower - zUpper) / (upperValue - lowerValue)
        End If

        ' PowerTrial is the lower-bound OwensQ term minus the upper-bound term; Alpha replaces the
        ' lower term when zUpper equals the key 5 value. Results below the key 5 value are clamped
        ' to it, and BetaTrial is the complement.
        upperValue = ApproximationMath.OwensQ(df, upperT, zLower, slope)
        If zUpper <> ConstantTable2.ConstantKeyValue(5) Then
            lowerValue = ApproximationMath.OwensQ(df, lowerT, zUpper, slope)
        Else
            lowerValue = cr.Alpha
        End If
        cr.PowerTrial = lowerValue - upperValue
        If cr.PowerTrial < ConstantTable2.ConstantKeyValue(5) Then
            cr.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        End If
        cr.BetaTrial = ConstantTable2.ConstantKeyValue(0) - cr.PowerTrial
    End Sub

    ''' <summary>
    ''' Copies column col of values, indexed as (row, column), into cr and takes the test type,
    ''' hypothesis, solve mode and allocation from settings. It also resets status, iterations and
    ''' the search bounds so a new search starts fresh.
    ''' </summary>
    Private Sub LoadRow(ByRef status As Integer, ByRef iterations As Integer, ByRef col As Integer, ByRef lower As Double, ByRef upper As Double, ByRef cr As PowerTypes.CRMeanType, ByRef values As Double(,), ByRef settings As PowerTypes.CRM2Type)
        status = 0
        iterations = 0
        cr.TestType = settings.TestType
        cr.Alpha = values(PowerColumns.SecondSlot, col)
        cr.Power = values(PowerColumns.FirstSlot, col)
        cr.EU = values(ConstantTable2.ConstantHashValue(24), col)
        cr.EL = values(ConstantTable2.ConstantHashValue(25), col)
        cr.Delta = values(PowerColumns.TenthSlot, col)
        cr.Sigma = values(PowerColumns.S2, col)
        cr.Rho = values(ConstantTable2.ConstantHashValue(31), col)
        cr.COV = values(ConstantTable2.ConstantHashValue(6), col)
        cr.M1 = values(PowerColumns.M1, col)
        cr.AltHypo = settings.AltHypo
        cr.InSolveFor = settings.InSolveFor
        cr.Allocation = settings.Allocation

        ' SigmaB and SigmaW split Theta·Sigma² into a Rho share and the remaining share, then take
        ' square roots, with Abs keeping the roots defined. If the condition fails, both take the
        ' key 9 value.
        If cr.Rho >= ConstantTable2.ConstantKeyValue(5) And cr.Theta > ConstantTable2.ConstantKeyValue(5) Then
            cr.SigmaB = Math.Sqrt(Math.Abs(cr.Rho * cr.Theta * cr.Sigma * cr.Sigma))
            cr.SigmaW = Math.Sqrt(Math.Abs((ConstantTable2.ConstantKeyValue(0) - cr.Rho) * cr.Theta * cr.Sigma * cr.Sigma))
        Else
            cr.SigmaB = ConstantTable2.ConstantKeyValue(9)
            cr.SigmaW = ConstantTable2.ConstantKeyValue(9)
        End If

        ' Here the sizes are inputs, so each mode derives the missing counts and writes them back,
        ' keeping the column consistent. Mode 2 example: R 2, N2 30, M1 4 gives K1 15, N1 60, N
        ' 90.
        Select Case cr.InSolveFor
            Case 0
                Select Case cr.Allocation
                    Case 0
                        cr.K1 = values(ConstantTable2.ConstantHashValue(15), col)
                        cr.N1 = Math.Ceiling(cr.K1 * cr.M1)
                        cr.N2 = cr.N1
                        cr.N = cr.N1 + cr.N2
                        values(PowerColumns.FourthSlot, col) = cr.N2
                        values(ConstantTable2.ConstantHashValue(67), col) = cr.N1
                        values(ConstantTable2.ConstantHashValue(26), col) = cr.N
                    Case 1
                        cr.K1 = values(ConstantTable2.ConstantHashValue(15), col)
                        cr.N2 = values(PowerColumns.FourthSlot, col)
                        cr.N1 = Math.Ceiling(cr.K1 * cr.M1)
                        cr.N = cr.N1 + cr.N2
                        values(ConstantTable2.ConstantHashValue(67), col) = cr.N1
                        values(PowerColumns.FourthSlot, col) = cr.N2
                        values(ConstantTable2.ConstantHashValue(26), col) = cr.N
                    Case 2
                        cr.N2 = values(PowerColumns.FourthSlot, col)
                        cr.R = values(ConstantTable2.ConstantHashValue(12), col)
                        cr.K1 = Math.Ceiling(cr.R * cr.N2 / cr.M1)
                        cr.N1 = Math.Ceiling(cr.K1 * cr.M1)
                        cr.N = cr.N1 + cr.N2
                        values(ConstantTable2.ConstantHashValue(15), col) = cr.K1
                        values(ConstantTable2.ConstantHashValue(67), col) = cr.N1
                        values(ConstantTable2.ConstantHashValue(26), col) = cr.N
                    Case 3
                        cr.K1 = values(ConstantTable2.ConstantHashValue(15), col)
                        cr.R = values(ConstantTable2.ConstantHashValue(12), col)
                        cr.N1 = Math.Ceiling(cr.K1 * cr.M1)
                        cr.N2 = Math.Ceiling(cr.K1 * cr.M1 / cr.R)
                        cr.N = cr.N1 + cr.N2
                        values(ConstantTable2.ConstantHashValue(67), col) = cr.N1
                        values(PowerColumns.FourthSlot, col) = cr.N2
                        values(ConstantTable2.ConstantHashValue(26), col) = cr.N
                End Select
            ' Only the single input that allocation modes 1 to 3 hold fixed is read here; mode 0
            ' reads nothing. ComputeEquivalencePower fills in the counts from the trial K1.
            Case 1
                Select Case cr.Allocation
                    Case 1
                        cr.N2 = values(PowerColumns.FourthSlot, col)
                    Case 2
                        cr.K1 = values(ConstantTable2.ConstantHashValue(15), col)
                    Case 3
                        cr.R = values(ConstantTable2.ConstantHashValue(12), col)
                End Select
        End Select

        ' Marks settings active and clears ActAlpha, PowerTrial and both bounds to table values
        ' before any trial runs.
        settings.Active = 1
        settings.ActAlpha = ConstantTable2.ConstantKeyValue(5)
        settings.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        lower = ConstantTable2.ConstantKeyValue(9)
        upper = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Row indexes into the first dimension of values; further rows are reached through
    ''' ConstantHashValue keys. Here S2 (Sigma) is row 11, whereas ClusterSampleSize puts it at row
    ''' 10.
    ''' </summary>
    Private Enum PowerColumns
        ZeroSlot = 0
        FirstSlot = 1
        SecondSlot = 2
        ThirdSlot = 3
        FourthSlot = 4
        FifthSlot = 5
        M1 = 6
        SeventhSlot = 7
        EighthSlot = 8
        NinthSlot = 9
        TenthSlot = 10
        S2 = 11
        TwelfthSlot = 12
        N1 = 15
        N = 16
    End Enum

End Module
