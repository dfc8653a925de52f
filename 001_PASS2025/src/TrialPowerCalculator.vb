''' <summary>
''' Shared pieces of the two-proportion power calculations: standard errors of the difference,
''' ratio and odds-ratio statistics, the constrained maximum-likelihood proportions under a
''' non-zero null (Farrington-Manning / Miettinen-Nurminen) and the cluster-size set-up used by
''' the cluster-randomised variants. The pieces that work on the PowerTypes records are in
''' TrialPowerCalculator.TestStatsExactPower.vb.
''' </summary>
Partial Module TrialPowerCalculator

    ''' <summary>
    ''' Standard error of p1 - R * p2 for independent groups of n1 and n2:
    ''' sqrt(p1 (1 - p1) / n1 + R^2 p2 (1 - p2) / n2). Callers pass R = -1 (ConstantKeyValue(49))
    ''' for the difference and the null ratio for the ratio test; R enters squared, so its sign
    ''' does not matter. With pooled p = 0.24, n1 = 40 and n2 = 60 the result is
    ''' sqrt(0.1824 / 40 + 0.1824 / 60), about 0.0872.
    ''' </summary>
    Public Function ComputeStandardError(ByVal p1 As Double, ByVal p2 As Double, ByVal n1 As Double, ByVal n2 As Double, ByVal ratio As Double) As Double
        Dim variance As Double
        variance = p1 * (1.0 - p1) / n1 + ratio * ratio * p2 * (1.0 - p2) / n2
        ' Abs guards the square root against a proportion slightly outside 0..1 from rounding.
        Return Math.Sqrt(Math.Abs(variance))
    End Function

    ''' <summary>
    ''' Standard error of the odds-ratio score statistic (p1 - p1~) / (p1~ q1~) - (p2 - p2~) /
    ''' (p2~ q2~): sqrt(1 / (n1 p1 (1 - p1)) + 1 / (n2 p2 (1 - p2))).
    ''' </summary>
    Public Function ComputeRelativeStdError(ByVal p1 As Double, ByVal p2 As Double, ByVal n1 As Double, ByVal n2 As Double) As Double
        Dim variance As Double
        variance = 1.0 / (n1 * p1 * (1.0 - p1)) + 1.0 / (n2 * p2 * (1.0 - p2))
        Return Math.Sqrt(Math.Abs(variance))
    End Function

    ''' <summary>
    ''' Maximum-likelihood proportions (root1 for group 1, root2 for group 2) restricted to the
    ''' null boundary, given the proportions p1 and p2 seen in groups of n1 and n2.
    ''' mode 0: p1 - p2 = nullValue (difference, closed-form cubic root of Farrington and
    ''' Manning); mode 1: p1 / p2 = nullValue (ratio, quadratic root); any other mode:
    ''' odds ratio p1 q2 / (p2 q1) = nullValue (quadratic root of Miettinen and Nurminen).
    ''' When p1 and p2 already satisfy the null, they are returned unchanged.
    ''' </summary>
    Public Sub SolveBoundaryRoots(ByVal mode As Integer, ByVal n1 As Double, ByVal n2 As Double, ByVal p1 As Double, ByVal p2 As Double, ByVal nullValue As Double, ByRef root1 As Double, ByRef root2 As Double)
        Dim total, x1, x2, successes As Double
        Dim a, b, c, d, theta, v, u, w, disc, cosArg As Double

        total = n1 + n2
        x1 = n1 * p1
        x2 = n2 * p2
        successes = x1 + x2

        Select Case mode
            Case Is <= 0
                ' Difference. theta = n2 / n1; the cubic a x^3 + b x^2 + c x + d = 0 in p1~ has
                ' its admissible root in the trigonometric form below.
                theta = n2 / n1
                a = 1.0 + theta
                b = -(1.0 + theta + p1 + theta * p2 + nullValue * (theta + 2.0))
                c = nullValue * nullValue + nullValue * (2.0 * p1 + theta + 1.0) + p1 + theta * p2
                d = -p1 * nullValue * (1.0 + nullValue)
                v = b * b * b / (27.0 * a * a * a) - b * c / (6.0 * a * a) + d / (2.0 * a)
                u = b * b / (9.0 * a * a) - c / (3.0 * a)
                u = Math.Sqrt(Math.Abs(u))
                If v < 0 Then u = -u
                If u = 0 Then
                    cosArg = 0
                Else
                    cosArg = v / (u * u * u)
                End If
                ' Rounding can push the argument just past +-1.
                If cosArg > 1.0 Then cosArg = 1.0
                If cosArg < -1.0 Then cosArg = -1.0
                w = (Math.PI + Math.Acos(cosArg)) / 3.0
                root1 = 2.0 * u * Math.Cos(w) - b / (3.0 * a)
                root2 = root1 - nullValue

            Case 1
                ' Ratio: total R x^2 - (n1 R + x1 + n2 + x2 R) x + (x1 + x2) = 0 in p2~, smaller
                ' root, then p1~ = R p2~.
                a = total * nullValue
                b = -(n1 * nullValue + x1 + n2 + x2 * nullValue)
                c = successes
                If a = 0 Then
                    root2 = If(b = 0, 0.0, -c / b)
                Else
                    disc = b * b - 4.0 * a * c
                    root2 = (-b - Math.Sqrt(Math.Abs(disc))) / (2.0 * a)
                End If
                root1 = root2 * nullValue

            Case Else
                ' Odds ratio: n2 (OR - 1) x^2 + (n1 OR + n2 - m (OR - 1)) x - m = 0 in p2~, with m
                ' the total number of successes; p1~ follows from the odds ratio.
                a = n2 * (nullValue - 1.0)
                b = n1 * nullValue + n2 - successes * (nullValue - 1.0)
                c = -successes
                If Math.Abs(a) < 0.000000000001 Then
                    root2 = successes / total
                Else
                    disc = b * b - 4.0 * a * c
                    root2 = (-b + Math.Sqrt(Math.Abs(disc))) / (2.0 * a)
                End If
                root1 = root2 * nullValue / (1.0 + root2 * (nullValue - 1.0))
        End Select
    End Sub

    ''' <summary>
    ''' Derives the number of clusters, the cluster size, the total sample and the effective sample
    ''' (total over the design effect 1 + (m - 1) ICC) for one group of a cluster-randomised design.
    ''' The count is rounded up and both inputs are floored at 1. A factor below 0 multiplies its
    ''' input (callers pass -1, i.e. ConstantKeyValue(49), to keep the input); a factor of 0 or more
    ''' replaces it. This is the same rule as Pass2Calculator.ComputeClusterSizes without the
    ''' cluster-size variation term.
    ''' </summary>
    Public Sub ComputeBoundedRatio(ByVal clusterInput As Double, ByVal clusterFactor As Double, ByVal sizeInput As Double, ByVal sizeFactor As Double, ByVal icc As Double, ByRef clusters As Double, ByRef clusterSize As Double, ByRef totalSize As Double, ByRef effectiveSize As Double)
        Dim designEffect As Double

        ' Int rounds toward minus infinity, so -Int(-x) rounds a positive count up: 4.2 gives 5.
        clusters = Math.Abs(Int(-clusterInput))
        clusterSize = sizeInput
        If clusters < 1.0 Then clusters = 1.0
        If clusterSize < 1.0 Then clusterSize = 1.0

        If clusterFactor < 0 Then
            clusters = Math.Abs(clusterFactor * clusters)
        Else
            clusters = Math.Abs(clusterFactor)
        End If
        If sizeFactor < 0 Then
            clusterSize = Math.Abs(sizeFactor * clusterSize)
        Else
            clusterSize = Math.Abs(sizeFactor)
        End If

        designEffect = 1.0 + (clusterSize - 1.0) * icc
        totalSize = clusters * clusterSize
        ' A zero design effect gives infinity or NaN rather than an exception, as in the sibling.
        effectiveSize = totalSize / designEffect
    End Sub

End Module
