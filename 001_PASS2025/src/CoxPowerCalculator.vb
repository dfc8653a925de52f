' Estimates power for comparing two groups under a Cox regression model against a hazard ratio
' margin, using a normal approximation. CalculateExampleData copies one column of the Example grid
' into a CoxRegType record and overwrites whichever quantity SolveFor names with a table constant.
' CalculateCriticalValue turns Alpha and the AltHypo setting into ZAlpha. CalculatePower then
' reads N, P1, Deviation1, Deviation2, HR, HRMargin and ZAlpha from that record and writes N1, N2,
' the event counts, PowerTrial and BetaTrial. ZAlpha must be set on the record before
' CalculatePower runs, because every power formula adds or subtracts it.
Imports System.Math

Module CoxPowerCalculator

    ''' <summary>
    ''' Every argument is ByRef, so the record and both counters change in the caller. Example is
    ''' indexed as Example(row, column): each row comes from a ConstantHashValue entry, and the
    ''' column is always nColumn.
    ''' </summary>
    Private Sub CalculateExampleData(ByRef ExampleNumber As Integer,
        ByRef ExampleRows As Integer, ByRef nColumn As Integer,
        ByRef ControlType As PowerTypes.CoxRegType,
        ByRef Example As Double(,),
        ByRef LogRankType As PowerTypes.PASSLogRankType)

        ' Purpose: Reads the inputs of one example column into the control record.

        ExampleNumber = ConstantTable2.ConstantHashValue(0)
        ExampleRows = ConstantTable2.ConstantHashValue(0)
        ControlType.Beta = Example(ConstantTable2.ConstantHashValue(1), nColumn)
        ControlType.Alpha = Example(ConstantTable2.ConstantHashValue(2), nColumn)
        ControlType.N = Example(ConstantTable2.ConstantHashValue(12), nColumn)
        ControlType.P1 = Example(ConstantTable2.ConstantHashValue(7), nColumn)
        ControlType.Deviation1 = Example(ConstantTable2.ConstantHashValue(15), nColumn)
        ControlType.Deviation2 = Example(ConstantTable2.ConstantHashValue(8), nColumn)
        ControlType.HR = Example(ConstantTable2.ConstantHashValue(6), nColumn)
        ControlType.HRMargin = Example(ConstantTable2.ConstantHashValue(24), nColumn)

        ' The quantity being solved for is overwritten after loading, so its entry in the column
        ' is ignored. A SolveFor that matches none of the three cases keeps every loaded value.
        Select Case LogRankType.SolveFor
            Case ConstantTable2.ConstantHashValue(1)
                ControlType.Beta = ConstantTable2.ConstantKeyValue(11)
            Case ConstantTable2.ConstantHashValue(12)
                ControlType.N = ConstantTable2.ConstantKeyValue(10)
            Case ConstantTable2.ConstantHashValue(6)
                ControlType.HR = ConstantTable2.ConstantKeyValue(0)
        End Select

        ' Power is derived after the SolveFor override, so when Beta is the unknown, Power comes
        ' from the table constant rather than from the column.
        ControlType.Power = ConstantTable2.ConstantKeyValue(0) - ControlType.Beta

    End Sub

    Private Sub CalculatePower(ByRef ControlType As PowerTypes.CoxRegType, ByRef LogRankType As PowerTypes.PASSLogRankType)

        ' Purpose: Computes power of the Cox regression test against a hazard ratio margin.

        Dim Prop1 As Double
        Dim Prop2 As Double
        Dim EventRate As Double
        Dim LogHR As Double
        Dim LogMargin As Double
        Dim Scale As Double
        Dim ZArg As Double

        ' Fix truncates toward zero, so group 1 gets the rounded-down share and group 2 the
        ' remainder. For example, N = 101 and P1 = 0.5 give N1 = 50 and N2 = 51. Prop1 is then
        ' recomputed from the truncated N1 instead of reusing P1.
        ControlType.N1 = Fix(ControlType.N * ControlType.P1)
        ControlType.N2 = ControlType.N - ControlType.N1
        Prop1 = ControlType.N1 / ControlType.N
        Prop2 = ConstantTable2.ConstantKeyValue(0) - Prop1
        ' EventRate weights Deviation1 and Deviation2 by Prop1 and Prop2, so it follows the
        ' realized group sizes.
        EventRate = Prop1 * ControlType.Deviation1 + Prop2 * ControlType.Deviation2
        ControlType.Events1 = ControlType.Deviation1 * ControlType.N1
        ControlType.Events2 = ControlType.Deviation2 * ControlType.N2
        ControlType.Events = ControlType.Events1 + ControlType.Events2

        LogHR = ConstantTable2.ConstantKeyValue(5)
        ' Log is taken only when HR exceeds the key-5 table constant; any other HR gets a fixed
        ' table value for LogHR.
        If ControlType.HR > ConstantTable2.ConstantKeyValue(5) Then
            LogHR = Log(ControlType.HR)
        Else
            LogHR = ConstantTable2.ConstantKeyValue(0)
        End If

        ' LogMargin is assigned only for the two directional AltHypo values. For any other AltHypo
        ' it keeps the Double default of zero, and the Case Else formula below then measures
        ' distance from zero.
        Select Case LogRankType.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                If ControlType.HRMargin > ConstantTable2.ConstantKeyValue(0) Then
                    LogMargin = Log(ControlType.HRMargin)
                ElseIf ControlType.HRMargin = ConstantTable2.ConstantKeyValue(0) Or If(Not (ControlType.HRMargin <= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
                    LogMargin = Log(ConstantTable2.ConstantKeyValue(82))
                Else
                    LogMargin = -Log(ControlType.HRMargin)
                End If
            Case ConstantTable2.ConstantHashValue(2)
                If ControlType.HRMargin = ConstantTable2.ConstantKeyValue(0) Or If(Not (ControlType.HRMargin <= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
                    LogMargin = Log(ConstantTable2.ConstantKeyValue(83))
                ElseIf ControlType.HRMargin > ConstantTable2.ConstantKeyValue(0) Then
                    LogMargin = Log(ConstantTable2.ConstantKeyValue(82))
                Else
                    LogMargin = Log(ControlType.HRMargin)
                End If
        End Select

        ' Scale grows with the square root of N. Abs keeps Sqrt from receiving a negative product.
        Scale = Sqrt(Abs(Prop1 * Prop2 * EventRate * ControlType.N))

        ' Writing the test as Not (>=) also routes a NaN Scale to the fallback result, because
        ' every comparison with NaN is false.
        If Not (Scale >= ConstantTable2.ConstantKeyValue(5)) Then
            ControlType.BetaTrial = ConstantTable2.ConstantKeyValue(0)
            ControlType.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            Exit Sub
        End If

        ' The two directions mirror each other, negating the margin term and adding ZAlpha back,
        ' because CalculateCriticalValue takes ZAlpha from a different tail for each. Any other
        ' AltHypo uses the absolute distance between the log hazard ratio and LogMargin.
        Select Case LogRankType.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                ZArg = (LogMargin - LogHR) * Scale - ControlType.ZAlpha
                ControlType.PowerTrial = ApproximationMath.StandardNormalCdf(ZArg)
            Case ConstantTable2.ConstantHashValue(2)
                ZArg = -(LogMargin - LogHR) * Scale + ControlType.ZAlpha
                ControlType.PowerTrial = ApproximationMath.StandardNormalCdf(ZArg)
            Case Else
                ZArg = Abs(LogMargin - LogHR) * Scale - ControlType.ZAlpha
                ControlType.PowerTrial = ApproximationMath.StandardNormalCdf(ZArg)
        End Select

        ' PowerTrial is clamped between the key-5 and key-0 table constants, and BetaTrial is
        ' derived from the clamped value.
        If ControlType.PowerTrial < ConstantTable2.ConstantKeyValue(5) Then
            ControlType.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        End If
        If ControlType.PowerTrial > ConstantTable2.ConstantKeyValue(0) Then
            ControlType.PowerTrial = ConstantTable2.ConstantKeyValue(0)
        End If
        ControlType.BetaTrial = ConstantTable2.ConstantKeyValue(0) - ControlType.PowerTrial

    End Sub

    ''' <summary>
    ''' Only ZAlpha is written; Alpha and LogRankType are read. The Case Else branch divides Alpha
    ''' by the key-8 constant before taking the quantile, while the two directional branches use the
    ''' whole Alpha from opposite ends.
    ''' </summary>
    Private Sub CalculateCriticalValue(ByRef Alpha As Double, ByRef ZAlpha As Double, ByRef LogRankType As PowerTypes.PASSLogRankType)

        Dim Prob As Double

        Select Case LogRankType.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                Prob = ConstantTable2.ConstantKeyValue(0) - Alpha
            Case ConstantTable2.ConstantHashValue(2)
                Prob = Alpha
            Case Else
                Prob = ConstantTable2.ConstantKeyValue(0) - Alpha / ConstantTable2.ConstantKeyValue(8)
        End Select

        ZAlpha = ApproximationMath.StandardNormalQuantile(Prob)

    End Sub

End Module
