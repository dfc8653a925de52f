' Computes power and beta for F-based trial designs, and critical values from
' correlation-coefficient and standard normal quantiles. A shared PASSCAType record P and the
' two-dimensional MatAv array link three of the routines. StoreCriticalValues clamps CA1 and CA20
' and writes the inputs into column IRS of MatAv. ComputeTrialPower rounds the group sizes,
' derives two F shape values and writes beta and power into that same column, and LoadMatrixInputs
' reads the stored rows back. The other routines take and return everything through ByRef
' arguments, and where an AltHypo code is given it selects one tail or both.
Imports System.Math

Module PowerCalculator9

    ''' <summary>
    ''' Every argument is ByRef, so P's N2, K2, BetaTrial and PowerTrial and column IRS of MatAv all
    ''' change in the caller.
    ''' </summary>
    Public Sub ComputeTrialPower(ByRef IRS As Integer,
        ByRef MatAv As Double(,), ByRef P As PowerTypes.PASSCAType)

        Dim Z_Beta_Over As Double, Z_BetaD As Double, Z_BetaC As Double, Z_Alpha As Double,
            Z_Beta_Low As Double, Num_B As Double, phiq As Double

        'Get K2 and N2 from their hold values.
        If P.K2Hold < ConstantTable2.ConstantKeyValue(5) Then
            ' Abs(Int(-Abs(x))) rounds the magnitude up to a whole number because Int floors
            ' toward negative infinity: 7.2 becomes -7.2, floors to -8 and ends as 8, while 7
            ' stays 7. A hold value under ConstantKeyValue(5) is scaled by K1 first, so if K2Hold
            ' 0.4 falls below that threshold and K1 is 12, the product 4.8 rounds up to 5.
            P.K2 = Abs(Int(-Abs(P.K2Hold * P.K1)))
        Else
            P.K2 = Abs(Int(-Abs(P.K2Hold)))
        End If

        ' N2 follows the same rule as K2, with N1 as the scale for a hold value below the
        ' threshold.
        If P.N2Hold < ConstantTable2.ConstantKeyValue(5) Then
            P.N2 = Abs(Int(-Abs(P.N2Hold * P.N1)))
        Else
            P.N2 = Abs(Int(-Abs(P.N2Hold)))
        End If

        Dim i_q_flag As Integer
        ' Each size becomes 1 when it exceeds ConstantKeyValue(154) and 0 otherwise; if either
        ' indicator equals ConstantHashValue(0) the case is treated as unsolvable. Or does not
        ' short-circuit, but both sides are plain comparisons.
        If If(Not (P.N1 <= ConstantTable2.ConstantKeyValue(154)), 1, 0) = ConstantTable2.ConstantHashValue(0) Or
            If(Not (P.N2 <= ConstantTable2.ConstantKeyValue(154)), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
            i_q_flag = 0
        Else
            i_q_flag = 1
        End If

        'If not solvable do not try to solve.
        If i_q_flag = 0 Then
            ' On this path the trial results get fixed constants and nothing is written to MatAv,
            ' so the column keeps what StoreCriticalValues or an earlier pass put there.
            P.BetaTrial = ConstantTable2.ConstantKeyValue(0)
            P.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            Return
        End If

        ' These writes replace the N2Hold and K2Hold values that StoreCriticalValues put in rows
        ' ConstantHashValue(4) and (25) with the rounded N2 and K2; the hold values survive in
        ' rows (18) and (48).
        MatAv(ConstantTable2.ConstantHashValue(8), IRS) = P.N1
        MatAv(ConstantTable2.ConstantHashValue(4), IRS) = P.N2
        MatAv(ConstantTable2.ConstantHashValue(24), IRS) = P.K1
        MatAv(ConstantTable2.ConstantHashValue(25), IRS) = P.K2

        Dim Num_F As Double
        ' AR_N1_K1 and Num_F are products of the offset N and K for the first and second design;
        ' both feed the branch test and the ratio chain in Num_B.
        Dim AR_N1_K1 As Double = (P.N1 - ConstantTable2.ConstantKeyValue(0)) * (P.K1 - ConstantTable2.ConstantKeyValue(0))
        Num_F = (P.N2 - ConstantTable2.ConstantKeyValue(0)) * (P.K2 - ConstantTable2.ConstantKeyValue(0))

        Dim h_i_flag As Integer
        ' The direct path is taken only when both products exceed ConstantKeyValue(19) and both K
        ' values exceed ConstantKeyValue(245); failing any one of the four checks sends control to
        ' the ratio-based path.
        If AR_N1_K1 > ConstantTable2.ConstantKeyValue(19) And Num_F > ConstantTable2.ConstantKeyValue(19) And
            P.K1 > ConstantTable2.ConstantKeyValue(245) And P.K2 > ConstantTable2.ConstantKeyValue(245) Then
            h_i_flag = 0
        Else
            h_i_flag = 1
        End If

        Dim Gld As Double, Phi2_H_B As Double,
            Var_F_1 As Double, Summation As Double
        Dim adj_flag As Integer

        If h_i_flag = 0 Then
            ' With DFlag zero each shape comes straight from its own N; otherwise both shapes get
            ' one value built from N1 and Phi, so N2 plays no part.
            If P.DFlag = 0 Then
                Phi2_H_B = P.N1 - ConstantTable2.ConstantKeyValue(0)
                Var_F_1 = P.N2 - ConstantTable2.ConstantKeyValue(0)
            Else
                'Adjusted test.
                Phi2_H_B = P.N1 - ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(137) * P.Phi * P.Phi
                ' Phi squared must differ from ConstantKeyValue(0), otherwise this Double division
                ' yields infinity or NaN.
                Phi2_H_B /= ConstantTable2.ConstantKeyValue(0) - P.Phi * P.Phi
                Var_F_1 = Phi2_H_B
            End If
        Else
            ' Gld multiplies a ratio of the first product with a ratio of N2; Num_B chains six
            ' ratios reusing AR_N1_K1, Num_F and the sizes, so any offset denominator reaching
            ' zero makes both values non-finite.
            Gld = (AR_N1_K1) / (AR_N1_K1 - ConstantTable2.ConstantKeyValue(8))
            Gld = Gld * ((P.N2 - ConstantTable2.ConstantKeyValue(0)) / (P.N2 - ConstantTable2.ConstantKeyValue(51)))

            Num_B = (P.N1 + ConstantTable2.ConstantKeyValue(0)) / (P.N2 - ConstantTable2.ConstantKeyValue(51))
            Num_B *= (P.N2 - ConstantTable2.ConstantKeyValue(0)) / (P.N2 - ConstantTable2.ConstantKeyValue(154))
            Num_B *= (P.N2 - ConstantTable2.ConstantKeyValue(0)) / (P.N1 - ConstantTable2.ConstantKeyValue(0))
            Num_B *= (Num_F + ConstantTable2.ConstantKeyValue(8)) / (AR_N1_K1 - ConstantTable2.ConstantKeyValue(8))
            Num_B *= AR_N1_K1 / (AR_N1_K1 - ConstantTable2.ConstantKeyValue(50))
            Num_B *= AR_N1_K1 / Num_F

            ' adj_flag only mirrors whether DFlag is zero, and it selects the plain or revised
            ' formula for both shapes.
            If P.DFlag = 0 Then
                adj_flag = 0
            Else
                adj_flag = 1
            End If

            If adj_flag = 0 Then
                Phi2_H_B = Num_B + Num_B - (Gld * Num_B) - Gld * Gld

                ' A combination that is not above ConstantKeyValue(5) is not used as a divisor;
                ' Phi2_H_B takes the fallback ConstantKeyValue(10) instead.
                If Phi2_H_B > ConstantTable2.ConstantKeyValue(5) Then
                    Phi2_H_B = ConstantTable2.ConstantKeyValue(8) / Phi2_H_B * Gld * Gld
                Else
                    Phi2_H_B = ConstantTable2.ConstantKeyValue(10)
                End If

                ' Var_F_1 divides by Gld minus ConstantKeyValue(0), so that exact value is guarded
                ' and replaced by the same fallback constant.
                If Gld <> ConstantTable2.ConstantKeyValue(0) Then
                    Var_F_1 = (Gld + Gld) / (Gld - ConstantTable2.ConstantKeyValue(0))
                Else
                    Var_F_1 = ConstantTable2.ConstantKeyValue(10)
                End If
            Else
                'Revised adjusted test.
                Summation = Gld - ConstantTable2.ConstantKeyValue(8) * P.Phi * P.Phi / (P.N1 - ConstantTable2.ConstantKeyValue(0))

                Phi2_H_B =
                    (Num_B - (Gld * Gld) - (ConstantTable2.ConstantKeyValue(50) * P.Phi * P.Phi / (P.N1 - ConstantTable2.ConstantKeyValue(0)))) *
                    (ConstantTable2.ConstantKeyValue(8) - Summation) -
                    (Summation * Summation * (Summation - ConstantTable2.ConstantKeyValue(0)))

                ' Unlike the plain branch, which needs a value greater than ConstantKeyValue(5),
                ' only equality with that constant triggers the fallback here, so a value below it
                ' is still used as a divisor.
                If Phi2_H_B <> ConstantTable2.ConstantKeyValue(5) Then
                    Phi2_H_B = ConstantTable2.ConstantKeyValue(8) * Summation * Summation / Phi2_H_B
                Else
                    Phi2_H_B = ConstantTable2.ConstantKeyValue(10)
                End If

                ' Same guard as for Gld: the divisor Summation minus ConstantKeyValue(0) must not
                ' vanish.
                If Summation <> ConstantTable2.ConstantKeyValue(0) Then
                    Var_F_1 = (Summation + Summation) / (Summation - ConstantTable2.ConstantKeyValue(0))
                Else
                    Var_F_1 = ConstantTable2.ConstantKeyValue(10)
                End If
            End If
        End If

        ' Phi2_H_B and Var_F_1 are the two shapes for every F quantile and CDF call below, and
        ' each branch scales its critical value by ratios from CA1, CA20 and CA21 before taking
        ' the CDF.
        Select Case P.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                Z_Alpha = ApproximationMath.FDistributionQuantile(P.Alpha, Phi2_H_B, Var_F_1)

                ' Z_Beta_Low is (C0 - CA1)/(C0 - CA20) divided by the critical value, then
                ' multiplied by (C0 - CA1)/(C0 - CA21); the CDF there is beta for this tail and
                ' power is its complement.
                Z_Beta_Over = (ConstantTable2.ConstantKeyValue(0) - P.CA1) / (ConstantTable2.ConstantKeyValue(0) - P.CA20)
                Z_Beta_Over /= Z_Alpha

                Z_Beta_Low = (ConstantTable2.ConstantKeyValue(0) - P.CA1) / (ConstantTable2.ConstantKeyValue(0) - P.CA21)
                Z_Beta_Low *= Z_Beta_Over

                P.BetaTrial = ApproximationMath.FDistributionCdf(Z_Beta_Low, Phi2_H_B, Var_F_1)
                P.PowerTrial = ConstantTable2.ConstantKeyValue(0) - P.BetaTrial
            ' This code takes the quantile at ConstantKeyValue(0) minus Alpha and stores the CDF
            ' value as power rather than beta.
            Case ConstantTable2.ConstantHashValue(2)
                phiq = ConstantTable2.ConstantKeyValue(0) - P.Alpha

                Z_Alpha = ApproximationMath.FDistributionQuantile(phiq, Phi2_H_B, Var_F_1)

                Z_Beta_Over = (ConstantTable2.ConstantKeyValue(0) - P.CA1) / (ConstantTable2.ConstantKeyValue(0) - P.CA20)
                Z_Beta_Over /= Z_Alpha

                Z_Beta_Low = (ConstantTable2.ConstantKeyValue(0) - P.CA1) / (ConstantTable2.ConstantKeyValue(0) - P.CA21)
                Z_Beta_Low *= Z_Beta_Over

                P.PowerTrial = ApproximationMath.FDistributionCdf(Z_Beta_Low, Phi2_H_B, Var_F_1)
                P.BetaTrial = ConstantTable2.ConstantKeyValue(0) - P.PowerTrial
            Case Else
                'Two-sided test: split alpha over both tails.
                Dim Z_AlphaB15 As Double = P.Alpha / ConstantTable2.ConstantKeyValue(8)

                Z_Alpha = ApproximationMath.FDistributionQuantile(Z_AlphaB15, Phi2_H_B, Var_F_1)

                Z_Beta_Over = (ConstantTable2.ConstantKeyValue(0) - P.CA1) / (ConstantTable2.ConstantKeyValue(0) - P.CA20)
                Z_Beta_Over /= Z_Alpha

                Z_Beta_Low = (ConstantTable2.ConstantKeyValue(0) - P.CA1) / (ConstantTable2.ConstantKeyValue(0) - P.CA21)
                Z_Beta_Low *= Z_Beta_Over

                ' Z_BetaC uses the lower quantile at Alpha/ConstantKeyValue(8), Z_BetaD the upper
                ' one at its complement, and beta is their difference.
                Z_BetaC = ApproximationMath.FDistributionCdf(Z_Beta_Low, Phi2_H_B, Var_F_1)

                phiq = ConstantTable2.ConstantKeyValue(0) - Z_AlphaB15

                Z_Alpha = ApproximationMath.FDistributionQuantile(phiq, Phi2_H_B, Var_F_1)

                Z_Beta_Over = (ConstantTable2.ConstantKeyValue(0) - P.CA1) / (ConstantTable2.ConstantKeyValue(0) - P.CA20)
                Z_Beta_Over /= Z_Alpha

                Z_Beta_Low = (ConstantTable2.ConstantKeyValue(0) - P.CA1) / (ConstantTable2.ConstantKeyValue(0) - P.CA21)
                Z_Beta_Low *= Z_Beta_Over

                Z_BetaD = ApproximationMath.FDistributionCdf(Z_Beta_Low, Phi2_H_B, Var_F_1)

                P.BetaTrial = Z_BetaC - Z_BetaD
                P.PowerTrial = ConstantTable2.ConstantKeyValue(0) - P.BetaTrial
        End Select

        ' Results reach MatAv only on the solvable path; row ConstantHashValue(15), which held
        ' P.Beta from StoreCriticalValues, now holds the trial beta.
        MatAv(ConstantTable2.ConstantHashValue(15), IRS) = P.BetaTrial
        MatAv(ConstantTable2.ConstantHashValue(3), IRS) = P.PowerTrial
    End Sub

    ''' <summary>
    ''' Resets four iteration and table values, clamps CA1 and CA20 between ConstantKeyValue(399)
    ''' and ConstantKeyValue(287), and writes the design inputs into column IRS of MatAv for
    ''' LoadMatrixInputs and ComputeTrialPower.
    ''' </summary>
    Public Sub StoreCriticalValues(ByRef Table As Integer, ByRef q_FLAG As Integer,
        ByRef IRS As Integer, ByRef TableValue As Double, ByRef Phi2_Iterate_Flag As Double,
        ByRef P As PowerTypes.PASSCAType, ByRef MatAv As Double(,))

        TableValue = ConstantTable2.ConstantKeyValue(9)
        Phi2_Iterate_Flag = ConstantTable2.ConstantKeyValue(9)
        Table = ConstantTable2.ConstantHashValue(0)
        q_FLAG = ConstantTable2.ConstantHashValue(0)

        ' CA1 is stored before the clamp below, so MatAv keeps the value as given while P.CA1 is
        ' changed in the caller.
        MatAv(ConstantTable2.ConstantHashValue(1), IRS) = P.CA1

        'Keep CA1 within its range.
        If P.CA1 > ConstantTable2.ConstantKeyValue(287) Then
            P.CA1 = ConstantTable2.ConstantKeyValue(287)
        End If
        If P.CA1 < ConstantTable2.ConstantKeyValue(399) Then
            P.CA1 = ConstantTable2.ConstantKeyValue(399)
        End If

        ' A hold value at or below ConstantKeyValue(0) is taken as CA20 itself; a larger one is
        ' offset by ConstantKeyValue(19) and scaled by the already clamped CA1. Either way row
        ' ConstantHashValue(2) records CA20 before its own clamp.
        If P.CA20Hold <= ConstantTable2.ConstantKeyValue(0) Then
            'Use the value as entered.
            P.CA20 = P.CA20Hold
            MatAv(ConstantTable2.ConstantHashValue(2), IRS) = P.CA20
        Else
            'Calculate CA20 from the hold value and CA1.
            P.CA20 = P.CA20Hold - ConstantTable2.ConstantKeyValue(19)
            P.CA20 = P.CA20 * P.CA1
            MatAv(ConstantTable2.ConstantHashValue(2), IRS) = P.CA20
        End If

        'Keep CA20 within its range.
        If P.CA20 > ConstantTable2.ConstantKeyValue(287) Then
            P.CA20 = ConstantTable2.ConstantKeyValue(287)
        End If
        If P.CA20 < ConstantTable2.ConstantKeyValue(399) Then
            P.CA20 = ConstantTable2.ConstantKeyValue(399)
        End If

        ' CA21 is stored but not clamped here. N2 and K2 are recorded as hold values twice: rows
        ' (4) and (25) are replaced by ComputeTrialPower on its solvable path, while rows (18) and
        ' (48) keep them.
        MatAv(ConstantTable2.ConstantHashValue(12), IRS) = P.CA21
        MatAv(ConstantTable2.ConstantHashValue(7), IRS) = P.Alpha
        MatAv(ConstantTable2.ConstantHashValue(15), IRS) = P.Beta
        MatAv(ConstantTable2.ConstantHashValue(8), IRS) = P.N1
        MatAv(ConstantTable2.ConstantHashValue(4), IRS) = P.N2Hold
        MatAv(ConstantTable2.ConstantHashValue(24), IRS) = P.K1
        MatAv(ConstantTable2.ConstantHashValue(25), IRS) = P.K2Hold
        MatAv(ConstantTable2.ConstantHashValue(6), IRS) = P.Phi
        MatAv(ConstantTable2.ConstantHashValue(48), IRS) = P.K2Hold
        MatAv(ConstantTable2.ConstantHashValue(18), IRS) = P.N2Hold
        ' P.Power comes from the target beta and is separate from the PowerTrial that
        ' ComputeTrialPower sets.
        P.Power = ConstantTable2.ConstantKeyValue(0) - P.Beta
    End Sub

    ''' <summary>
    ''' Shape1 is Df1 offset by ConstantKeyValue(0) and Shape2 multiplies the offset Df2 by Shape1;
    ''' each tail maps its critical value through Shift and Ratio before taking the CDF.
    ''' </summary>
    Public Sub SolveDesignParameters(ByRef Shift As Double, ByRef Ratio As Double,
        ByRef Df1 As Double, ByRef Df2 As Double, ByRef Alpha As Double,
        ByRef Beta As Double, ByRef Power As Double, ByRef AltHypo As Integer)

        Dim Z_Shifted As Double, Z_BetaHigh As Double, Z_BetaLow As Double, Z_Alpha As Double,
            Z_BetaArg As Double, phiq As Double
        Dim Shape1 As Double = Df1 - ConstantTable2.ConstantKeyValue(0)
        Dim Z_AlphaHalf As Double
        Dim Shape2 As Double = (Df2 - ConstantTable2.ConstantKeyValue(0)) * Shape1

        ' Code ConstantHashValue(1) here uses the quantile at the complement of Alpha and yields
        ' beta from the CDF, while code (2) uses Alpha and yields power; ComputeTrialPower pairs
        ' them the other way round.
        Select Case AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                phiq = ConstantTable2.ConstantKeyValue(0) - Alpha
                Z_Alpha = ApproximationMath.FDistributionQuantile(phiq, Shape1, Shape2)
                ' Z_Shifted is (Z_Alpha - C0 + Shift)/Z_Alpha and Z_BetaArg is (C0 - Ratio)/(C0 -
                ' Z_Shifted); the same two steps repeat in every branch, and a zero quantile makes
                ' them non-finite.
                Z_Shifted = (Z_Alpha - ConstantTable2.ConstantKeyValue(0) + Shift) / Z_Alpha
                Z_BetaArg = (ConstantTable2.ConstantKeyValue(0) - Ratio) / (ConstantTable2.ConstantKeyValue(0) - Z_Shifted)
                Beta = ApproximationMath.FDistributionCdf(Z_BetaArg, Shape1, Shape2)
                Power = ConstantTable2.ConstantKeyValue(0) - Beta
            Case ConstantTable2.ConstantHashValue(2)
                Z_Alpha = ApproximationMath.FDistributionQuantile(Alpha, Shape1, Shape2)
                Z_Shifted = (Z_Alpha - ConstantTable2.ConstantKeyValue(0) + Shift) / Z_Alpha
                Z_BetaArg = (ConstantTable2.ConstantKeyValue(0) - Ratio) / (ConstantTable2.ConstantKeyValue(0) - Z_Shifted)
                Power = ApproximationMath.FDistributionCdf(Z_BetaArg, Shape1, Shape2)
                Beta = ConstantTable2.ConstantKeyValue(0) - Power
            Case Else
                'Two-sided test: split alpha over both tails.
                Z_AlphaHalf = Alpha / ConstantTable2.ConstantKeyValue(8)
                Z_Alpha = ApproximationMath.FDistributionQuantile(Z_AlphaHalf, Shape1, Shape2)
                Z_Shifted = (Z_Alpha - ConstantTable2.ConstantKeyValue(0) + Shift) / Z_Alpha
                Z_BetaArg = (ConstantTable2.ConstantKeyValue(0) - Ratio) / (ConstantTable2.ConstantKeyValue(0) - Z_Shifted)
                Z_BetaLow = ApproximationMath.FDistributionCdf(Z_BetaArg, Shape1, Shape2)
                phiq = ConstantTable2.ConstantKeyValue(0) - Z_AlphaHalf
                Z_Alpha = ApproximationMath.FDistributionQuantile(phiq, Shape1, Shape2)
                Z_Shifted = (Z_Alpha - ConstantTable2.ConstantKeyValue(0) + Shift) / Z_Alpha
                Z_BetaArg = (ConstantTable2.ConstantKeyValue(0) - Ratio) / (ConstantTable2.ConstantKeyValue(0) - Z_Shifted)
                Z_BetaHigh = ApproximationMath.FDistributionCdf(Z_BetaArg, Shape1, Shape2)
                ' Beta is the CDF mass between the arguments built from the lower quantile at
                ' Alpha/ConstantKeyValue(8) and the upper one at its complement.
                Beta = Z_BetaHigh - Z_BetaLow
                Power = ConstantTable2.ConstantKeyValue(0) - Beta
        End Select
    End Sub

    ''' <summary>
    ''' Probabilities come from the correlation-coefficient CDF with ShapeB passed before ShapeA,
    ''' and Complement is always ConstantKeyValue(0) minus Result.
    ''' </summary>
    Public Sub ComputeAltHypothesisValue(ByRef ShapeA As Double, ByRef ShapeB As Double,
        ByRef OneSidedValue As Double, ByRef LowerValue As Double, ByRef UpperValue As Double,
        ByRef Result As Double, ByRef Complement As Double, ByRef Info As PowerTypes.PassProp1Type)

        Dim UpperSum As Double
        ' The enum from Info is compared against integer ConstantHashValue codes, so any value
        ' other than those two falls to the two-sided branch.
        Dim HypoType As PASS_2025.Enums._AltHypo = Info.AltHypo
        Dim LowerSum As Double

        Select Case HypoType
            Case ConstantTable2.ConstantHashValue(1)
                Result = ApproximationMath.CorrelationCoefficientCdf(OneSidedValue, ShapeB, ShapeA)
                Complement = ConstantTable2.ConstantKeyValue(0) - Result
            Case ConstantTable2.ConstantHashValue(2)
                ' This code takes the upper tail, the complement of the CDF at OneSidedValue.
                Result = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.CorrelationCoefficientCdf(OneSidedValue, ShapeB, ShapeA)
                Complement = ConstantTable2.ConstantKeyValue(0) - Result
            Case Else
                ' Two-sided Result is the CDF mass between LowerValue and UpperValue, which are
                ' used in the order given.
                LowerSum = ApproximationMath.CorrelationCoefficientCdf(LowerValue, ShapeB, ShapeA)
                UpperSum = ApproximationMath.CorrelationCoefficientCdf(UpperValue, ShapeB, ShapeA)
                Result = UpperSum - LowerSum
                Complement = ConstantTable2.ConstantKeyValue(0) - Result
        End Select
    End Sub

    ''' <summary>
    ''' Unlike the other routines this one matches literal AltHypo codes 1, 2, 0 and 3; any other
    ''' code leaves every output, AlphaUsed included, unchanged.
    ''' </summary>
    Public Sub ComputeConvertedValue(ByRef Alpha As Double, ByRef AlphaUsed As Double,
        ByRef Df1 As Double, ByRef Df2 As Double, ByRef CriticalValue As Double,
        ByRef LowerCritical As Double, ByRef UpperCritical As Double, ByRef AltHypo As Integer)

        Dim NegAlpha As Double

        Select Case AltHypo
            Case 1
                AlphaUsed = ConstantTable2.ConstantKeyValue(0) - Alpha
                CriticalValue = CDbl(ApproximationMath.CorrelationCoefficientInverseCdf(AlphaUsed, Df1, Df2))
            Case 2
                AlphaUsed = Alpha
                CriticalValue = CDbl(ApproximationMath.CorrelationCoefficientInverseCdf(AlphaUsed, Df1, Df2))
            ' Codes 0 and 3 split Alpha over both tails and fill LowerCritical and UpperCritical,
            ' leaving CriticalValue as it was; codes 1 and 2 fill only CriticalValue.
            Case 0, 3
                AlphaUsed = Alpha / ConstantTable2.ConstantKeyValue(8)
                LowerCritical = CDbl(ApproximationMath.CorrelationCoefficientInverseCdf(AlphaUsed, Df1, Df2))
                NegAlpha = ConstantTable2.ConstantKeyValue(0) - AlphaUsed
                UpperCritical = CDbl(ApproximationMath.CorrelationCoefficientInverseCdf(NegAlpha, Df1, Df2))
                ' When the lower-tail result exceeds the upper-tail one, both ByRef outputs are
                ' handed to NumericHelpers.SwapDoubleRefs.
                If LowerCritical > UpperCritical Then
                    NumericHelpers.SwapDoubleRefs(LowerCritical, UpperCritical)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Same layout as ComputeConvertedValue but solved with StandardNormalQuantile.
    ''' </summary>
    Public Sub ComputeSecondaryValue(ByRef Alpha As Double, ByRef AlphaUsed As Double,
        ByRef Unused As Double, ByRef CriticalValue As Double,
        ByRef UpperCritical As Double, ByRef LowerCritical As Double, ByRef AltHypo As Integer)

        Dim NegAlpha As Double

        ' Tail codes match ComputeConvertedValue, but quantiles come from the standard normal and
        ' the parameter list puts UpperCritical before LowerCritical.
        Select Case AltHypo
            Case 1
                AlphaUsed = ConstantTable2.ConstantKeyValue(0) - Alpha
                CriticalValue = ApproximationMath.StandardNormalQuantile(AlphaUsed)
            Case 2
                AlphaUsed = Alpha
                CriticalValue = ApproximationMath.StandardNormalQuantile(AlphaUsed)
            Case 0, 3
                AlphaUsed = Alpha / ConstantTable2.ConstantKeyValue(8)
                LowerCritical = ApproximationMath.StandardNormalQuantile(AlphaUsed)
                NegAlpha = ConstantTable2.ConstantKeyValue(0) - AlphaUsed
                UpperCritical = ApproximationMath.StandardNormalQuantile(NegAlpha)
                If UpperCritical > LowerCritical Then
                    NumericHelpers.SwapDoubleRefs(UpperCritical, LowerCritical)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Reads back the rows StoreCriticalValues wrote to column IRS of MatAv and resets the same
    ''' four iteration and table values to the same constants.
    ''' </summary>
    Public Sub LoadMatrixInputs(ByRef Table As Integer, ByRef q_FLAG As Integer,
        ByRef IRS As Integer, ByRef TableValue As Double, ByRef Phi2_Iterate_Flag As Double,
        ByRef CA1Value As Double, ByRef CA20Value As Double, ByRef CA21Value As Double,
        ByRef AlphaValue As Double, ByRef BetaValue As Double, ByRef N1Value As Double,
        ByRef MatAv As Double(,), ByRef ConfidenceValue As Double)

        TableValue = ConstantTable2.ConstantKeyValue(9)
        Phi2_Iterate_Flag = ConstantTable2.ConstantKeyValue(9)
        Table = ConstantTable2.ConstantHashValue(0)
        q_FLAG = ConstantTable2.ConstantHashValue(0)
        CA1Value = MatAv(ConstantTable2.ConstantHashValue(1), IRS)
        CA20Value = MatAv(ConstantTable2.ConstantHashValue(2), IRS)
        CA21Value = MatAv(ConstantTable2.ConstantHashValue(12), IRS)
        AlphaValue = MatAv(ConstantTable2.ConstantHashValue(7), IRS)
        ' ConfidenceValue is the complement of alpha as stored, not of any clamped value.
        ConfidenceValue = ConstantTable2.ConstantKeyValue(0) - AlphaValue

        ' Beta is a probability, so it is read as stored and only raised to at least
        ' ConstantKeyValue(5).
        BetaValue = MatAv(ConstantTable2.ConstantHashValue(15), IRS)
        If BetaValue < ConstantTable2.ConstantKeyValue(5) Then
            BetaValue = ConstantTable2.ConstantKeyValue(5)
        End If

        ' Int floors, so a stored 12.9 becomes 12 and -0.5 becomes -1, and the result is then
        ' raised to at least ConstantKeyValue(0).
        N1Value = Int(MatAv(ConstantTable2.ConstantHashValue(8), IRS))
        If N1Value < ConstantTable2.ConstantKeyValue(0) Then
            N1Value = ConstantTable2.ConstantKeyValue(0)
        End If
    End Sub

End Module
