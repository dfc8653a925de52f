' Reads one row of ArrayCR into a CRMeanType record and derives the group values and sample sizes
' for the row's allocation mode. It writes those derived values back into the same row.
' CalculateTrialPower then builds a standard error from P1, P2, Rho, M1, N1 and N2, and fills
' TCrit, the critical points, BetaTrial and PowerTrial for the chosen tail. The power step reads
' N2 and the row values without loading them, so LoadTrialRow must run on the record first. Every
' constant and every array column comes from a ConstantTable2 lookup rather than a literal.
Imports PASS_2025.Enums

Module ConditionalPowerCalculator
    ''' <summary>
    ''' Checks three Delta thresholds in turn and returns Fix(DF2 + Delta * factor), using the
    ''' factor paired with the first threshold that Delta exceeds; if none is exceeded it returns
    ''' Fix((DF2 + arg3) / ConstantKeyValue(8)). Each tier assigns the return value before its test,
    ''' so Exit Function keeps the tier just computed. Fix truncates toward zero, so 7.9 becomes 7
    ''' and -2.7 becomes -2.
    ''' </summary>
    Private Function EstimateTrialValue(ByRef DF1 As Double, ByRef DF2 As Double, ByRef arg3 As Double, ByRef Delta As Double) As Double
        EstimateTrialValue = Fix(DF2 + Delta * ConstantTable2.ConstantKeyValue(43))
        If Delta > ConstantTable2.ConstantKeyValue(42) Then Exit Function
        EstimateTrialValue = Fix(DF2 + Delta * ConstantTable2.ConstantKeyValue(45))
        If Delta > ConstantTable2.ConstantKeyValue(44) Then Exit Function
        EstimateTrialValue = Fix(DF2 + Delta * ConstantTable2.ConstantKeyValue(47))
        If Delta > ConstantTable2.ConstantKeyValue(46) Then Exit Function
        EstimateTrialValue = Fix((DF2 + arg3) / ConstantTable2.ConstantKeyValue(8))
    End Function

    ''' <summary>
    ''' Sets N2 to X * R rounded up, then N to N2 plus the caller's N1, and hands both back through
    ''' ByRef; X = 10.2 and R = 1.5 give N2 = Ceiling(15.3) = 16, and with N1 = 20, N = 36.
    ''' </summary>
    Private Sub SplitSampleSize(ByRef X As Double, ByRef R As Double, ByRef N1 As Double, ByRef N2 As Double, ByRef N As Double)
        N2 = Math.Ceiling(X * R)
        N = N2 + N1
    End Sub

    ''' <summary>
    ''' Computes the trial power in place on the record. N1 and N2 both divide the variance terms,
    ''' so they must already hold the sizes that LoadTrialRow sets.
    ''' </summary>
    Private Sub CalculateTrialPower(ByRef crm As PowerTypes.CRMeanType)
        Dim SX As Double
        Dim SigmaD1 As Double
        Dim mu1 As Double
        Dim mu2 As Double
        Dim Delta As Double
        Dim X1 As Double
        Dim VarP1 As Double
        Dim VarP2 As Double
        Dim SigmaXbar As Double
        With crm
            Select Case .InSolveFor
                Case 0
                ' When InSolveFor equals ConstantHashValue(1), N1 is rebuilt as K1 * M1 rounded up
                ' and N as N1 + N2; only RatioNT2 also forces N2 to equal N1. With InSolveFor 0,
                ' the sizes stored by LoadTrialRow are used as they are.
                Case ConstantTable2.ConstantHashValue(1)
                    Select Case .Allocation
                        Case _Allocation.RatioNT2
                            .N1 = Math.Ceiling(.K1 * .M1)
                            .N2 = .N1
                            .N = .N1 + .N2
                        Case _Allocation.RatioN1orN2
                            .N1 = Math.Ceiling(.K1 * .M1)
                            .N = .N1 + .N2
                        Case _Allocation.FixedN1orN2
                            .N1 = Math.Ceiling(.K1 * .M1)
                            .N = .N1 + .N2
                        Case _Allocation.FlexibleN1orN2
                            .N1 = Math.Ceiling(.K1 * .M1)
                            .N = .N1 + .N2
                    End Select
            End Select

            Delta = .Delta
            ' mu1 is a fixed table value passed as the second argument to both StudentTQuantile
            ' and NoncentralTCdf. A Delta equal to ConstantKeyValue(5) is replaced by
            ' ConstantKeyValue(66), so SigmaD1 is built from that value instead.
            mu1 = ConstantTable2.ConstantKeyValue(65)
            If Delta = ConstantTable2.ConstantKeyValue(5) Then
                Delta = ConstantTable2.ConstantKeyValue(66)
            End If
            ' SX grows linearly with Rho, with slope M1 - ConstantKeyValue(0), and it scales only
            ' group 1's variance term, so Rho reaches the result only through VarP1.
            SX = (.M1 - ConstantTable2.ConstantKeyValue(0)) * .Rho + ConstantTable2.ConstantKeyValue(0)

            VarP1 = .P1 * (ConstantTable2.ConstantKeyValue(0) - .P1) * SX
            VarP2 = .P2 * (ConstantTable2.ConstantKeyValue(0) - .P2)
            ' The standard error adds each group's variance term divided by its size. It is stored
            ' on the record because SigmaD1 and the critical points below read .SigmaXbar.
            SigmaXbar = Math.Sqrt(VarP1 / .N1 + VarP2 / .N2)
            .SigmaXbar = SigmaXbar
            SigmaD1 = Delta / .SigmaXbar

            Select Case .AltHypo
                Case _AltHypo2.OneTail1
                    ' Xa is the critical value on the difference scale. Because SigmaD1 is Delta /
                    ' SigmaXbar, X1 = (Xa - Delta) / SigmaXbar + SigmaD1 reduces to Xa /
                    ' SigmaXbar, which is TCrit. The noncentral CDF at X1 gives BetaTrial, and
                    ' PowerTrial is ConstantKeyValue(0) minus it.
                    .TCrit = ApproximationMath.StudentTQuantile(ConstantTable2.ConstantKeyValue(0) - .Alpha, mu1)
                    .Xa = .TCrit * .SigmaXbar
                    X1 = (.Xa - Delta) / .SigmaXbar + SigmaD1
                    .BetaTrial = ApproximationMath.NoncentralTCdf(X1, mu1, SigmaD1)
                    .PowerTrial = ConstantTable2.ConstantKeyValue(0) - .BetaTrial
                Case _AltHypo2.OneTail2
                    ' This tail takes the quantile at Alpha itself, and here the noncentral CDF is
                    ' the power, so BetaTrial and PowerTrial swap roles compared with OneTail1.
                    .TCrit = ApproximationMath.StudentTQuantile(.Alpha, mu1)
                    .Xa = .TCrit * .SigmaXbar
                    X1 = (.Xa - Delta) / .SigmaXbar + SigmaD1
                    .PowerTrial = ApproximationMath.NoncentralTCdf(X1, mu1, SigmaD1)
                    .BetaTrial = ConstantTable2.ConstantKeyValue(0) - .PowerTrial
                Case _AltHypo2.TwoTail
                    ' Alpha is divided across both tails. The two mirrored critical points are
                    ' ordered so Xa1 is the smaller, and their standardized forms X1 and mu2 are
                    ' ordered the same way so the CDF difference cannot be negative. mu2 is then
                    ' reused to hold the upper CDF value; BetaTrial is the mass between the two
                    ' points and PowerTrial its complement.
                    .TCrit = ApproximationMath.StudentTQuantile(.Alpha / ConstantTable2.ConstantKeyValue(8), mu1)
                    .Xa1 = .TCrit * .SigmaXbar
                    .Xa2 = -.TCrit * .SigmaXbar
                    If .Xa1 > .Xa2 Then Call NumericHelpers.SwapDoubleRefs(.Xa1, .Xa2)
                    mu2 = (.Xa2 - Delta) / .SigmaXbar + SigmaD1
                    X1 = (.Xa1 - Delta) / .SigmaXbar + SigmaD1
                    If mu2 < X1 Then Call NumericHelpers.SwapDoubleRefs(mu2, X1)
                    .BetaTrial = ApproximationMath.NoncentralTCdf(X1, mu1, SigmaD1)
                    mu2 = ApproximationMath.NoncentralTCdf(mu2, mu1, SigmaD1)
                    .BetaTrial = mu2 - .BetaTrial
                    .PowerTrial = ConstantTable2.ConstantKeyValue(0) - .BetaTrial
            End Select
        End With
    End Sub

    ''' <summary>
    ''' ArrayCR is indexed as (column, row), with row X and every column position taken from
    ''' ConstantTable2.ConstantHashValue. The sub copies the type settings from crmtype, derives P1
    ''' and Delta, and writes P1, Delta and any derived sizes back into the row. It then resets the
    ''' counters, the crmtype results and dn1/dn2.
    ''' </summary>
    Private Sub LoadTrialRow(ByRef ccnt As Integer, ByRef scnt As Integer, ByRef X As Integer, ByRef dn1 As Double, ByRef dn2 As Double, ByRef crm As PowerTypes.CRMeanType, ByRef ArrayCR As Double(,), ByRef crmtype As PowerTypes.CRM2Type)
        ccnt = ConstantTable2.ConstantHashValue(0) : scnt = ConstantTable2.ConstantHashValue(0)
        crm.ParmType = crmtype.ParmType
        crm.TestType = crmtype.TestType
        crm.Alpha = ArrayCR(ConstantTable2.ConstantHashValue(2), X)
        crm.Power = ArrayCR(ConstantTable2.ConstantHashValue(1), X)

        With crm
            .H1 = ArrayCR(ConstantTable2.ConstantHashValue(6), X)
            .P2 = ArrayCR(ConstantTable2.ConstantHashValue(24), X)

            ' H1 is read either as group 1's value (Mu1, giving Delta = P1 - P2) or as the
            ' difference itself (Delta, giving P1 = P2 + H1). For P2 = 0.3 and H1 = 0.1, the Delta
            ' case gives P1 = 0.4 and Delta = 0.1. Any other ParmType leaves P1 and Delta
            ' unchanged.
            Select Case crmtype.ParmType
                Case _ParmType3.Mu1
                    .P1 = .H1
                    .Delta = .P1 - .P2

                Case _ParmType3.Delta
                    .P1 = .P2 + .H1
                    .Delta = .H1

            End Select
            ' A P1 at or beyond either bound, ConstantKeyValue(5) or ConstantKeyValue(0), is
            ' replaced by ConstantKeyValue(9) before it is written back. Delta is not recomputed
            ' after this replacement.
            If (.P1 <= ConstantTable2.ConstantKeyValue(5)) Or (.P1 >= ConstantTable2.ConstantKeyValue(0)) Then
                .P1 = ConstantTable2.ConstantKeyValue(9)
            End If

            ArrayCR(ConstantTable2.ConstantHashValue(4), X) = .P1
            ArrayCR(ConstantTable2.ConstantHashValue(3), X) = .Delta
            .Rho = ArrayCR(ConstantTable2.ConstantHashValue(25), X)
            .M1 = ArrayCR(ConstantTable2.ConstantHashValue(8), X)

            .AltHypo = crmtype.AltHypo
            .InSolveFor = crmtype.InSolveFor
            .Allocation = crmtype.Allocation
            ' With InSolveFor 0, the sizes are derived here and stored in the row. Each allocation
            ' reads a different input: K1 alone, K1 with N2, N2 with R, or K1 with R.
            Select Case .InSolveFor
                Case 0
                    Select Case .Allocation
                        Case _Allocation.RatioNT2
                            .K1 = ArrayCR(ConstantTable2.ConstantHashValue(15), X)
                            .N1 = Math.Ceiling(.K1 * .M1)
                            .N2 = .N1
                            .N = .N1 + .N2
                            ArrayCR(ConstantTable2.ConstantHashValue(7), X) = .N2
                            ArrayCR(ConstantTable2.ConstantHashValue(31), X) = .N1
                            ArrayCR(ConstantTable2.ConstantHashValue(48), X) = .N
                        Case _Allocation.RatioN1orN2
                            .K1 = ArrayCR(ConstantTable2.ConstantHashValue(15), X) : .N2 = ArrayCR(ConstantTable2.ConstantHashValue(7), X)
                            .N1 = Math.Ceiling(.K1 * .M1)
                            .N = .N1 + .N2
                            ArrayCR(ConstantTable2.ConstantHashValue(31), X) = .N1
                            ArrayCR(ConstantTable2.ConstantHashValue(7), X) = .N2
                            ArrayCR(ConstantTable2.ConstantHashValue(48), X) = .N
                        Case _Allocation.FixedN1orN2
                            .N2 = ArrayCR(ConstantTable2.ConstantHashValue(7), X)
                            .R = ArrayCR(ConstantTable2.ConstantHashValue(12), X)
                            ' K1 counts the M1-sized units needed to reach R times N2, rounded up,
                            ' and N1 is then K1 * M1; N2 = 30, R = 2 and M1 = 4 give K1 = 15, N1 =
                            ' 60 and N = 90.
                            .K1 = Math.Ceiling(.R * .N2 / .M1)
                            .N1 = Math.Ceiling(.K1 * .M1)
                            .N = .N1 + .N2
                            ArrayCR(ConstantTable2.ConstantHashValue(15), X) = .K1
                            ArrayCR(ConstantTable2.ConstantHashValue(31), X) = .N1
                            ArrayCR(ConstantTable2.ConstantHashValue(48), X) = .N
                        Case _Allocation.FlexibleN1orN2
                            .K1 = ArrayCR(ConstantTable2.ConstantHashValue(15), X)
                            .R = ArrayCR(ConstantTable2.ConstantHashValue(12), X)
                            ' N1 is K1 whole units of size M1, and N2 is N1 divided by R, each
                            ' rounded up; K1 = 10, M1 = 3 and R = 2 give N1 = 30, N2 = 15 and N =
                            ' 45.
                            .N1 = Math.Ceiling(.K1 * .M1)
                            .N2 = Math.Ceiling(.K1 * .M1 / .R)
                            .N = .N1 + .N2
                            ArrayCR(ConstantTable2.ConstantHashValue(31), X) = .N1
                            ArrayCR(ConstantTable2.ConstantHashValue(7), X) = .N2
                            ArrayCR(ConstantTable2.ConstantHashValue(48), X) = .N
                    End Select
                ' When InSolveFor is ConstantHashValue(1), only the single stored input each
                ' allocation needs is loaded; RatioNT2 loads none, and the sizes are left to the
                ' power step.
                Case ConstantTable2.ConstantHashValue(1)
                    Select Case .Allocation
                        Case _Allocation.RatioN1orN2
                            .N2 = ArrayCR(ConstantTable2.ConstantHashValue(7), X)
                        Case _Allocation.FixedN1orN2
                            .K1 = ArrayCR(ConstantTable2.ConstantHashValue(15), X)
                        Case _Allocation.FlexibleN1orN2
                            .R = ArrayCR(ConstantTable2.ConstantHashValue(12), X)
                        Case _Allocation.RatioNT2

                    End Select
            End Select
        End With

        ' Marks the design active and clears its achieved alpha, its trial power and dn1/dn2, so
        ' values from an earlier row are not left in these fields.
        crmtype.Active = ConstantTable2.ConstantHashValue(1)
        crmtype.ActAlpha = ConstantTable2.ConstantKeyValue(5)
        crmtype.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        dn1 = ConstantTable2.ConstantKeyValue(9)
        dn2 = ConstantTable2.ConstantKeyValue(9)
    End Sub

    Private Enum CRMeanColumn
        Column0
        Column1
        Column2
        Column3
        Column4
        Column5
        M1
        H1
        Column8
        Column9
        Column10
        Column11
        N1
        N
    End Enum
End Module
