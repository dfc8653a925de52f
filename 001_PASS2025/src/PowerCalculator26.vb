' Computes statistical power for comparing each treatment group against a control group (group 1)
' of proportions, using a normal approximation with an upper and a lower margin. LoadDetailColumn
' fills a detail record from one column of a parameter table. ComputeGroupPowers expands treatment
' sets into individual groups, adjusts alpha and evaluates every comparison.
' ComputeSingleGroupPower repeats the same work for one group. GetMinimumPower and NextSearchValue
' support a search over sample sizes: the first finds the weakest comparison, and the second
' proposes the next size to try.
Imports System.Math

Module PowerCalculator26

  ''' <summary>
  ''' Reads column c of row: rows 1 to 4 hold power, alpha, N and NBase, and the margins come from
  ''' rows found through the hash lookup. Set proportions are copied from row 5 up to MaxSets. PSet
  ''' is reallocated to MaxSets, so entries below index 5 keep their default values. p1, p2, al and
  ''' n are reset for the caller.
  ''' </summary>
  Private Sub LoadDetailColumn(ByRef p1 As Integer, ByRef p2 As Integer, ByRef c As Integer, ByRef al As Double, ByRef n As Double, ByRef like1 As PowerTypes.MCcntlPropDetailType, ByRef row As Double(,))
    Dim i As Integer
    Dim j As Integer
    p1 = 0
    p2 = 0
    al = ConstantTable2.ConstantKeyValue(9)
    n = ConstantTable2.ConstantKeyValue(9)
    like1.Power = row(1, c)
    like1.Alpha = row(2, c)
    like1.N = row(3, c)
    like1.NBase = row(4, c)
    like1.DU = row(ConstantTable2.ConstantHashValue(26), c)
    like1.DL = row(ConstantTable2.ConstantHashValue(102), c)
    ReDim like1.PSet(like1.MaxSets)
    i = like1.MaxSets
    j = 5
    Do While j <= i
      like1.PSet(j) = row(j, c)
      j = j + 1
    Loop
  End Sub

  Private Sub ComputeGroupPowers(ByRef x As PowerTypes.MCcntlPropType, ByRef y As PowerTypes.MCcntlPropDetailType)
    Dim l As Integer
    Dim sn As Integer
    Dim zHigh As Double
    Dim zLow As Double
    Dim ngroup As Integer
    Dim reltreat As Integer
    Dim pTreat As Double
    Dim upperMargin As Double
    Dim lowerMargin As Double
    Dim nControl As Double
    Dim nTreat As Double
    Dim varFactor As Double
    Dim oneMinusAlpha As Double
    Dim upperRoot1 As Double
    Dim upperRoot2 As Double
    Dim lowerRoot1 As Double
    Dim lowerRoot2 As Double
    Dim k As Integer
    Dim ng As Integer
    Dim j As Integer
    Dim pControl As Double
    Dim shift As Double
    Dim upperStat As Double
    Dim lowerStat As Double
    Dim seUpperNull As Double
    Dim seLowerNull As Double
    Dim seUpperAlt As Double
    Dim seLowerAlt As Double
    Dim upperDelta As Double
    Dim power As Double
    Dim beta As Double
    Dim setIndex As Integer = 5
    ' Ni must be filled before the totals and the per-comparison sizes below are read. N then
    ' becomes the key-5 constant plus the sum of Ni(1..NumGroups).
    ButtonSetLoader.ComputeNiDistribution(setIndex, y)
    y.N = ConstantTable2.ConstantKeyValue(5)
    For k = 1 To y.NumGroups
      y.N += y.Ni(k)
    Next k
    Dim setlabarray() As String = {"", StringTable.GetString(362938), StringTable.GetString(363072), StringTable.GetString(363441), StringTable.GetString(363443), StringTable.GetString(363436),
                                   StringTable.GetString(363427), StringTable.GetString(363515), StringTable.GetString(363477), StringTable.GetString(361883), StringTable.GetString(367256), StringTable.GetString(367254)}
    l = 0
    y.P = New Double(y.NumGroups) {}
    y.Gcnt = New Integer(y.NumGroups) {}
    y.SetLab = New String(y.NumGroups) {}
    sn = -1
    ' Each set from index 5 upward expands into NGroups(set) working groups that share its
    ' proportion. For example, NGroups(5)=1 and NGroups(6)=2 give group 1 with label 1, then
    ' groups 2 and 3 labelled with label 2 plus "1" and "2", each with Gcnt 2. The expansion must
    ' produce NumGroups groups to fit the arrays.
    ngroup = y.MaxSets
    '   FORM WORKING GROUP VARIABLES
    For reltreat = 5 To ngroup
      sn += 1
      If y.NGroups(reltreat) > 1 Then y.MultipleTreatmentSets += 1
      For ng = 1 To y.NGroups(reltreat)
        l += 1
        y.P(l) = y.PSet(reltreat)
        y.SetLab(l) = setlabarray(sn + 1)
        If y.NGroups(reltreat) > 1 Then y.SetLab(l) &= ng.ToString()
        y.Gcnt(l) = y.NGroups(reltreat)
      Next ng
    Next reltreat
    y.PowerCalc = New Double(y.NumGroups) {}
    ' Option 1 divides alpha by the number of comparisons against control. For example, 0.05 with
    ' 4 groups gives 0.05/3 ≈ 0.0167. Option 2 divides by a user-supplied count. Any other option
    ' leaves x.AdjAlpha as it was.
    Select Case x.BonferroniOption
      Case 0
        x.AdjAlpha = y.Alpha
      Case 1
        x.AdjAlpha = y.Alpha / (y.NumGroups - 1)
      Case 2
        x.AdjAlpha = y.Alpha / x.BonferroniValue
    End Select
    y.AdjAlpha = x.AdjAlpha
    Abs(ApproximationMath.StandardNormalQuantile(x.AdjAlpha))

    ' Each treatment group j is compared with control group 1, and its power is stored in
    ' PowerCalc(j). PowerCalc(1) is not set here.
    For j = 2 To y.NumGroups
      pControl = y.P(1)
      pTreat = y.P(j)
      varFactor = (ConstantTable2.ConstantKeyValue(0) / nTreat + ConstantTable2.ConstantKeyValue(0) / nControl) * ConstantTable2.ConstantKeyValue(11)
      upperMargin = y.DU
      lowerMargin = y.DL
      nControl = y.Ni(1)
      nTreat = y.Ni(j)
      varFactor = (ConstantTable2.ConstantKeyValue(0) / nTreat + ConstantTable2.ConstantKeyValue(0) / nControl) * ConstantTable2.ConstantKeyValue(11)
      oneMinusAlpha = ConstantTable2.ConstantKeyValue(0) - x.AdjAlpha
      zHigh = ApproximationMath.StandardNormalQuantile(oneMinusAlpha)
      zLow = ApproximationMath.StandardNormalQuantile(x.AdjAlpha)
      ' The signs are forced so the upper critical value is positive and the lower one negative,
      ' whatever sign StandardNormalQuantile returns.
      zHigh = Abs(zHigh)
      zLow = -Abs(zLow)

      ' The approximation runs when either group exceeds MaxNExactPower or when approximation is
      ' forced or requested. ApproxUsedForExact is flagged only when exact power was wanted but a
      ' group was too large.
      If x.MaxNExactPower < nTreat Or x.MaxNExactPower < nControl Or x.ForceApprox <> 0 Or x.CalcApproxPower <> 0 Then
        If x.CalcApproxPower = 0 And (x.MaxNExactPower < nTreat Or x.MaxNExactPower < nControl) Then
          x.ApproxUsedForExact = 1
        End If
        ' The root pairs for each margin feed the null standard errors. The alternative standard
        ' errors use the observed pTreat and pControl instead.
        TrialPowerCalculator.SolveBoundaryRoots(1, nTreat, nControl, pTreat, pControl, upperMargin, upperRoot1, upperRoot2)
        TrialPowerCalculator.SolveBoundaryRoots(1, nTreat, nControl, pTreat, pControl, lowerMargin, lowerRoot1, lowerRoot2)
        seUpperNull = TrialPowerCalculator.ComputeStandardError(upperRoot1, upperRoot2, nTreat, nControl, upperMargin)
        seLowerNull = TrialPowerCalculator.ComputeStandardError(lowerRoot1, lowerRoot2, nTreat, nControl, lowerMargin)
        seUpperAlt = TrialPowerCalculator.ComputeStandardError(pTreat, pControl, nTreat, nControl, upperMargin)
        seLowerAlt = TrialPowerCalculator.ComputeStandardError(pTreat, pControl, nTreat, nControl, lowerMargin)
        ' Differences take the form pTreat − pControl × margin, so each margin scales the control
        ' proportion rather than being added to it.
        upperDelta = pTreat - pControl * upperMargin
        Dim lowerDelta As Double = pTreat - pControl * lowerMargin
        shift = ConstantTable2.ConstantKeyValue(5)
        ' Test 6 scales both null standard errors by √(N/(N − key-0 constant)), where N = nTreat +
        ' nControl. Abs guards the root against a negative ratio.
        If x.WhichTest = 6 Then
          seUpperNull = seUpperNull * Sqrt(Abs((nTreat + nControl) / (nTreat + nControl - ConstantTable2.ConstantKeyValue(0))))
          seLowerNull = seLowerNull * Sqrt(Abs((nTreat + nControl) / (nTreat + nControl - ConstantTable2.ConstantKeyValue(0))))
        End If

        upperStat = (upperDelta + shift * varFactor + zHigh * seUpperNull) / seUpperAlt
        lowerStat = (lowerDelta - shift * varFactor + zLow * seLowerNull) / seLowerAlt
        ' Power is the normal mass between the two standardized bounds. It is clamped to the range
        ' from the key-5 constant to the key-0 constant, so a lower bound above the upper bound
        ' cannot give a value outside that range.
        power = ApproximationMath.StandardNormalCdf(lowerStat) - ApproximationMath.StandardNormalCdf(upperStat)
        If power < ConstantTable2.ConstantKeyValue(5) Then power = ConstantTable2.ConstantKeyValue(5)
        If power > ConstantTable2.ConstantKeyValue(0) Then power = ConstantTable2.ConstantKeyValue(0)
        beta = ConstantTable2.ConstantKeyValue(0) - power
        ' x.T(WhichTest) is overwritten on every j, so after the loop it holds the last
        ' comparison's result.
        x.T(x.WhichTest).PowerTrial = power
        x.T(x.WhichTest).BetaTrial = beta
        x.T(x.WhichTest).ActAlpha = ConstantTable2.ConstantKeyValue(9)
        y.PowerCalc(j) = x.T(x.WhichTest).PowerTrial
      Else
        ' When no approximation runs, the entry gets the key-9 constant and x.T is left unchanged.
        y.PowerCalc(j) = ConstantTable2.ConstantKeyValue(9)
      End If 'APPROXIMATE POWER
    Next j
  End Sub

  ''' <summary>
  ''' Evaluates only comparison j, using the same steps as ComputeGroupPowers. It expects Ni to be
  ''' filled already and PowerCalc to be allocated with room for index j, because this method
  ''' resizes P, Gcnt and SetLab but not PowerCalc. It does not write x.T.
  ''' </summary>
  Private Sub ComputeSingleGroupPower(ByRef j As Integer, ByRef x As PowerTypes.MCcntlPropType, ByRef y As PowerTypes.MCcntlPropDetailType)
    Dim l As Integer
    Dim sn As Integer
    Dim zHigh As Double
    Dim zLow As Double
    Dim pControl As Double
    Dim pTreat As Double
    Dim lowerMargin As Double
    Dim upperMargin As Double
    Dim nControl As Double
    Dim nTreat As Double
    Dim varFactor As Double
    Dim ngroup As Integer
    Dim reltreat As Integer
    Dim oneMinusAlpha As Double
    Dim upperRoot1 As Double
    Dim upperRoot2 As Double
    Dim lowerRoot1 As Double
    Dim lowerRoot2 As Double
    Dim ng As Integer
    Dim upperStat As Double
    Dim lowerStat As Double
    Dim shift As Double
    Dim powerValue As Double
    Dim seUpperNull As Double
    Dim seLowerNull As Double
    Dim seUpperAlt As Double
    Dim seLowerAlt As Double
    Dim upperDelta As Double
    ' Here N counts only the control group and group j, not all groups.
    y.N = y.Ni(1) + y.Ni(j)
    Dim setlabarray() As String = {"", StringTable.GetString(365632), StringTable.GetString(365886), StringTable.GetString(365827), StringTable.GetString(365997), StringTable.GetString(365969),
                                   StringTable.GetString(392544), StringTable.GetString(392546), StringTable.GetString(392548), StringTable.GetString(392550), StringTable.GetString(392542), StringTable.GetString(392528)}
    l = 0
    y.P = New Double(y.NumGroups) {}
    y.Gcnt = New Integer(y.NumGroups) {}
    y.SetLab = New String(y.NumGroups) {}
    sn = -1
    ngroup = y.MaxSets
    For reltreat = 5 To ngroup
      sn += 1
      If y.NGroups(reltreat) > 1 Then y.MultipleTreatmentSets += 1
      For ng = 1 To y.NGroups(reltreat)
        l += 1
        y.P(l) = y.PSet(reltreat)
        y.SetLab(l) = setlabarray(sn + 1)
        If y.NGroups(reltreat) > 1 Then y.SetLab(l) &= ng.ToString()
        y.Gcnt(l) = y.NGroups(reltreat)
      Next ng
    Next reltreat
    Select Case x.BonferroniOption
      Case 0
        x.AdjAlpha = y.Alpha
      Case 1
        x.AdjAlpha = y.Alpha / (y.NumGroups - 1)
      Case 2
        x.AdjAlpha = y.Alpha / x.BonferroniValue
    End Select
    y.AdjAlpha = x.AdjAlpha
    oneMinusAlpha = ConstantTable2.ConstantKeyValue(0) - y.AdjAlpha
    zHigh = ApproximationMath.StandardNormalQuantile(oneMinusAlpha)
    zLow = ApproximationMath.StandardNormalQuantile(y.AdjAlpha)
    zHigh = Abs(zHigh)
    zLow = -Abs(zLow)
    pControl = y.P(1)
    pTreat = y.P(j)
    lowerMargin = y.DL
    upperMargin = y.DU
    nControl = y.Ni(1)
    nTreat = y.Ni(j)
    varFactor = (ConstantTable2.ConstantKeyValue(0) / nTreat + ConstantTable2.ConstantKeyValue(0) / nControl) * ConstantTable2.ConstantKeyValue(11)
    ' The key-9 constant is the default result when the approximation branch is skipped.
    powerValue = ConstantTable2.ConstantKeyValue(9)

    If x.MaxNExactPower < nTreat Or x.MaxNExactPower < nControl Or x.ForceApprox <> 0 Or x.CalcApproxPower <> 0 Then
      If x.CalcApproxPower = 0 And (x.MaxNExactPower < nTreat Or x.MaxNExactPower < nControl) Then
        x.ApproxUsedForExact = 1
      End If
      TrialPowerCalculator.SolveBoundaryRoots(1, nTreat, nControl, pTreat, pControl, upperMargin, upperRoot1, upperRoot2)
      TrialPowerCalculator.SolveBoundaryRoots(1, nTreat, nControl, pTreat, pControl, lowerMargin, lowerRoot1, lowerRoot2)
      seUpperNull = TrialPowerCalculator.ComputeStandardError(upperRoot1, upperRoot2, nTreat, nControl, upperMargin)
      seLowerNull = TrialPowerCalculator.ComputeStandardError(lowerRoot1, lowerRoot2, nTreat, nControl, lowerMargin)
      seUpperAlt = TrialPowerCalculator.ComputeStandardError(pTreat, pControl, nTreat, nControl, upperMargin)
      seLowerAlt = TrialPowerCalculator.ComputeStandardError(pTreat, pControl, nTreat, nControl, lowerMargin)
      upperDelta = pTreat - pControl * upperMargin
      Dim lowerDelta As Double = pTreat - pControl * lowerMargin
      shift = ConstantTable2.ConstantKeyValue(5)
      If x.WhichTest = 6 Then
        seUpperNull = seUpperNull * Sqrt(Abs((nTreat + nControl) / (nTreat + nControl - ConstantTable2.ConstantKeyValue(0))))
        seLowerNull = seLowerNull * Sqrt(Abs((nTreat + nControl) / (nTreat + nControl - ConstantTable2.ConstantKeyValue(0))))
      End If
      upperStat = (upperDelta + shift * varFactor + zHigh * seUpperNull) / seUpperAlt
      lowerStat = (lowerDelta - shift * varFactor + zLow * seLowerNull) / seLowerAlt
      powerValue = ApproximationMath.StandardNormalCdf(lowerStat) - ApproximationMath.StandardNormalCdf(upperStat)
      If powerValue < ConstantTable2.ConstantKeyValue(5) Then powerValue = ConstantTable2.ConstantKeyValue(5)
      If powerValue > ConstantTable2.ConstantKeyValue(0) Then powerValue = ConstantTable2.ConstantKeyValue(0)
    Else
      powerValue = ConstantTable2.ConstantKeyValue(9)
    End If
    y.PowerCalc(j) = powerValue
  End Sub

  ''' <summary>
  ''' Returns in p2 the smallest power among groups 2 to x1, skipping control. Starting from the
  ''' key-0 constant means values above it never win. If x1 &lt; 2, p2 stays at that constant.
  ''' </summary>
  Private Sub GetMinimumPower(ByRef p1() As Double, ByRef x1 As Integer, ByRef p2 As Double)
    Dim i As Integer
    p2 = ConstantTable2.ConstantKeyValue(0)
    For i = 2 To x1
      If p1(i) < p2 Then
        p2 = p1(i)
      End If
    Next i
  End Sub

  ''' <summary>
  ''' Increments the step counter j and writes the next candidate to z. The first step (j becomes 1)
  ''' returns the key-19 constant. Later steps move forward from x by a fraction of the gap y − x
  ''' chosen by the gap's size tier. Fix truncates the result toward zero.
  ''' </summary>
  Private Sub NextSearchValue(ByRef j As Integer, ByRef x As Double, ByRef y As Double, ByRef z As Double)
    Dim t1 As Integer
    Dim j1 As Double
    j = j + 1
    t1 = j
    If t1 = 1 Then
      z = ConstantTable2.ConstantKeyValue(19)
      Return
    End If
    j1 = y - x
    ' A non-positive gap snaps the ByRef x to y, so the caller's lower value changes, and resets
    ' the gap to the key-5 constant before the tiers are checked.
    If j1 <= ConstantTable2.ConstantKeyValue(0) Then
      x = y
      j1 = ConstantTable2.ConstantKeyValue(5)
    End If
    If j1 > ConstantTable2.ConstantKeyValue(42) Then
      z = Fix(x + j1 * ConstantTable2.ConstantKeyValue(43))
    ElseIf j1 > ConstantTable2.ConstantKeyValue(44) Then
      z = Fix(x + j1 * ConstantTable2.ConstantKeyValue(45))
    ElseIf j1 > ConstantTable2.ConstantKeyValue(46) Then
      z = Fix(x + j1 * ConstantTable2.ConstantKeyValue(47))
    Else
      z = Fix((x + y) / ConstantTable2.ConstantKeyValue(8))
    End If
  End Sub

End Module
