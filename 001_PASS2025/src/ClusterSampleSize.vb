''' <summary>
''' Reads one column of a parameter array into a cluster-design record and computes one-sided power
''' against the margin NIM. LoadRow loads the inputs, derives SigmaB and SigmaW and writes them into
''' the array. When InSolveFor is 0, it also fills in the counts for the allocation mode.
''' ComputeNonInferiorityPower inflates one arm's variance by a design effect, with the arm chosen
''' by ClusTorC. It then turns a Student t quantile into PowerTrial and BetaTrial through
''' ApproximationMath.NoncentralTCdf. NextTrialValue and ComputeSampleSizes repeat the stepping and
''' count helpers of ClusterPowerMath.
''' </summary>
Friend Module ClusterSampleSize

    ''' <summary>
    ''' Same stepping rule as in ClusterPowerMath: thresholds at keys 42, 44 and 46 choose step
    ''' fractions at keys 43, 45 and 47. Otherwise the result is lastValue plus highValue over the
    ''' key 8 value, truncated by Fix; lowValue is unused.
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
    ''' Example: 4 clusters of 2.25 gives n1 9, and with n2 at 9 the total is 18; n2 itself is never
    ''' changed.
    ''' </summary>
    Private Sub ComputeSampleSizes(ByRef clusters As Double, ByRef clusterSize As Double, ByRef n1 As Double, ByRef n2 As Double, ByRef total As Double)
        n1 = Math.Ceiling(clusters * clusterSize)
        total = n1 + n2
    End Sub

    Private Sub ComputeNonInferiorityPower(ByRef cr As PowerTypes.CRMeanType)
        Dim variance1, variance2 As Double
        Dim clusterArm As Integer
        Dim powerZ, betaZ As Double
        Dim distParam, margin, difference, designEffect, shift As Double

        ' For InSolveFor 1 the counts are rebuilt from the trial K1. Mode 0 mirrors N1 into N2,
        ' modes 1 and 2 keep N2, and mode 3 sets N2 to K1·M1/R rounded up.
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

        ' The degrees-of-freedom argument for both distribution calls is the fixed key 65 value,
        ' not something derived from the sample sizes. When NIM minus Delta equals the key 5
        ' value, difference becomes the key 66 value times Sigma, which changes shift below.
        distParam = ConstantTable2.ConstantKeyValue(65)
        margin = cr.NIM
        difference = cr.Delta
        If margin - difference = ConstantTable2.ConstantKeyValue(5) Then
            difference = ConstantTable2.ConstantKeyValue(66) * cr.Sigma
        End If
        ' The design effect is built from Theta, COV², M1 and Rho. It divides the size of arm 1
        ' when ClusTorC is 0 or arm 2 when it is 1, leaving the other arm unadjusted; any other
        ' ClusTorC value leaves SigmaXbar unchanged.
        designEffect = cr.Theta * ((cr.COV * cr.COV + ConstantTable2.ConstantKeyValue(0)) * cr.M1 - ConstantTable2.ConstantKeyValue(0)) * cr.Rho + ConstantTable2.ConstantKeyValue(0)

        variance1 = cr.Sigma * cr.Sigma
        variance2 = cr.Sigma * cr.Sigma
        clusterArm = cr.ClusTorC
        Select Case clusterArm
            Case 0
                cr.SigmaXbar = Math.Sqrt(variance1 / (cr.N1 / designEffect) + variance2 / cr.N2)
            Case 1
                cr.SigmaXbar = Math.Sqrt(variance1 / cr.N1 + variance2 / (cr.N2 / designEffect))
        End Select

        ' shift is the standardized gap between margin and difference and also serves as the
        ' noncentrality. Because Xa is TCrit·SigmaXbar, the z argument works out to TCrit.
        ' Example: TCrit 1.7, SigmaXbar 0.5 and gap 0.4 give shift 0.8, and (0.85−0.4)/0.5+0.8 =
        ' 1.7. AltHypo 1 reports the CDF as power, AltHypo 2 reports it as beta, and other values
        ' leave both unchanged.
        shift = (margin - difference) / cr.SigmaXbar
        Select Case cr.AltHypo
            Case 1
                cr.TCrit = ApproximationMath.StudentTQuantile(cr.Alpha, distParam)
                cr.Xa = cr.TCrit * cr.SigmaXbar
                powerZ = (cr.Xa - (margin - difference)) / cr.SigmaXbar + shift
                cr.PowerTrial = ApproximationMath.NoncentralTCdf(powerZ, distParam, shift)
                cr.BetaTrial = ConstantTable2.ConstantKeyValue(0) - cr.PowerTrial
            Case 2
                cr.TCrit = ApproximationMath.StudentTQuantile(ConstantTable2.ConstantKeyValue(0) - cr.Alpha, distParam)
                cr.Xa = cr.TCrit * cr.SigmaXbar
                betaZ = (cr.Xa - (margin - difference)) / cr.SigmaXbar + shift
                cr.BetaTrial = ApproximationMath.NoncentralTCdf(betaZ, distParam, shift)
                cr.PowerTrial = ConstantTable2.ConstantKeyValue(0) - cr.BetaTrial
        End Select
    End Sub

    ''' <summary>
    ''' Loads column col of values into cr. Unlike ClusterPowerMath.LoadRow, it reads NIM and Delta
    ''' from the key 24 and 25 rows and Theta from row 11. It also resets status, iterations and the
    ''' search bounds.
    ''' </summary>
    Private Sub LoadRow(ByRef status As Integer, ByRef iterations As Integer, ByRef col As Integer, ByRef lower As Double, ByRef upper As Double, ByRef cr As PowerTypes.CRMeanType, ByRef values As Double(,), ByRef settings As PowerTypes.CRM2Type)
        status = 0
        iterations = 0
        cr.TestType = settings.TestType
        cr.Alpha = values(SampleColumns.SecondSlot, col)
        cr.Power = values(SampleColumns.FirstSlot, col)
        cr.NIM = values(ConstantTable2.ConstantHashValue(24), col)
        cr.Delta = values(ConstantTable2.ConstantHashValue(25), col)
        cr.Sigma = values(SampleColumns.S2, col)
        cr.Rho = values(ConstantTable2.ConstantHashValue(31), col)
        cr.Theta = values(SampleColumns.EleventhSlot, col)
        cr.COV = values(ConstantTable2.ConstantHashValue(6), col)
        cr.M1 = values(SampleColumns.M1, col)
        cr.AltHypo = settings.AltHypo
        cr.InSolveFor = settings.InSolveFor
        cr.Allocation = settings.Allocation

        ' Theta·Sigma² is split into a Rho share and its complement, with square roots taken and
        ' Abs keeping them defined; otherwise both take the key 9 value. Both results are then
        ' stored back into the column.
        If cr.Rho >= ConstantTable2.ConstantKeyValue(5) And cr.Theta > ConstantTable2.ConstantKeyValue(5) Then
            cr.SigmaB = Math.Sqrt(Math.Abs(cr.Rho * cr.Theta * cr.Sigma * cr.Sigma))
            cr.SigmaW = Math.Sqrt(Math.Abs((ConstantTable2.ConstantKeyValue(0) - cr.Rho) * cr.Theta * cr.Sigma * cr.Sigma))
        Else
            cr.SigmaB = ConstantTable2.ConstantKeyValue(9)
            cr.SigmaW = ConstantTable2.ConstantKeyValue(9)
        End If
        values(ConstantTable2.ConstantHashValue(48), col) = cr.SigmaB
        values(ConstantTable2.ConstantHashValue(18), col) = cr.SigmaW

        ' For fixed sizes each mode derives the missing counts and stores them back. Mode 3
        ' example: K1 6, M1 5, R 4 gives N1 30, N2 = ceiling(7.5) = 8, and N 38.
        Select Case cr.InSolveFor
            Case 0
                Select Case cr.Allocation
                    Case 0
                        cr.K1 = values(ConstantTable2.ConstantHashValue(15), col)
                        cr.N1 = Math.Ceiling(cr.K1 * cr.M1)
                        cr.N2 = cr.N1
                        cr.N = cr.N1 + cr.N2
                        values(SampleColumns.FourthSlot, col) = cr.N2
                        values(ConstantTable2.ConstantHashValue(67), col) = cr.N1
                        values(ConstantTable2.ConstantHashValue(26), col) = cr.N
                    Case 1
                        cr.K1 = values(ConstantTable2.ConstantHashValue(15), col)
                        cr.N2 = values(SampleColumns.FourthSlot, col)
                        cr.N1 = Math.Ceiling(cr.K1 * cr.M1)
                        cr.N = cr.N1 + cr.N2
                        values(ConstantTable2.ConstantHashValue(67), col) = cr.N1
                        values(SampleColumns.FourthSlot, col) = cr.N2
                        values(ConstantTable2.ConstantHashValue(26), col) = cr.N
                    Case 2
                        cr.N2 = values(SampleColumns.FourthSlot, col)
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
                        values(SampleColumns.FourthSlot, col) = cr.N2
                        values(ConstantTable2.ConstantHashValue(26), col) = cr.N
                End Select
            ' Only the fixed input of modes 1 to 3 is read here; ComputeNonInferiorityPower sets
            ' the counts later from the trial K1.
            Case 1
                Select Case cr.Allocation
                    Case 1
                        cr.N2 = values(SampleColumns.FourthSlot, col)
                    Case 2
                        cr.K1 = values(ConstantTable2.ConstantHashValue(15), col)
                    Case 3
                        cr.R = values(ConstantTable2.ConstantHashValue(12), col)
                End Select
        End Select

        ' Flags settings active and clears ActAlpha, PowerTrial and both bounds to table values
        ' before a search begins.
        settings.Active = 1
        settings.ActAlpha = ConstantTable2.ConstantKeyValue(5)
        settings.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        lower = ConstantTable2.ConstantKeyValue(9)
        upper = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Row indexes into values for this module: S2 holds Sigma at row 10 and EleventhSlot holds
    ''' Theta at row 11.
    ''' </summary>
    Private Enum SampleColumns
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
        S2 = 10
        EleventhSlot = 11
        TwelfthSlot = 12
        ThirteenthSlot = 13
        FourteenthSlot = 14
        N1 = 15
        N = 16
    End Enum

End Module
