''' <summary>
''' Computes critical limits and the probabilities on each side of them from one column of the table
''' xx. T9.AltHypo chooses between two single-limit branches and a two-limit branch, and
''' T9.SigmasKnown chooses normal or t-based functions. ComputeTestQuantities reads column INC,
''' derives the size Y and the scale DIST, then calls ComputeCriticalLimits with shifted argument
''' positions so its limits land in D42, T10 and TCRIT. ComputePowerValues standardizes a shift (TC
''' − TC1) against such limits and returns PSMALL and PLARGE. In each branch one of these is
''' ConstantKeyValue(0) minus the other.
''' </summary>
Module PowerCalculator12
    ''' <summary>
    ''' Standardizes each limit as (limit − (TC − TC1)) / BETA + D2, multiplying by
    ''' ConstantKeyValue(19) instead when BETA is not above ConstantKeyValue(5). It writes D4 and D2
    ''' first because the CDF calls read them, then T10 or the pair PNEQT and PPEQT, and last PSMALL
    ''' and PLARGE.
    ''' </summary>
    Private Sub ComputePowerValues(ByRef TBAR As Double, ByRef TMUC As Double, ByRef D4 As Double, ByRef D1 As Double,
                ByRef D2 As Double, ByRef D42 As Double, ByRef T10 As Double, ByRef TCRIT As Double,
                ByRef DIST As Double, ByRef SE As Double, ByRef BETA As Double, ByRef PSMALL As Double,
                ByRef PLARGE As Double, ByRef PPEQT As Double, ByRef PNEQT As Double, ByRef T9 As PowerTypes.PassMATtest2Type)

        Dim ZC As Double, TC1 As Double
        Dim PHI As Double, PLO As Double
        Dim TC As Double = TBAR

        TC1 = TMUC
        ' TC1 follows TMUC unless TC − TMUC equals ConstantKeyValue(5). In that case it is shifted
        ' by ConstantKeyValue(29) times D42, as DOT is in ComputeLowerBound.
        If TC - TC1 = ConstantTable2.ConstantKeyValue(5) Then
            TC1 = TC + ConstantTable2.ConstantKeyValue(29) * D42
        End If

        Select Case T9.SigmasKnown
            Case 0
                ' D4 is set only when sigmas are unknown. Only NoncentralTCdf reads
                ' it, and that also runs only in that case.
                D4 = D1 - ConstantTable2.ConstantKeyValue(0)
                ZC = BoundaryMath.ScaleByRoot(D42, D1, T9.PopN)
                ' When ZC from ScaleByRoot is not above ConstantKeyValue(5), the division by ZC is
                ' avoided and D2 is built from the root of D1 and ConstantKeyValue(10) instead.
                If ZC > ConstantTable2.ConstantKeyValue(5) Then
                    D2 = (TC - TC1) / (ZC * Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / D1))
                Else
                    D2 = (TC - TC1) / Math.Sqrt(D1) * ConstantTable2.ConstantKeyValue(10)
                End If

            Case Else
                'SIGMAS KNOWN.
                D2 = ConstantTable2.ConstantKeyValue(5)
        End Select

        Select Case T9.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                ' The single-limit branches write T10 and leave PNEQT and PPEQT untouched.
                If BETA > ConstantTable2.ConstantKeyValue(5) Then
                    T10 = (TCRIT - (TC - TC1)) / BETA + D2
                Else
                    T10 = (TCRIT - (TC - TC1)) * ConstantTable2.ConstantKeyValue(19) + D2
                End If

                If T9.SigmasKnown <> ConstantTable2.ConstantHashValue(0) Then
                    PLARGE = ApproximationMath.StandardNormalCdf(T10)
                Else
                    PLARGE = ApproximationMath.NoncentralTCdf(T10, D4, D2)
                End If
                PSMALL = ConstantTable2.ConstantKeyValue(0) - PLARGE

            Case ConstantTable2.ConstantHashValue(2)
                If BETA > ConstantTable2.ConstantKeyValue(5) Then
                    T10 = (TCRIT - (TC - TC1)) / BETA + D2
                Else
                    T10 = (TCRIT - (TC - TC1)) * ConstantTable2.ConstantKeyValue(19) + D2
                End If

                If T9.SigmasKnown <> ConstantTable2.ConstantHashValue(0) Then
                    PSMALL = ApproximationMath.StandardNormalCdf(T10)
                Else
                    PSMALL = ApproximationMath.NoncentralTCdf(T10, D4, D2)
                End If
                PLARGE = ConstantTable2.ConstantKeyValue(0) - PSMALL

            Case Else
                If BETA > ConstantTable2.ConstantKeyValue(5) Then
                    ' SE and DIST serve as the two limits here. The swap below puts the larger
                    ' point in PNEQT, so PHI − PLO is the mass between them; for example PNEQT =
                    ' 0.3 and PPEQT = 2.0 are exchanged before the CDF calls.
                    PNEQT = (SE - (TC - TC1)) / BETA + D2
                    PPEQT = (DIST - (TC - TC1)) / BETA + D2
                Else
                    PNEQT = (SE - (TC - TC1)) * ConstantTable2.ConstantKeyValue(19) + D2
                    PPEQT = (DIST - (TC - TC1)) * ConstantTable2.ConstantKeyValue(19) + D2
                End If

                If PNEQT < PPEQT Then NumericHelpers.SwapDoubleRefs(PNEQT, PPEQT)
                If T9.SigmasKnown <> ConstantTable2.ConstantHashValue(0) Then
                    PLO = ApproximationMath.StandardNormalCdf(PPEQT)
                    PHI = ApproximationMath.StandardNormalCdf(PNEQT)
                Else
                    PLO = ApproximationMath.NoncentralTCdf(PPEQT, D4, D2)
                    PHI = ApproximationMath.NoncentralTCdf(PNEQT, D4, D2)
                End If

                PSMALL = PHI - PLO
                PLARGE = ConstantTable2.ConstantKeyValue(0) - PSMALL
        End Select
    End Sub

    ''' <summary>
    ''' Maps the level TMUC to a probability DIST according to T9.AltHypo and takes its normal or
    ''' Student t quantile XSE. It scales XSE by SEF into DF0 for the single-limit branches, or into
    ''' the ordered pair TCRIT ≤ TQAN otherwise. Its shape matches ComputeAlternateBounds, but the t
    ''' degrees of freedom are always SE − ConstantKeyValue(0).
    ''' </summary>
    Private Sub ComputeCriticalLimits(ByRef TMUC As Double, ByRef DIST As Double, ByRef SE As Double, ByRef D41 As Double, ByRef DF0 As Double,
                ByRef TCRIT As Double, ByRef TQAN As Double, ByRef SEF As Double, ByRef T9 As PowerTypes.PassMATtest2Type)

        Dim XSE As Double

        Select Case T9.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                DIST = TMUC
            Case ConstantTable2.ConstantHashValue(2)
                DIST = ConstantTable2.ConstantKeyValue(0) - TMUC
            Case Else
                DIST = TMUC / ConstantTable2.ConstantKeyValue(8)
        End Select

        If T9.SigmasKnown <> ConstantTable2.ConstantHashValue(0) Then
            XSE = ApproximationMath.StandardNormalQuantile(DIST)
        Else
            ' D41 is written only when sigmas are unknown; with known sigmas it keeps its incoming
            ' value.
            D41 = SE - ConstantTable2.ConstantKeyValue(0)
            XSE = ApproximationMath.StudentTQuantile(DIST, D41)
        End If

        Select Case T9.AltHypo
            Case ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2)
                ' Only DF0 is written here; TCRIT and TQAN keep their incoming values.
                DF0 = XSE * SEF

            Case Else
                'NON-DIRECTIONAL CASE
                TQAN = XSE * SEF
                TCRIT = -XSE * SEF
                ' This makes TCRIT the lower of ±XSE·SEF whatever the sign of XSE. For example
                ' XSE·SEF = −2.5 first gives TQAN = −2.5 and TCRIT = 2.5, which are then
                ' exchanged.
                If TCRIT > TQAN Then
                    NumericHelpers.SwapDoubleRefs(TCRIT, TQAN)
                End If
        End Select
    End Sub

    Private Sub ComputeTestQuantities(ByRef I As Integer, ByRef IC As Integer, ByRef INC As Integer,
                     ByRef TBAR As Double, ByRef VAR As Double, ByRef DF0 As Double,
                     ByRef N As Integer, ByRef AMEAN As Double, ByRef D0 As Double, ByRef D1 As Double,
                     ByRef D2 As Double, ByRef D3 As Double, ByRef D4 As Double, ByRef Y As Double, ByRef xx(,) As Double,
                     ByRef TV As Double, ByRef DIST As Double, ByRef SE As Double, ByRef D41 As Double,
                     ByRef D42 As Double, ByRef T10 As Double, ByRef TCRIT As Double,
                     ByRef T9 As PowerTypes.PassMATtest2Type)

        Dim TMUC As Double

        I = ConstantTable2.ConstantHashValue(0)
        IC = ConstantTable2.ConstantHashValue(0)
        DF0 = xx(ConstantTable2.ConstantHashValue(1), INC)
        ' AMEAN, D0, D1 and D2 go ByRef to InterpolateValue along with three row indexes. The
        ' AMEAN read below is whatever that call leaves in it.
        SectionCalculator2.InterpolateValue(INC, N, ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(12),
                                            ConstantTable2.ConstantHashValue(7), AMEAN, D0, D1, D2, xx)
        D3 = xx(ConstantTable2.ConstantHashValue(15), INC)
        D4 = xx(ConstantTable2.ConstantHashValue(8), INC)
        ' Y is the ConstantHashValue(6) entry times TV, truncated toward zero and floored at
        ' ConstantKeyValue(0) because it divides inside the root below.
        Y = Fix(xx(ConstantTable2.ConstantHashValue(6), INC) * TV)
        If Y < ConstantTable2.ConstantKeyValue(0) Then
            Y = ConstantTable2.ConstantKeyValue(0)
        End If

        DIST = BoundaryMath.ScaleByRoot(AMEAN, Y, T9.PopN) * Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / Y)
        ' SE is set from D4 but is not what ComputeCriticalLimits sees as its SE; that slot
        ' receives Y.
        SE = ConstantTable2.ConstantKeyValue(0) - D4
        ' By position, D3 becomes TMUC, and the callee's DIST lands in the local TMUC, which is
        ' discarded. Y becomes SE and DIST becomes SEF. D42 receives DF0, T10 receives TCRIT and
        ' TCRIT receives TQAN, while D41 comes back as Y − ConstantKeyValue(0) when sigmas are
        ' unknown.
        ComputeCriticalLimits(D3, TMUC, Y, D41, D42, T10, TCRIT, DIST, T9)
        ' TBAR and VAR get the same preset value that McNemarTestPower returns from its
        ' guards.
        TBAR = ConstantTable2.ConstantKeyValue(9)
        VAR = ConstantTable2.ConstantKeyValue(9)
    End Sub

End Module
