' StoreCountResults writes one count-detail record into column detail.J of a results matrix, with
' each row index taken from ConstantTable2.ConstantHashValue. It first resets the record's loop
' fields and sets Power from Beta. L1orDFlag then picks the direction of the derivation: either
' the ratio and VE fields come from L10 and L11, or L10 and L11 are rebuilt from VE0 and VE1.
' SurvivalPowerCalc.SumOfCeilingProducts runs before the K, CS, MM2 and N rows are written, so
' those rows take the values the record holds after that call.
Imports System.Math

Module PowerCalculator14

    ''' <summary>
    ''' detail.J must be a valid column of results, and results needs a row for every
    ''' ConstantHashValue index used below.
    ''' </summary>
    Private Sub StoreCountResults(ByRef detail As PowerTypes.CRCountDetailType, ByRef results(,) As Double)
        ' Finish, iter, Old1 and Old2 are overwritten before anything is stored, so values from an
        ' earlier use of detail do not carry over.
        detail.Finish = ConstantTable2.ConstantHashValue(0)
        detail.iter = ConstantTable2.ConstantHashValue(0)
        detail.Old1 = ConstantTable2.ConstantKeyValue(9)
        detail.Old2 = ConstantTable2.ConstantKeyValue(9)
        detail.BetaTrial = detail.Beta
        ' Power is the key-table entry minus Beta, and BetaTrial is set to the same Beta.
        detail.Power = ConstantTable2.ConstantKeyValue(0) - detail.Beta
        results(ConstantTable2.ConstantHashValue(6), detail.J) = detail.L2
        ' The two rows written inside this Select hold L10 and L11 in case 0 but VE0 and VE1 in
        ' the other case, so their meaning depends on the flag; any other flag value leaves them
        ' unwritten.
        Select Case detail.L1orDFlag
            Case 0
                ' These are Double divisions, so an L2 of zero gives Infinity or NaN rather than
                ' an exception.
                detail.R0 = detail.L10 / detail.L2
                detail.R1 = detail.L11 / detail.L2
                detail.VE0 = ConstantTable2.ConstantKeyValue(0) - detail.R0
                detail.VE1 = ConstantTable2.ConstantKeyValue(0) - detail.R1
                detail.D0 = detail.L10 - detail.L2
                detail.D1 = detail.L11 - detail.L2
                results(ConstantTable2.ConstantHashValue(15), detail.J) = detail.L10
                results(ConstantTable2.ConstantHashValue(8), detail.J) = detail.L11
            Case ConstantTable2.ConstantHashValue(1)
                detail.R0 = ConstantTable2.ConstantKeyValue(0) - detail.VE0
                detail.R1 = ConstantTable2.ConstantKeyValue(0) - detail.VE1
                ' L10 and L11 are rebuilt as the ratio times L2, so the L10 and L11 rows written
                ' after the Select always match the chosen branch.
                detail.L10 = detail.R0 * detail.L2
                detail.L11 = detail.R1 * detail.L2
                detail.D0 = detail.L10 - detail.L2
                detail.D1 = detail.L11 - detail.L2
                results(ConstantTable2.ConstantHashValue(15), detail.J) = detail.VE0
                results(ConstantTable2.ConstantHashValue(8), detail.J) = detail.VE1
        End Select
        results(ConstantTable2.ConstantHashValue(18), detail.J) = detail.L10
        results(ConstantTable2.ConstantHashValue(67), detail.J) = detail.L11
        results(ConstantTable2.ConstantHashValue(31), detail.J) = detail.VE0
        results(ConstantTable2.ConstantHashValue(48), detail.J) = detail.VE1
        results(ConstantTable2.ConstantHashValue(2), detail.J) = detail.Alpha
        results(ConstantTable2.ConstantHashValue(1), detail.J) = detail.Beta
        results(ConstantTable2.ConstantHashValue(4), detail.J) = detail.Rho
        ' CSCV is not passed to this call, so its row stores whatever value the record already
        ' held.
        SurvivalPowerCalc.SumOfCeilingProducts(detail.K1, detail.K2, detail.KK2, detail.K, detail.CSAve, detail.CSAve, detail.MM2, detail.N1, detail.N2, detail.N)
        results(ConstantTable2.ConstantHashValue(24), detail.J) = detail.CSAve
        results(ConstantTable2.ConstantHashValue(25), detail.J) = detail.CSCV
        results(ConstantTable2.ConstantHashValue(7), detail.J) = detail.K2
        results(ConstantTable2.ConstantHashValue(12), detail.J) = detail.K1
        results(ConstantTable2.ConstantHashValue(26), detail.J) = detail.KK2
        results(ConstantTable2.ConstantHashValue(65), detail.J) = detail.MM2
        results(ConstantTable2.ConstantHashValue(68), detail.J) = detail.N1
        results(ConstantTable2.ConstantHashValue(64), detail.J) = detail.N2
        results(ConstantTable2.ConstantHashValue(121), detail.J) = detail.N
    End Sub

    Private Enum PowerState As Integer
        Idle = 0
        Started = 1
        Alpha = 2
        Loading = 3
        Reading = 4
        Ready = 5
        Settled = 6
        Pending = 7
        Waiting = 8
        Done = 9
        Closed = 10
        Power = 11
        Opened = 12
        Sent = 13
        Received = 14
        Failed = 15
        Retrying = 16
        N1 = 17
        Paused = 18
        N = 19
        Resumed = 20
        Stopped = 21
    End Enum

    Private Enum DiffMode As Integer
        None = 0
        Difference = 1
    End Enum

End Module
