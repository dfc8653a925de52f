''' <summary>
''' Computes sample size and power for a logistic regression whose variance comes from a four-term
''' cell calculation, driven by two proportions, a base probability, an odds ratio, a factor and an
''' association ratio. CalcSampleSizeAdjusted and CalcPowerAdjusted both take a z quantile for Alpha
''' (one-sided when AltHypo is 0), then call CalcCellVariance, and then solve the z-test relation.
''' The two routines solve it in opposite directions: one for N, the other for power.
''' CalcCellVariance returns the log odds ratio as the effect; when it cannot form a value it leaves
''' the ConstantKeyValue(9) marker, which makes both callers fall back to defaults.
''' ReadInputsAdjusted loads one table column into the nine inputs.
''' </summary>
Module LogRegVarianceCalculator

    Private Sub CalcSampleSizeAdjusted(ByRef N As Double,
                                       ByRef PropA As Double,
                                       ByRef PropB As Double,
                                       ByRef BaseProb As Double,
                                       ByRef OddsRatio As Double,
                                       ByRef Factor As Double,
                                       ByRef AssocRatio As Double,
                                       ByRef Alpha As Double,
                                       ByRef Power As Double,
                                       ByRef Spare As Double,
                                       ByRef AltHypo As Integer)

        Dim ZAlpha As Double
        Dim ZBeta As Double
        Dim Variance As Double
        Dim LogOddsRatio As Double

        ' N starts at ConstantKeyValue(0). It stays there when OddsRatio equals that same entry or
        ' when the variance check fails.
        N = ConstantTable2.ConstantKeyValue(0)
        If OddsRatio <> ConstantTable2.ConstantKeyValue(0) Then
            If (AltHypo = 0) Then
                ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - Alpha)
            Else
                ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - Alpha / ConstantTable2.ConstantKeyValue(8))
            End If

            ' Power is converted to zβ through the quantile of ConstantKeyValue(0) minus Power. It
            ' then enters the formula below alongside zα.
            ZBeta = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - Power)
            Variance = ConstantTable2.ConstantKeyValue(9)
            LogOddsRatio = ConstantTable2.ConstantKeyValue(9)
            CalcCellVariance(PropA, PropB, BaseProb, OddsRatio, Factor, AssocRatio, Variance, LogOddsRatio)

            ' The guard requires a variance above ConstantKeyValue(5) and a log odds ratio that is
            ' neither the marker nor ConstantKeyValue(5). Otherwise the formula is skipped.
            If (Variance > ConstantTable2.ConstantKeyValue(5) And LogOddsRatio <> ConstantTable2.ConstantKeyValue(9) And LogOddsRatio <> ConstantTable2.ConstantKeyValue(5)) Then
                ' N = (zα+zβ)²·Variance/(log OR)², rounded up. For example, zα+zβ = 2.8, Variance
                ' 9 and log OR 0.6 give 7.84·9/0.36 = 196.
                N = (ZAlpha + ZBeta) * (ZAlpha + ZBeta) * Variance / (LogOddsRatio * LogOddsRatio)
                N = Math.Ceiling(N)
                ' After rounding, N is raised to at least ConstantKeyValue(0).
                If N < ConstantTable2.ConstantKeyValue(0) Then
                    N = ConstantTable2.ConstantKeyValue(0)
                End If
            End If
        End If
    End Sub

    Private Sub CalcPowerAdjusted(ByRef N As Double,
                                  ByRef PropA As Double,
                                  ByRef PropB As Double,
                                  ByRef BaseProb As Double,
                                  ByRef OddsRatio As Double,
                                  ByRef Factor As Double,
                                  ByRef AssocRatio As Double,
                                  ByRef Alpha As Double,
                                  ByRef Spare As Double,
                                  ByRef Power As Double,
                                  ByRef AltHypo As Integer)

        Dim ZAlpha As Double
        Dim Variance As Double
        Dim LogOddsRatio As Double
        Dim Shift As Double
        Dim Upper As Double
        Dim Lower As Double
        Dim UpperTail As Double
        Dim LowerTail As Double

        ' An odds ratio equal to ConstantKeyValue(0) means no effect, so the routine reports Alpha
        ' and exits.
        If OddsRatio = ConstantTable2.ConstantKeyValue(0) Then
            Power = Alpha
            Exit Sub
        End If

        If (AltHypo = 0) Then
            ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - Alpha)
        Else
            ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - Alpha / ConstantTable2.ConstantKeyValue(8))
        End If

        Variance = ConstantTable2.ConstantKeyValue(9)
        LogOddsRatio = ConstantTable2.ConstantKeyValue(9)
        CalcCellVariance(PropA, PropB, BaseProb, OddsRatio, Factor, AssocRatio, Variance, LogOddsRatio)
        ' This default remains the result whenever the variance or log odds ratio check below
        ' fails.
        Power = Alpha

        If (Variance > ConstantTable2.ConstantKeyValue(5) And LogOddsRatio <> ConstantTable2.ConstantKeyValue(9)) Then
            ' The shift scales the log odds ratio by √N/√Variance. For example, N = 196, log OR
            ' 0.6 and Variance 9 give 14·0.6/3 = 2.8.
            Shift = Math.Sqrt(N) * LogOddsRatio / Math.Sqrt(Variance)
            Upper = -ZAlpha + Shift
            Lower = -ZAlpha - Shift
            UpperTail = ApproximationMath.StandardNormalCdf(Upper)
            LowerTail = ApproximationMath.StandardNormalCdf(Lower)
            If AltHypo = 0 Then
                'One-sided test: only one tail counts
                If OddsRatio > ConstantTable2.ConstantKeyValue(0) Then
                    LowerTail = ConstantTable2.ConstantKeyValue(5)
                Else
                    UpperTail = ConstantTable2.ConstantKeyValue(5)
                End If
            End If
            Power = ConstantTable2.ConstantKeyValue(0) - UpperTail - LowerTail
        End If
    End Sub

    ''' <summary>
    ''' Returns the log of OddsRatio and a variance built from four cell terms. The cell odds come
    ''' from a quadratic in PropA, PropB and AssocRatio, and each term is an odds-weighted share
    ''' over its own squared denominator. Any term that cannot be formed leaves Variance at the
    ''' ConstantKeyValue(9) marker.
    ''' </summary>
    Private Sub CalcCellVariance(ByVal PropA As Double,
                                 ByVal PropB As Double,
                                 ByVal BaseProb As Double,
                                 ByVal OddsRatio As Double,
                                 ByVal Factor As Double,
                                 ByVal AssocRatio As Double,
                                 ByRef Variance As Double,
                                 ByRef LogOddsRatio As Double)

        Dim OddsCopy As Double
        Dim Assoc As Double
        Dim FactorCopy As Double
        Dim CellOdds As Double
        Dim Denom As Double
        Dim Numer As Double
        Dim Middle As Double
        Dim BaseLogit As Double
        Dim BaseOdds As Double
        Dim Num1 As Double
        Dim Den1 As Double
        Dim Term1 As Double
        Dim Num2 As Double
        Dim Den2 As Double
        Dim Term2 As Double
        Dim Num3 As Double
        Dim Den3 As Double
        Dim Term3 As Double
        Dim Num4 As Double
        Dim Den4 As Double
        Dim Term4 As Double
        Dim SumInv As Double

        Variance = ConstantTable2.ConstantKeyValue(9)
        LogOddsRatio = ConstantTable2.ConstantKeyValue(9)
        ' If OddsRatio is not above ConstantKeyValue(5), LogOddsRatio keeps the marker, which
        ' makes both callers skip their formulas.
        If OddsRatio > ConstantTable2.ConstantKeyValue(5) Then
            LogOddsRatio = Math.Log(OddsRatio)
        End If

        ' Out-of-range base probabilities take the ConstantKeyValue(90) and ConstantKeyValue(313)
        ' entries instead of a logarithm, so BaseOdds is always finite.
        If BaseProb <= ConstantTable2.ConstantKeyValue(5) Then
            BaseLogit = ConstantTable2.ConstantKeyValue(90)
        ElseIf BaseProb >= ConstantTable2.ConstantKeyValue(0) Then
            BaseLogit = ConstantTable2.ConstantKeyValue(313)
        Else
            BaseLogit = Math.Log(BaseProb / (ConstantTable2.ConstantKeyValue(0) - BaseProb))
        End If
        BaseOdds = Math.Exp(BaseLogit)

        OddsCopy = OddsRatio
        Assoc = AssocRatio
        FactorCopy = Factor
        ' CellOdds is the root (Middle + √disc)/Denom of a quadratic. Math.Abs keeps the square
        ' root's argument non-negative, so rounding cannot turn it into NaN.
        Middle = PropA * (ConstantTable2.ConstantKeyValue(0) + Assoc) + PropB * (ConstantTable2.ConstantKeyValue(0) - Assoc) - ConstantTable2.ConstantKeyValue(0)
        Denom = ConstantTable2.ConstantKeyValue(8) * (ConstantTable2.ConstantKeyValue(0) - PropA) * Assoc
        Numer = Middle + Math.Sqrt(Math.Abs(Middle * Middle + ConstantTable2.ConstantKeyValue(50) * PropA * (ConstantTable2.ConstantKeyValue(0) - PropA) * Assoc))
        ' When Denom equals ConstantKeyValue(5), CellOdds is set to that entry rather than
        ' dividing by it.
        If Denom = ConstantTable2.ConstantKeyValue(5) Then
            CellOdds = ConstantTable2.ConstantKeyValue(5)
        Else
            CellOdds = Numer / Denom
        End If

        ' The four terms differ in which odds multiplier they use: none for Term1,
        ' OddsRatio·Factor for Term2, OddsRatio for Term3 and Factor for Term4. Term1 and Term3
        ' are weighted by the complement of PropB, while Term2 and Term4 are weighted by PropB and
        ' pair with CellOdds·Assoc.
        Num1 = BaseOdds * (ConstantTable2.ConstantKeyValue(0) - PropB)
        Den1 = (ConstantTable2.ConstantKeyValue(0) + CellOdds) * (ConstantTable2.ConstantKeyValue(0) + BaseOdds) * (ConstantTable2.ConstantKeyValue(0) + BaseOdds)
        If Den1 <> ConstantTable2.ConstantKeyValue(5) Then
            Term1 = Num1 / Den1
        Else
            Term1 = ConstantTable2.ConstantKeyValue(5)
        End If

        Num2 = BaseOdds * OddsCopy * FactorCopy * CellOdds * Assoc * PropB
        Den2 = (ConstantTable2.ConstantKeyValue(0) + CellOdds * Assoc) * (ConstantTable2.ConstantKeyValue(0) + BaseOdds * OddsCopy * FactorCopy) * (ConstantTable2.ConstantKeyValue(0) + BaseOdds * OddsCopy * FactorCopy)
        If Den2 = ConstantTable2.ConstantKeyValue(5) Then
            Term2 = ConstantTable2.ConstantKeyValue(5)
        Else
            Term2 = Num2 / Den2
        End If

        Num3 = BaseOdds * OddsCopy * CellOdds * (ConstantTable2.ConstantKeyValue(0) - PropB)
        Den3 = (ConstantTable2.ConstantKeyValue(0) + CellOdds) * (ConstantTable2.ConstantKeyValue(0) + BaseOdds * OddsCopy) * (ConstantTable2.ConstantKeyValue(0) + BaseOdds * OddsCopy)
        If Den3 = ConstantTable2.ConstantKeyValue(5) Then
            Term3 = ConstantTable2.ConstantKeyValue(5)
        Else
            Term3 = Num3 / Den3
        End If

        Num4 = BaseOdds * FactorCopy * PropB
        Den4 = (ConstantTable2.ConstantKeyValue(0) + CellOdds * Assoc) * (ConstantTable2.ConstantKeyValue(0) + BaseOdds * FactorCopy) * (ConstantTable2.ConstantKeyValue(0) + BaseOdds * FactorCopy)
        If Den4 <> ConstantTable2.ConstantKeyValue(5) Then
            Term4 = Num4 / Den4
        Else
            Term4 = ConstantTable2.ConstantKeyValue(5)
        End If

        ' Variance is reset to the marker here. It stays there if any term or the quotient sum
        ' equals ConstantKeyValue(5).
        Variance = ConstantTable2.ConstantKeyValue(9)
        If (Term1 <> ConstantTable2.ConstantKeyValue(5) And Term2 <> ConstantTable2.ConstantKeyValue(5) And Term3 <> ConstantTable2.ConstantKeyValue(5) And Term4 <> ConstantTable2.ConstantKeyValue(5)) Then
            SumInv = ConstantTable2.ConstantKeyValue(0) / Term1 + ConstantTable2.ConstantKeyValue(0) / Term3 + ConstantTable2.ConstantKeyValue(0) / Term2 + ConstantTable2.ConstantKeyValue(0) / Term4
            If SumInv <> ConstantTable2.ConstantKeyValue(5) Then
                ' The variance is the product of the two group sums divided by the total sum of
                ' the ConstantKeyValue(0)/Term quotients. For example, quotients 2 and 3 for Term1
                ' and Term3 and 4 and 1 for Term2 and Term4 give 5·5/10 = 2.5.
                Variance = (ConstantTable2.ConstantKeyValue(0) / Term1 + ConstantTable2.ConstantKeyValue(0) / Term3) * (ConstantTable2.ConstantKeyValue(0) / Term2 + ConstantTable2.ConstantKeyValue(0) / Term4)
                Variance = Variance / SumInv
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies one table column into nine inputs. It resets both codes to ConstantHashValue(0) and
    ''' presets both results to the marker.
    ''' </summary>
    Private Sub ReadInputsAdjusted(ByRef ErrorCode As Integer,
                                   ByRef WarningCode As Integer,
                                   ByRef Col As Integer,
                                   ByRef Result1 As Double,
                                   ByRef Result2 As Double,
                                   ByRef Input1 As Double,
                                   ByRef Input2 As Double,
                                   ByRef Input3 As Double,
                                   ByRef Input4 As Double,
                                   ByRef Input5 As Double,
                                   ByRef Input6 As Double,
                                   ByRef Input7 As Double,
                                   ByRef Input8 As Double,
                                   ByRef Input9 As Double,
                                   ByRef Table As Double(,),
                                   ByRef Complement As Double)

        ErrorCode = ConstantTable2.ConstantHashValue(0)
        WarningCode = ConstantTable2.ConstantHashValue(0)
        Input1 = Table(ConstantTable2.ConstantHashValue(1), Col)
        Input2 = Table(ConstantTable2.ConstantHashValue(2), Col)
        Input3 = Table(ConstantTable2.ConstantHashValue(24), Col)
        Input4 = Table(ConstantTable2.ConstantHashValue(25), Col)
        Input5 = Table(ConstantTable2.ConstantHashValue(12), Col)
        Input6 = Table(ConstantTable2.ConstantHashValue(7), Col)
        Input7 = Table(ConstantTable2.ConstantHashValue(15), Col)
        ' Two rows are stored scaled and are divided by ConstantKeyValue(10) on reading.
        ' Complement is taken from Input6, not from a scaled value.
        Input8 = Table(ConstantTable2.ConstantHashValue(8), Col) / ConstantTable2.ConstantKeyValue(10)
        Input9 = Table(ConstantTable2.ConstantHashValue(6), Col) / ConstantTable2.ConstantKeyValue(10)
        Complement = ConstantTable2.ConstantKeyValue(0) - Input6
        Result1 = ConstantTable2.ConstantKeyValue(9)
        Result2 = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Names parameter positions 0 through 10; only P0, Alpha, N and Power get descriptive names.
    ''' </summary>
    Private Enum VarianceParameter As Integer
        Slot0 = 0
        P0 = 1
        Slot2 = 2
        Alpha = 3
        Slot4 = 4
        N = 5
        Slot6 = 6
        Slot7 = 7
        Slot8 = 8
        Slot9 = 9
        Power = 10
    End Enum

End Module
