''' <summary>
''' Computes an interval width and its standard error in place on a CorrPropDetailType record, using
''' N, P10 and P01 (or P1, P2 and Rho), the level CL, and one of five formulas chosen by TestType.
''' The record is passed ByRef and handled in a With block, so ECode, Sigma, WidthActual and, for
''' type 4, WL and WU stay in the record as results. Every constant comes from a ConstantTable2
''' lookup. Out-of-range proportions store an error code and a fixed width taken from the table
''' instead of raising an exception.
''' </summary>
Friend Module CorrPropSolver
    Private Sub CorrPropCL(ByRef ThisCPDetail As SampleSizeCalc.CorrPropDetailType)
        With ThisCPDetail
            Dim Area, C, CC, Z, WL, WU, Benefit, Lower, Upper, Lo, Hi, L1, U1, L2, U2, P, RhoAdj As Double

            ' ECode is reset to hash entry 0 on entry, so any code left from an earlier call is
            ' cleared before a path can exit.
            .ECode = ConstantTable2.ConstantHashValue(0)
            ' CL becomes a tail area: key entry 0 minus CL, divided by key entry 8. Its quantile
            ' gives the critical value.
            Area = (ConstantTable2.ConstantKeyValue(0) - .CL) / ConstantTable2.ConstantKeyValue(8)
            ' Math.Abs makes CC the positive critical value whichever tail StandardNormalQuantile
            ' returns; C, its square, is used by type 4.
            CC = Math.Abs(ApproximationMath.StandardNormalQuantile(Area))
            C = CC * CC

            ' The four checks on P10, P01 and their sum are joined with Or, so all of them are
            ' evaluated. If any holds, the sub stores the error code and the width from key entry
            ' 9, then returns before any formula runs, so Sigma keeps its earlier value.
            If (If(Not (.P10 + .P01 >= ConstantTable2.ConstantKeyValue(0)), 1, 0) = ConstantTable2.ConstantHashValue(0)) Or .P10 < ConstantTable2.ConstantKeyValue(5) Or .P01 < ConstantTable2.ConstantKeyValue(5) Or (If(Not (.P10 + .P01 <= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
                .ECode = ConstantTable2.ConstantHashValue(1)
                .WidthActual = ConstantTable2.ConstantKeyValue(9)
                Exit Sub
            End If

            Select Case .TestType
                Case 0
                    ' Types 0 and 1 share this variance term. Math.Abs keeps Sqrt from returning
                    ' NaN if the term comes out negative.
                    Benefit = (.P10 + .P01 - (.P10 - .P01) ^ ConstantTable2.ConstantKeyValue(8)) / .N
                    .Sigma = Math.Sqrt(Math.Abs(Benefit))
                    .WidthActual = ConstantTable2.ConstantKeyValue(8) * Math.Abs(CC * .Sigma)
                Case 1
                    Benefit = (.P10 + .P01 - (.P10 - .P01) ^ ConstantTable2.ConstantKeyValue(8)) / .N
                    .Sigma = Math.Sqrt(Math.Abs(Benefit))
                    ' Type 1 differs from type 0 only by adding key entry 0 over N to the
                    ' half-width before it is scaled by key entry 8.
                    .WidthActual = ConstantTable2.ConstantKeyValue(8) * Math.Abs(CC * .Sigma + ConstantTable2.ConstantKeyValue(0) / .N)
                Case 2
                    ' Type 2 works on counts. Each proportion times N is shifted by key entry 11,
                    ' the total is shifted by key entry 8, and the interval is centred on (WL −
                    ' WU)/Z.
                    Z = .N + ConstantTable2.ConstantKeyValue(8)
                    WL = .P10 * .N + ConstantTable2.ConstantKeyValue(11)
                    WU = .P01 * .N + ConstantTable2.ConstantKeyValue(11)
                    .Sigma = Math.Sqrt(Math.Abs(WL + WU - (WU - WL) ^ ConstantTable2.ConstantKeyValue(8) / Z)) / Z
                    Benefit = (WL - WU) / Z
                    Lower = Benefit - CC * .Sigma
                    Upper = Benefit + CC * .Sigma
                    ' Clipping to key entries 49 and 0 happens before the width is taken, so a
                    ' clipped side makes WidthActual smaller than Upper − Lower would have been.
                    If Lower < ConstantTable2.ConstantKeyValue(49) Then
                        Lower = ConstantTable2.ConstantKeyValue(49)
                    End If
                    If Upper > ConstantTable2.ConstantKeyValue(0) Then
                        Upper = ConstantTable2.ConstantKeyValue(0)
                    End If
                    .WidthActual = Math.Abs(Upper - Lower)
                Case 3
                    Z = .N + ConstantTable2.ConstantKeyValue(8)
                    ' Type 3 shifts each proportion to (P·N + key entry 0)/Z, then uses the
                    ' variance shape of types 0 and 1 with Z in place of N.
                    WU = (.P10 * .N + ConstantTable2.ConstantKeyValue(0)) / Z
                    WL = (.P01 * .N + ConstantTable2.ConstantKeyValue(0)) / Z

                    Benefit = (WU + WL - (WU - WL) ^ ConstantTable2.ConstantKeyValue(8)) / Z
                    .Sigma = Math.Sqrt(Math.Abs(Benefit))
                    .WidthActual = ConstantTable2.ConstantKeyValue(8) * CC * .Sigma
                Case 4
                    ' Type 4 checks P1 and P2 separately and gives the same error result as the
                    ' first guard.
                    If (If(Not (.P1 >= ConstantTable2.ConstantKeyValue(0)), 1, 0) = ConstantTable2.ConstantHashValue(0)) Or .P1 < ConstantTable2.ConstantKeyValue(5) Or .P2 < ConstantTable2.ConstantKeyValue(5) Or (If(Not (.P2 >= ConstantTable2.ConstantKeyValue(0)), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
                        .ECode = ConstantTable2.ConstantHashValue(1)
                        .WidthActual = ConstantTable2.ConstantKeyValue(9)
                        Exit Sub
                    End If
                    ' Each of P1 and P2 gets closed-form bounds (WL ± WU)/Z built from C, the
                    ' squared critical value. L and U hold the distances from the estimate down to
                    ' Lo and up to Hi.
                    WL = ConstantTable2.ConstantKeyValue(8) * .N * .P1 + C
                    WU = CC * Math.Sqrt(C + ConstantTable2.ConstantKeyValue(50) * .N * .P1 * (ConstantTable2.ConstantKeyValue(0) - .P1))

                    Z = ConstantTable2.ConstantKeyValue(8) * (.N + C)
                    Lo = (WL - WU) / Z
                    Hi = (WL + WU) / Z

                    L1 = .P1 - Lo
                    U1 = Hi - .P1

                    WL = ConstantTable2.ConstantKeyValue(8) * .N * .P2 + C

                    WU = CC * Math.Sqrt(C + ConstantTable2.ConstantKeyValue(50) * .N * .P2 * (ConstantTable2.ConstantKeyValue(0) - .P2))

                    Z = ConstantTable2.ConstantKeyValue(8) * (.N + C)

                    Lo = (WL - WU) / Z
                    Hi = (WL + WU) / Z

                    L2 = .P2 - Lo
                    U2 = Hi - .P2

                    P = Math.Sqrt(.P1 * .P2 * (ConstantTable2.ConstantKeyValue(0) - .P1) * (ConstantTable2.ConstantKeyValue(0) - .P2))
                    ' When P equals key entry 5 the correction is skipped, which also avoids
                    ' dividing by P. Otherwise Rho is reduced by key entry 0 over (key entry 8 · P
                    ' · N).
                    If P = ConstantTable2.ConstantKeyValue(5) Then
                        RhoAdj = ConstantTable2.ConstantKeyValue(5)
                    Else
                        RhoAdj = .Rho - ConstantTable2.ConstantKeyValue(0) / (ConstantTable2.ConstantKeyValue(8) * P * .N)
                    End If

                    ' .WL pairs the lower distance of P1 with the upper distance of P2, and .WU
                    ' pairs the reverse; RhoAdj weights the cross term in both. WidthActual is
                    ' their sum.
                    .WL = Math.Sqrt(Math.Abs(L1 * L1 - ConstantTable2.ConstantKeyValue(8) * RhoAdj * L1 * U2 + U2 * U2))
                    .WU = Math.Sqrt(Math.Abs(L2 * L2 - ConstantTable2.ConstantKeyValue(8) * RhoAdj * L2 * U1 + U1 * U1))
                    .WidthActual = .WL + .WU

                ' Any other TestType leaves Sigma and WidthActual unchanged, while ECode keeps its
                ' reset value.
                Case Else
            End Select
        End With
        Exit Sub
    End Sub

    Private Enum CorrPropKind
        Zero = 0
        One = 1
        Two = 2
        N = 3
        Four = 4
        Five = 5
        Six = 6
        Seven = 7
        Eight = 8
    End Enum
    Private Enum CorrPropIndex
        Index1 = 1
        N = 2
        Index3 = 3
        Index4 = 4
        Index5 = 5
        Index6 = 6
        Index7 = 7
        Index8 = 8
        Index9 = 9
        Index10 = 10
        Index11 = 11
        Index12 = 12
        Index13 = 13
    End Enum
End Module
