''' <summary>
''' Reads one column of ColumnData into an AllocationResults record, then computes a power for
''' comparing D1 with D0, two differences taken against the same Proportion.
''' ProportionMinDataEntrySingle must run first, because ProportionMinCalculatePower reads the
''' proportions, differences, Alpha, M and group sizes it leaves in the same Temp. Row positions
''' come from ConstantTable2.ConstantHashValue, and boundary values come from
''' ConstantTable2.ConstantKeyValue. ProportionMinBuildControlLabels separately maps column headings
''' to variable names.
''' </summary>
Module SecondSolverModule
#Region "Data Entry Functions for ProportionMin"

    ''' <summary>
    ''' NumRows is stored as Allocation and picks the group-size branch below. Fields skipped by the
    ''' early exit or by an unmatched case keep whatever Temp already held.
    ''' </summary>
    Private Sub ProportionMinDataEntrySingle(ByRef Col As Integer, ByRef Temp As PassStructures.AllocationResults, ByRef ColumnData As Double(,), ByRef NumRows As Integer)
      'This subroutine processes the data in the portion of ColumnData which relates to the column Col
      'Col stands for a column in the spreadsheet.

      Temp.Allocation = NumRows
      Temp.M = ColumnData(ConstantTable2.ConstantHashValue(7), Col)
      Temp.Proportion = ColumnData(ConstantTable2.ConstantHashValue(12), Col)
      ' If Proportion equals ConstantKeyValue(9), nothing else is read. A later
      ' ProportionMinCalculatePower then fails its Proportion guard, so Power ends at
      ' ConstantKeyValue(9), not ConstantKeyValue(5).
      If Temp.Proportion = ConstantTable2.ConstantKeyValue(9) Then
        Temp.Power = ConstantTable2.ConstantKeyValue(5)
        Exit Sub
      End If

      ' At 0 the two rows hold P20 and P21, and the differences are derived from them. At
      ' ConstantHashValue(1) the rows hold D0 and D1, and the proportions are derived. For
      ' Proportion 0.3 and P21 0.45, D1 is 0.15. Any other value sets none of the four.
      Select Case Temp.SpecificNIsD1
        Case 0
          Temp.P20 = ColumnData(ConstantTable2.ConstantHashValue(1), Col)
          Temp.P21 = ColumnData(ConstantTable2.ConstantHashValue(2), Col)
          Temp.D0 = Temp.P20 - Temp.Proportion     'Compute D0 from P20
          Temp.D1 = Temp.P21 - Temp.Proportion     'Compute D1 from P21
        Case ConstantTable2.ConstantHashValue(1)
          Temp.D0 = ColumnData(ConstantTable2.ConstantHashValue(1), Col)
          Temp.D1 = ColumnData(ConstantTable2.ConstantHashValue(2), Col)
          Temp.P20 = Temp.Proportion + Temp.D0     'Compute P20 from D0
          Temp.P21 = Temp.Proportion + Temp.D1     'Compute P21 from D1
      End Select
      Temp.Alpha = ColumnData(ConstantTable2.ConstantHashValue(15), Col)
      Temp.Power = ColumnData(ConstantTable2.ConstantHashValue(8), Col)
      ' Both start equal, but only Power is overwritten by the power step, so PowerTarget keeps
      ' the requested value.
      Temp.PowerTarget = ColumnData(ConstantTable2.ConstantHashValue(8), Col)

      ' Codes 1, 11 and 12 read N1 and N2. Codes 0, 2, 10 and 13 read N1 and a ratio R. Codes 3
      ' and 14 read a total N and PercentInGroup1 from the same two rows. Any other code leaves
      ' the sizes unchanged.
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
              ' N2 is N1 times R, rounded half away from zero, made non-negative and then floored
              ' at ConstantKeyValue(0). Ratio is recomputed from the rounded sizes. For example,
              ' N1 = 10 and R = 1.25 give 12.5, which rounds to 13, so Ratio is 1.3, not 1.25.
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
          ' Totals equal to ConstantKeyValue(5), ConstantKeyValue(0) or ConstantKeyValue(8) get
          ' fixed splits. Cases are tested in order and the first match wins, so only other totals
          ' reach the proportional split.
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
              ' If N = 25 and the scaled share comes to 12.5, N1 rounds to 13 and N2 takes the
              ' remaining 12. ActualPercentInGroup1 then reflects 13/25 rather than the requested
              ' PercentInGroup1.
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
    ''' ReDim without Preserve replaces the caller's array. The loop visits every index from
    ''' ConstantHashValue(0) through NumColumns, so ColumnHeadings needs an entry for each index and
    ''' each entry must be a valid index into VariableNames, or an IndexOutOfRangeException is
    ''' raised.
    ''' </summary>
    Private Sub ProportionMinBuildControlLabels(ByVal NumColumns As Integer, ByVal VariableNames As String(), ByVal ColumnHeadings As Integer(), ByRef ControlLabels As String())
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

#Region "Calculational Functions for ProportionMin"

    ''' <summary>
    ''' Power starts at ConstantKeyValue(9). It changes only when every guard passes and
    ''' TestDirection matches a handled case. TestDirection is the only field read from Options.
    ''' </summary>
    Private Sub ProportionMinCalculatePower(ByRef Temp As PassStructures.AllocationResults, ByRef Options As PassStructures.CrossoverInputSet)
      Dim Variance1 As Double, Variance2 As Double, StdError As Double, ZValue As Double
      Dim TestDirection As Integer
      Dim LowerArg As Double, PowerLower As Double, ZUpper As Double, Upper As Double, Lower As Double, PowerUpper As Double, PowerBoth As Double
      Dim P21Squared As Double, P1Squared As Double, P21Fourth As Double, P1Fourth As Double
      Dim UpperArg As Double, UpperPower As Double, AlphaArg As Double, ZLower As Double

      Temp.Power = ConstantTable2.ConstantKeyValue(9)
      If Temp.D1 <> ConstantTable2.ConstantKeyValue(9) Then
        If Temp.P2 <> ConstantTable2.ConstantKeyValue(9) Then
          ' N1 and N2 are divisors in the standard error, and M is a divisor through M + M, so all
          ' three are bounded before use.
          If Temp.Proportion <> ConstantTable2.ConstantKeyValue(9) AndAlso Temp.Alpha <> ConstantTable2.ConstantKeyValue(9) AndAlso Temp.N1 > ConstantTable2.ConstantKeyValue(5) AndAlso Temp.N2 > ConstantTable2.ConstantKeyValue(5) AndAlso Temp.M >= ConstantTable2.ConstantKeyValue(8) Then
            P21Squared = Temp.P21 * Temp.P21
            P1Squared = Temp.Proportion * Temp.Proportion
            P21Fourth = P21Squared * P21Squared
            P1Fourth = P1Squared * P1Squared
            ' Each variance is P²/(2M) + P⁴. For P = 0.5 and M = 2, that is 0.0625 + 0.0625 =
            ' 0.125.
            Variance1 = P21Squared / (Temp.M + Temp.M) + P21Fourth
            Variance2 = P1Squared / (Temp.M + Temp.M) + P1Fourth
            StdError = System.Math.Sqrt(Variance1 / Temp.N1 + Variance2 / Temp.N2)
            ' A gap D1 − D0 of 0.1 with StdError 0.05 gives a ZValue of 2.
            ZValue = (Temp.D1 - Temp.D0) / StdError
            TestDirection = Options.TestDirection

            ' Shifting by ConstantHashValue(1) maps three TestDirection codes to cases 0 to 2. Any
            ' other code leaves Power at ConstantKeyValue(9).
            Select Case TestDirection - ConstantTable2.ConstantHashValue(1)
              Case 0
                AlphaArg = ConstantTable2.ConstantKeyValue(0) - Temp.Alpha
                LowerArg = ApproximationMath.StandardNormalQuantile(AlphaArg) - ZValue
                PowerLower = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(LowerArg)
                Temp.Power = PowerLower
              Case 1
                UpperArg = ApproximationMath.StandardNormalQuantile(Temp.Alpha) - ZValue
                UpperPower = ApproximationMath.StandardNormalCdf(UpperArg)
                Temp.Power = UpperPower
              Case 2
                ' The two-sided case splits Alpha by ConstantKeyValue(8) and sums the
                ' probabilities beyond both shifted quantiles.
                AlphaArg = Temp.Alpha / ConstantTable2.ConstantKeyValue(8)
                ZUpper = ApproximationMath.StandardNormalQuantile(AlphaArg)
                AlphaArg = ConstantTable2.ConstantKeyValue(0) - Temp.Alpha / ConstantTable2.ConstantKeyValue(8)
                ZLower = ApproximationMath.StandardNormalQuantile(AlphaArg)
                Upper = ZUpper - ZValue
                Lower = ZLower - ZValue
                PowerUpper = ApproximationMath.StandardNormalCdf(Upper)
                PowerBoth = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Lower)
                Temp.Power = PowerUpper + PowerBoth
            End Select
          End If
        End If
      End If
    End Sub

#End Region

    ''' <summary>
    ''' Values are explicit, skip 9 and 10, and are not in declaration order (Fixed11 comes after
    ''' R), so conversions from Integer depend on the numbers, not on position. Unlike StepKind,
    ''' this enum also has D0 = 15.
    ''' </summary>
    Private Enum StepKindAlt As Integer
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
      D0 = 15
      D1 = 14
    End Enum

End Module
