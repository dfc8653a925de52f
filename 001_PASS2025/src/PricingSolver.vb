' Evaluates a quantity built from two noncentral t quantiles, integrated numerically over a grid
' spanning a noncentral t or noncentral F distribution. It either searches for the threshold at
' which the quantity's integrated weight reaches a target, or sums the weight lying below a given
' threshold. FindCriticalValue and ComputeCoverage share the same setup: a gamma-ratio factor from
' the error degrees of freedom, a normal quantile, grid bounds taken from distribution quantiles
' at a fixed tail limit, and a per-node loop weighted by the array BuildSimpsonWeights fills.
' LoadCaseParameters copies one column of a parameter table into scalars, and ComputeEffectScale
' reuses the gamma-ratio factor to scale an input. All results travel through ByRef parameters or
' return values; the module holds no state of its own.
Imports System.Math

Public Module PricingSolver

  Private Enum SolverState
    Test = 0
    Ready = 1
    Running = 2
    Paused = 3
    Done = 4
    Failed = 5
    Cancelled = 6
    TimedOut = 7
    Closed = 8
  End Enum

  ''' <summary>
  ''' Reads fixed rows of column k of XX into the ByRef outputs; k is only read and must be a valid
  ''' second index of XX, or the reads throw IndexOutOfRangeException. i and j both receive the same
  ''' table index, and R and A both receive the same table constant, so any values the caller passed
  ''' in for them are overwritten.
  ''' </summary>
  Private Sub LoadCaseParameters(ByRef i As Integer,
                ByRef j As Integer,
                ByRef k As Integer,
                ByRef R As Double,
                ByRef A As Double,
                ByRef Beta As Double,
                ByRef E As Double, ByRef L As Double, ByRef nx As Double, ByRef MN As Double, ByRef H As Double,
                ByRef XX(,) As Double)

    i = ConstantTable2.ConstantHashValue(0)
    j = ConstantTable2.ConstantHashValue(0)
    Beta = XX(ConstantTable2.ConstantHashValue(1), k)
    E = XX(ConstantTable2.ConstantHashValue(12), k)
    MN = XX(ConstantTable2.ConstantHashValue(2), k)
    L = XX(ConstantTable2.ConstantHashValue(7), k)
    nx = XX(ConstantTable2.ConstantHashValue(15), k)
    H = XX(ConstantTable2.ConstantHashValue(8), k)
    ' L is floored at a table constant, so later code never receives an L below that value.
    If L < ConstantTable2.ConstantKeyValue(0) Then L = ConstantTable2.ConstantKeyValue(0)
    R = ConstantTable2.ConstantKeyValue(9)
    A = ConstantTable2.ConstantKeyValue(9)
  End Sub

  ''' <summary>
  ''' Resizes P, discarding its old contents, and fills it with a fixed pattern: an end weight at
  ''' the first used index, then nt-dependent pairs of two alternating interior weights, one more
  ''' interior weight, and a closing end weight. The callers then index P from the first node to
  ''' node count plus step, multiplying each entry into a quadrature term.
  ''' </summary>
  Private Sub BuildSimpsonWeights(ByRef nt As Integer,
                ByRef P() As Double)
    Dim I As Integer, n1 As Integer, J As Integer
    ' n1, the number of interior pairs, is derived from nt through two table constants; CInt
    ' rounds halves to the nearest even integer.
    n1 = CInt(nt / ConstantTable2.ConstantKeyValue(8) - ConstantTable2.ConstantKeyValue(0))
    I = nt + ConstantTable2.ConstantHashValue(1)
    ReDim P(I)
    J = ConstantTable2.ConstantHashValue(1)
    P(J) = ConstantTable2.ConstantKeyValue(0)
    For K As Integer = ConstantTable2.ConstantHashValue(1) To n1
      J = J + ConstantTable2.ConstantHashValue(1)
      P(J) = ConstantTable2.ConstantKeyValue(50)
      J = J + ConstantTable2.ConstantHashValue(1)
      P(J) = ConstantTable2.ConstantKeyValue(8)
    Next K

    J = J + ConstantTable2.ConstantHashValue(1)
    P(J) = ConstantTable2.ConstantKeyValue(50)
    ' If the final interior write left a free slot, the resize is skipped; otherwise P grows by
    ' one, keeping its contents, so the closing end weight stays in bounds.
    If J < I Then GoTo xg9
    ReDim Preserve P(I + ConstantTable2.ConstantHashValue(1))

xg9:

    J = J + ConstantTable2.ConstantHashValue(1)
    P(J) = ConstantTable2.ConstantKeyValue(0)
  End Sub

  ''' <summary>
  ''' Inputs are u, which picks the helper variants; n; Y, which chooses the t path when it equals a
  ''' table constant and otherwise the F path with Y numerator degrees; Z; Y1, the probability for
  ''' the normal quantile; Y2, the effect; Y3, the node count; F0, the target mass; and TOL. The
  ''' threshold is written to Y0. If the guard fails, F0 is overwritten and Y0 is left unchanged. If
  ''' bisection runs out of iterations, Y0 is also left unchanged.
  ''' </summary>
  Private Sub FindCriticalValue(ByVal u As Integer, ByRef n As Double, ByVal Y As Double, ByRef Z As Double, ByRef Y1 As Double, ByRef Y2 As Double,
      ByRef Y0 As Double, ByRef F0 As Double, ByRef Y3 As Integer, ByRef TOL As Double)

    Dim CF As Double, EffSq As Double, ZA As Double, Scale As Double, Limit As Double, DFN As Double
    Dim W() As Double
    Dim Lambda As Double, LowB As Double, HighB As Double, DensV As Double, PLo As Double, PHi As Double, VStep As Double, VStepC As Double
    Dim Pts2 As Integer
    Dim DensV2 As Double, PLo2 As Double, PHi2 As Double
    Dim Crit2() As Double, Dens2() As Double
    Dim Tmp2 As Double
    ' DFE, the error degrees of freedom, must exceed a table constant and RZ must be below
    ' another; otherwise the method skips straight to the final assignment.
    Dim DFE As Double = n - Y - ConstantTable2.ConstantKeyValue(0)
    Dim RZ As Double = ConstantTable2.ConstantKeyValue(0) - Z
    Dim Eff As Double = Y2
    If RZ < ConstantTable2.ConstantKeyValue(11) And DFE > ConstantTable2.ConstantKeyValue(0) Then
      Dim Tmp As Double = DFE / ConstantTable2.ConstantKeyValue(8)
      Dim LG As Double = NumericHelpers.LogGamma(Tmp)
      Tmp = (DFE + ConstantTable2.ConstantKeyValue(0)) / ConstantTable2.ConstantKeyValue(8)
      ' CF is built in log space from two LogGamma values and a log term, then exponentiated, so a
      ' large DFE cannot overflow a gamma value before the ratio is formed.
      CF = LG - NumericHelpers.LogGamma(Tmp) + Log(DFE / ConstantTable2.ConstantKeyValue(8)) / ConstantTable2.ConstantKeyValue(8)
      CF = Exp(CF)
      EffSq = Eff * Eff
      ZA = ApproximationMath.StandardNormalQuantile(Y1)
      Scale = ConstantTable2.ConstantKeyValue(8) * Abs(ZA) * CF
      Limit = ConstantTable2.ConstantKeyValue(58)
      DFN = n - ConstantTable2.ConstantKeyValue(0)
      ReDim W(0)
      ' ReDim W(0) only provides an initial array; BuildSimpsonWeights resizes it so that W(P) is
      ' valid up to Pts in both node loops.
      BuildSimpsonWeights(Y3, W)
      If Y = ConstantTable2.ConstantKeyValue(0) Then
        Lambda = Sqrt(n * EffSq)
        ' A noncentrality equal to one table constant is replaced by another, so the quantile and
        ' density helpers never receive that exact value.
        If Lambda = ConstantTable2.ConstantKeyValue(5) Then Lambda = ConstantTable2.ConstantKeyValue(32)
        Select Case u
          Case 0
            ' Grid bounds are the distribution's quantiles at Limit and at its complement; u
            ' chooses the whole-degree or general helper for them.
            LowB = ApproximationMath.NoncentralTQuantileWholeDegrees(Limit, DFN, Lambda)
            Tmp = ConstantTable2.ConstantKeyValue(0) - Limit
            HighB = ApproximationMath.NoncentralTQuantileWholeDegrees(Tmp, DFN, Lambda)
          Case ConstantTable2.ConstantHashValue(1)
            LowB = ApproximationMath.NoncentralTQuantile(Limit, DFN, Lambda)
            Tmp = ConstantTable2.ConstantKeyValue(0) - Limit
            HighB = ApproximationMath.NoncentralTQuantile(Tmp, DFN, Lambda)
        End Select
        ' Y3 intervals give Y3 plus one nodes; StepC divides the weight scale into the step, so
        ' each DensV is already a finished quadrature term.
        Dim StepW As Double = (HighB - LowB) / Y3
        Dim StepC As Double = StepW / ConstantTable2.ConstantKeyValue(51)
        Dim Pts As Integer = Y3 + ConstantTable2.ConstantHashValue(1)
        Dim Crit(Pts) As Double
        Dim Dens(Pts) As Double
        For P As Integer = ConstantTable2.ConstantHashValue(1) To Pts
          Dim XI As Double = LowB + StepW * (P - ConstantTable2.ConstantHashValue(1))
          ' SD depends on the node value XI, so each node gets its own noncentrality, ZA / SD, for
          ' the two quantile calls.
          Dim SD As Double = Sqrt((ConstantTable2.ConstantKeyValue(0) + XI ^ ConstantTable2.ConstantKeyValue(8) / DFN) / n)
          Select Case u
            Case 0
              DensV = W(P) * StepC * ApproximationMath.NoncentralTDensity(XI, DFN, Lambda)
              Tmp = RZ / ConstantTable2.ConstantKeyValue(8)
              Tmp2 = ZA / SD
              PLo = ApproximationMath.NoncentralTQuantile(Tmp, DFE, Tmp2)
              Tmp2 = ConstantTable2.ConstantKeyValue(0) - RZ / ConstantTable2.ConstantKeyValue(8)
              Tmp = ZA / SD
              PHi = ApproximationMath.NoncentralTQuantile(Tmp2, DFE, Tmp)
            Case ConstantTable2.ConstantHashValue(1)
              DensV = W(P) * StepC * ApproximationMath.NoncentralTDensityWholeDegrees(XI, DFN, Lambda)
              Tmp = RZ / ConstantTable2.ConstantKeyValue(8)
              Tmp2 = ZA / SD
              PLo = ApproximationMath.NoncentralTQuantileWholeDegrees(Tmp, DFE, Tmp2)
              Tmp2 = ConstantTable2.ConstantKeyValue(0) - RZ / ConstantTable2.ConstantKeyValue(8)
              Tmp = ZA / SD
              PHi = ApproximationMath.NoncentralTQuantileWholeDegrees(Tmp2, DFE, Tmp)
          End Select
          ' Each node's value and weighted density are stored, so the bisection below can reuse
          ' them without recomputing the costly quantiles.
          Dim CritV As Double = (PHi - PLo) * SD / Scale
          Crit(P) = CritV
          Dens(P) = DensV
        Next P
        Dim Lo As Double = ConstantTable2.ConstantKeyValue(5)
        Dim Hi As Double = ConstantTable2.ConstantKeyValue(59)
        ' Bisects on the threshold Mv inside a bracket set by two table constants. Acc is the
        ' weighted mass of nodes whose value lies below Mv. If Acc is under F0, Lo moves up to Mv,
        ' so the next midpoint lies between Mv and Hi; otherwise Hi moves down. Acc is a step
        ' function of Mv and may never land within TOL of F0, so the narrowing bracket also ends
        ' the search.
        For It As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(149)
          Dim Mv As Double = (Lo + Hi) / ConstantTable2.ConstantKeyValue(8)
          Dim Acc As Double = ConstantTable2.ConstantKeyValue(5)
          For Q As Integer = ConstantTable2.ConstantHashValue(1) To Pts
            If Crit(Q) < Mv Then Acc += Dens(Q)
          Next Q
          If Abs(Acc - F0) < TOL Or Abs(Lo - Hi) < TOL Then
            Y0 = Mv
            Exit Sub
          End If
          If Acc < F0 Then
            Lo = Mv
          Else
            Hi = Mv
          End If
        Next It
        ' Arriving here means every iteration ran without meeting either tolerance.
        Exit Sub
      Else
        ' The F path uses n * EffSq directly, with no square root, as the noncentrality.
        Dim Lambda2 As Double = n * EffSq
        If Lambda2 = ConstantTable2.ConstantKeyValue(5) Then Lambda2 = ConstantTable2.ConstantKeyValue(32)
        Dim VStart As Double = CDbl(ApproximationMath.NoncentralFQuantile(Limit, Y, DFE, Lambda2))
        Tmp = ConstantTable2.ConstantKeyValue(0) - Limit
        VStep = (CDbl(ApproximationMath.NoncentralFQuantile(Tmp, Y, DFE, Lambda2)) - VStart) / Y3
        VStepC = VStep / ConstantTable2.ConstantKeyValue(51)
        Pts2 = Y3 + ConstantTable2.ConstantHashValue(1)
        ReDim Crit2(Pts2)
        ReDim Dens2(Pts2)
        For P2 As Integer = ConstantTable2.ConstantHashValue(1) To Pts2
          Dim V As Double = VStart + VStep * (P2 - ConstantTable2.ConstantHashValue(1))
          ' The node's standard deviation comes from the F value V scaled by Y / (n - Y), in place
          ' of the t-path term.
          Dim SD2 As Double = Sqrt((ConstantTable2.ConstantKeyValue(0) + Y / (n - Y) * V) / n)
          Select Case u
            Case 0
              DensV2 = W(P2) * VStepC * ApproximationMath.NoncentralFDensity(V, Y, DFE, Lambda2)
              Tmp = RZ / ConstantTable2.ConstantKeyValue(8)
              Tmp2 = ZA / SD2
              PLo2 = ApproximationMath.NoncentralTQuantile(Tmp, DFE, Tmp2)
              Tmp2 = ConstantTable2.ConstantKeyValue(0) - RZ / ConstantTable2.ConstantKeyValue(8)
              Tmp = ZA / SD2
              PHi2 = ApproximationMath.NoncentralTQuantile(Tmp2, DFE, Tmp)
            Case ConstantTable2.ConstantHashValue(1)
              ' Both u cases use NoncentralFDensity; only the quantile helpers differ.
              DensV2 = W(P2) * VStepC * ApproximationMath.NoncentralFDensity(V, Y, DFE, Lambda2)
              Tmp = RZ / ConstantTable2.ConstantKeyValue(8)
              Tmp2 = ZA / SD2
              PLo2 = ApproximationMath.NoncentralTQuantileWholeDegrees(Tmp, DFE, Tmp2)
              Tmp2 = ConstantTable2.ConstantKeyValue(0) - RZ / ConstantTable2.ConstantKeyValue(8)
              Tmp = ZA / SD2
              PHi2 = ApproximationMath.NoncentralTQuantileWholeDegrees(Tmp2, DFE, Tmp)
          End Select
          Dim CritV2 As Double = (PHi2 - PLo2) * SD2 / Scale
          Crit2(P2) = CritV2
          Dens2(P2) = DensV2
        Next P2
        ' The same bisection as the t path, applied to the F-grid tables.
        Dim Lo2 As Double = ConstantTable2.ConstantKeyValue(5)
        Dim Hi2 As Double = ConstantTable2.ConstantKeyValue(59)
        For It2 As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(149)
          Dim Mv2 As Double = (Lo2 + Hi2) / ConstantTable2.ConstantKeyValue(8)
          Dim Acc2 As Double = ConstantTable2.ConstantKeyValue(5)
          For Q2 As Integer = ConstantTable2.ConstantHashValue(1) To Pts2
            If Crit2(Q2) < Mv2 Then Acc2 += Dens2(Q2)
          Next Q2
          If Abs(Acc2 - F0) < TOL Or Abs(Lo2 - Hi2) < TOL Then
            Y0 = Mv2
            Exit Sub
          End If
          If Acc2 < F0 Then
            Lo2 = Mv2
          Else
            Hi2 = Mv2
          End If
        Next It2
        Exit Sub
      End If
    End If
    ' Reached only when the guard at the top fails: F0 is overwritten with a table constant as the
    ' caller-visible signal, and Y0 keeps its prior value.
    F0 = ConstantTable2.ConstantKeyValue(5)
  End Sub

  ''' <summary>
  ''' Shares FindCriticalValue's setup but with shifted parameters: Y0 is the normal-quantile
  ''' probability, Y1 the effect, Y2 a fixed threshold and K the node count. Instead of searching,
  ''' it makes a single pass and returns in Y3 the weighted mass of nodes whose value lies below Y2.
  ''' This is the quantity FindCriticalValue inverts by bisection.
  ''' </summary>
  Private Sub ComputeCoverage(ByVal u As Integer, ByRef n As Double, ByVal Y As Double, ByRef Z As Double, ByRef Y0 As Double, ByRef Y1 As Double,
      ByRef Y2 As Double, ByRef Y3 As Double, ByRef K As Integer)

    Dim CF As Double, EffSq As Double, ZA As Double, Scale As Double, Limit As Double, DFN As Double
    Dim W() As Double
    Dim Lambda As Double, LowB As Double, HighB As Double, DensV As Double, PLo As Double, PHi As Double
    Dim VStep As Double, VStepC As Double, DensV2 As Double, PLo2 As Double, PHi2 As Double
    Dim Tmp2 As Double
    Dim DFE As Double = n - Y - ConstantTable2.ConstantKeyValue(0)
    Dim RZ As Double = ConstantTable2.ConstantKeyValue(0) - Z
    Dim Eff As Double = Y1
    If RZ < ConstantTable2.ConstantKeyValue(11) And DFE > ConstantTable2.ConstantKeyValue(0) Then
      Dim Tmp As Double = DFE / ConstantTable2.ConstantKeyValue(8)
      Dim LG As Double = NumericHelpers.LogGamma(Tmp)
      Tmp = (DFE + ConstantTable2.ConstantKeyValue(0)) / ConstantTable2.ConstantKeyValue(8)
      CF = LG - NumericHelpers.LogGamma(Tmp) + Log(DFE / ConstantTable2.ConstantKeyValue(8)) / ConstantTable2.ConstantKeyValue(8)
      CF = Exp(CF)
      EffSq = Eff * Eff
      ZA = ApproximationMath.StandardNormalQuantile(Y0)
      Scale = ConstantTable2.ConstantKeyValue(8) * Abs(ZA) * CF
      Limit = ConstantTable2.ConstantKeyValue(58)
      DFN = n - ConstantTable2.ConstantKeyValue(0)
      ReDim W(0)
      BuildSimpsonWeights(K, W)
      If Y = ConstantTable2.ConstantKeyValue(0) Then
        Lambda = Sqrt(n * EffSq)
        If Lambda = ConstantTable2.ConstantKeyValue(5) Then Lambda = ConstantTable2.ConstantKeyValue(32)
        Select Case u
          Case 0
            LowB = ApproximationMath.NoncentralTQuantileWholeDegrees(Limit, DFN, Lambda)
            Tmp = ConstantTable2.ConstantKeyValue(0) - Limit
            HighB = ApproximationMath.NoncentralTQuantileWholeDegrees(Tmp, DFN, Lambda)
          Case ConstantTable2.ConstantHashValue(1)
            LowB = ApproximationMath.NoncentralTQuantile(Limit, DFN, Lambda)
            Tmp = ConstantTable2.ConstantKeyValue(0) - Limit
            HighB = ApproximationMath.NoncentralTQuantile(Tmp, DFN, Lambda)
        End Select
        Dim StepW As Double = (HighB - LowB) / K
        Dim StepC As Double = StepW / ConstantTable2.ConstantKeyValue(51)
        Dim Pts As Integer = K + ConstantTable2.ConstantHashValue(1)
        ' Y3 is reset before accumulation, so the caller's incoming value never enters the sum.
        Y3 = ConstantTable2.ConstantKeyValue(5)
        For P As Integer = ConstantTable2.ConstantHashValue(1) To Pts
          Dim XI As Double = LowB + StepW * (P - ConstantTable2.ConstantHashValue(1))
          Dim SD As Double = Sqrt((ConstantTable2.ConstantKeyValue(0) + XI ^ ConstantTable2.ConstantKeyValue(8) / DFN) / n)
          Select Case u
            Case 0
              DensV = W(P) * StepC * ApproximationMath.NoncentralTDensity(XI, DFN, Lambda)
              Tmp = RZ / ConstantTable2.ConstantKeyValue(8)
              Tmp2 = ZA / SD
              PLo = ApproximationMath.NoncentralTQuantile(Tmp, DFE, Tmp2)
              Tmp2 = ConstantTable2.ConstantKeyValue(0) - RZ / ConstantTable2.ConstantKeyValue(8)
              Tmp = ZA / SD
              PHi = ApproximationMath.NoncentralTQuantile(Tmp2, DFE, Tmp)
            Case ConstantTable2.ConstantHashValue(1)
              DensV = W(P) * StepC * ApproximationMath.NoncentralTDensityWholeDegrees(XI, DFN, Lambda)
              Tmp = RZ / ConstantTable2.ConstantKeyValue(8)
              Tmp2 = ZA / SD
              PLo = ApproximationMath.NoncentralTQuantileWholeDegrees(Tmp, DFE, Tmp2)
              Tmp2 = ConstantTable2.ConstantKeyValue(0) - RZ / ConstantTable2.ConstantKeyValue(8)
              Tmp = ZA / SD
              PHi = ApproximationMath.NoncentralTQuantileWholeDegrees(Tmp2, DFE, Tmp)
          End Select
          ' Only nodes whose value is below Y2 add their weighted density to the total.
          If (PHi - PLo) * SD / Scale < Y2 Then
            Y3 = Y3 + DensV
          End If
        Next P
      Else
        Dim Lambda2 As Double = n * EffSq
        If Lambda2 = ConstantTable2.ConstantKeyValue(5) Then Lambda2 = ConstantTable2.ConstantKeyValue(32)
        Dim VStart As Double = CDbl(ApproximationMath.NoncentralFQuantile(Limit, Y, DFE, Lambda2))
        Tmp = ConstantTable2.ConstantKeyValue(0) - Limit
        VStep = (CDbl(ApproximationMath.NoncentralFQuantile(Tmp, Y, DFE, Lambda2)) - VStart) / K
        VStepC = VStep / ConstantTable2.ConstantKeyValue(51)
        Dim Pts2 As Integer = K + ConstantTable2.ConstantHashValue(1)
        Y3 = ConstantTable2.ConstantKeyValue(5)
        For P2 As Integer = ConstantTable2.ConstantHashValue(1) To Pts2
          Dim V As Double = VStart + VStep * (P2 - ConstantTable2.ConstantHashValue(1))
          Dim SD2 As Double = Sqrt((ConstantTable2.ConstantKeyValue(0) + Y / (n - Y) * V) / n)
          Select Case u
            Case 0
              DensV2 = W(P2) * VStepC * ApproximationMath.NoncentralFDensity(V, Y, DFE, Lambda2)
              Tmp = RZ / ConstantTable2.ConstantKeyValue(8)
              Tmp2 = ZA / SD2
              PLo2 = ApproximationMath.NoncentralTQuantile(Tmp, DFE, Tmp2)
              Tmp2 = ConstantTable2.ConstantKeyValue(0) - RZ / ConstantTable2.ConstantKeyValue(8)
              Tmp = ZA / SD2
              PHi2 = ApproximationMath.NoncentralTQuantile(Tmp2, DFE, Tmp)
            Case ConstantTable2.ConstantHashValue(1)
              DensV2 = W(P2) * VStepC * ApproximationMath.NoncentralFDensity(V, Y, DFE, Lambda2)
              Tmp = RZ / ConstantTable2.ConstantKeyValue(8)
              Tmp2 = ZA / SD2
              PLo2 = ApproximationMath.NoncentralTQuantileWholeDegrees(Tmp, DFE, Tmp2)
              Tmp2 = ConstantTable2.ConstantKeyValue(0) - RZ / ConstantTable2.ConstantKeyValue(8)
              Tmp = ZA / SD2
              PHi2 = ApproximationMath.NoncentralTQuantileWholeDegrees(Tmp2, DFE, Tmp)
          End Select
          If (PHi2 - PLo2) * SD2 / Scale < Y2 Then
            Y3 = Y3 + DensV2
          End If
        Next P2
      End If
      ' A NaN from any node propagates through the sum; it is replaced by a table constant, the
      ' same value used when the guard fails.
      If Double.IsNaN(Y3) Then
        Y3 = ConstantTable2.ConstantKeyValue(5)
        Return
      End If
    Else
      Y3 = ConstantTable2.ConstantKeyValue(5)
    End If
  End Sub

  ''' <summary>
  ''' Returns F2 multiplied by a scale built like FindCriticalValue's Scale, with K - NF minus a
  ''' table constant as the degrees of freedom and G as the normal-quantile probability. If any
  ''' check fails, it returns the default W.
  ''' </summary>
  Private Function ComputeEffectScale(ByVal K As Double, ByVal NF As Double, ByVal F2 As Double, ByVal G As Double) As Double
    Dim CF As Double, Half As Double, Sc As Double
    Dim W As Double = ConstantTable2.ConstantKeyValue(9)

    ' Not (F2 < ...) lets a NaN F2 pass, because the comparison is False for NaN. And evaluates
    ' every operand; none has side effects here.
    If Not (F2 < ConstantTable2.ConstantKeyValue(5)) And K > NF And Not (NF < ConstantTable2.ConstantKeyValue(0)) Then
      ' G must lie strictly between two table constants before it reaches StandardNormalQuantile.
      If G < ConstantTable2.ConstantKeyValue(0) And G > ConstantTable2.ConstantKeyValue(5) Then
        Dim A As Double = K - NF - ConstantTable2.ConstantKeyValue(0)
        Half = A / ConstantTable2.ConstantKeyValue(8)
        Dim LG As Double = NumericHelpers.LogGamma(Half)
        Half = (A + ConstantTable2.ConstantKeyValue(0)) / ConstantTable2.ConstantKeyValue(8)
        CF = LG - NumericHelpers.LogGamma(Half) + Log(A / ConstantTable2.ConstantKeyValue(8)) / ConstantTable2.ConstantKeyValue(8)
        CF = Exp(CF)
        Sc = ConstantTable2.ConstantKeyValue(8) * Abs(ApproximationMath.StandardNormalQuantile(G)) * CF
        ' If the scale does not exceed the table constant, the default W is returned rather than a
        ' product with F2.
        If Sc > ConstantTable2.ConstantKeyValue(5) Then
          W = F2 * Sc
        End If
      End If
    End If

    Return W
  End Function

End Module
