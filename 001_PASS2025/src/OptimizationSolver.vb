''' <summary>
''' Computes multivariate test statistics, degrees of freedom, critical values and power for element
''' a of r, and stores them in r.Elements(a).D. Solve builds contrast-weighted means, a hypothesis
''' matrix from those means and a contrast weighting matrix, and an error matrix from
''' r.CovarianceMatrix. It then passes the error matrix and the combined matrix to
''' MatrixOps.EliminatePivot. Three statistic slots are filled: one from the ratio of the two
''' scalars those calls return, and two from inner products. A ContrastDf shortcut copies one
''' quadratic-form result into every slot; otherwise each slot gets its own approximate F, critical
''' value and power.
''' </summary>
Module OptimizationSolver
    Public Sub Solve(ByRef a As Integer, ByRef b As Integer, ByRef r As PowerModels.ChartData)

        ' I, j, k and ip are reused as loop counters in every block, and ip and i1 later also act
        ' as flags that decide whether the general per-slot F path runs.
        Dim I, j, k, im, jm, i1, ip, iStart As Integer
        Dim f2, c, p, xn, t, eig As Double

        Dim ms(,) As Double
        Dim MB() As Double
        Dim mnq(,) As Double
        Dim bc(,) As Double
        Dim bb(,) As Double
        Dim mbb(,) As Double
        Dim r0(,) As Double
        Dim Temp(,) As Double
        Dim bbbl(,) As Double

        With r.Elements(a)
            .D.Status = ConstantTable2.ConstantHashValue(1)

            ' Called before ContrastRows, ResponseCols and the group fields are read below, so
            ' those reads see whatever this call leaves in r.
            Call ChartCalculations.AccumulateSeriesStats(a, r)

            ' im is the number of contrast rows and jm the number of response columns, and every
            ' matrix below is sized from them; for example, im = 3 and jm = 2 give a 3 by 2 ms, a
            ' 3 by 3 mnq and a 2 by 2 bc.
            im = .ContrastRows
            jm = .ResponseCols
            ReDim ms(im + ConstantTable2.ConstantHashValue(1) - 1, jm + ConstantTable2.ConstantHashValue(1) - 1)
            ' MB is allocated only when im equals ConstantHashValue(1); it is filled under the
            ' same test in the loop below and is later read by the ContrastDf branch.
            If im = ConstantTable2.ConstantHashValue(1) Then ReDim MB(jm + ConstantTable2.ConstantHashValue(1) - 1)

            .D.N = r.N
            ' ErrorDf is total N minus the number of groups; for example, N = 30 in 3 groups gives
            ' 27.
            .D.ErrorDf = r.N - r.GroupCount
            ' The element gets its own copy of the group sizes, which the ContrastDf branch later
            ' reads for its sample-size weighting.
            ReDim r.Elements(a).D.GroupSizes(r.GroupCount + ConstantTable2.ConstantHashValue(1) - 1)
            For I = ConstantTable2.ConstantHashValue(1) To r.GroupCount Step ConstantTable2.ConstantHashValue(1)
                .D.GroupSizes(I) = r.GroupSizes(I)
            Next I
            ' xn scales only the MB vector, not ms itself.
            xn = GlobalState.UnitScale
            .D.Options = r.Options

            For I = ConstantTable2.ConstantHashValue(1) To im Step ConstantTable2.ConstantHashValue(1)
                For j = ConstantTable2.ConstantHashValue(1) To jm Step ConstantTable2.ConstantHashValue(1)

                    For k = ConstantTable2.ConstantHashValue(1) To r.GroupCount Step ConstantTable2.ConstantHashValue(1)
                        For ip = ConstantTable2.ConstantHashValue(1) To r.MeanCols Step ConstantTable2.ConstantHashValue(1)
                            ' ms(I, j) sums, over groups k and mean columns ip, the contrast
                            ' weight times the K(b)-scaled group mean times the transform entry,
                            ' which is contrast matrix times scaled means times transform; ms was
                            ' just ReDim'd, so each sum starts from zero.
                            ms(I, j) = ms(I, j) + .ContrastMatrix(I, k) * r.K(b) * r.MeanMatrix(k, ip) * .TransformMatrix(ip, j)
                        Next ip
                    Next k

                    If im = ConstantTable2.ConstantHashValue(1) Then MB(j) = ms(I, j) * xn

                Next j
            Next I

            ReDim mnq(im + ConstantTable2.ConstantHashValue(1) - 1, im + ConstantTable2.ConstantHashValue(1) - 1)
            For I = ConstantTable2.ConstantHashValue(1) To im Step ConstantTable2.ConstantHashValue(1)
                For j = ConstantTable2.ConstantHashValue(1) To im Step ConstantTable2.ConstantHashValue(1)
                    For k = ConstantTable2.ConstantHashValue(1) To r.GroupCount Step ConstantTable2.ConstantHashValue(1)
                        ip = k
                        ' mnq(I, j) is the sum over groups of C(I,k) times C(j,k) divided by that
                        ' group's size, so smaller groups weigh more; ip = k restricts the product
                        ' to the diagonal group weighting.
                        mnq(I, j) = mnq(I, j) + .ContrastMatrix(I, k) * .ContrastMatrix(j, ip) / r.GroupSizes(k)
                    Next k
                Next j
            Next I

            ' EliminatePivot works on mnq with size im and the GlobalState tolerance, and the mnq
            ' it leaves becomes the middle factor of bc.
            Call MatrixOps.EliminatePivot(mnq, im, eig, GlobalState.Tolerance)

            ReDim bc(jm + ConstantTable2.ConstantHashValue(1) - 1, jm + ConstantTable2.ConstantHashValue(1) - 1)
            For I = ConstantTable2.ConstantHashValue(1) To jm Step ConstantTable2.ConstantHashValue(1)
                For j = ConstantTable2.ConstantHashValue(1) To jm Step ConstantTable2.ConstantHashValue(1)
                    For k = ConstantTable2.ConstantHashValue(1) To im Step ConstantTable2.ConstantHashValue(1)
                        For ip = ConstantTable2.ConstantHashValue(1) To im Step ConstantTable2.ConstantHashValue(1)

                            ' bc(I, j) sums ms(k, I) times mnq(k, ip) times ms(ip, j), the jm by
                            ' jm product ms-transpose, mnq, ms; its diagonal feeds HypothesisTrace
                            ' and the whole matrix feeds every statistic below.
                            bc(I, j) = bc(I, j) + ms(k, I) * mnq(k, ip) * ms(ip, j)

                        Next ip
                    Next k
                Next j
            Next I

            ReDim bb(jm + ConstantTable2.ConstantHashValue(1) - 1, jm + ConstantTable2.ConstantHashValue(1) - 1)
            For I = ConstantTable2.ConstantHashValue(1) To jm Step ConstantTable2.ConstantHashValue(1)
                For j = ConstantTable2.ConstantHashValue(1) To jm Step ConstantTable2.ConstantHashValue(1)
                    ' bb is a plain copy of the leading jm by jm block of r.CovarianceMatrix.
                    bb(I, j) = r.CovarianceMatrix(I, j)
                Next j
            Next I
        End With

        With r.Elements(a).D
            ' The per-slot arrays written below (TestStatistic, Df1, Df2, Power and the rest) are
            ' read and written only after this call on D.
            Call ChartCalculations.AllocateShapeArrays(r.Elements(a).D)

            ' Both traces start from ConstantKeyValue(5) and add the diagonals of bc and bb;
            ' ErrorTrace is then multiplied by ErrorDf, matching the scaling applied to bbbl
            ' below.
            .HypothesisTrace = ConstantTable2.ConstantKeyValue(5)
            .ErrorTrace = ConstantTable2.ConstantKeyValue(5)
            For I = ConstantTable2.ConstantHashValue(1) To jm Step ConstantTable2.ConstantHashValue(1)
                .HypothesisTrace = .HypothesisTrace + bc(I, I)
                .ErrorTrace = .ErrorTrace + bb(I, I)
            Next I
            .ErrorTrace = .ErrorTrace * .ErrorDf

            ' A is the number of contrast rows, B the number of responses, and S their minimum;
            ' for example, A = 3 and B = 2 give S = 2, ASquared = 9 and BSquared = 4.
            .A = im
            .B = jm
            If .A < .B Then
                .S = .A
            Else
                .S = .B
            End If
            .ASquared = .A * .A
            .BSquared = .B * .B

            ReDim Temp(jm + ConstantTable2.ConstantHashValue(1) - 1, jm + ConstantTable2.ConstantHashValue(1) - 1)
            ReDim r0(jm + ConstantTable2.ConstantHashValue(1) - 1, jm + ConstantTable2.ConstantHashValue(1) - 1)
            ReDim bbbl(jm + ConstantTable2.ConstantHashValue(1) - 1, jm + ConstantTable2.ConstantHashValue(1) - 1)

            For I = ConstantTable2.ConstantHashValue(1) To jm Step ConstantTable2.ConstantHashValue(1)
                For j = ConstantTable2.ConstantHashValue(1) To jm Step ConstantTable2.ConstantHashValue(1)

                    ' bbbl is the covariance scaled by ErrorDf; r0 starts as a copy of it and Temp
                    ' as bc plus it, built in one pass because r0 and Temp each go to
                    ' EliminatePivot while bbbl goes to MultiplyMatrices.
                    bbbl(I, j) = bb(I, j) * .ErrorDf
                    r0(I, j) = bbbl(I, j)
                    Temp(I, j) = bc(I, j) + bbbl(I, j)

                Next j
            Next I

            ' c and t are the scalars EliminatePivot returns for the error matrix and for
            ' hypothesis plus error; r0 and Temp, as these calls leave them, feed the two inner
            ' products below.
            Call MatrixOps.EliminatePivot(r0, jm, c, GlobalState.Tolerance)
            Call MatrixOps.EliminatePivot(Temp, jm, t, GlobalState.Tolerance)
            Call MatrixOps.MultiplyMatrices(ConstantTable2.ConstantHashValue(0), jm, jm, jm, bbbl, Temp, mbb)

            ' When t equals ConstantKeyValue(5) the ratio is not formed, and the slot gets
            ' ConstantKeyValue(0) instead.
            If t <> ConstantTable2.ConstantKeyValue(5) Then
                .TestStatistic(ConstantTable2.ConstantHashValue(2)) = c / t
            Else
                .TestStatistic(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantKeyValue(0)
            End If
            ' InitialStatistic keeps each statistic before the general path overwrites
            ' TestStatistic with its transformed value.
            .InitialStatistic(ConstantTable2.ConstantHashValue(2)) = .TestStatistic(ConstantTable2.ConstantHashValue(2))

            ' The ConstantHashValue(12) slot pairs bc with Temp, and the ConstantHashValue(7) slot
            ' pairs bc with r0, each through ComputeInnerProduct over jm by jm.
            .TestStatistic(ConstantTable2.ConstantHashValue(12)) = MatrixOps.ComputeInnerProduct(jm, bc, Temp)
            .TestStatistic(ConstantTable2.ConstantHashValue(7)) = MatrixOps.ComputeInnerProduct(jm, bc, r0)
            .InitialStatistic(ConstantTable2.ConstantHashValue(12)) = .TestStatistic(ConstantTable2.ConstantHashValue(12))
            .InitialStatistic(ConstantTable2.ConstantHashValue(7)) = .TestStatistic(ConstantTable2.ConstantHashValue(7))

            ' All three slots start with Df1 = im * jm; for example, 3 contrasts and 2 responses
            ' give 6.
            .Df1(ConstantTable2.ConstantHashValue(2)) = im * jm
            .Df1(ConstantTable2.ConstantHashValue(12)) = .Df1(ConstantTable2.ConstantHashValue(2))
            .Df1(ConstantTable2.ConstantHashValue(7)) = .Df1(ConstantTable2.ConstantHashValue(2))

            ' i1 and ip start at ConstantHashValue(0), and only the ContrastDf branch changes
            ' them.
            i1 = ConstantTable2.ConstantHashValue(0) : ip = ConstantTable2.ConstantHashValue(0)

            ' When ContrastDf equals ConstantKeyValue(0), one result is built from a quadratic
            ' form and copied into every slot in place of the trace-based path.
            If .ContrastDf = ConstantTable2.ConstantKeyValue(0) Then
                .Df1(ConstantTable2.ConstantHashValue(2)) = .B * .ContrastDf
                .Df2(ConstantTable2.ConstantHashValue(2)) = .ContrastDf + .SampleDf - .B
                Call MatrixOps.ComputeSymmetricQuadratic(jm, MB, bb, .Noncentrality(ConstantTable2.ConstantHashValue(2)))
                ' Noncentrality is the quadratic form of MB with bb, scaled by n1 n2 / (n1 + n2)
                ' from the group sizes at ConstantHashValue(1) and ConstantHashValue(2); for
                ' example, 10 and 15 give 150 / 25 = 6.
                .Noncentrality(ConstantTable2.ConstantHashValue(2)) = .Noncentrality(ConstantTable2.ConstantHashValue(2)) * .GroupSizes(ConstantTable2.ConstantHashValue(1)) * .GroupSizes(ConstantTable2.ConstantHashValue(2)) / (.GroupSizes(ConstantTable2.ConstantHashValue(1)) + .GroupSizes(ConstantTable2.ConstantHashValue(2)))
                ' The critical value is the NoncentralFQuantile at ConstantKeyValue(0) - Alpha
                ' with noncentrality ConstantKeyValue(5); it is computed before the Df2 check, so
                ' it is set even when Beta is not evaluated.
                .CriticalValue(ConstantTable2.ConstantHashValue(2)) = CDbl(ApproximationMath.NoncentralFQuantile(ConstantTable2.ConstantKeyValue(0) - .Alpha, .Df1(ConstantTable2.ConstantHashValue(2)), .Df2(ConstantTable2.ConstantHashValue(2)), ConstantTable2.ConstantKeyValue(5)))

                ' If Df2 does not exceed ConstantKeyValue(5) the CDF is skipped and Beta and Power
                ' get fixed values; otherwise Power is ConstantKeyValue(0) minus Beta.
                If .Df2(ConstantTable2.ConstantHashValue(2)) <= ConstantTable2.ConstantKeyValue(5) Then
                    .Beta(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantKeyValue(0)
                    .Power(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantKeyValue(5)
                Else
                    .Beta(ConstantTable2.ConstantHashValue(2)) = ApproximationMath.NoncentralFCdf(.CriticalValue(ConstantTable2.ConstantHashValue(2)), .Df1(ConstantTable2.ConstantHashValue(2)), .Df2(ConstantTable2.ConstantHashValue(2)), .Noncentrality(ConstantTable2.ConstantHashValue(2)))
                    .Power(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantKeyValue(0) - .Beta(ConstantTable2.ConstantHashValue(2))
                End If

                I = ConstantTable2.ConstantHashValue(12)
                Do
                    .Df1(I) = .Df1(ConstantTable2.ConstantHashValue(2))
                    .Df2(I) = .Df2(ConstantTable2.ConstantHashValue(2))
                    .Noncentrality(I) = .Noncentrality(ConstantTable2.ConstantHashValue(2))
                    .EffectSize(I) = .EffectSize(ConstantTable2.ConstantHashValue(2))
                    .CriticalValue(I) = .CriticalValue(ConstantTable2.ConstantHashValue(2))
                    If .Df2(I) <= ConstantTable2.ConstantKeyValue(5) Then
                        .Beta(I) = ConstantTable2.ConstantKeyValue(0)
                        .Power(I) = ConstantTable2.ConstantKeyValue(5)
                    Else
                        .Beta(I) = .Beta(ConstantTable2.ConstantHashValue(2))
                        .Power(I) = .Power(ConstantTable2.ConstantHashValue(2))
                    End If
                    I = I + ConstantTable2.ConstantHashValue(1)
                Loop While I <= ConstantTable2.ConstantHashValue(7)

                ' Changing ip here keeps the general path below from running, so the copied values
                ' stand.
                i1 = ConstantTable2.ConstantHashValue(1) : ip = ConstantTable2.ConstantHashValue(1)
            End If

            ' The general path runs only when the ContrastDf shortcut did not; i1 then decides
            ' whether the ratio slot is transformed and recomputed, or whether iStart begins at
            ' the ConstantHashValue(12) slot.
            If ip = 0 Then
                If i1 = 0 Then
                    ' p is the exponent used to transform the ratio statistic: it is
                    ' ConstantKeyValue(0) when Df1 is at most ConstantKeyValue(51), and
                    ' ConstantKeyValue(5) when f2 is within tolerance, which avoids dividing by a
                    ' near-zero f2.
                    If .Df1(ConstantTable2.ConstantHashValue(2)) <= ConstantTable2.ConstantKeyValue(51) Then
                        p = ConstantTable2.ConstantKeyValue(0)
                    Else
                        f2 = .ASquared + .BSquared - ConstantTable2.ConstantKeyValue(154)
                        If f2 > GlobalState.Tolerance Then
                            ' Math.Abs keeps the square root real when the numerator and f2 differ
                            ' in sign.
                            p = Math.Sqrt(Math.Abs((.ASquared * .BSquared - ConstantTable2.ConstantKeyValue(50)) / f2))
                        Else
                            p = ConstantTable2.ConstantKeyValue(5)
                        End If
                    End If
                    ' Df2 for the ratio slot combines p, ErrorDf, A, B and Df1, and the statistic
                    ' is then replaced by ConstantKeyValue(0) minus the statistic raised to
                    ' ConstantKeyValue(0) / p.
                    .Df2(ConstantTable2.ConstantHashValue(2)) = p * (.ErrorDf - (.B - .A + ConstantTable2.ConstantKeyValue(0)) / ConstantTable2.ConstantKeyValue(8)) - (.Df1(ConstantTable2.ConstantHashValue(2)) - ConstantTable2.ConstantKeyValue(8)) / ConstantTable2.ConstantKeyValue(8)
                    .TestStatistic(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantKeyValue(0) - .TestStatistic(ConstantTable2.ConstantHashValue(2)) ^ (ConstantTable2.ConstantKeyValue(0) / p)
                    iStart = ConstantTable2.ConstantHashValue(2)
                Else
                    iStart = ConstantTable2.ConstantHashValue(12)
                End If

                ' The two inner-product slots use S; for example, S = 2, ErrorDf = 27 and B = 2
                ' give Df2 = 2 * (27 - 2 + 2) = 54 for the ConstantHashValue(12) slot.
                .Df2(ConstantTable2.ConstantHashValue(12)) = .S * (.ErrorDf - .B + .S)
                .TestStatistic(ConstantTable2.ConstantHashValue(12)) = .TestStatistic(ConstantTable2.ConstantHashValue(12)) / .S
                .Df2(ConstantTable2.ConstantHashValue(7)) = .S * (.ErrorDf - .B - ConstantTable2.ConstantKeyValue(0)) + ConstantTable2.ConstantKeyValue(8)
                .TestStatistic(ConstantTable2.ConstantHashValue(7)) = .TestStatistic(ConstantTable2.ConstantHashValue(7)) / .S
                ' Each inner-product statistic is divided by S, and the ConstantHashValue(7) one
                ' is further mapped to x / (ConstantKeyValue(0) + x) before the shared effect-size
                ' formula reads it.
                .TestStatistic(ConstantTable2.ConstantHashValue(7)) = .TestStatistic(ConstantTable2.ConstantHashValue(7)) / (ConstantTable2.ConstantKeyValue(0) + .TestStatistic(ConstantTable2.ConstantHashValue(7)))

                For I = iStart To ConstantTable2.ConstantHashValue(7) Step ConstantTable2.ConstantHashValue(1)
                    If .Df2(I) > ConstantTable2.ConstantKeyValue(5) Then
                        ' Each slot from iStart on gets an effect size of (statistic / Df1)
                        ' divided by ((ConstantKeyValue(0) - statistic) / Df2), then noncentrality
                        ' Df1 times that, a critical value and Beta from the F routines, and Power
                        ' as ConstantKeyValue(0) minus Beta.
                        .EffectSize(I) = .TestStatistic(I) / .Df1(I) / ((ConstantTable2.ConstantKeyValue(0) - .TestStatistic(I)) / .Df2(I))
                        .CriticalValue(I) = CDbl(ApproximationMath.NoncentralFQuantile(ConstantTable2.ConstantKeyValue(0) - .Alpha, .Df1(I), .Df2(I), ConstantTable2.ConstantKeyValue(5)))
                        .Noncentrality(I) = .Df1(I) * .EffectSize(I)
                        .Beta(I) = ApproximationMath.NoncentralFCdf(.CriticalValue(I), .Df1(I), .Df2(I), .Noncentrality(I))
                        .Power(I) = ConstantTable2.ConstantKeyValue(0) - .Beta(I)
                    Else
                        ' Slots whose Df2 does not exceed ConstantKeyValue(5) get
                        ' ConstantKeyValue(9) in every output instead of going through the F
                        ' routines.
                        .EffectSize(I) = ConstantTable2.ConstantKeyValue(9)
                        .CriticalValue(I) = ConstantTable2.ConstantKeyValue(9)
                        .Noncentrality(I) = ConstantTable2.ConstantKeyValue(9)
                        .Beta(I) = ConstantTable2.ConstantKeyValue(9)
                        .Power(I) = ConstantTable2.ConstantKeyValue(9)
                    End If
                Next I
            End If

        End With

    End Sub


End Module
