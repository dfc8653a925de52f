''' <summary>
''' Writes one finished case from a CRCountDetailType record into column J of a result matrix. It
''' first resets the record's iteration fields, then derives the missing rates or VE values from
''' whichever pair was given. Most target rows come from ConstantTable2.ConstantHashValue lookups,
''' and a few rows are fixed indices.
''' </summary>
Module ResultWriter2

    ''' <summary>
    ''' Both arguments are ByRef. The record is updated in place with its derived fields, and b
    ''' receives one value per row in column a.J, so J must be a valid column of b.
    ''' </summary>
    Private Sub StoreResults(ByRef a As PowerTypes.CRCountDetailType, ByRef b As Double(,))
        a.Finish = ConstantTable2.ConstantHashValue(0)
        a.iter = ConstantTable2.ConstantHashValue(0)
        a.Old1 = 0
        a.Old2 = 0
        a.BetaTrial = a.Beta
        ' Power is stored as the complement of Beta, e.g. Beta 0.2 gives Power 0.8.
        a.Power = 1 - a.Beta
        b(ConstantTable2.ConstantHashValue(6), a.J) = a.L2
        ' A flag other than 0 or 1 skips every derivation and leaves R, VE, D and the two shared
        ' rows as they were.
        Select Case a.L1orDFlag
            Case 0
                ' Rates were given, so R is the rate divided by L2, VE is 1 - R, and D is the rate
                ' minus L2. With L10 0.3 and L2 0.5 this gives R0 0.6, VE0 0.4 and D0 -0.2.
                a.R0 = a.L10 / a.L2
                a.R1 = a.L11 / a.L2
                a.VE0 = 1 - a.R0
                a.VE1 = 1 - a.R1
                a.D0 = a.L10 - a.L2
                a.D1 = a.L11 - a.L2
                b(ConstantTable2.ConstantHashValue(15), a.J) = a.L10
                b(ConstantTable2.ConstantHashValue(8), a.J) = a.L11
            Case 1
                ' VE values were given, so each rate is rebuilt as (1 - VE) * L2. With VE0 0.4 and
                ' L2 0.5 this gives L10 0.3. The two shared rows then hold VE0 and VE1 instead of
                ' rates.
                a.R0 = 1 - a.VE0
                a.R1 = 1 - a.VE1
                a.L10 = a.R0 * a.L2
                a.L11 = a.R1 * a.L2
                a.D0 = a.L10 - a.L2
                a.D1 = a.L11 - a.L2
                b(ConstantTable2.ConstantHashValue(15), a.J) = a.VE0
                b(ConstantTable2.ConstantHashValue(8), a.J) = a.VE1
        End Select
        ' These four rows hold L10, L11, VE0 and VE1 in both modes, whichever pair was the input.
        b(ConstantTable2.ConstantHashValue(18), a.J) = a.L10
        b(ConstantTable2.ConstantHashValue(67), a.J) = a.L11
        b(ConstantTable2.ConstantHashValue(31), a.J) = a.VE0
        b(ConstantTable2.ConstantHashValue(48), a.J) = a.VE1
        b(ConstantTable2.ConstantHashValue(2), a.J) = a.Alpha
        b(1, a.J) = a.Beta
        b(ConstantTable2.ConstantHashValue(4), a.J) = a.Rho
        ' The call runs before the remaining rows are written, so those rows hold whatever the
        ' record's fields contain after it returns. CSAve is passed in two argument positions.
        SurvivalPowerCalc.SumOfCeilingProducts(a.K1, a.K2, a.KK2, a.K, a.CSAve, a.CSAve, a.MM2, a.N1, a.N2, a.N)
        b(ConstantTable2.ConstantHashValue(24), a.J) = a.CSAve
        b(ConstantTable2.ConstantHashValue(25), a.J) = a.CSCV
        b(4, a.J) = a.K2
        b(3, a.J) = a.K1
        b(ConstantTable2.ConstantHashValue(26), a.J) = a.KK2
        b(ConstantTable2.ConstantHashValue(65), a.J) = a.MM2
        b(ConstantTable2.ConstantHashValue(68), a.J) = a.N1
        b(ConstantTable2.ConstantHashValue(64), a.J) = a.N2
        b(ConstantTable2.ConstantHashValue(121), a.J) = a.N
    End Sub

    Private Enum ResultField As Integer
        Field0 = 0
        Field1 = 1
        Field2 = 2
        Field3 = 3
        Field4 = 4
        Field5 = 5
        Field6 = 6
        Field7 = 7
        Field8 = 8
        Field9 = 9
        Field10 = 10
        Power = 11
        Field12 = 12
        Field13 = 13
        Field14 = 14
        Field15 = 15
        Field16 = 16
        Field17 = 17
        Field18 = 18
        Field19 = 19
        Field20 = 20
        Field21 = 21
    End Enum

    Private Enum ResultFlag As Integer
        Zero = 0
        Delta = 1
    End Enum
End Module
