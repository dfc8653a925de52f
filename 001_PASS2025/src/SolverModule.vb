''' <summary>
''' Reads one column of ColumnData into an AllocationResults record, then computes a two-sided power
''' for D1, the difference between P2 and Proportion. ProportionDataEntrySingle fills Temp first,
''' and ProportionCalculatePower reads the same fields afterwards. Unlike the ProportionMin pair,
''' only one difference is tracked and the test direction does not change the formula.
''' ProportionBuildControlLabels maps headings to names, and SelectFixedValue is a one-key lookup.
''' </summary>
Module SolverModule
#Region "Data Entry Functions for Proportion"

    ''' <summary>
    ''' Uses the same row layout as ProportionMinDataEntrySingle, except that the
    ''' ConstantHashValue(1) row holds a single P2 or D1 and no ConstantHashValue(2) row is read.
    ''' </summary>
    Private Sub ProportionDataEntrySingle(ByRef Col As Integer, ByRef Temp As PassStructures.AllocationResults, ByRef ColumnData As Double(,), ByRef NumRows As Integer)
      'This subroutine processes the data in the portion of ColumnData which relates to the column Col

      Temp.Allocation = NumRows
      Temp.M = ColumnData(ConstantTable2.ConstantHashValue(7), Col)
      Temp.Proportion = ColumnData(ConstantTable2.ConstantHashValue(12), Col)
      If Temp.Proportion = ConstantTable2.ConstantKeyValue(9) Then
        Temp.Power = ConstantTable2.ConstantKeyValue(5)
        Exit Sub
      End If

      ' With SpecificNIsD1 at 0, P2 is read and D1 = P2 − Proportion, so 0.4 against 0.25 gives
      ' 0.15. At ConstantHashValue(1) the reverse is done. Other values set neither field.
      Select Case Temp.SpecificNIsD1
        Case 0
          Temp.P2 = ColumnData(ConstantTable2.ConstantHashValue(1), Col)
          Temp.D1 = Temp.P2 - Temp.Proportion     'Compute D1 from P2
        Case ConstantTable2.ConstantHashValue(1)
          Temp.D1 = ColumnData(ConstantTable2.ConstantHashValue(1), Col)
          Temp.P2 = Temp.Proportion + Temp.D1     'Compute P2 from D1
      End Select
      Temp.Alpha = ColumnData(ConstantTable2.ConstantHashValue(15), Col)
      Temp.Power = ColumnData(ConstantTable2.ConstantHashValue(8), Col)
      Temp.PowerTarget = ColumnData(ConstantTable2.ConstantHashValue(8), Col)

      ' A code outside the listed ones leaves N, N1 and N2 as Temp held them, and the power step
      ' then tests those earlier values.
      Select Case Temp.Allocation
        Case 1, 11, 12
          Temp.N1 = NumericHelpers.RoundHalfAway(ColumnData(ConstantTable2.ConstantHashValue(6), Col))
          If Temp.N1 < ConstantTable2.ConstantKeyValue(0) Then
            Temp.N1 = ConstantTable2.ConstantKeyValue(0)
          End If
          Temp.N2 = NumericHelpers.RoundHalfAway(ColumnData(ConstantTable2.ConstantHashValue(24), Col))
          If Temp.N2 < ConstantTable2.ConstantKeyValue(0) Then
            Temp.N2 = ConstantTable2.ConstantKeyValue(0)
          End If
          Temp.N = Temp.N1 + Temp.N2
        Case 0, 2, 10, 13
          Temp.N1 = NumericHelpers.RoundHalfAway(ColumnData(ConstantTable2.ConstantHashValue(6), Col))
          If Temp.N1 < ConstantTable2.ConstantKeyValue(0) Then
            Temp.N1 = ConstantTable2.ConstantKeyValue(0)
          End If
          Temp.R = ColumnData(ConstantTable2.ConstantHashValue(24), Col)
          Select Case Temp.N1
            Case ConstantTable2.ConstantKeyValue(5)
              Temp.N1 = ConstantTable2.ConstantKeyValue(5)
              Temp.N2 = ConstantTable2.ConstantKeyValue(5)
              Temp.Ratio = ConstantTable2.ConstantKeyValue(5)
            Case Else
              ' Because N2 is rounded, Ratio is the achieved ratio, not the requested R. N1 = 7
              ' and R = 1.5 give 10.5, which rounds to 11, so Ratio is about 1.571.
              Temp.N2 = System.Math.Abs(NumericHelpers.RoundHalfAway(Temp.N1 * Temp.R))
              If Temp.N2 < ConstantTable2.ConstantKeyValue(0) Then
                Temp.N2 = ConstantTable2.ConstantKeyValue(0)
              End If
              Temp.Ratio = Temp.N2 / Temp.N1
          End Select
          Temp.N = Temp.N1 + Temp.N2
        Case 3, 14
          Temp.N = NumericHelpers.RoundHalfAway(ColumnData(ConstantTable2.ConstantHashValue(6), Col))
          Temp.PercentInGroup1 = ColumnData(ConstantTable2.ConstantHashValue(24), Col)
          Select Case Temp.N
            Case ConstantTable2.ConstantKeyValue(5)
              Temp.N1 = ConstantTable2.ConstantKeyValue(5)
              Temp.N2 = ConstantTable2.ConstantKeyValue(5)
              Temp.ActualPercentInGroup1 = ConstantTable2.ConstantKeyValue(5)
            Case ConstantTable2.ConstantKeyValue(0)
              If Temp.PercentInGroup1 >= ConstantTable2.ConstantKeyValue(6) Then
                Temp.N1 = ConstantTable2.ConstantKeyValue(0)
                Temp.N2 = ConstantTable2.ConstantKeyValue(5)
                Temp.ActualPercentInGroup1 = ConstantTable2.ConstantKeyValue(10)
              Else
                Temp.N1 = ConstantTable2.ConstantKeyValue(5)
                Temp.N2 = ConstantTable2.ConstantKeyValue(0)
                Temp.ActualPercentInGroup1 = ConstantTable2.ConstantKeyValue(5)
              End If
            Case ConstantTable2.ConstantKeyValue(8)
              Temp.N1 = ConstantTable2.ConstantKeyValue(0)
              Temp.N2 = ConstantTable2.ConstantKeyValue(0)
              Temp.ActualPercentInGroup1 = ConstantTable2.ConstantKeyValue(6)
            Case Else
              ' N2 is the absolute remainder, so N1 + N2 equals N only while the rounded N1 does
              ' not exceed N.
              Temp.N1 = System.Math.Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(Temp.N * Temp.PercentInGroup1 / ConstantTable2.ConstantKeyValue(10))))
              If Temp.N1 < ConstantTable2.ConstantKeyValue(0) Then
                Temp.N1 = ConstantTable2.ConstantKeyValue(0)
              End If
              Temp.N2 = System.Math.Abs(Temp.N - Temp.N1)
              Temp.ActualPercentInGroup1 = Temp.N1 / Temp.N * ConstantTable2.ConstantKeyValue(10)
          End Select
      End Select
    End Sub

    ''' <summary>
    ''' Position Index of ControlLabels receives VariableNames(ColumnHeadings(Index)), for every
    ''' Index from ConstantHashValue(0) through NumColumns. The earlier contents of the caller's
    ''' array are discarded.
    ''' </summary>
    Private Sub ProportionBuildControlLabels(ByVal NumColumns As Integer, ByVal VariableNames As String(), ByVal ColumnHeadings As Integer(), ByRef ControlLabels As String())
      ReDim ControlLabels(NumColumns + ConstantTable2.ConstantHashValue(1) - 1)

      'Remap VariableNames based on ColumnHeadings
      Dim LastColumn As Integer = NumColumns
      Dim Index As Integer = ConstantTable2.ConstantHashValue(0)
      Do While Index <= LastColumn
        ControlLabels(Index) = VariableNames(ColumnHeadings(Index))
        Index += ConstantTable2.ConstantHashValue(1)
      Loop
    End Sub

#End Region
#Region "Calculational Functions for Proportion"

    ''' <summary>
    ''' The test is always two-sided, whatever Options holds. Power stays at ConstantKeyValue(9)
    ''' unless every condition in the single AndAlso chain holds, and evaluation stops at the first
    ''' condition that fails.
    ''' </summary>
    Private Sub ProportionCalculatePower(ByRef Temp As PassStructures.AllocationResults, ByRef Options As PassStructures.CrossoverInputSet)
      Dim P2Squared As Double, P1Squared As Double, P2Fourth As Double, P1Fourth As Double
      Dim Variance1 As Double, Variance2 As Double, StdError As Double, ZValue As Double
      Dim AlphaArg As Double, ZUpper As Double, ZLower As Double, Upper As Double, Lower As Double
      Dim PowerUpper As Double, PowerLower As Double

      Temp.Power = ConstantTable2.ConstantKeyValue(9)
      If Temp.D1 <> ConstantTable2.ConstantKeyValue(9) AndAlso Temp.P2 <> ConstantTable2.ConstantKeyValue(9) AndAlso Temp.Proportion <> ConstantTable2.ConstantKeyValue(9) AndAlso Temp.Alpha <> ConstantTable2.ConstantKeyValue(9) AndAlso Temp.N1 > ConstantTable2.ConstantKeyValue(5) AndAlso Temp.N2 > ConstantTable2.ConstantKeyValue(5) AndAlso Temp.M >= ConstantTable2.ConstantKeyValue(8) Then
        P2Squared = Temp.P2 * Temp.P2
        P1Squared = Temp.Proportion * Temp.Proportion
        P2Fourth = P2Squared * P2Squared
        P1Fourth = P1Squared * P1Squared
        ' The variances follow P²/(2M) + P⁴ for P2 and for Proportion. Each is divided by its own
        ' group size inside the square root.
        Variance1 = P2Squared / (Temp.M + Temp.M) + P2Fourth
        Variance2 = P1Squared / (Temp.M + Temp.M) + P1Fourth
        StdError = System.Math.Sqrt(Variance1 / Temp.N1 + Variance2 / Temp.N2)
        ' Z here is D1 itself in standard-error units, not a difference of differences. For
        ' example, 0.15 over 0.05 gives 3.
        ZValue = Temp.D1 / StdError

        ' Alpha is split by ConstantKeyValue(8) between the two tails. Power is the CDF at ZUpper
        ' − ZValue plus the complement of the CDF at ZLower − ZValue.
        AlphaArg = Temp.Alpha / ConstantTable2.ConstantKeyValue(8)
        ZUpper = ApproximationMath.StandardNormalQuantile(AlphaArg)
        AlphaArg = ConstantTable2.ConstantKeyValue(0) - Temp.Alpha / ConstantTable2.ConstantKeyValue(8)
        ZLower = ApproximationMath.StandardNormalQuantile(AlphaArg)
        Upper = ZUpper - ZValue
        Lower = ZLower - ZValue
        PowerUpper = ApproximationMath.StandardNormalCdf(Upper)
        PowerLower = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Lower)
        Temp.Power = PowerUpper + PowerLower
      End If
    End Sub

#End Region

    ''' <summary>
    ''' Only Key 183 maps to -35. Every other key, including negative ones, returns -1.
    ''' </summary>
    Friend Function SelectFixedValue(ByVal Key As Integer) As Integer
      Select Case Key
        Case 183
          Return -35
      End Select
      Return -1
    End Function

    ''' <summary>
    ''' Values are explicit and not in declaration order, with Fixed11 declared after R and 9, 10
    ''' and 15 absent. Conversions from Integer therefore depend on the numbers, and this enum has
    ''' no D0 member.
    ''' </summary>
    Private Enum StepKind As Integer
      Empty = 0
      Linear = 1
      Quadratic = 2
      Cubic = 3
      M = 4
      Alpha = 5
      Power = 6
      N1 = 7
      Fixed8 = 8
      Fixed12 = 12
      R = 13
      Fixed11 = 11
      D1 = 14
    End Enum

End Module
