''' <summary>
''' Holds two steps of a count-based power calculation, both done in place on a CRCountDetailType
''' record. ComputeTrialPower turns K1, KK2, L2, L11, D0, Rho, CSAve and CSCV into a standardized
''' shift C1, then into a normal-approximation power and beta for the tail chosen by AltHypo.
''' FinalCriticalValue resets the iteration fields and completes whichever of the L10/L11, D0/D1
''' forms were not supplied. It then copies inputs and sizes into column J of WhereToPrint. All
''' constants and row indexes come from ConstantTable2.
''' </summary>
Friend Module CountDetailSolver
    Private Sub FinalCriticalValue(ByRef ThisCRDetail As PowerTypes.CRCountDetailType, ByRef WhereToPrint(,) As Double)
        With ThisCRDetail
            Dim PCase As Integer
            ' Finish, iter, Old1 and Old2 are reset here. Power is the complement of Beta through
            ' key entry 0, the same relation ComputeTrialPower keeps between PowerTrial and
            ' BetaTrial.
            .Finish = ConstantTable2.ConstantHashValue(0)
            .iter = ConstantTable2.ConstantHashValue(0)
            .Old1 = ConstantTable2.ConstantKeyValue(9)
            .Old2 = ConstantTable2.ConstantKeyValue(9)
            .BetaTrial = .Beta
            .Power = ConstantTable2.ConstantKeyValue(0) - .Beta
            WhereToPrint(ConstantTable2.ConstantHashValue(6), .J) = .L2
            ' L1orDFlag picks which pair is the input. For Difference, D0 = 2 with L2 = 4 gives
            ' L10 = 6. For Ratio, R0 = 1.5 with L2 = 4 gives L10 = 6, then D0 = 2. The rows at
            ' hash entries 15 and 8 record the supplied form.
            PCase = .L1orDFlag
            Select Case PCase
                Case CountKind.None
                    .D0 = .L10 - .L2
                    .D1 = .L11 - .L2
                    WhereToPrint(ConstantTable2.ConstantHashValue(15), .J) = .L10
                    WhereToPrint(ConstantTable2.ConstantHashValue(8), .J) = .L11
                Case CountKind.Difference
                    .L10 = .D0 + .L2
                    .L11 = .D1 + .L2
                    WhereToPrint(ConstantTable2.ConstantHashValue(15), .J) = .D0
                    WhereToPrint(ConstantTable2.ConstantHashValue(8), .J) = .D1
                Case CountKind.Ratio
                    .L10 = .R0 * .L2
                    .L11 = .R1 * .L2
                    .D0 = .L10 - .L2
                    .D1 = .L11 - .L2
                    WhereToPrint(ConstantTable2.ConstantHashValue(15), .J) = .R0
                    WhereToPrint(ConstantTable2.ConstantHashValue(8), .J) = .R1
            End Select
            ' These rows get the L and D fields as they stand after the Select. For a flag outside
            ' CountKind nothing is derived, and the fields are written as they already were.
            WhereToPrint(ConstantTable2.ConstantHashValue(18), .J) = .L10
            WhereToPrint(ConstantTable2.ConstantHashValue(67), .J) = .L11
            WhereToPrint(ConstantTable2.ConstantHashValue(31), .J) = .D0
            WhereToPrint(ConstantTable2.ConstantHashValue(48), .J) = .D1
            WhereToPrint(ConstantTable2.ConstantHashValue(2), .J) = .Alpha
            WhereToPrint(ConstantTable2.ConstantHashValue(1), .J) = .Beta
            WhereToPrint(ConstantTable2.ConstantHashValue(4), .J) = .Rho
            ' The sizes are written only after this call, so column J holds the K, CS, MM2 and N
            ' fields as they stand once it returns.
            Call SurvivalPowerCalc.SumOfCeilingProducts(.K1, .K2, .KK2, .K, .CSAve, .CSAve, .MM2, .N1, .N2, .N)
            WhereToPrint(ConstantTable2.ConstantHashValue(24), .J) = .CSAve
            WhereToPrint(ConstantTable2.ConstantHashValue(25), .J) = .CSCV
            WhereToPrint(ConstantTable2.ConstantHashValue(7), .J) = .K2
            WhereToPrint(ConstantTable2.ConstantHashValue(12), .J) = .K1
            WhereToPrint(ConstantTable2.ConstantHashValue(26), .J) = .KK2
            WhereToPrint(ConstantTable2.ConstantHashValue(65), .J) = .MM2
            WhereToPrint(ConstantTable2.ConstantHashValue(68), .J) = .N1
            WhereToPrint(ConstantTable2.ConstantHashValue(64), .J) = .N2
            WhereToPrint(ConstantTable2.ConstantHashValue(121), .J) = .N
        End With
    End Sub


    Friend Sub ComputeTrialPower(ByRef ThisCRDetail As PowerTypes.CRCountDetailType)
        With ThisCRDetail
            Dim b, MLnR, Z, L1, Q, U, C1 As Double
            Dim Tail As Integer

            ' K1, L10 and L11 must all exceed key entry 5. Otherwise both trial values get key
            ' entry 9 and no power is computed.
            If Not (.K1 > ConstantTable2.ConstantKeyValue(5) And .L10 > ConstantTable2.ConstantKeyValue(5) And .L11 > ConstantTable2.ConstantKeyValue(5)) Then    ' if something has gone horribly wrong ...
                .BetaTrial = ConstantTable2.ConstantKeyValue(9)
                .PowerTrial = ConstantTable2.ConstantKeyValue(9)
                Exit Sub
            End If

            ' b rescales L11 to give L1 = L11/b + L2. For example, K1 = 10, KK2 = 5, L11 = 6 and
            ' L2 = 4 give b = 2 and L1 = 7.
            b = .K1 / .KK2

            L1 = .L11 / b + .L2
            ' MLnR combines (key entry 0 − Rho)/CSAve with Rho and Rho·CSCV². C1 divides by
            ' L1·MLnR under the root, and Math.Abs keeps the root defined if that ratio turns
            ' negative.
            MLnR = (ConstantTable2.ConstantKeyValue(0) - .Rho) / .CSAve + .Rho + .Rho * .CSCV * .CSCV
            C1 = (.L11 - .L2 - .D0) * Math.Sqrt(Math.Abs(.KK2 / (L1 * MLnR)))
            Tail = .AltHypo

            ' Both tails use the quantile at key entry 0 minus Alpha. Hash entry 1 takes power as
            ' the normal CDF of −C1 − Q, and hash entry 2 as that of C1 − U. Any other AltHypo
            ' leaves PowerTrial and BetaTrial as they were.
            If Tail = ConstantTable2.ConstantHashValue(1) Then
                Z = ConstantTable2.ConstantKeyValue(0) - .Alpha
                Q = ApproximationMath.StandardNormalQuantile(Z)
                Z = -C1 - Q
                .PowerTrial = ApproximationMath.StandardNormalCdf(Z)
                .BetaTrial = ConstantTable2.ConstantKeyValue(0) - .PowerTrial
            ElseIf Tail = ConstantTable2.ConstantHashValue(2) Then
                Z = ConstantTable2.ConstantKeyValue(0) - .Alpha
                U = ApproximationMath.StandardNormalQuantile(Z)
                Z = C1 - U
                .PowerTrial = ApproximationMath.StandardNormalCdf(Z)
                .BetaTrial = ConstantTable2.ConstantKeyValue(0) - .PowerTrial
            End If

        End With
        Exit Sub
    End Sub

    Private Enum CountField
        Unset = 0
        Start = 1
        Alpha = 2
        Rho = 3
        Beta = 4
        K1 = 5
        K2 = 6
        KK2 = 7
        K = 8
        CSAve = 9
        CSCV = 10
        Power = 11
        D0 = 12
        D1 = 13
        L2 = 14
        L10 = 15
        L11 = 16
        N1 = 17
        MM2 = 18
        N = 19
        N2 = 20
        Sigma = 21
    End Enum
    ''' <summary>
    ''' CountKind names the three L1orDFlag cases matched in FinalCriticalValue.
    ''' </summary>
    Private Enum CountKind
        None = 0
        Difference = 1
        Ratio = 2
    End Enum
    Private Enum CountIndex
        Index1 = 1
        Index2 = 2
        Index3 = 3
        Index4 = 4
        Index5 = 5
        Index6 = 6
        Index7 = 7
        Index8 = 8
        Index9 = 9
        Index10 = 10
        Index11 = 11
        D0 = 12
        D1 = 13
        Index14 = 14
        Index15 = 15
    End Enum
End Module
