' Computes a trial power for the Bland-Altman setting held in a PowerTypes.BlandAltmanType record.
' Every input and result passes through that record ByRef, and the module keeps no state of its
' own. LoadParameters fills the record from one column of an inputs matrix and resets the outputs.
' CalculatePower derives Delta or CP1 as DeltaOrP1 selects, either with ProbabilityWithin directly
' or by inverting it with SolveLimit. It then builds one weighted node grid over a
' ChiSquareInverseCdf range, searches that grid for the gam whose weighted sum meets Alpha, and
' sums over the same grid to get PowerTrial.
Imports System.Math

Module BlandAltmanSolver
    Private Enum BlandAltmanParameter
        Test
        Power
        Alpha
        N
        Mu
        Delta
        CP0
        CP1
        SD
        PowerTrial
    End Enum

    ''' <summary>
    ''' Returns StandardNormalCdf at the standardized upper end minus StandardNormalCdf at the
    ''' standardized lower end of the symmetric interval -|limit| to |limit|, so the sign of limit
    ''' is ignored. For example, limit 2, mean 0.5 and sd 1 give z values of 1.5 and -2.5. sd must
    ''' be nonzero for the z values to be finite.
    ''' </summary>
    Private Function ProbabilityWithin(ByVal limit As Double, _
                                       ByVal mean As Double, _
                                       ByVal sd As Double) As Double
        Dim z As Double = (Abs(limit) - mean) / sd
        Dim upperProb As Double = ApproximationMath.StandardNormalCdf(z)
        z = (-Abs(limit) - mean) / sd
        Return upperProb - ApproximationMath.StandardNormalCdf(z)
    End Function

    ''' <summary>
    ''' Finds the limit at which ProbabilityWithin reaches target. It relies on ProbabilityWithin
    ''' not falling as the limit widens, and it returns the last mid tried, so a search ended by the
    ''' iteration cap returns whatever the final step produced.
    ''' </summary>
    Private Function SolveLimit(ByVal target As Double, _
                                ByVal mean As Double, _
                                ByVal sd As Double) As Double
        Dim mid As Double
        Dim lower As Double = ConstantTable2.ConstantKeyValue(29)
        Dim upper As Double = ConstantTable2.ConstantKeyValue(0)
        Dim count As Integer = ConstantTable2.ConstantHashValue(1)
        ' Widens upper by repeated multiplication until it brackets target. The test runs before
        ' the multiply, so an upper that already meets target is kept. The loop gives up once
        ' count passes ConstantHashValue(32), even if no bracket was found.
        Do
            If Not (ProbabilityWithin(upper, mean, sd) < target) Then
                Exit Do
            End If
            upper *= ConstantTable2.ConstantKeyValue(8)
            count += ConstantTable2.ConstantHashValue(1)
        Loop While count <= ConstantTable2.ConstantHashValue(32)
        Dim iteration As Integer = ConstantTable2.ConstantHashValue(1)
        ' A mid whose probability exceeds target becomes the new upper, and any other mid becomes
        ' the new lower, so target stays between the bounds. The loop stops when the gap drops
        ' below ConstantKeyValue(32) or the iteration cap is reached.
        Do
            mid = (lower + upper) / ConstantTable2.ConstantKeyValue(8)
            If ProbabilityWithin(mid, mean, sd) > target Then
                upper = mid
            Else
                lower = mid
            End If
            If Abs(lower - upper) < ConstantTable2.ConstantKeyValue(32) Then
                Exit Do
            End If
            iteration += ConstantTable2.ConstantHashValue(1)
        Loop While iteration <= ConstantTable2.ConstantHashValue(32)
        Return mid
    End Function

    Private Sub CalculatePower(ByRef parms As PowerTypes.BlandAltmanType)
        Dim alpha As Double = parms.Alpha
        Dim cp0 As Double = parms.CP0
        Dim sampleN As Double = parms.N
        Dim mu As Double = parms.Mu
        Dim sd As Double = parms.SD
        Dim delta As Double
        ' With DeltaOrP1 at 0, CP1 is derived from Delta. With ConstantHashValue(1), Delta is
        ' solved from CP1 through SolveLimit. Any other value uses both fields as loaded.
        Select Case parms.DeltaOrP1
            Case 0
                parms.CP1 = ProbabilityWithin(parms.Delta, parms.Mu, parms.SD)
            Case ConstantTable2.ConstantHashValue(1)
                parms.Delta = SolveLimit(parms.CP1, parms.Mu, parms.SD)
        End Select
        delta = parms.Delta
        Dim cp1 As Double = parms.CP1
        ' prob depends on cp0 alone and only feeds StandardNormalQuantile.
        Dim prob As Double = ConstantTable2.ConstantKeyValue(0) - (ConstantTable2.ConstantKeyValue(0) - cp0) / ConstantTable2.ConstantKeyValue(8)
        parms.LoAP = ConstantTable2.ConstantKeyValue(0) - parms.CP0
        Dim zAlpha As Double = ApproximationMath.StandardNormalQuantile(prob)
        Dim lowerLimit As Double = -delta
        Dim upperLimit As Double = delta
        parms.CP1 = cp1
        Dim variance As Double = sd * sd
        ' degrees must stay positive, because it divides the grid term in tArg and scale and feeds
        ' LogGamma and ChiSquareInverseCdf.
        Dim degrees As Double = sampleN - ConstantTable2.ConstantKeyValue(0)
        Dim stdErr As Double = Sqrt(variance / sampleN)
        Dim nodeCount As Integer = ConstantTable2.ConstantHashValue(541)
        Dim halfCount As Integer = CInt(nodeCount / ConstantTable2.ConstantKeyValue(8) - ConstantTable2.ConstantKeyValue(0))
        Dim gridStart As Double = ConstantTable2.ConstantKeyValue(32)
        ' The grid spans from gridStart to the ChiSquareInverseCdf value at probability
        ' ConstantKeyValue(0) minus gridStart for these degrees, cut into nodeCount equal steps.
        ' Nodes are indexed from ConstantHashValue(1) to upperIndex.
        Dim gridStep As Double = (ApproximationMath.ChiSquareInverseCdf(ConstantTable2.ConstantKeyValue(0) - gridStart, degrees) - gridStart) / nodeCount
        Dim upperIndex As Integer = nodeCount + ConstantTable2.ConstantHashValue(1)
        Dim grid(upperIndex) As Double
        For gridIndex As Integer = ConstantTable2.ConstantHashValue(1) To upperIndex
            grid(gridIndex) = gridStart + gridStep * (gridIndex - ConstantTable2.ConstantHashValue(1))
        Next
        ' The end weights are ConstantKeyValue(0). The interior alternates ConstantKeyValue(50)
        ' and ConstantKeyValue(8) in halfCount pairs, closed by one more ConstantKeyValue(50).
        Dim weights(upperIndex) As Double
        Dim weightIndex As Integer = ConstantTable2.ConstantHashValue(1)
        weights(weightIndex) = ConstantTable2.ConstantKeyValue(0)
        For pairIndex As Integer = ConstantTable2.ConstantHashValue(1) To halfCount
            weightIndex += ConstantTable2.ConstantHashValue(1)
            weights(weightIndex) = ConstantTable2.ConstantKeyValue(50)
            weightIndex += ConstantTable2.ConstantHashValue(1)
            weights(weightIndex) = ConstantTable2.ConstantKeyValue(8)
        Next
        weightIndex += ConstantTable2.ConstantHashValue(1)
        weights(weightIndex) = ConstantTable2.ConstantKeyValue(50)
        weightIndex += ConstantTable2.ConstantHashValue(1)
        weights(weightIndex) = ConstantTable2.ConstantKeyValue(0)
        Dim densityWeights(upperIndex) As Double
        Dim scaledStep As Double = gridStep / ConstantTable2.ConstantKeyValue(51)
        ' The density is built in log space with LogGamma and exponentiated per node, which keeps
        ' large degrees from overflowing intermediate terms. Log(chiValue) needs every grid value
        ' above zero, which depends on gridStart.
        Dim logConst As Double = -degrees / ConstantTable2.ConstantKeyValue(8) * Log(ConstantTable2.ConstantKeyValue(8)) _
            - NumericHelpers.LogGamma(degrees / ConstantTable2.ConstantKeyValue(8))
        For nodeIndex As Integer = ConstantTable2.ConstantHashValue(1) To upperIndex
            Dim chiValue As Double = grid(nodeIndex)
            Dim density As Double = logConst + (degrees / ConstantTable2.ConstantKeyValue(8) - ConstantTable2.ConstantKeyValue(0)) * Log(chiValue) - chiValue / ConstantTable2.ConstantKeyValue(8)
            density = Exp(density)
            ' Each node's weight, step and density are folded into one factor, so both the gam
            ' search and the power sum become weighted sums of CDF terms.
            densityWeights(nodeIndex) = weights(nodeIndex) * scaledStep * density
        Next
        Dim gamLow As Double = ConstantTable2.ConstantKeyValue(5)
        Dim gamHigh As Double = ConstantTable2.ConstantKeyValue(10)
        Dim iteration As Integer = ConstantTable2.ConstantHashValue(0)
        Dim diff As Double = ConstantTable2.ConstantKeyValue(0)
        Dim gam As Double
        ' Moves gam between gamLow and gamHigh until diff lies between ConstantKeyValue(5) and
        ' ConstantKeyValue(29) inclusive, or until iteration passes ConstantHashValue(65).
        While diff > ConstantTable2.ConstantKeyValue(29) Or diff < ConstantTable2.ConstantKeyValue(5)
            gam = (gamLow + gamHigh) / ConstantTable2.ConstantKeyValue(8)
            Dim tArg(upperIndex) As Double
            For tIndex As Integer = ConstantTable2.ConstantHashValue(1) To upperIndex
                tArg(tIndex) = zAlpha * Sqrt(sampleN) - gam * Sqrt(grid(tIndex) / degrees)
            Next
            Dim tLimit(upperIndex) As Double
            Dim cutoff As Double = sampleN * degrees * (zAlpha / gam) ^ ConstantTable2.ConstantKeyValue(8)
            For limitIndex As Integer = ConstantTable2.ConstantHashValue(1) To upperIndex
                ' In Visual Basic, CDbl of a True Boolean is -1, so the Abs on the next line makes
                ' the flag non-negative before it scales tArg. Grid values at or above cutoff feed
                ' 0UI into the comparison.
                Dim indicator As Double = CDbl(If(grid(limitIndex) < cutoff, 1UI, 0UI) > CUInt(ConstantTable2.ConstantHashValue(0)))
                indicator = Abs(indicator)
                tLimit(limitIndex) = tArg(limitIndex) * indicator
            Next
            Dim total As Double = ConstantTable2.ConstantKeyValue(5)
            For node As Double = ConstantTable2.ConstantKeyValue(0) To upperIndex
                Dim term As Double = densityWeights(CInt(node)) * (ConstantTable2.ConstantKeyValue(8) * ApproximationMath.StandardNormalCdf(tLimit(CInt(node))) - ConstantTable2.ConstantKeyValue(0))
                total += term
            Next
            ' A total above alpha raises gamLow to gam, and any other total lowers gamHigh. This
            ' keeps alpha between the two ends as long as total falls as gam grows.
            If total > alpha Then
                gamLow = gam
            Else
                gamHigh = gam
            End If
            iteration += ConstantTable2.ConstantHashValue(1)
            diff = total - alpha
            If iteration > ConstantTable2.ConstantHashValue(65) Then
                Exit While
            End If
        End While
        ' When the iteration cap ends the search, Gam holds the last gam tried, even if total lies
        ' outside the band.
        parms.Gam = gam
        Dim lowerZ(nodeCount) As Double
        Dim upperZ(nodeCount) As Double
        Dim chiLimit(nodeCount) As Double
        Dim lowerArg(nodeCount) As Double
        Dim upperArg(nodeCount) As Double
        Dim power As Double = ConstantTable2.ConstantKeyValue(5)
        For chiIndex As Integer = ConstantTable2.ConstantHashValue(1) To nodeCount
            Dim scale As Double = Sqrt(grid(chiIndex) / degrees)
            ' Standardizes the limits -delta and delta by mu and stdErr, then moves them toward
            ' each other by gam times the node's scale when gam is positive.
            lowerZ(chiIndex) = (lowerLimit - mu) / stdErr + gam * scale
            upperZ(chiIndex) = (upperLimit - mu) / stdErr - gam * scale
            ' chiLimit uses no node-dependent value, so each entry holds the same threshold. That
            ' threshold is set by the squared interval width over gam squared times variance.
            chiLimit(chiIndex) = sampleN * degrees * (upperLimit - lowerLimit) ^ ConstantTable2.ConstantKeyValue(8) _
                / (ConstantTable2.ConstantKeyValue(50) * gam ^ ConstantTable2.ConstantKeyValue(8) * variance)
            ' A node at or above chiLimit gets a zero flag, which zeroes both arguments. The two
            ' CDF terms then cancel, and that node adds nothing to power.
            scale = CDbl(If(grid(chiIndex) < chiLimit(chiIndex), 1UI, 0UI) > CUInt(ConstantTable2.ConstantHashValue(0)))
            scale = Abs(scale)
            lowerArg(chiIndex) = lowerZ(chiIndex) * scale
            upperArg(chiIndex) = upperZ(chiIndex) * scale
            power += densityWeights(chiIndex) * _
                (ApproximationMath.StandardNormalCdf(upperArg(chiIndex)) - ApproximationMath.StandardNormalCdf(lowerArg(chiIndex)))
        Next
        parms.PowerTrial = power
    End Sub

    ''' <summary>
    ''' Resets the error and warning codes, PowerTrial and both result bounds. It then copies one
    ''' column of inputs into parms, taking each field from a fixed row given by a ConstantHashValue
    ''' index.
    ''' </summary>
    Private Sub LoadParameters(ByRef errorCode As Integer, _
                               ByRef warningCode As Integer, _
                               ByRef column As Integer, _
                               ByRef lowerResult As Double, _
                               ByRef upperResult As Double, _
                               ByRef inputs(,) As Double, _
                               ByRef parms As PowerTypes.BlandAltmanType)
        errorCode = ConstantTable2.ConstantHashValue(0)
        warningCode = ConstantTable2.ConstantHashValue(0)
        parms.PowerTrial = ConstantTable2.ConstantKeyValue(9)
        parms.Power = inputs(ConstantTable2.ConstantHashValue(1), column)
        parms.Alpha = inputs(ConstantTable2.ConstantHashValue(2), column)
        parms.CP0 = inputs(ConstantTable2.ConstantHashValue(7), column)
        parms.CP1 = inputs(ConstantTable2.ConstantHashValue(15), column)
        parms.N = inputs(ConstantTable2.ConstantHashValue(12), column)
        parms.Mu = inputs(ConstantTable2.ConstantHashValue(6), column)
        parms.SD = inputs(ConstantTable2.ConstantHashValue(24), column)
        parms.Delta = inputs(ConstantTable2.ConstantHashValue(8), column)
        lowerResult = ConstantTable2.ConstantKeyValue(9)
        upperResult = ConstantTable2.ConstantKeyValue(9)
    End Sub
End Module
