''' <summary>
''' Copies one count result from Detail into column Detail.J of DataGen and resets Detail's
''' iteration fields so a new search can start from it. L1orDFlag says whether levels, differences
''' or ratios were supplied; the other forms are then derived from L2.
''' SurvivalPowerCalc.SumOfCeilingProducts runs before the count fields are stored, so those rows
''' hold Detail's values as they stand after that call.
''' </summary>
Module IterationCalculator

    ''' <summary>
    ''' Detail is updated as well as read: the iteration fields are reset and the missing level or
    ''' difference fields are filled in, so callers see those changes on return.
    ''' </summary>
    Private Sub StoreCountDetails(ByRef Detail As PowerTypes.CRCountDetailType, ByRef DataGen As Double(,))
        Detail.Finish = 0
        Detail.iter = 0
        Detail.Old1 = ConstantTable2.ConstantKeyValue(9)
        Detail.Old2 = ConstantTable2.ConstantKeyValue(9)
        Detail.BetaTrial = Detail.Beta
        Detail.Power = ConstantTable2.ConstantKeyValue(0) - Detail.Beta
        DataGen(ConstantTable2.ConstantHashValue(6), Detail.J) = Detail.L2

        ' For flag 0, L10 = 5, L11 = 7 and L2 = 3 give D0 = 2 and D1 = 4, and rows 5 and 6 hold
        ' the levels; flag 1 stores the differences there instead. Any other flag derives nothing
        ' and leaves rows 5 and 6 unwritten.
        Select Case Detail.L1orDFlag
            Case 0
                Detail.D0 = Detail.L10 - Detail.L2
                Detail.D1 = Detail.L11 - Detail.L2
                DataGen(5, Detail.J) = Detail.L10
                DataGen(6, Detail.J) = Detail.L11
            Case 1
                Detail.L10 = Detail.D0 + Detail.L2
                Detail.L11 = Detail.D1 + Detail.L2
                DataGen(5, Detail.J) = Detail.D0
                DataGen(6, Detail.J) = Detail.D1
            Case 2
                ' Ratios scale L2: R0 = 1.5 with L2 = 4 gives L10 = 6, then D0 = 2, while rows 5
                ' and 6 keep the ratios themselves.
                Detail.L10 = Detail.R0 * Detail.L2
                Detail.L11 = Detail.R1 * Detail.L2
                Detail.D0 = Detail.L10 - Detail.L2
                Detail.D1 = Detail.L11 - Detail.L2
                DataGen(5, Detail.J) = Detail.R0
                DataGen(6, Detail.J) = Detail.R1
        End Select

        DataGen(14, Detail.J) = Detail.L10
        DataGen(ConstantTable2.ConstantHashValue(67), Detail.J) = Detail.L11
        DataGen(12, Detail.J) = Detail.D0
        DataGen(13, Detail.J) = Detail.D1
        DataGen(2, Detail.J) = Detail.Alpha
        DataGen(1, Detail.J) = Detail.Beta
        DataGen(ConstantTable2.ConstantHashValue(4), Detail.J) = Detail.Rho
        SurvivalPowerCalc.SumOfCeilingProducts(Detail.K1, Detail.K2, Detail.KK2, Detail.K, Detail.CSAve, Detail.CSAve, Detail.MM2, Detail.N1, Detail.N2, Detail.N)
        DataGen(8, Detail.J) = Detail.CSAve
        DataGen(ConstantTable2.ConstantHashValue(25), Detail.J) = Detail.CSCV
        DataGen(4, Detail.J) = Detail.K2
        DataGen(3, Detail.J) = Detail.K1
        DataGen(ConstantTable2.ConstantHashValue(26), Detail.J) = Detail.KK2
        DataGen(ConstantTable2.ConstantHashValue(65), Detail.J) = Detail.MM2
        DataGen(ConstantTable2.ConstantHashValue(68), Detail.J) = Detail.N1
        DataGen(ConstantTable2.ConstantHashValue(64), Detail.J) = Detail.N2
        DataGen(ConstantTable2.ConstantHashValue(121), Detail.J) = Detail.N
    End Sub

    Private Enum CalcStage
        Stage0 = 0
        Stage1 = 1
        Alpha = 2
        Stage3 = 3
        Stage4 = 4
        Stage5 = 5
        Stage6 = 6
        Stage7 = 7
        Stage8 = 8
        Stage9 = 9
        Stage10 = 10
        Power = 11
        D0 = 12
        D1 = 13
        Stage14 = 14
        Stage15 = 15
        Stage16 = 16
        N1 = 17
        Stage18 = 18
        N = 19
        Stage20 = 20
        Stage21 = 21
    End Enum

    Private Enum LoadCase
        None = 0
        Dead = 1
        Live = 2
    End Enum

    Private Enum ComputeStep
        Step1 = 1
        Step2 = 2
        Step3 = 3
        Step4 = 4
        Step5 = 5
        Step6 = 6
        Step7 = 7
        Step8 = 8
        Step9 = 9
        Step10 = 10
        Step11 = 11
        D0 = 12
        D1 = 13
        Step14 = 14
        Step15 = 15
    End Enum

End Module
