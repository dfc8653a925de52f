''' <summary>
''' Turns one column of a table and a set of summary values into critical limits and the
''' probabilities around them, passing every result back through ByRef parameters. FillTableValues
''' reads column INC of AX, derives the sizes SETT and Y, builds the spread D22, and then calls
''' ComputeAlternateBounds with its arguments in shifted positions, so that routine's limits land in
''' D42, T10, TCRIT and TIEC. ComputeLowerBound standardizes the shift (VBT − DOT) against the
''' limits CRAVB, PRAVB and SEAVB and returns PLATH with its complement STTEST. In every routine
''' T9.AltHypo selects among ConstantHashValue(1), ConstantHashValue(2) and a two-limit branch for
''' any other value. T9.SigmasKnown selects normal functions or t-based ones.
''' </summary>
Module BoundCalculator
    Public Sub ComputeLowerBound(ByRef R As Integer, ByRef VBAR As Double, ByRef D3 As Double, ByRef D4 As Double,
                    ByRef DF4 As Double, ByRef D22 As Double, ByRef AV0 As Double, ByRef AV1 As Double,
                    ByRef AMEAN As Double, ByRef SUMD As Double, ByRef CRAVB As Double, ByRef SEAVB As Double,
                    ByRef PRAVB As Double, ByRef PSMTH As Double, ByRef PLATH As Double, ByRef STTEST As Double,
                    ByRef TBAC As Double, ByRef TIEC As Double, ByRef T9 As PowerTypes.PassMATtest2Type)

        Dim TMUC As Double, TMP As Double, CV0 As Double, DOT As Double
        Dim PHI As Double, PLO As Double, DELTF As Double
        ' VBAR itself is never written; every later use goes through this copy.
        Dim VBT As Double = VBAR

        DOT = D3
        ' When VBT − D3 equals ConstantKeyValue(5), DOT is moved to VBT plus ConstantKeyValue(15)
        ' times (AV1 + AMEAN), so every later (VBT − DOT) term uses that shifted value instead.
        If VBT - DOT = ConstantTable2.ConstantKeyValue(5) Then
            DOT = VBT + ConstantTable2.ConstantKeyValue(15) * (AV1 + AMEAN)
        End If

        ' R is taken relative to ConstantHashValue(1): offsets 0 and 1 only fix AV0 and leave D4
        ' as passed in; offset 2 rebuilds D4 from DF4 + D22 with one common AV1; any other offset,
        ' negative ones included, combines two separate variance terms.
        Select Case R - ConstantTable2.ConstantHashValue(1)

            Case 0, 1
                AV0 = ConstantTable2.ConstantKeyValue(5)

            Case 2
                D4 = DF4 + D22 - ConstantTable2.ConstantKeyValue(8)
                AV0 = (VBT - DOT) / (AV1 * Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / DF4 + ConstantTable2.ConstantKeyValue(0) / D22))

            Case Else
                'COMPUTE APPROXIMATE DF OF BASIC T-VALUE.
                DELTF = AV1 * AV1 / DF4
                CV0 = AMEAN * AMEAN / D22
                TMP = DELTF + CV0
                TMUC = Math.Sqrt(TMP)
                AV0 = (VBT - DOT) / TMUC
                ' Evaluated left to right, this is TMP squared divided by (DELTF²/(DF4 −
                ' ConstantKeyValue(0)) + CV0²/(D22 − ConstantKeyValue(0))), and it is the D4 that
                ' NoncentralTCdf receives below.
                D4 = TMP / (DELTF * DELTF / (DF4 - ConstantTable2.ConstantKeyValue(0)) + CV0 * CV0 / (D22 - ConstantTable2.ConstantKeyValue(0))) * TMP
        End Select

        ' Each branch forms a point as (limit − (VBT − DOT)) / PSMTH + AV0. It evaluates
        ' StandardNormalCdf there when T9.SigmasKnown differs from ConstantHashValue(0), and
        ' NoncentralTCdf with D4 and AV0 otherwise.
        Select Case T9.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                SUMD = (CRAVB - (VBT - DOT)) / PSMTH + AV0
                If T9.SigmasKnown <> ConstantTable2.ConstantHashValue(0) Then
                    PLATH = ApproximationMath.StandardNormalCdf(SUMD)
                Else
                    PLATH = ApproximationMath.NoncentralTCdf(SUMD, D4, AV0)
                End If
                STTEST = ConstantTable2.ConstantKeyValue(0) - PLATH

            ' Same point as the branch above, but here the CDF value goes to STTEST and PLATH
            ' becomes its complement.
            Case ConstantTable2.ConstantHashValue(2)
                SUMD = (CRAVB - (VBT - DOT)) / PSMTH + AV0
                If T9.SigmasKnown <> ConstantTable2.ConstantHashValue(0) Then
                    STTEST = ApproximationMath.StandardNormalCdf(SUMD)
                Else
                    STTEST = ApproximationMath.NoncentralTCdf(SUMD, D4, AV0)
                End If
                PLATH = ConstantTable2.ConstantKeyValue(0) - STTEST

            Case Else
                ' The two-limit branch uses PRAVB and SEAVB and leaves SUMD unwritten.
                TIEC = (PRAVB - (VBT - DOT)) / PSMTH + AV0
                TBAC = (SEAVB - (VBT - DOT)) / PSMTH + AV0
                ' The swap makes TIEC the larger point, so PHI is taken at the upper end. For
                ' example TIEC = −0.4 and TBAC = 1.1 become TIEC = 1.1 and TBAC = −0.4, and the
                ' caller sees that order.
                If TIEC < TBAC Then
                    NumericHelpers.SwapDoubleRefs(TIEC, TBAC)
                End If

                If T9.SigmasKnown <> ConstantTable2.ConstantHashValue(0) Then
                    PLO = ApproximationMath.StandardNormalCdf(TBAC)
                    PHI = ApproximationMath.StandardNormalCdf(TIEC)
                Else
                    PLO = ApproximationMath.NoncentralTCdf(TBAC, D4, AV0)
                    PHI = ApproximationMath.NoncentralTCdf(TIEC, D4, AV0)
                End If

                PLATH = PHI - PLO
                STTEST = ConstantTable2.ConstantKeyValue(0) - PLATH
        End Select
    End Sub

    ''' <summary>
    ''' Maps AMEAN to a level VBAR according to T9.AltHypo, turns it into a quantile QCRIT and
    ''' scales it by CV. The result goes to TCRIT for the single-limit branches and to the ordered
    ''' pair TIEC ≤ DIST otherwise. VBAR is overwritten on every call; T10 is written only when
    ''' sigmas are unknown.
    ''' </summary>
    Public Sub ComputeAlternateBounds(ByRef AMEAN As Double, ByRef VBAR As Double, ByRef D3 As Double, ByRef D22 As Double, ByRef T10 As Double,
                    ByRef TCRIT As Double, ByRef TIEC As Double, ByRef DIST As Double, ByRef D1 As Double,
                    ByRef D2 As Double, ByRef CV As Double, ByRef T9 As PowerTypes.PassMATtest2Type)

        Dim VSUM As Double, V2 As Double
        Dim V1 As Double, QCRIT As Double

        Select Case T9.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                VBAR = ConstantTable2.ConstantKeyValue(0) - AMEAN
            Case ConstantTable2.ConstantHashValue(2)
                VBAR = AMEAN
            Case Else
                VBAR = AMEAN / ConstantTable2.ConstantKeyValue(8)
        End Select

        If T9.SigmasKnown <> ConstantTable2.ConstantHashValue(0) Then
            QCRIT = ApproximationMath.StandardNormalQuantile(VBAR)
        Else
            ' With equal sigmas T10 is the pooled count D3 + D22 − ConstantKeyValue(8). Otherwise
            ' it is built from V1 = D1²/D3 and V2 = D2²/D22 in the same form as the D4 estimate in
            ' ComputeLowerBound.
            If T9.SigmasEqual <> ConstantTable2.ConstantHashValue(0) Then
                T10 = D3 + D22 - ConstantTable2.ConstantKeyValue(8)
            Else
                V1 = D1 * D1 / D3
                V2 = D2 * D2 / D22
                VSUM = V1 + V2
                T10 = VSUM / (V1 * V1 / (D3 - ConstantTable2.ConstantKeyValue(0)) + V2 * V2 / (D22 - ConstantTable2.ConstantKeyValue(0))) * VSUM
            End If
            QCRIT = EquivalencePowerCalculator.ComputeProbabilityQuantile(VBAR, T10)
        End If

        Select Case T9.AltHypo
            Case ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2)
                ' Only TCRIT is written here; DIST and TIEC keep their incoming values.
                TCRIT = QCRIT * CV

            Case Else
                'UNORIENTED CASE.
                DIST = QCRIT * CV
                TIEC = -QCRIT * CV
                ' The limits are ±QCRIT·CV, and the swap orders them whatever the sign. For
                ' example QCRIT·CV = −1.96 first gives DIST = −1.96 and TIEC = 1.96, which are
                ' then exchanged. TCRIT stays untouched in this branch.
                If TIEC > DIST Then
                    NumericHelpers.SwapDoubleRefs(TIEC, DIST)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Loads column INC of AX into the scalars, sizes SETT and Y according to T9.UseR, builds D22
    ''' from them and passes everything to ComputeAlternateBounds. INDEX and ICASE are reset on
    ''' every call.
    ''' </summary>
    Public Sub FillTableValues(ByRef INDEX As Integer, ByRef ICASE As Integer, ByRef INC As Integer, ByRef AMEAN As Double,
                    ByRef VBAR As Double, ByRef D3 As Double, ByRef AV0 As Double, ByRef AV1 As Double,
                    ByRef VAR As Double, ByRef DF3 As Double, ByRef SP As Double, ByRef SETT As Double,
                    ByRef Y As Double, ByRef AX(,) As Double, ByRef D21 As Double, ByRef D22 As Double,
                    ByRef D41 As Double, ByRef D42 As Double, ByRef T10 As Double, ByRef TCRIT As Double,
                    ByRef TIEC As Double, ByRef T9 As PowerTypes.PassMATtest2Type)

        Dim TMP As Double

        INDEX = ConstantTable2.ConstantHashValue(0)
        ICASE = ConstantTable2.ConstantHashValue(0)
        ' Rows are chosen by ConstantHashValue indexes and the column by INC, so an INC outside
        ' AX's second dimension throws IndexOutOfRangeException.
        D3 = AX(ConstantTable2.ConstantHashValue(1), INC)
        AV0 = AX(ConstantTable2.ConstantHashValue(2), INC)
        AV1 = AX(ConstantTable2.ConstantHashValue(12), INC)
        VAR = AX(ConstantTable2.ConstantHashValue(7), INC)
        DF3 = AX(ConstantTable2.ConstantHashValue(15), INC)
        SP = AX(ConstantTable2.ConstantHashValue(8), INC)

        ' A UseR outside 0 to 2 leaves SETT and Y at their incoming values, and only the Y floor
        ' below applies.
        Select Case T9.UseR
            Case 0
                ' Fix truncates toward zero: an entry of 12.6 with D21 = 2 gives 25.2 and SETT =
                ' 25, and the floor then keeps SETT at least ConstantKeyValue(0).
                SETT = Fix(AX(ConstantTable2.ConstantHashValue(6), INC) * D21)
                If SETT < ConstantTable2.ConstantKeyValue(0) Then
                    SETT = ConstantTable2.ConstantKeyValue(0)
                End If
                Y = Fix(AX(ConstantTable2.ConstantHashValue(24), INC) * D21)

            Case 1
                SETT = Fix(AX(ConstantTable2.ConstantHashValue(6), INC) * D21)
                If SETT < ConstantTable2.ConstantKeyValue(0) Then
                    SETT = ConstantTable2.ConstantKeyValue(0)
                End If
                Y = Math.Abs(NumericHelpers.RoundHalfAway(SETT * AX(ConstantTable2.ConstantHashValue(24), INC)))

            Case 2
                ' Here the ConstantHashValue(6) entry acts as a total. SETT takes a rounded share
                ' of it set by the ConstantHashValue(24) entry over ConstantKeyValue(10), Y takes
                ' the absolute remainder, and only then are both scaled by D21 and truncated.
                SETT = Math.Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(AX(ConstantTable2.ConstantHashValue(6), INC)) *
                                AX(ConstantTable2.ConstantHashValue(24), INC) / ConstantTable2.ConstantKeyValue(10)))
                If SETT < ConstantTable2.ConstantKeyValue(0) Then
                    SETT = ConstantTable2.ConstantKeyValue(0)
                End If
                Y = Math.Abs(AX(ConstantTable2.ConstantHashValue(6), INC) - SETT)
                SETT = Fix(SETT * D21)
                Y = Fix(Y * D21)
        End Select

        ' This floor follows every UseR branch, so Y is at least ConstantKeyValue(0) before it
        ' becomes a divisor below.
        If Y < ConstantTable2.ConstantKeyValue(0) Then
            Y = ConstantTable2.ConstantKeyValue(0)
        End If

        If T9.SigmasEqual <> ConstantTable2.ConstantHashValue(0) Then
            D22 = AV1 * Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / SETT + ConstantTable2.ConstantKeyValue(0) / Y)
        Else
            D22 = Math.Sqrt(AV1 * AV1 / SETT + VAR * VAR / Y)
        End If

        D41 = ConstantTable2.ConstantKeyValue(0) - SP
        ' Arguments match by position, not name: DF3 becomes AMEAN, SETT and Y become D3 and D22,
        ' AV1 and VAR become D1 and D2, and D22 becomes CV. Being ByRef, the callee's VBAR lands
        ' in the local TMP and is discarded. Its T10 goes to D42, its TCRIT to T10, its TIEC to
        ' TCRIT and its DIST to TIEC.
        ComputeAlternateBounds(DF3, TMP, SETT, Y, D42, T10, TCRIT, TIEC, AV1, VAR, D22, T9)
        ' AMEAN and VBAR are outputs only: their incoming values are never read here, and both
        ' leave holding ConstantKeyValue(9).
        AMEAN = ConstantTable2.ConstantKeyValue(9)
        VBAR = ConstantTable2.ConstantKeyValue(9)
    End Sub

End Module
