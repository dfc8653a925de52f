''' <summary>
''' Runs one calculation twice from one grid column. The first run uses Se0, Se1, N1 and
''' settings.AltHypo, and the second uses Sp0, Sp1, N2 and settings.AltHypoSp. LoadSens1Parameters
''' reads the column and calls InitializeSubType, which splits params.N by Prev. Through
''' ComputeActiveAlpha, it then finds the critical counts and attained alpha for each run using P0.
''' TransferSens1State must run afterwards, because it reads those counts and the TSp array that
''' InitializeSubType allocates. It then evaluates them with P1 through ComputePowerAndBeta and
''' copies beta and power into params. Each run goes through a local Sens1SubType that is refilled
''' before the second run.
''' </summary>
Module Sens1Calculator

  ''' <summary>
  ''' The first run writes params.T and BetaTrial/PowerTrial, and the second writes params.TSp and
  ''' the Sp trial fields. params.TSp must already be allocated, which InitializeSubType does.
  ''' </summary>
  Public Sub TransferSens1State(ByRef params As PowerTypes.Sens1PType, ByRef settings As PowerTypes.Sens1Type)

    Dim subType As PowerTypes.Sens1SubType
    subType.AltHypo = settings.AltHypo

    ' PopN is settings.PopN here, the same value used by InitializeSubType when the
    ' critical values were found.
    subType.PopN = settings.PopN
    ' With WhichTest and NumTests both at ConstantHashValue(0), T is sized so that the element
    ' ComputePowerAndBeta writes is the same one it reads back through WhichTest.
    subType.WhichTest = ConstantTable2.ConstantHashValue(0)
    subType.NumTests = ConstantTable2.ConstantHashValue(0)
    subType.Alpha = params.Alpha
    subType.R0 = params.R0
    subType.R01 = params.R01
    subType.R02 = params.R02
    subType.N = params.N1
    subType.P0 = params.Se0
    subType.P1 = params.Se1
    ' ReDim discards the earlier T elements, so ZCrit is copied in again after each resize.
    ReDim subType.T(subType.NumTests + ConstantTable2.ConstantHashValue(1) - 1)
    subType.T(ConstantTable2.ConstantHashValue(0)).ZCrit = params.T(ConstantTable2.ConstantHashValue(0)).ZCrit
    ComputePowerAndBeta(subType)
    params.T(ConstantTable2.ConstantHashValue(0)).Beta = subType.T(ConstantTable2.ConstantHashValue(0)).Beta
    params.T(ConstantTable2.ConstantHashValue(0)).Power = subType.T(ConstantTable2.ConstantHashValue(0)).Power
    params.BetaTrial = subType.BetaTrial
    params.PowerTrial = subType.PowerTrial
    ' The second run reuses subType, so WhichTest, NumTests and PopN carry over from the first
    ' run. Only the fields assigned below change.
    subType.AltHypo = settings.AltHypoSp

    subType.Alpha = params.Alpha
    subType.R0 = params.R0Sp
    subType.R01 = params.R01Sp
    subType.R02 = params.R02Sp
    subType.N = params.N2
    subType.P0 = params.Sp0
    subType.P1 = params.Sp1
    ReDim subType.T(subType.NumTests + ConstantTable2.ConstantHashValue(1) - 1)
    subType.T(ConstantTable2.ConstantHashValue(0)).ZCrit = params.T(ConstantTable2.ConstantHashValue(0)).ZCrit
    ComputePowerAndBeta(subType)
    params.TSp(ConstantTable2.ConstantHashValue(0)).Beta = subType.T(ConstantTable2.ConstantHashValue(0)).Beta
    params.TSp(ConstantTable2.ConstantHashValue(0)).Power = subType.T(ConstantTable2.ConstantHashValue(0)).Power
    params.BetaTrialSp = subType.BetaTrial
    params.PowerTrialSp = subType.PowerTrial

  End Sub


  ''' <summary>
  ''' Each branch evaluates BinomialOrHypergeometricCdf at the critical counts from
  ''' ComputeActiveAlpha, using P1 and PopN. It then fills both the trial fields and
  ''' T(ConstantHashValue(0)).
  ''' </summary>
  Public Sub ComputePowerAndBeta(ByRef subType As PowerTypes.Sens1SubType)

    Dim upperValue As Double
    Dim lowerValue As Double

    Select Case subType.AltHypo
      ' In this direction, the CDF at R0 is beta and power is its complement.
      Case ConstantTable2.ConstantHashValue(1)
        subType.BetaTrial = Interpolation.BinomialOrHypergeometricCdf(subType.R0, subType.N, subType.P1, subType.PopN)
        subType.PowerTrial = ConstantTable2.ConstantKeyValue(0) - subType.BetaTrial
        subType.T(ConstantTable2.ConstantHashValue(0)).Beta = subType.BetaTrial
        subType.T(ConstantTable2.ConstantHashValue(0)).Power = ConstantTable2.ConstantKeyValue(0) - subType.T(ConstantTable2.ConstantHashValue(0)).Beta
      ' This is the reverse of the case above: the CDF at R0 is power and beta is its complement.
      Case ConstantTable2.ConstantHashValue(2)
        subType.PowerTrial = Interpolation.BinomialOrHypergeometricCdf(subType.R0, subType.N, subType.P1, subType.PopN)
        subType.BetaTrial = ConstantTable2.ConstantKeyValue(0) - subType.PowerTrial
        subType.T(ConstantTable2.ConstantHashValue(0)).Beta = subType.BetaTrial
        subType.T(ConstantTable2.ConstantHashValue(0)).Power = subType.PowerTrial
      ' beta is the probability between R01 and R02. For example, CDF values of 0.9 at R02 and 0.1
      ' at R01 give a beta of 0.8.
      Case Else
        lowerValue = Interpolation.BinomialOrHypergeometricCdf(subType.R01, subType.N, subType.P1, subType.PopN)
        upperValue = Interpolation.BinomialOrHypergeometricCdf(subType.R02, subType.N, subType.P1, subType.PopN)
        subType.BetaTrial = upperValue - lowerValue
        subType.PowerTrial = ConstantTable2.ConstantKeyValue(0) - subType.BetaTrial
        subType.T(ConstantTable2.ConstantHashValue(0)).Beta = subType.BetaTrial
        subType.T(ConstantTable2.ConstantHashValue(0)).Power = subType.PowerTrial
    End Select

    Dim sampleSize As Integer = CInt(subType.N)

    ' The final values come from T(WhichTest). With WhichTest at ConstantHashValue(0), BetaTrial
    ' and PowerTrial read back what was just written, and ActAlpha takes whatever that element
    ' already holds.
    With subType.T(subType.WhichTest)
      subType.BetaTrial = .Beta
      subType.PowerTrial = .Power
      subType.ActAlpha = .ActAlpha
    End With

  End Sub

  Public Sub InitializeSubType(ByRef params As PowerTypes.Sens1PType, ByRef settings As PowerTypes.Sens1Type)
    Dim subType As PowerTypes.Sens1SubType

    ' N1 is the rounded share of N set by Prev, and N2 is the rest. For example, N 100 and Prev
    ' 0.3 give a product of 30, so N1 is 30 and N2 is 70.
    params.N1 = NumericHelpers.RoundHalfAway(params.N * params.Prev)

    params.N2 = params.N - params.N1
    ' Only subType.T and params.TSp are resized in this sub. params.T must already hold element
    ' ConstantHashValue(0) for the copy below.
    ReDim subType.T(params.NumTests + ConstantTable2.ConstantHashValue(1) - 1)
    subType.WhichTest = ConstantTable2.ConstantHashValue(0)
    subType.Alpha = params.Alpha
    subType.AltHypo = settings.AltHypo
    subType.N = params.N1
    subType.NumTests = ConstantTable2.ConstantHashValue(0)
    subType.P0 = params.Se0
    subType.P1 = params.Se1
    subType.PopN = settings.PopN
    ' The branch taken inside ComputeActiveAlpha sets either R0 or R01 and R02. The fields it
    ' skips are copied into params as they stand.
    ComputeActiveAlpha(subType)
    params.R0 = subType.R0
    params.R01 = subType.R01
    params.R02 = subType.R02
    params.ActAlpha = subType.ActAlpha
    params.T(ConstantTable2.ConstantHashValue(0)).ActAlpha = subType.T(ConstantTable2.ConstantHashValue(0)).ActAlpha

    ' Resets T for the second run and allocates params.TSp, which TransferSens1State later writes
    ' into.
    ReDim subType.T(params.NumTests + ConstantTable2.ConstantHashValue(1) - 1)
    ReDim params.TSp(params.NumTests + ConstantTable2.ConstantHashValue(1) - 1)
    subType.WhichTest = ConstantTable2.ConstantHashValue(0)
    subType.Alpha = params.Alpha
    subType.AltHypo = settings.AltHypoSp
    subType.N = params.N2
    subType.NumTests = ConstantTable2.ConstantHashValue(0)
    subType.P0 = params.Sp0
    subType.P1 = params.Sp1
    subType.PopN = settings.PopN
    ComputeActiveAlpha(subType)
    params.R0Sp = subType.R0
    params.R01Sp = subType.R01
    params.R02Sp = subType.R02
    params.ActAlphaSp = subType.ActAlpha
    params.TSp(ConstantTable2.ConstantHashValue(0)).ActAlpha = subType.T(ConstantTable2.ConstantHashValue(0)).ActAlpha
    params.ActAlphaSp = subType.T(ConstantTable2.ConstantHashValue(0)).ActAlpha

  End Sub

  ''' <summary>
  ''' The counts and ActAlpha change only when P0 exceeds ConstantKeyValue(5). Otherwise subType
  ''' comes back as it was passed. Each branch takes a critical count from
  ''' BinomialOrHypergeometricQuantile with P0 and then measures the attained level with the CDF.
  ''' </summary>
  Public Sub ComputeActiveAlpha(ByRef subType As PowerTypes.Sens1SubType)

    If subType.P0 > ConstantTable2.ConstantKeyValue(5) Then
      Dim alphaLevel As Double
      Dim upperAlpha As Double
      Dim degrees As Double

      Select Case subType.AltHypo
        ' The quantile is taken at ConstantKeyValue(0) minus Alpha, and ActAlpha is the
        ' probability above R0.
        Case ConstantTable2.ConstantHashValue(1)
          alphaLevel = ConstantTable2.ConstantKeyValue(0) - subType.Alpha
          subType.R0 = CDbl(Interpolation.BinomialOrHypergeometricQuantile(alphaLevel, subType.N, subType.P0, subType.PopN))
          subType.ActAlpha = ConstantTable2.ConstantKeyValue(0) - Interpolation.BinomialOrHypergeometricCdf(subType.R0, subType.N, subType.P0, subType.PopN)
          subType.T(ConstantTable2.ConstantHashValue(0)).ActAlpha = subType.ActAlpha
          ApproximationMath.StandardNormalQuantile(alphaLevel)
          If subType.N >= ConstantTable2.ConstantKeyValue(8) Then
            degrees = subType.N - ConstantTable2.ConstantKeyValue(0)
            ApproximationMath.StudentTQuantile(alphaLevel, degrees)
            Return
          End If
          degrees = ConstantTable2.ConstantKeyValue(0)
          ApproximationMath.StudentTQuantile(alphaLevel, degrees)
          Return

        ' R0 is one step below the quantile at Alpha and is floored at ConstantKeyValue(5).
        ' ActAlpha is the CDF at that lowered count.
        Case ConstantTable2.ConstantHashValue(2)
          alphaLevel = subType.Alpha
          subType.R0 = CDbl(Interpolation.BinomialOrHypergeometricQuantile(alphaLevel, subType.N, subType.P0, subType.PopN))
          subType.R0 = subType.R0 - ConstantTable2.ConstantKeyValue(0)
          If subType.R0 < ConstantTable2.ConstantKeyValue(5) Then subType.R0 = ConstantTable2.ConstantKeyValue(5)
          subType.ActAlpha = Interpolation.BinomialOrHypergeometricCdf(subType.R0, subType.N, subType.P0, subType.PopN)
          subType.T(ConstantTable2.ConstantHashValue(0)).ActAlpha = subType.ActAlpha
          ApproximationMath.StandardNormalQuantile(alphaLevel)
          If subType.N >= ConstantTable2.ConstantKeyValue(8) Then
            degrees = subType.N - ConstantTable2.ConstantKeyValue(0)
            ApproximationMath.StudentTQuantile(alphaLevel, degrees)
            Return
          End If
          degrees = ConstantTable2.ConstantKeyValue(0)
          ApproximationMath.StudentTQuantile(alphaLevel, degrees)
          Return

        ' Alpha is split between two tails. R01 comes from the lower quantile, lowered and floored
        ' like R0 above, and R02 comes from the upper quantile. The swap keeps R01 at or below
        ' R02, and ActAlpha is what lies outside the probability between them.
        Case Else
          alphaLevel = subType.Alpha / ConstantTable2.ConstantKeyValue(8)
          subType.R01 = CDbl(Interpolation.BinomialOrHypergeometricQuantile(alphaLevel, subType.N, subType.P0, subType.PopN))
          subType.R01 = subType.R01 - ConstantTable2.ConstantKeyValue(0)
          If subType.R01 < ConstantTable2.ConstantKeyValue(5) Then subType.R01 = ConstantTable2.ConstantKeyValue(5)
          upperAlpha = ConstantTable2.ConstantKeyValue(0) - alphaLevel
          subType.R02 = CDbl(Interpolation.BinomialOrHypergeometricQuantile(upperAlpha, subType.N, subType.P0, subType.PopN))
          If subType.R01 > subType.R02 Then NumericHelpers.SwapDoubles(subType.R01, subType.R02)
          subType.ActAlpha = ConstantTable2.ConstantKeyValue(0) - (Interpolation.BinomialOrHypergeometricCdf(subType.R02, subType.N, subType.P0, subType.PopN) - Interpolation.BinomialOrHypergeometricCdf(subType.R01, subType.N, subType.P0, subType.PopN))
          subType.T(ConstantTable2.ConstantHashValue(0)).ActAlpha = subType.ActAlpha
          Math.Abs(ApproximationMath.StandardNormalQuantile(alphaLevel))
          If subType.N >= ConstantTable2.ConstantKeyValue(8) Then
            degrees = subType.N - ConstantTable2.ConstantKeyValue(0)
            Math.Abs(ApproximationMath.StudentTQuantile(alphaLevel, degrees))
            Return
          End If
          degrees = ConstantTable2.ConstantKeyValue(0)
          Math.Abs(ApproximationMath.StudentTQuantile(alphaLevel, degrees))
      End Select
    End If

  End Sub

  ''' <summary>
  ''' Finish and iter are reset, each parameter is read from its grid row, and Power is derived as
  ''' ConstantKeyValue(0) minus Beta.
  ''' </summary>
  Public Sub LoadSens1Parameters(ByRef column As Integer, ByRef grid(,) As Double, ByRef params As PowerTypes.Sens1PType, ByRef settings As PowerTypes.Sens1Type)

    params.Finish = ConstantTable2.ConstantHashValue(0)
    params.iter = ConstantTable2.ConstantHashValue(0)
    params.Se0 = grid(ConstantTable2.ConstantHashValue(1), column)
    params.Se1 = grid(ConstantTable2.ConstantHashValue(2), column)
    params.Sp0 = grid(ConstantTable2.ConstantHashValue(12), column)
    params.Sp1 = grid(ConstantTable2.ConstantHashValue(7), column)
    params.Prev = grid(ConstantTable2.ConstantHashValue(15), column)
    params.Alpha = grid(ConstantTable2.ConstantHashValue(6), column)
    params.Beta = grid(ConstantTable2.ConstantHashValue(24), column)
    params.Power = ConstantTable2.ConstantKeyValue(0) - params.Beta
    params.N = grid(ConstantTable2.ConstantHashValue(8), column)
    ' Flooring N keeps the split in InitializeSubType from starting with a total below
    ' ConstantKeyValue(0).
    If params.N < ConstantTable2.ConstantKeyValue(0) Then params.N = ConstantTable2.ConstantKeyValue(0)

    ' Old1 and Old2 both restart at ConstantKeyValue(9) before the critical values are found.
    params.Old1 = ConstantTable2.ConstantKeyValue(9)
    params.Old2 = ConstantTable2.ConstantKeyValue(9)
    InitializeSubType(params, settings)

  End Sub

End Module
