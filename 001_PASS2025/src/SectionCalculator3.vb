''' <summary>
''' Builds a two-group comparison record from one column of a results grid and solves for the sample
''' size that reaches a target power. LoadComponentDetail fills a PowerTypes.CompDetailType from
''' that column and rounds its group sizes. ComputePowerTrial gives the power of a z-test on the
''' difference of the log group means at the sizes held in the record. Both solvers call it
''' repeatedly: they enlarge a trial size until power reaches C.Power, then bisect between the last
''' failing size and the first passing one. SelectItems is a separate helper that gathers strings by
''' index.
''' </summary>
Module SectionCalculator3
#Region "Support Procedures"
  ''' <summary>
  ''' Each member is given an explicit number, and the declaration order differs from the numeric
  ''' order (StdDevFour is 4, StdDevThree is 5), so code should use the values, not the positions.
  ''' </summary>
  Private Enum SectionField
    Phase1 = 1
    SampleSizeTwo = 2
    Phase3 = 3
    Phase8 = 8
    Phase6 = 6
    Phase7 = 7
    Phase9 = 9
    StdDevThree = 5
    StdDevFour = 4
    Phase10 = 10
    Phase11 = 11
    Phase17 = 17
    Phase18 = 18
    Phase21 = 21
    Phase22 = 22
    Phase23 = 23
    Phase24 = 24
  End Enum

  ''' <summary>
  ''' Unlike SectionField, the members here run in numeric order from Start upward.
  ''' </summary>
  Private Enum ComponentIndex
    Start = 0
    Stage1 = 1
    Stage2 = 2
    SampleSizeOne = 3
    Phase4 = 4
    Phase5 = 5
    Phase6 = 6
    Phase7 = 7
    Phase8 = 8
    StdDevOne = 9
    StdDevTwo = 10
  End Enum

  ''' <summary>
  ''' Tag is set to the number of entries in Drop, and Cap is replaced by a new array with one slot
  ''' per entry. Each slot gets the Frame element that the matching Drop entry points to, so Drop
  ''' must hold only valid Frame indices or the lookup throws IndexOutOfRangeException.
  ''' </summary>
  Private Sub SelectItems(ByRef Drop As Integer(), ByRef Frame As String(), ByRef Cap As String(), ByRef Tag As Integer)
    Tag = Drop.Count
    ReDim Cap(Tag - ConstantTable2.ConstantHashValue(1))
    Dim LastIndex As Integer = Tag - ConstantTable2.ConstantHashValue(1)
    Dim i As Integer = ConstantTable2.ConstantHashValue(0)
    Do While i <= LastIndex
      Cap(i) = Frame(Drop(i))
      i += ConstantTable2.ConstantHashValue(1)
    Loop
  End Sub

  ''' <summary>
  ''' Copies the proportions, means, standard deviations, alpha and power for column Col into C and
  ''' derives the ratio-based fields. It then converts the raw size rows into the group sizes N1 and
  ''' N2 according to Comp.UseR.
  ''' </summary>
  Private Sub LoadComponentDetail(ByRef StartRow As Integer, ByRef StartCol As Integer, ByRef Col As Integer, ByRef LowValue As Double, ByRef HighValue As Double, ByRef C As PowerTypes.CompDetailType, ByRef Results As Double(,), ByRef Comp As PowerTypes.CompType)
    Dim Denom As Double
    Dim NTemp As Double
    Dim Temp As Double
    Dim Temp5 As Double
    StartRow = ConstantTable2.ConstantHashValue(0)
    StartCol = ConstantTable2.ConstantHashValue(0)
    C.Finish = ConstantTable2.ConstantHashValue(0)
    C.iter = ConstantTable2.ConstantHashValue(0)
    C.P1 = Results(ConstantTable2.ConstantHashValue(15), Col)
    C.P2 = Results(ConstantTable2.ConstantHashValue(8), Col)
    C.U1 = Results(ConstantTable2.ConstantHashValue(6), Col)
    C.U2 = Results(ConstantTable2.ConstantHashValue(24), Col)
    C.S1 = Results(ConstantTable2.ConstantHashValue(25), Col)
    C.S2 = Results(ConstantTable2.ConstantHashValue(4), Col)
    C.Alpha = Results(ConstantTable2.ConstantHashValue(2), Col)
    C.Power = Results(ConstantTable2.ConstantHashValue(1), Col)
    C.Beta = ConstantTable2.ConstantKeyValue(0) - C.Power
    C.AltHypo = Comp.AltHypo
    C.UseR = Comp.UseR
    ' Denom is the group-two mean (proportion times mean). The ratio RR and the derived fields are
    ' computed only when it exceeds ConstantKeyValue(5).
    Denom = C.P2 * C.U2
    If Denom > ConstantTable2.ConstantKeyValue(5) Then
      C.RR = C.P1 * C.U1 / Denom
      C.VE = ConstantTable2.ConstantKeyValue(0) - C.P1 / C.P2
      C.VEBOI = ConstantTable2.ConstantKeyValue(0) - C.RR
    Else
      C.RR = ConstantTable2.ConstantKeyValue(0)
      C.Ecode = ConstantTable2.ConstantHashValue(1)
      C.VE = ConstantTable2.ConstantKeyValue(9)
      Return
    End If
    C.N1 = Results(ConstantTable2.ConstantHashValue(12), Col)
    C.N2 = Results(ConstantTable2.ConstantHashValue(7), Col)
    ' UseR 0 rounds both size rows on their own. UseR 1 treats the second row as a multiplier
    ' applied to the rounded first size. UseR 2 treats the first row as a total and splits it,
    ' taking a scaled share for group one and the remainder for group two. For any other UseR,
    ' NTemp and Temp keep their zero default, and both sizes become zero.
    Select Case Comp.UseR
      Case 0
        NTemp = NumericHelpers.RoundHalfAway(C.N1)
        If NTemp < ConstantTable2.ConstantKeyValue(0) Then NTemp = ConstantTable2.ConstantKeyValue(0)
        Temp = NumericHelpers.RoundHalfAway(C.N2)
      Case 1
        NTemp = NumericHelpers.RoundHalfAway(C.N1)
        If NTemp < ConstantTable2.ConstantKeyValue(0) Then NTemp = ConstantTable2.ConstantKeyValue(0)
        Temp5 = NTemp * C.N2
        Temp = Math.Abs(NumericHelpers.RoundHalfAway(Temp5))
      Case 2
        Temp5 = NumericHelpers.RoundHalfAway(C.N1) * C.N2 / ConstantTable2.ConstantKeyValue(10)
        NTemp = Math.Abs(NumericHelpers.RoundHalfAway(Temp5))
        If NTemp < ConstantTable2.ConstantKeyValue(0) Then NTemp = ConstantTable2.ConstantKeyValue(0)
        Temp = Math.Abs(NumericHelpers.RoundHalfAway(C.N1) - NTemp)
    End Select
    'Store the sample sizes and clear the previous ones
    C.N1 = NTemp
    C.N2 = Temp
    ' Old1 and Old2 are reset to the same marker value used for VE on the error path.
    C.Old1 = ConstantTable2.ConstantKeyValue(9)
    C.Old2 = ConstantTable2.ConstantKeyValue(9)
  End Sub

  Private Sub ComputePowerTrial(ByRef C As PowerTypes.CompDetailType, ByRef P As PASS_2025.PanelFrm)
    Dim Mean1 As Double
    Dim Mean2 As Double
    Dim LogDiff As Double
    Dim Var1 As Double
    Dim Var2 As Double
    Dim SE As Double
    Dim Z As Double 'Standardizing variable
    Dim Temp As Double
    ' When AltHypo is 0, Alpha is divided by ConstantKeyValue(8) before the normal quantile is
    ' taken. Every other AltHypo value uses Alpha unchanged.
    If C.AltHypo = 0 Then
      Temp = ConstantTable2.ConstantKeyValue(0) - C.Alpha / ConstantTable2.ConstantKeyValue(8)
      C.ZCrit = ApproximationMath.StandardNormalQuantile(Temp)
    Else
      Temp = ConstantTable2.ConstantKeyValue(0) - C.Alpha
      C.ZCrit = ApproximationMath.StandardNormalQuantile(Temp)
    End If
    Mean1 = C.P1 * C.U1
    Mean2 = C.P2 * C.U2
    ' The absolute difference of the logs makes the result the same whichever group has the larger
    ' mean.
    LogDiff = Math.Abs(Math.Log(Mean1) - Math.Log(Mean2))
    ' Each variance term divides by that group's mean squared and by its sample size. As a result,
    ' larger N1 or N2 shrinks SE and raises the power.
    Var1 = C.P1 * (C.S1 * C.S1 + (ConstantTable2.ConstantKeyValue(0) - C.P1) * C.U1 * C.U1) / (Mean1 * Mean1 * C.N1)
    Var2 = C.P2 * (C.S2 * C.S2 + (ConstantTable2.ConstantKeyValue(0) - C.P2) * C.U2 * C.U2) / (Mean2 * Mean2 * C.N2)
    SE = Math.Sqrt(Math.Abs(Var1 + Var2))
    ' A non-positive SE would make the division meaningless, so the code stores fixed power and
    ' beta values instead.
    If SE > ConstantTable2.ConstantKeyValue(5) Then
      Z = LogDiff / SE - C.ZCrit
      C.PowerTrial = ApproximationMath.StandardNormalCdf(Z)
      C.BetaTrial = ConstantTable2.ConstantKeyValue(0) - C.PowerTrial
    Else
      C.PowerTrial = ConstantTable2.ConstantKeyValue(5)
      C.BetaTrial = ConstantTable2.ConstantKeyValue(0)
    End If
  End Sub

  Private Sub SolveSampleSizeOne(ByVal p1 As Double, ByRef C As PowerTypes.CompDetailType, ByRef P As PASS_2025.PanelFrm)
    Dim a As Double = ConstantTable2.ConstantKeyValue(0)    'a holds a sample size whose power is below the target
    Dim B As Double = ConstantTable2.ConstantKeyValue(19)    'B holds a sample size whose power reaches the target
    Dim Trial As PowerTypes.CompDetailType
    Dim Found As Integer
    Dim Rec As Integer
    Dim HighPower As Double
    Dim LowPower As Double
    Dim PowerGap As Double
    Dim Old1 As Double
    Dim Old2 As Double
    Dim Iter As Integer
    ' The search runs on a deep copy, so C keeps its target Power and inputs until the final
    ' assignment replaces it.
    Trial = CType(WindowHelpers.DeepCopy(C), PowerTypes.CompDetailType)
    Found = ConstantTable2.ConstantHashValue(0)
    Rec = ConstantTable2.ConstantHashValue(1)
    ' Grows B until its power reaches C.Power. The loop stops without a result once a passes
    ' GlobalState.SampleSizeCeiling or the round count runs out.
    Do
      Trial.N1 = B
      ' p1 ties group two to the trial size: a fixed size for UseR 0, a ratio for UseR 1, and a
      ' share of the total for UseR 2. The same mapping is repeated at each evaluation so N2
      ' always matches N1.
      Select Case Trial.UseR
        Case 0
          Trial.N2 = p1
        Case 1
          Trial.N2 = Trial.N1 * p1
        Case 2
          Trial.N2 = Trial.N1 * (ConstantTable2.ConstantKeyValue(10) - p1) / p1
      End Select
      ComputePowerTrial(Trial, P)
      If Trial.PowerTrial >= C.Power Then
        B = Trial.N1
        Found = ConstantTable2.ConstantHashValue(1)
        Exit Do
      End If
      B *= ConstantTable2.ConstantKeyValue(8)
      ' a keeps the last size that fell short, so when a passing B is found, the target lies
      ' between a and B.
      a = Trial.N1
      If a > GlobalState.SampleSizeCeiling Then Exit Do
      Rec += ConstantTable2.ConstantHashValue(1)
    Loop While Rec <= ConstantTable2.ConstantHashValue(65)
    If Found = ConstantTable2.ConstantHashValue(1) Then
      'Refine the estimate
      HighPower = ConstantTable2.ConstantKeyValue(20)
      LowPower = ConstantTable2.ConstantKeyValue(27)
      Old1 = ConstantTable2.ConstantKeyValue(5)
      Old2 = ConstantTable2.ConstantKeyValue(5)
      Iter = ConstantTable2.ConstantHashValue(1)
      Do
        ' Trial sizes are midpoints rounded up to whole units. Whichever bracket end the result
        ' satisfies is moved to that midpoint.
        Trial.N1 = Math.Ceiling((a + B) / ConstantTable2.ConstantKeyValue(8))
        Select Case Trial.UseR
          Case 0
            Trial.N2 = p1
          Case 1
            Trial.N2 = Trial.N1 * p1
          Case 2
            Trial.N2 = Trial.N1 * (ConstantTable2.ConstantKeyValue(10) - p1) / p1
        End Select
        ComputePowerTrial(Trial, P)
        Trial.Power = Trial.PowerTrial
        If Trial.Power >= C.Power Then
          B = Trial.N1
          HighPower = Trial.Power
        Else
          a = Trial.N1
          LowPower = Trial.Power
        End If
        PowerGap = HighPower - LowPower
        ' The loop stops once the midpoint repeats the previous trial, once the power bracket
        ' narrows below ConstantKeyValue(29), or once the iteration count runs out.
        If (Old1 = Trial.N1 And Old2 = Trial.N2) OrElse PowerGap < ConstantTable2.ConstantKeyValue(29) Then Exit Do
        Old1 = Trial.N1
        Old2 = Trial.N2
        Iter += ConstantTable2.ConstantHashValue(1)
      Loop While Iter <= ConstantTable2.ConstantHashValue(107)
      ' The upper end B always met the target, so the routine re-evaluates there. This ensures the
      ' returned PowerTrial belongs to the returned sizes.
      Trial.N1 = Math.Ceiling(B)
      Select Case C.UseR
        Case 0
          Trial.N2 = p1
        Case 1
          Trial.N2 = Trial.N1 * p1
        Case 2
          Trial.N2 = Trial.N1 * (ConstantTable2.ConstantKeyValue(10) - p1) / p1
      End Select
      ComputePowerTrial(Trial, P)
      C = Trial
      Return
    End If
    ' When no passing size is found, the marker value is written into N1, Alpha, Power and
    ' PowerTrial so that callers can detect the failure.
    C.N1 = ConstantTable2.ConstantKeyValue(9)
    C.Alpha = ConstantTable2.ConstantKeyValue(9)
    C.Power = ConstantTable2.ConstantKeyValue(9)
    C.PowerTrial = ConstantTable2.ConstantKeyValue(9)
  End Sub

  Private Sub SolveSampleSizeTwo(ByRef C As PowerTypes.CompDetailType, ByRef P As PASS_2025.PanelFrm)
    Dim a As Double = ConstantTable2.ConstantKeyValue(0)    'a holds a sample size whose power is below the target
    Dim B As Double = ConstantTable2.ConstantKeyValue(19)    'B holds a sample size whose power reaches the target
    Dim Trial As PowerTypes.CompDetailType
    Dim Found As Integer
    Dim Rec As Integer
    Dim HighPower As Double
    Dim LowPower As Double
    Dim PowerGap As Double
    Dim Old1 As Double
    Dim Old2 As Double
    Dim Iter As Integer
    ' Setting UseR on C rather than on the copy also changes the caller's record, because C is
    ' passed ByRef.
    C.UseR = ConstantTable2.ConstantHashValue(0)
    Trial = CType(WindowHelpers.DeepCopy(C), PowerTypes.CompDetailType)
    Found = ConstantTable2.ConstantHashValue(0)
    Rec = ConstantTable2.ConstantHashValue(1)
    Do
      ' Only N2 changes during this search, and N1 keeps the value it had on entry.
      Trial.N2 = B
      ComputePowerTrial(Trial, P)
      If Trial.PowerTrial >= C.Power Then
        B = Trial.N2
        Found = ConstantTable2.ConstantHashValue(1)
        Exit Do
      End If
      B *= ConstantTable2.ConstantKeyValue(8)
      a = Trial.N2
      If a > GlobalState.SampleSizeCeiling Then Exit Do
      Rec += ConstantTable2.ConstantHashValue(1)
    Loop While Rec <= ConstantTable2.ConstantHashValue(65)
    If Found = ConstantTable2.ConstantHashValue(1) Then
      'Refine the estimate
      HighPower = ConstantTable2.ConstantKeyValue(20)
      LowPower = ConstantTable2.ConstantKeyValue(27)
      Old1 = ConstantTable2.ConstantKeyValue(5)
      Old2 = ConstantTable2.ConstantKeyValue(5)
      Iter = ConstantTable2.ConstantHashValue(1)
      Do
        Trial.N2 = Math.Ceiling((a + B) / ConstantTable2.ConstantKeyValue(8))
        ComputePowerTrial(Trial, P)
        Trial.Power = Trial.PowerTrial
        If Trial.Power >= C.Power Then
          B = Trial.N2
          HighPower = Trial.Power
        Else
          a = Trial.N2
          LowPower = Trial.Power
        End If
        PowerGap = HighPower - LowPower
        ' N1 never changes here, so the repeat test in practice checks whether the N2 midpoint has
        ' repeated. This loop's iteration cap uses a different constant from SolveSampleSizeOne's.
        If (Old1 = Trial.N1 And Old2 = Trial.N2) OrElse PowerGap < ConstantTable2.ConstantKeyValue(29) Then Exit Do
        Old1 = Trial.N1
        Old2 = Trial.N2
        Iter += ConstantTable2.ConstantHashValue(1)
      Loop While Iter <= ConstantTable2.ConstantHashValue(32)
      Trial.N2 = Math.Ceiling(B)
      ComputePowerTrial(Trial, P)
      C = Trial
      Return
    End If
    ' As in SolveSampleSizeOne, the same marker flags the failure, but here it is written into N2
    ' instead of N1.
    C.N2 = ConstantTable2.ConstantKeyValue(9)
    C.Alpha = ConstantTable2.ConstantKeyValue(9)
    C.Power = ConstantTable2.ConstantKeyValue(9)
    C.PowerTrial = ConstantTable2.ConstantKeyValue(9)
  End Sub

#End Region

End Module
