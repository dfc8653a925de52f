' Finds group sizes or an effect value that reach a target power for two samples of sizes N1 and
' N2 spread over NumCats ordered categories. ComputePower is the one forward model: it reads
' category proportions, sizes, Theta and Alpha, and writes the second sample's proportions, Beta
' and Power. The three solvers run it repeatedly on a deep copy of the caller's structure. Each
' first grows a trial value until the target Power stored in that structure is met, then bisects
' the resulting bracket. On success the solved value is written back; if no value is found, fields
' get the ConstantKeyValue(9) sentinel.
Option Strict Off
Option Explicit On
Module PowerAnalysis2

    ''' <summary>
    ''' Solves N1 for the target held in FocalTesting.Power. Here Alpha is not read as a
    ''' significance level: it only sets N2 from N1 through UseR, while the test's own level stays
    ''' in FocalTesting.Alpha.
    ''' </summary>
    Public Sub SolveSampleSize(ByVal Alpha As Double, ByRef FocalTesting As PassStructures.OrderCategoryStructure)

        Dim FinalBracketOfFocalPowerLow, tempFocalPower As Double
        Dim FinalNPropSolveBracketHigh As Double = ConstantTable2.ConstantKeyValue(26)
        Dim FinalNPropSolveBracketLow As Double = ConstantTable2.ConstantKeyValue(19)
        Dim tempTest As PassStructures.OrderCategoryStructure
        Dim Found As Integer

        ' Trials run on the copy so that FocalTesting.Power keeps the target until the final
        ' recompute overwrites it.
        tempTest = WindowHelpers.DeepCopy(FocalTesting)
        Found = ConstantTable2.ConstantHashValue(0)
        Dim SolveCounter As Integer = ConstantTable2.ConstantHashValue(1)

        Do
            tempTest.N1 = FinalNPropSolveBracketLow
            ' UseR 0 fixes N2 at Alpha, 1 makes N2 the ratio Alpha times N1 (N1 40, Alpha 0.5
            ' gives N2 20), and 2 derives N2 from Alpha as a share of the total. Any other UseR
            ' leaves N2 as copied.
            Select Case tempTest.UseR
                Case 0
                    tempTest.N2 = Alpha
                Case 1
                    tempTest.N2 = tempTest.N1 * Alpha
                Case 2
                    tempTest.N2 = tempTest.N1 * (ConstantTable2.ConstantKeyValue(10) - Alpha) / Alpha
            End Select
            Call ComputePower(tempTest)
            If tempTest.Power >= FocalTesting.Power Then
                FinalNPropSolveBracketLow = tempTest.N1
                Found = ConstantTable2.ConstantHashValue(1)
                Exit Do
            End If
            ' After a failed trial the low end is scaled up and the failing size is kept in the
            ' "High" variable. Once a trial passes, "Low" holds the passing size and "High" the
            ' last failing one, despite the names. If the very first trial passes, High keeps its
            ' ConstantKeyValue(26) start.
            FinalNPropSolveBracketLow = FinalNPropSolveBracketLow * ConstantTable2.ConstantKeyValue(20)
            FinalNPropSolveBracketHigh = tempTest.N1
            ' Searching stops without a solution once the trial size passes
            ' GlobalState.MaxSampleSize, or after ConstantHashValue(541) rounds.
            If FinalNPropSolveBracketHigh > GlobalState.MaxSampleSize Then Exit Do
            SolveCounter = SolveCounter + ConstantTable2.ConstantHashValue(1)
        Loop While SolveCounter <= ConstantTable2.ConstantHashValue(541)

        If Found = ConstantTable2.ConstantHashValue(1) Then
            Dim SolveNumber As Integer
            ' Power seeds for the two bracket ends, so the tolerance test at the loop end has
            ' values before both sides have been hit.
            FinalBracketOfFocalPowerLow = ConstantTable2.ConstantKeyValue(20)
            tempFocalPower = ConstantTable2.ConstantKeyValue(27)
            SolveNumber = ConstantTable2.ConstantHashValue(1)

            Do
                ' Midpoint bisection: a passing midpoint replaces the passing end, and a failing
                ' one replaces the failing end, so the target stays between them.
                tempTest.N1 = (FinalNPropSolveBracketHigh + FinalNPropSolveBracketLow) / ConstantTable2.ConstantKeyValue(8)
                Select Case tempTest.UseR
                    Case 0
                        tempTest.N2 = Alpha
                    Case 1
                        tempTest.N2 = tempTest.N1 * Alpha
                    Case 2
                        tempTest.N2 = tempTest.N1 * (ConstantTable2.ConstantKeyValue(10) - Alpha) / Alpha
                End Select
                Call ComputePower(tempTest)
                If tempTest.Power >= FocalTesting.Power Then
                    FinalNPropSolveBracketLow = tempTest.N1
                    FinalBracketOfFocalPowerLow = tempTest.Power
                Else
                    FinalNPropSolveBracketHigh = tempTest.N1
                    tempFocalPower = tempTest.Power
                End If
                ' Stops when power on the passing side is within ConstantKeyValue(29) of power on
                ' the failing side, or after ConstantHashValue(32) rounds.
                If (FinalBracketOfFocalPowerLow - tempFocalPower) < ConstantTable2.ConstantKeyValue(29) Then Exit Do
                SolveNumber = SolveNumber + ConstantTable2.ConstantHashValue(1)
            Loop While SolveNumber <= ConstantTable2.ConstantHashValue(32)
            ' The passing end is returned, so the reported size meets the target rather than
            ' merely approaching it.
            FocalTesting.N1 = FinalNPropSolveBracketLow

            Select Case FocalTesting.UseR
                Case 0
                    FocalTesting.N2 = Alpha
                Case 1
                    FocalTesting.N2 = FocalTesting.N1 * Alpha
                Case 2
                    FocalTesting.N2 = FocalTesting.N1 * (ConstantTable2.ConstantKeyValue(10) - Alpha) / Alpha
            End Select

            ' Recomputing on FocalTesting replaces the target Power with the achieved one and
            ' fills PC1 and Beta.
            Call ComputePower(FocalTesting)
        Else
            ' Sentinel values mark that no size reached the target; the check below then exits
            ' early.
            FocalTesting.N1 = ConstantTable2.ConstantKeyValue(9)
            FocalTesting.Alpha = ConstantTable2.ConstantKeyValue(9)
            FocalTesting.Power = ConstantTable2.ConstantKeyValue(9)
            FocalTesting.Beta = ConstantTable2.ConstantKeyValue(9)
        End If

        If FocalTesting.Power = ConstantTable2.ConstantKeyValue(9) Then
            FocalTesting.Beta = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        Else
            ' Keeps Beta as the complement of the final Power, matching how ComputePower relates
            ' the two.
            FocalTesting.Beta = ConstantTable2.ConstantKeyValue(0) - FocalTesting.Power
        End If
    End Sub

    ''' <summary>
    ''' Same two-phase search as SolveSampleSize, but it varies N2 with N1 held fixed, after forcing
    ''' UseR to ConstantHashValue(0) on the caller's structure.
    ''' </summary>
    Public Sub RefineSampleSize(ByRef FocalTesting As PassStructures.OrderCategoryStructure)

        Dim FinalNPropSolveBracketLow As Double
        Dim FinalNPropSolveBracketHigh As Double = ConstantTable2.ConstantKeyValue(26)
        Dim tempTest As PassStructures.OrderCategoryStructure
        Dim Found, SolveCounter As Integer

        FinalNPropSolveBracketLow = ConstantTable2.ConstantKeyValue(19)

        FocalTesting.UseR = ConstantTable2.ConstantHashValue(0)

        'Find a value of N2 that meets the expected power, then subdivide the bracket
        'to find the N2 value that creates the desired power.
        tempTest = WindowHelpers.DeepCopy(FocalTesting)
        Found = ConstantTable2.ConstantHashValue(0)
        SolveCounter = ConstantTable2.ConstantHashValue(1)
        Do
            tempTest.N2 = FinalNPropSolveBracketLow
            Call ComputePower(tempTest)
            If tempTest.Power >= FocalTesting.Power Then
                FinalNPropSolveBracketLow = tempTest.N2
                Found = ConstantTable2.ConstantHashValue(1)
                Exit Do
            End If
            ' As above, on failure "High" receives the failing N2 and the low end grows, so after
            ' success the names are reversed.
            FinalNPropSolveBracketLow = FinalNPropSolveBracketLow * ConstantTable2.ConstantKeyValue(20)
            FinalNPropSolveBracketHigh = tempTest.N2
            If FinalNPropSolveBracketHigh > GlobalState.MaxSampleSize Then Exit Do
            SolveCounter = SolveCounter + ConstantTable2.ConstantHashValue(1)
        Loop While SolveCounter <= ConstantTable2.ConstantHashValue(541)

        If Found = ConstantTable2.ConstantHashValue(1) Then
            Dim focalpower, FinalPowerBracketLow As Double
            Dim SolveNumber As Integer
            FinalPowerBracketLow = ConstantTable2.ConstantKeyValue(20)
            focalpower = ConstantTable2.ConstantKeyValue(27)

            SolveNumber = ConstantTable2.ConstantHashValue(1)
            Do
                tempTest.N2 = (FinalNPropSolveBracketHigh + FinalNPropSolveBracketLow) / ConstantTable2.ConstantKeyValue(8)
                Call ComputePower(tempTest)
                If tempTest.Power >= FocalTesting.Power Then
                    FinalNPropSolveBracketLow = tempTest.N2
                    FinalPowerBracketLow = tempTest.Power
                Else
                    FinalNPropSolveBracketHigh = tempTest.N2
                    focalpower = tempTest.Power
                End If
                If (FinalPowerBracketLow - focalpower < ConstantTable2.ConstantKeyValue(29)) Then Exit Do
                SolveNumber = SolveNumber + ConstantTable2.ConstantHashValue(1)
            Loop While SolveNumber <= ConstantTable2.ConstantHashValue(32)

            ' The passing N2 is written back before recomputing, so FocalTesting.Power becomes the
            ' achieved power at or above the target.
            FocalTesting.N2 = FinalNPropSolveBracketLow
            Call ComputePower(FocalTesting)
        Else
            ' On failure N2, Alpha, Power and Beta all take the sentinel and N1 is left unchanged.
            FocalTesting.N2 = ConstantTable2.ConstantKeyValue(9)
            FocalTesting.Alpha = ConstantTable2.ConstantKeyValue(9)
            FocalTesting.Power = ConstantTable2.ConstantKeyValue(9)
            FocalTesting.Beta = ConstantTable2.ConstantKeyValue(9)
        End If

        If FocalTesting.Power = ConstantTable2.ConstantKeyValue(9) Then
            FocalTesting.Beta = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        Else
            FocalTesting.Beta = ConstantTable2.ConstantKeyValue(0) - FocalTesting.Power
        End If
    End Sub

    ''' <summary>
    ''' Reads NumCats, PC0, Theta, N1, N2, Alpha and AltHypo. It writes PC1, Beta and Power back
    ''' into oc. PC0 and PC1 must have indexes 1 to NumCats.
    ''' </summary>
    Public Sub ComputePower(ByRef oc As PassStructures.OrderCategoryStructure)

        Dim k As Integer
        Dim Y() As Object
        Dim PTot, VarTerm, AlphaLoc As Double
        Dim Mexp As Double = Math.Exp(-oc.Theta)
        With oc

            ' Y holds cumulative PC0 proportions. Both ends are pinned to fixed table values, so
            ' PC0(NumCats) is not summed in.
            ReDim Y(.NumCats)
            Y(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantHashValue(0)
            Y(.NumCats) = ConstantTable2.ConstantHashValue(1)
            For k = ConstantTable2.ConstantHashValue(1) To .NumCats - ConstantTable2.ConstantHashValue(1)
                Y(k) = Y(k - ConstantTable2.ConstantHashValue(1)) + .PC0(k)
            Next k

            ' Object arrays depend on Option Strict Off for the arithmetic below.
            Dim P(.NumCats) As Object
            P(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantHashValue(0)
            P(.NumCats) = ConstantTable2.ConstantHashValue(1)
            For k = ConstantTable2.ConstantHashValue(1) To .NumCats - ConstantTable2.ConstantHashValue(1)
                Dim x As Double = Y(k)
                ' Each cumulative proportion x is shifted by Theta through Mexp = exp(-Theta),
                ' which reweights the complementary part. When Theta is zero, Mexp is 1 and the
                ' denominator reduces to a table constant.
                P(k) = x / (x + (ConstantTable2.ConstantKeyValue(0) - x) * Mexp)
            Next k
            ' Differencing the shifted cumulative values gives the second sample's per-category
            ' proportions, stored in oc.PC1 as a side effect the solvers copy out.
            For k = ConstantTable2.ConstantHashValue(1) To .NumCats
                .PC1(k) = P(k) - P(k - ConstantTable2.ConstantHashValue(1))
            Next k

            ' Sums the cube of each category's averaged PC0 and PC1 proportion, then subtracts the
            ' total from a table constant; the result scales the variance term.
            Dim Discrepancy As Double = ConstantTable2.ConstantKeyValue(5)
            For k = ConstantTable2.ConstantHashValue(1) To .NumCats
                Dim V1 As Double = (.PC0(k) + .PC1(k)) / ConstantTable2.ConstantKeyValue(8)
                Discrepancy = Discrepancy + V1 * V1 * V1
            Next k

            Discrepancy = ConstantTable2.ConstantKeyValue(0) - Discrepancy

            PTot = .N1 + .N2
            ' VarTerm combines the product N1*N2 with the total PTot and that category adjustment;
            ' Abs below keeps Sqrt from receiving a negative value.
            VarTerm = .N1 * .N2 / ConstantTable2.ConstantKeyValue(51) / (PTot + ConstantTable2.ConstantKeyValue(0)) / (PTot + ConstantTable2.ConstantKeyValue(0)) * PTot * Discrepancy
            AlphaLoc = .Alpha
            ' When AltHypo equals ConstantHashValue(12), Alpha is split across two sides before
            ' taking the quantile.
            If .AltHypo = ConstantTable2.ConstantHashValue(12) Then AlphaLoc = AlphaLoc / ConstantTable2.ConstantKeyValue(8)
            Dim BetaLoc As Double = ConstantTable2.ConstantKeyValue(0) - AlphaLoc
            ' Moves the critical normal quantile down by Theta times the square root of the
            ' variance term; the normal CDF of that point becomes Beta.
            Dim ZBeta As Double = ApproximationMath.StandardNormalQuantileCappedTolerance((BetaLoc)) - .Theta * Math.Sqrt(Math.Abs(VarTerm))
            .Beta = ApproximationMath.StandardNormalCdf((ZBeta))
        End With
        oc.Power = ConstantTable2.ConstantKeyValue(0) - oc.Beta

    End Sub

    ''' <summary>
    ''' Solves Theta, with sizes held fixed, so that power reaches the target in FocalTesting.Power.
    ''' It grows Theta from ConstantKeyValue(8) and then bisects the bracket.
    ''' </summary>
    Public Sub SolveThetaForPower(ByRef FocalTesting As PassStructures.OrderCategoryStructure)

        Dim k As Integer
        Dim final_solvebracketlow, final_solvebracketHIGH As Double
        Dim SubBracketOfGwantedLow As Double = ConstantTable2.ConstantKeyValue(26)
        Dim SubBracketOfGwantedHigh As Double = ConstantTable2.ConstantKeyValue(8)
        Dim tempTest As PassStructures.OrderCategoryStructure
        Dim counter As Integer

        tempTest = WindowHelpers.DeepCopy(FocalTesting)
        counter = ConstantTable2.ConstantHashValue(0)
        Dim SolveCount As Integer = ConstantTable2.ConstantHashValue(1)
        Do
            tempTest.Theta = SubBracketOfGwantedHigh
            Call ComputePower(tempTest)
            If tempTest.Power >= FocalTesting.Power Then
                SubBracketOfGwantedHigh = tempTest.Theta
                counter = ConstantTable2.ConstantHashValue(1)
                Exit Do
            End If
            ' Unlike the size solvers, "High" here is the passing side and "Low" the failing one.
            SubBracketOfGwantedHigh = SubBracketOfGwantedHigh * ConstantTable2.ConstantKeyValue(8)
            SubBracketOfGwantedLow = tempTest.Theta
            SolveCount = SolveCount + ConstantTable2.ConstantHashValue(1)
        Loop While SolveCount <= ConstantTable2.ConstantHashValue(15)

        If counter = ConstantTable2.ConstantHashValue(1) Then
            Dim SolveNumber As Integer
            final_solvebracketlow = ConstantTable2.ConstantKeyValue(20)
            final_solvebracketHIGH = ConstantTable2.ConstantKeyValue(27)
            SolveNumber = ConstantTable2.ConstantHashValue(1)

            Do
                tempTest.Theta = (SubBracketOfGwantedLow + SubBracketOfGwantedHigh) / ConstantTable2.ConstantKeyValue(8)

                Call ComputePower(tempTest)
                If tempTest.Power >= FocalTesting.Power Then
                    ' A passing midpoint narrows from above, so the final Theta is the smallest
                    ' tested value that still meets the target.
                    SubBracketOfGwantedHigh = tempTest.Theta
                    final_solvebracketlow = tempTest.Power
                Else
                    SubBracketOfGwantedLow = tempTest.Theta
                    final_solvebracketHIGH = tempTest.Power
                End If
                If (final_solvebracketlow - final_solvebracketHIGH < ConstantTable2.ConstantKeyValue(29)) Then Exit Do
                SolveNumber = SolveNumber + ConstantTable2.ConstantHashValue(1)
            Loop While SolveNumber <= ConstantTable2.ConstantHashValue(32)

            ' Recomputes at the passing Theta so that tempTest.PC1 matches the Theta reported
            ' back.
            tempTest.Theta = SubBracketOfGwantedHigh
            Call ComputePower(tempTest)

            FocalTesting.Power = tempTest.Power
            FocalTesting.Theta = tempTest.Theta
        Else
            FocalTesting.Alpha = ConstantTable2.ConstantKeyValue(9)
            FocalTesting.Power = ConstantTable2.ConstantKeyValue(9)
            FocalTesting.Beta = ConstantTable2.ConstantKeyValue(9)
            FocalTesting.Theta = ConstantTable2.ConstantKeyValue(9)
        End If

        ' PC1 is copied even on failure, when it comes from the last failed trial.
        For k = ConstantTable2.ConstantHashValue(1) To FocalTesting.NumCats
            FocalTesting.PC1(k) = tempTest.PC1(k)
        Next k

        If FocalTesting.Power = ConstantTable2.ConstantKeyValue(9) Then
            FocalTesting.Beta = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        Else
            FocalTesting.Beta = ConstantTable2.ConstantKeyValue(0) - FocalTesting.Power
        End If

    End Sub

    ''' <summary>
    ''' Fills ob from column j of y. The rows used are ConstantHashValue(1), (2), (12), (7) and
    ''' (15). How sizes are read depends on UseR.
    ''' </summary>
    Public Sub LoadCategoryParameters(ByRef j As Integer, ByRef ob As PassStructures.OrderCategoryStructure, ByRef y(,) As Double)
        With ob
            Select Case .UseR
                Case 0
                    ob.N1 = y(ConstantTable2.ConstantHashValue(1), j)
                    ' N1 is raised to at least ConstantKeyValue(0) before N2 is derived from it.
                    If ob.N1 < ConstantTable2.ConstantKeyValue(0) Then ob.N1 = ConstantTable2.ConstantKeyValue(0)
                    ob.N2 = y(ConstantTable2.ConstantHashValue(2), j)
                Case 1
                    ob.N1 = y(ConstantTable2.ConstantHashValue(1), j)
                    If ob.N1 < ConstantTable2.ConstantKeyValue(0) Then ob.N1 = ConstantTable2.ConstantKeyValue(0)
                    ob.N2 = ob.N1 * y(ConstantTable2.ConstantHashValue(2), j)
                Case 2
                    ' For UseR 2 the first row is a total and the second a share of it. N1 is that
                    ' share, clamped, and N2 is the remainder taken as an absolute value.
                    ob.N1 = y(ConstantTable2.ConstantHashValue(1), j) * y(ConstantTable2.ConstantHashValue(2), j) / ConstantTable2.ConstantKeyValue(10)
                    If ob.N1 < ConstantTable2.ConstantKeyValue(0) Then ob.N1 = ConstantTable2.ConstantKeyValue(0)
                    ob.N2 = Math.Abs(y(ConstantTable2.ConstantHashValue(1), j) - ob.N1)
            End Select

            ob.Theta = y(ConstantTable2.ConstantHashValue(12), j)
            ob.Alpha = y(ConstantTable2.ConstantHashValue(7), j)
            ob.Beta = y(ConstantTable2.ConstantHashValue(15), j)
            ' Power is derived from the loaded Beta, so this row does not supply Power directly.
            ob.Power = ConstantTable2.ConstantKeyValue(0) - ob.Beta
        End With
    End Sub

End Module
