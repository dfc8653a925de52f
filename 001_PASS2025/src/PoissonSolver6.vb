Partial Module PoissonSolver6

    Public Sub FitPowerBisection(ByRef TheProc As PassStructures.Poisson1Structure)

        'This routine finds the value of Mean1 that reaches the requested power.
        'A working copy of TheProc is used for the trial values.

        Dim Work As PassStructures.Poisson1Structure
        Dim PassMean1 As Double
        Dim FailMean1 As Double
        Dim P0 As Double
        Dim P1 As Double

        ' The search keeps PassMean1 where the power reached TheProc.Power and FailMean1 where it
        ' did not, and halves the interval between them.
        Select Case TheProc.AltHypo

            Case 1 '----One tailed Mean0 > Mean1

                PassMean1 = ConstantTable2.ConstantKeyValue(26)
                FailMean1 = TheProc.Mean0 * ConstantTable2.ConstantKeyValue(81)
                Work = WindowHelpers.DeepCopy(TheProc)

                Work.Mean1 = PassMean1
                RefreshPowerValues(Work)

                ' If even the starting PassMean1 misses the requested power, there is no bracket
                ' and the failure values below are returned.
                If Work.Power >= TheProc.Power Then

                    'NOW EXECUTE BISECTION
                    P0 = ConstantTable2.ConstantKeyValue(27)
                    P1 = ConstantTable2.ConstantKeyValue(20)
                    ' This allows at most ConstantHashValue(32) halvings. P1 and P0 hold the power
                    ' at the pass and fail ends, and the loop stops early once they differ by less
                    ' than ConstantKeyValue(29).
                    For I As Integer = 1 To ConstantTable2.ConstantHashValue(32)
                        Work.Mean1 = (PassMean1 + FailMean1) / 2
                        RefreshPowerValues(Work)
                        If Work.Power >= TheProc.Power Then
                            PassMean1 = Work.Mean1
                            P1 = Work.Power
                        Else
                            FailMean1 = Work.Mean1
                            P0 = Work.Power
                        End If

                        If P1 - P0 < ConstantTable2.ConstantKeyValue(29) Then Exit For
                    Next

                    'PICK UP AND RETURN VALUES
                    TheProc.Mean1 = PassMean1
                    ' Trial values go only into Work. This final evaluation runs on TheProc
                    ' itself, so its I, AlphaActual, Power and Beta match the returned pass-end
                    ' Mean1.
                    RefreshPowerValues(TheProc)

                Else

                    ' N set to -1 flags that the power cannot be reached; the other outputs get
                    ' the ConstantKeyValue(9) value.
                    TheProc.N = -1
                    TheProc.AlphaActual = ConstantTable2.ConstantKeyValue(9)
                    TheProc.Beta = ConstantTable2.ConstantKeyValue(9)
                    TheProc.Power = ConstantTable2.ConstantKeyValue(9)
                    TheProc.Mean1 = ConstantTable2.ConstantKeyValue(9)

                End If

            Case ConstantTable2.ConstantHashValue(2) '----One tailed Mean0 < Mean1

                FailMean1 = TheProc.Mean0 * ConstantTable2.ConstantKeyValue(181)
                PassMean1 = TheProc.Mean0 * ConstantTable2.ConstantKeyValue(20)
                Work = WindowHelpers.DeepCopy(TheProc)

                'Make sure that the power can be reached.
                Dim Found As Integer = 0
                ' No upper end is known in advance, so PassMean1 is scaled by ConstantKeyValue(20)
                ' up to ConstantHashValue(541) times until its power reaches the target. Each
                ' trial that falls short becomes the new FailMean1, which keeps the bracket tight.
                For Count As Integer = 1 To ConstantTable2.ConstantHashValue(541)
                    Work.Mean1 = PassMean1
                    RefreshPowerValues(Work)
                    If Work.Power >= TheProc.Power Then
                        PassMean1 = Work.Mean1
                        Found = 1
                        Exit For
                    End If
                    PassMean1 = PassMean1 * ConstantTable2.ConstantKeyValue(20)
                    FailMean1 = Work.Mean1
                Next

                If Found = 1 Then

                    'NOW EXECUTE BISECTION
                    P1 = ConstantTable2.ConstantKeyValue(20)
                    P0 = ConstantTable2.ConstantKeyValue(27)
                    For I As Integer = 1 To ConstantTable2.ConstantHashValue(32)
                        Work.Mean1 = (FailMean1 + PassMean1) / 2
                        RefreshPowerValues(Work)
                        If Work.Power >= TheProc.Power Then
                            PassMean1 = Work.Mean1
                            P1 = Work.Power
                        Else
                            FailMean1 = Work.Mean1
                            P0 = Work.Power
                        End If

                        If P1 - P0 < ConstantTable2.ConstantKeyValue(29) Then Exit For
                    Next

                    'PICK UP AND RETURN VALUES
                    TheProc.Mean1 = PassMean1
                    RefreshPowerValues(TheProc)

                Else

                    TheProc.N = -1
                    TheProc.Mean1 = ConstantTable2.ConstantKeyValue(9)
                    TheProc.Beta = ConstantTable2.ConstantKeyValue(9)
                    TheProc.AlphaActual = ConstantTable2.ConstantKeyValue(9)
                    TheProc.Power = ConstantTable2.ConstantKeyValue(9)

                End If

        End Select

        ' The marker value set on failure is carried into Beta; otherwise Beta is the complement
        ' of the power.
        If TheProc.Power = ConstantTable2.ConstantKeyValue(9) Then
            TheProc.Beta = ConstantTable2.ConstantKeyValue(9)
        Else
            TheProc.Beta = 1 - TheProc.Power
        End If

    End Sub

    Public Sub ComputeSampleSize(ByRef TheProc As PassStructures.Poisson1Structure)

        'This routine finds the sample size N for the given alpha and power.

        Dim N1 As Double
        Dim N0 As Double
        Dim AlphaComplement As Double
        Dim Df As Double

        With TheProc

            Select Case .AltHypo

                Case 1 'One tailed Mean0 > Mean1

                    If .Mean0 > .Mean1 Then

                        ' Each count c gives Df = 2c, using the identity P(X <= c - 1 | λ) =
                        ' P(chi-square with 2c df > 2λ). N0 is the N at which the null lower tail
                        ' equals alpha, and N1 is the N at which the alternative tail reaches
                        ' power 1 - Beta. The loop stops at the first c where N0 <= N1; otherwise
                        ' the last count is kept.
                        For Count As Double = 1 To GlobalState.SearchLimit
                            Df = 2 * Count
                            AlphaComplement = 1 - .AlphaTarget
                            N0 = ApproximationMath.ChiSquareInverseCdf(AlphaComplement, Df) / (2 * .Mean0)
                            N1 = ApproximationMath.ChiSquareInverseCdf(.Beta, Df) / (2 * .Mean1)
                            .I = Count
                            If SampleSizesMatch(N0, N1) Then Exit For
                        Next

                        ' N is N0 rounded up and the critical count is I - 1, so actual alpha and
                        ' power are recomputed exactly from the Poisson lower tail at that integer
                        ' N.
                        .N = CInt(Math.Ceiling(N0))
                        .AlphaActual = PoissonTailProbability(0, .I - 1, .N * .Mean0)
                        .Power = PoissonTailProbability(0, .I - 1, .N * .Mean1)

                    Else

                        .N = -1
                        .AlphaActual = ConstantTable2.ConstantKeyValue(9)
                        .Power = ConstantTable2.ConstantKeyValue(9)
                        .Beta = ConstantTable2.ConstantKeyValue(9)

                    End If

                Case ConstantTable2.ConstantHashValue(2) 'One tailed Mean0 < Mean1

                    If .Mean0 < .Mean1 Then

                        ' This is the upper-tail form, with P(X >= c | λ) = P(chi-square with 2c
                        ' df <= 2λ). N0 makes the null tail equal alpha and N1 makes the
                        ' alternative tail equal Power. Power is read here as an input before it
                        ' is overwritten below, and the loop stops when N1 <= N0.
                        For Count As Double = 1 To GlobalState.SearchLimit
                            Df = 2 * Count
                            .I = Count
                            N0 = ApproximationMath.ChiSquareInverseCdf(.AlphaTarget, Df) / (2 * .Mean0)
                            N1 = ApproximationMath.ChiSquareInverseCdf(.Power, Df) / (2 * .Mean1)
                            If SampleSizesMatch(N1, N0) Then Exit For
                        Next

                        .N = CInt(Math.Ceiling(N1))
                        .AlphaActual = PoissonTailProbability(1, .I, .N * .Mean0)
                        .Power = PoissonTailProbability(1, .I, .N * .Mean1)

                    Else

                        .N = -1
                        .AlphaActual = ConstantTable2.ConstantKeyValue(9)
                        .Power = ConstantTable2.ConstantKeyValue(9)
                        .Beta = ConstantTable2.ConstantKeyValue(9)

                    End If

            End Select

            If .Power = ConstantTable2.ConstantKeyValue(9) Then
                .Beta = ConstantTable2.ConstantKeyValue(9)
            Else
                .Beta = 1 - .Power
            End If

        End With

    End Sub

    Public Sub RefreshPowerValues(ByRef TheProc As PassStructures.Poisson1Structure)

        'This routine finds the critical value, the actual alpha and the power
        '   for the current N.

        Dim LambdaN As Double = TheProc.N * TheProc.Mean0

        ' LambdaN is the Poisson mean of the total count under Mean0, so N must be set before this
        ' is called.
        With TheProc

            Select Case .AltHypo

                Case 1 'One tailed Mean0 > Mean1

                    .I = ComputeCriticalValue(0, .AlphaTarget, LambdaN)

                    Dim Done As Boolean = False
                    Do Until Done
                        .AlphaActual = PoissonTailProbability(0, .I, LambdaN)
                        If .AlphaActual > .AlphaTarget Then
                            .I = .I - 1
                            If .I < 0 Then
                                .AlphaActual = 0
                                Done = True
                            End If
                        Else
                            Done = True
                        End If
                    Loop

                    .Power = PoissonTailProbability(0, .I, .N * .Mean1)

                Case ConstantTable2.ConstantHashValue(2) 'One tailed Mean0 < Mean1

                    ' The upper-tail count is used as returned, with no stepping; AlphaActual is
                    ' P(X >= I) under Mean0, and power is the same tail under Mean1.
                    .I = ComputeCriticalValue(1, .AlphaTarget, LambdaN)
                    .AlphaActual = PoissonTailProbability(1, .I, LambdaN)
                    .Power = PoissonTailProbability(1, .I, .N * .Mean1)

            End Select

            .Beta = 1 - .Power

        End With

    End Sub

    Public Function PoissonTailProbability(ByVal LorU As Integer, ByVal LU As Double, ByVal LambdaN As Double) As Double

        'Function computes the one-tailed area under the Poisson with mean LambdaN.
        'When the function is called, LorU will be 0 for Lower and 1 for Upper.

        Dim LnPdf As Double
        Dim LnLambdaN As Double

        ' A non-positive mean returns 0 for both tails before any log is taken.
        If LambdaN <= 0 Then

            PoissonTailProbability = 0

        Else

            Select Case LorU

                ' The lower tail sums P(X = i) for i from 0 to LU, building each log term from the
                ' previous one as ln p(i) = ln p(i - 1) + ln LambdaN - ln i. Example: LambdaN 2
                ' and LU 1 give e^-2 + 2e^-2, about 0.406. A fractional LU acts as its floor.
                Case 0 'Lower

                    If LU < 0 Then
                        PoissonTailProbability = 0
                    Else
                        LnLambdaN = System.Math.Log(LambdaN)
                        PoissonTailProbability = 0
                        For I As Double = 0 To LU
                            If I > 0 Then 'This "if" prevents errors in logs.
                                LnPdf = LnPdf + LnLambdaN - System.Math.Log(I)
                            Else
                                LnPdf = -LambdaN
                            End If
                            PoissonTailProbability = PoissonTailProbability + System.Math.Exp(LnPdf)
                        Next
                    End If

                ' The upper tail returns P(X >= LU) as 1 minus the sum up to LU - 1. LU 0 skips
                ' the loop and gives 1, and LambdaN 2 with LU 1 gives 1 - e^-2, about 0.865.
                Case 1 'Upper

                    If LU < 0 Then
                        PoissonTailProbability = 1
                    Else
                        LnLambdaN = System.Math.Log(LambdaN)
                        PoissonTailProbability = 0
                        For I As Double = 0 To LU - 1
                            If I > 0 Then 'This "if" prevents errors in logs.
                                LnPdf = LnPdf + LnLambdaN - System.Math.Log(I)
                            Else
                                LnPdf = -LambdaN
                            End If
                            PoissonTailProbability = PoissonTailProbability + System.Math.Exp(LnPdf)
                        Next
                        PoissonTailProbability = 1 - PoissonTailProbability
                    End If

            End Select

            'Make sure areas are between 0 and 1
            If PoissonTailProbability < 0 Then PoissonTailProbability = 0
            If PoissonTailProbability > 1 Then PoissonTailProbability = 1

        End If

    End Function

    Public Function ComputeCriticalValue(ByVal LorU As Integer, ByVal Alpha As Double, ByVal LambdaN As Double) As Double

        'Function finds the critical value of the Poisson with mean LambdaN for the given alpha.
        'When the function is called, LorU will be 0 for Lower and 1 for Upper.

        Dim Target As Double
        Dim LnLambdaN As Double
        Dim LnPdf As Double
        Dim Area As Double

        Select Case LorU

            ' The lower tail returns the largest count whose cumulative area does not exceed
            ' Alpha, by adding terms until the area first passes it. Example: with LambdaN 2 and
            ' Alpha 0.2, P(0) = 0.135 stays below and P(X <= 1) = 0.406 passes, so the result is
            ' 0. If P(0) alone exceeds Alpha, the ConstantKeyValue(49) value is returned; if Alpha
            ' is never passed, the result stays 0.
            Case 0 'Lower

                For I As Double = 0 To GlobalState.SearchLimit
                    If I = 0 Then
                        Target = Alpha
                        ComputeCriticalValue = ConstantTable2.ConstantKeyValue(49)
                        LnLambdaN = System.Math.Log(LambdaN)
                        Area = 0
                        LnPdf = -LambdaN
                        Area = System.Math.Exp(LnPdf)
                        If Area > Target Then Exit For
                        ComputeCriticalValue = 0
                    Else
                        LnPdf += LnLambdaN - System.Math.Log(I)
                        Area = Area + System.Math.Exp(LnPdf)
                        If Area > Target Then
                            ComputeCriticalValue = I - 1
                            Exit For
                        End If
                    End If
                Next

            Case 1 'Upper

                Target = 1 - Alpha
                ' For the upper tail, the result is one above the PoissonCriticalCount value at 1 -
                ' Alpha; RefreshPowerValues uses it without adjusting.
                ComputeCriticalValue = ApproximationMath.PoissonCriticalCount(0, Target, LambdaN) + 1

        End Select

    End Function

    Public Sub LoadStructureRow(ByRef Row As Integer, ByRef TheProc As PassStructures.Poisson1Structure, ByRef Values(,) As Double)

        'This sub assigns the database values to the appropriate parameters

        TheProc.Mean0 = CDbl(Values(1, Row))
        TheProc.AlphaTarget = CDbl(Values(ConstantTable2.ConstantHashValue(7), Row)) 'alpha
        TheProc.Beta = Values(ConstantTable2.ConstantHashValue(15), Row)
        TheProc.Mean1 = CDbl(Values(ConstantTable2.ConstantHashValue(2), Row))
        TheProc.N = CInt((Values(ConstantTable2.ConstantHashValue(12), Row)))
        ' CInt rounds the stored value to the nearest integer (halves go to even), and N is then
        ' floored at 1.
        If TheProc.N < 1 Then TheProc.N = 1

        ' Power is not read from the row but derived from its beta; beta 0.2 gives power 0.8.
        TheProc.Power = 1 - TheProc.Beta

    End Sub

    ''' <summary>
    ''' True once the size from the first bound, a, no longer exceeds the size the second bound, b,
    ''' allows; the searches over the critical count stop at the first count where this holds and
    ''' take a, rounded up, as N.
    ''' </summary>
    Private Function SampleSizesMatch(ByVal a As Double, ByVal b As Double) As Boolean
        Return a <= b
    End Function

End Module
