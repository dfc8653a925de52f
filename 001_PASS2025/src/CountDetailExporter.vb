''' <summary>
''' Derives the remaining effect-size forms of one count-detail record from whichever pair it was
''' given, and copies inputs and derived values into one column (detail.J) of a shared grid. The
''' record fields are settled first, then the grid rows are written.
''' SurvivalPowerCalc.SumOfCeilingProducts is called between the effect rows and the sample-size
''' rows, so the sample-size rows hold the record's fields as they stand after that call. Every grid
''' write is keyed by the record's own J field, so the caller must set J and size the grid's second
''' dimension to include it.
''' </summary>
Module CountDetailExporter

    Private Enum PowerFlag
        FlagNone = 0
        FlagDifference = 1
    End Enum

    Private Enum CountField
        FieldZero = 0
        FieldOne = 1
        Alpha = 2
        FieldThree = 3
        FieldFour = 4
        FieldFive = 5
        FieldSix = 6
        FieldSeven = 7
        FieldEight = 8
        FieldNine = 9
        FieldTen = 10
        Power = 11
        FieldTwelve = 12
        FieldThirteen = 13
        FieldFourteen = 14
        FieldFifteen = 15
        FieldSixteen = 16
        N1 = 17
        FieldEighteen = 18
        N = 19
        FieldTwenty = 20
        FieldTwentyOne = 21
    End Enum

    ''' <summary>
    ''' Works on detail and grid in place. The only inputs read are L2, L10/L11 or VE0/VE1 (chosen
    ''' by L1orDFlag), Beta, Alpha, Rho and the sample-size fields. Everything else is derived or
    ''' reset here.
    ''' </summary>
    Private Sub InitializeCountDetail(ByRef detail As PowerTypes.CRCountDetailType, ByRef grid As Double(,))
        ' Resets the iteration bookkeeping so a reused record starts from the same state as a new
        ' one. Old1 and Old2 get the key-9 value, the same value Pass2Calculator tests for and
        ' passes through as a marker.
        detail.Finish = ConstantTable2.ConstantHashValue(0)
        detail.iter = ConstantTable2.ConstantHashValue(0)
        detail.Old1 = ConstantTable2.ConstantKeyValue(9)
        detail.Old2 = ConstantTable2.ConstantKeyValue(9)

        ' Power is always derived from Beta (key-0 constant minus Beta), so only Beta needs to be
        ' supplied.
        detail.BetaTrial = detail.Beta
        detail.Power = ConstantTable2.ConstantKeyValue(0) - detail.Beta

        ' L2 is the reference value that both branches below divide by or multiply with.
        grid(ConstantTable2.ConstantHashValue(6), detail.J) = detail.L2
        ' Flag 0 means L10 and L11 were given, and the ratios and VE values are derived from them.
        ' Flag hash(1) means VE0 and VE1 were given, and the L values are rebuilt as (key-0
        ' constant − VE) × L2. Any other flag leaves R, VE, L and D as they were, though the
        ' writes below still copy them out. In case 0, L2 equal to zero yields infinite or NaN
        ' ratios, because Double division does not throw.
        Select Case detail.L1orDFlag
            Case 0
                detail.R0 = detail.L10 / detail.L2
                detail.R1 = detail.L11 / detail.L2
                detail.VE0 = ConstantTable2.ConstantKeyValue(0) - detail.R0
                detail.VE1 = ConstantTable2.ConstantKeyValue(0) - detail.R1
                detail.D0 = detail.L10 - detail.L2
                detail.D1 = detail.L11 - detail.L2
                ' Rows hash(15) and hash(8) hold whichever pair was the input: the L values here,
                ' the VE values in the other branch.
                grid(ConstantTable2.ConstantHashValue(15), detail.J) = detail.L10
                grid(ConstantTable2.ConstantHashValue(8), detail.J) = detail.L11

            Case ConstantTable2.ConstantHashValue(1)
                detail.R0 = ConstantTable2.ConstantKeyValue(0) - detail.VE0
                detail.R1 = ConstantTable2.ConstantKeyValue(0) - detail.VE1
                detail.L10 = detail.R0 * detail.L2
                detail.L11 = detail.R1 * detail.L2
                detail.D0 = detail.L10 - detail.L2
                detail.D1 = detail.L11 - detail.L2
                grid(ConstantTable2.ConstantHashValue(15), detail.J) = detail.VE0
                grid(ConstantTable2.ConstantHashValue(8), detail.J) = detail.VE1
        End Select

        ' Both forms are written regardless of which one was the input, so later readers of the
        ' grid need not know the flag.
        grid(ConstantTable2.ConstantHashValue(18), detail.J) = detail.L10
        grid(ConstantTable2.ConstantHashValue(67), detail.J) = detail.L11
        grid(ConstantTable2.ConstantHashValue(31), detail.J) = detail.VE0
        grid(ConstantTable2.ConstantHashValue(48), detail.J) = detail.VE1
        grid(ConstantTable2.ConstantHashValue(2), detail.J) = detail.Alpha
        grid(ConstantTable2.ConstantHashValue(1), detail.J) = detail.Beta
        grid(ConstantTable2.ConstantHashValue(4), detail.J) = detail.Rho

        SurvivalPowerCalc.SumOfCeilingProducts(detail.K1, detail.K2, detail.KK2, detail.K, detail.CSAve, detail.CSAve, detail.MM2, detail.N1, detail.N2, detail.N)

        grid(ConstantTable2.ConstantHashValue(24), detail.J) = detail.CSAve
        grid(ConstantTable2.ConstantHashValue(25), detail.J) = detail.CSCV
        grid(ConstantTable2.ConstantHashValue(7), detail.J) = detail.K2
        grid(ConstantTable2.ConstantHashValue(12), detail.J) = detail.K1
        grid(ConstantTable2.ConstantHashValue(26), detail.J) = detail.KK2
        grid(ConstantTable2.ConstantHashValue(65), detail.J) = detail.MM2
        grid(ConstantTable2.ConstantHashValue(68), detail.J) = detail.N1
        grid(ConstantTable2.ConstantHashValue(64), detail.J) = detail.N2
        grid(ConstantTable2.ConstantHashValue(121), detail.J) = detail.N
    End Sub

End Module
