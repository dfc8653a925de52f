' Computes a normal-approximation power for comparing hazard ratios between two groups.
' LoadCoxInputs copies one table row and the settings of a log-rank record into a Cox record.
' ComputeCriticalZ turns alpha and a tails code into a standard normal quantile. ComputePowerTrial
' turns the group split, the per-group deviations and the hazard ratios into a clamped power and
' its complement. Column positions and constants all come from ConstantTable2. ComputePowerTrial
' reads u.ZAlpha but never sets it, so that field must already hold a critical value before the
' call.
Imports System.Math

Module CoxPowerMath

    ''' <summary>
    ''' Each field is read from bd(k, row): the first index, looked up in ConstantTable2, picks the
    ''' field, and row picks the case. li and lj are only reset here.
    ''' </summary>
    Private Sub LoadCoxInputs(ByRef li As Integer, ByRef lj As Integer, ByRef row As Integer, ByRef u As PowerTypes.CoxRegType, ByRef bd As Double(,), ByRef v As PowerTypes.PASSLogRankType)
        Dim c As Integer
        li = ConstantTable2.ConstantHashValue(0)
        lj = ConstantTable2.ConstantHashValue(0)
        u.VEType = v.VEType
        u.HiHaz = v.HiHaz
        u.Beta = bd(ConstantTable2.ConstantHashValue(1), row)
        u.Alpha = bd(ConstantTable2.ConstantHashValue(2), row)
        u.N = bd(ConstantTable2.ConstantHashValue(12), row)
        u.P1 = bd(ConstantTable2.ConstantHashValue(7), row)
        u.Deviation1 = bd(ConstantTable2.ConstantHashValue(15), row)
        u.Deviation2 = bd(ConstantTable2.ConstantHashValue(8), row)
        c = u.VEType
        ' The VE/HR pair comes from the same two columns either way, and the other pair is derived
        ' by subtraction from a table constant. If VEType matches neither code, the HR and VE
        ' fields keep whatever values u already held.
        If c = 0 Then
            u.VE1 = bd(ConstantTable2.ConstantHashValue(6), row)
            u.VE0 = bd(ConstantTable2.ConstantHashValue(24), row)
            u.HR1 = ConstantTable2.ConstantKeyValue(0) - u.VE1
            u.HR0 = ConstantTable2.ConstantKeyValue(0) - u.VE0
        ElseIf c = ConstantTable2.ConstantHashValue(1) Then
            u.HR1 = bd(ConstantTable2.ConstantHashValue(6), row)
            u.HR0 = bd(ConstantTable2.ConstantHashValue(24), row)
            u.VE1 = ConstantTable2.ConstantKeyValue(0) - u.HR1
            u.VE0 = ConstantTable2.ConstantKeyValue(0) - u.HR0
        End If
        ' The override comes after the row is loaded, so the quantity being solved for replaces
        ' the table value. Power is derived last so that it reflects the overridden Beta.
        Dim solveFor As Integer = v.SolveFor
        If solveFor = ConstantTable2.ConstantHashValue(1) Then
            u.Beta = ConstantTable2.ConstantKeyValue(11)
        ElseIf solveFor = ConstantTable2.ConstantHashValue(12) Then
            u.N = ConstantTable2.ConstantKeyValue(10)
        End If
        u.Power = ConstantTable2.ConstantKeyValue(0) - u.Beta
    End Sub

    Private Sub ComputePowerTrial(ByRef u As PowerTypes.CoxRegType)
        Dim rZ As Double
        Dim rY As Double
        Dim beta As Double
        Dim param As Double
        Dim c As Double
        Dim hazDir As Integer
        ' Fix truncates toward zero, so odd splits favour group 2. For example, N=101 and P1=0.5
        ' give N1=50, N2=51 and rZ of about 0.495.
        u.N1 = Fix(u.N * u.P1)
        u.N2 = u.N - u.N1
        rZ = u.N1 / u.N
        rY = ConstantTable2.ConstantKeyValue(0) - rZ
        ' The group proportions weight the two deviations into a single pooled value.
        beta = rZ * u.Deviation1 + rY * u.Deviation2
        u.Events1 = u.Deviation1 * u.N1
        u.Events2 = u.Deviation2 * u.N2
        u.Events = u.Events1 + u.Events2
        ' The log is taken only above the ConstantKeyValue(5) threshold. Otherwise a fixed
        ' constant is used, which keeps Log away from non-positive input.
        If u.HR1 > ConstantTable2.ConstantKeyValue(5) Then
            param = Log(u.HR1)
        Else
            param = ConstantTable2.ConstantKeyValue(0)
        End If
        ' If HiHaz matches neither code, c keeps its default of zero.
        Dim hiHaz As Integer = u.HiHaz
        If hiHaz = 0 Then
            If u.HR0 > ConstantTable2.ConstantKeyValue(0) Then
                c = Log(u.HR0)
            ElseIf u.HR0 = ConstantTable2.ConstantKeyValue(0) Or If(Not (u.HR0 <= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
                c = Log(ConstantTable2.ConstantKeyValue(82))
            Else
                c = -Log(u.HRMargin)
            End If
        ElseIf hiHaz = ConstantTable2.ConstantHashValue(1) Then
            If u.HR0 = ConstantTable2.ConstantKeyValue(0) Or If(Not (u.HR0 <= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
                c = Log(ConstantTable2.ConstantKeyValue(83))
            ElseIf u.HR0 > ConstantTable2.ConstantKeyValue(0) Then
                c = Log(ConstantTable2.ConstantKeyValue(82))
            Else
                c = Log(u.HR0)
            End If
        End If
        ' Abs keeps Sqrt defined when the product is negative.
        Dim param1 As Double = Sqrt(Abs(rZ * rY * beta * u.N))
        ' Not (>=) also catches NaN, for example N=0, where N1/N is 0/0. The trial values are then
        ' fixed and the statistic is skipped.
        If Not (param1 >= ConstantTable2.ConstantKeyValue(5)) Then
            u.BetaTrial = ConstantTable2.ConstantKeyValue(0)
            u.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            Return
        End If
        hazDir = u.HiHaz
        Dim param2 As Double
        ' The second direction negates both the log-ratio shift and ZAlpha. Any other HiHaz code
        ' ignores c and param and uses only the scale term.
        If hazDir = 0 Then
            param2 = (c - param) * param1 - u.ZAlpha
            u.PowerTrial = ApproximationMath.StandardNormalCdf(param2)
        ElseIf hazDir = ConstantTable2.ConstantHashValue(1) Then
            param2 = -(c - param) * param1 + u.ZAlpha
            u.PowerTrial = ApproximationMath.StandardNormalCdf(param2)
        Else
            param2 = param1 - u.ZAlpha
            u.PowerTrial = ApproximationMath.StandardNormalCdf(param2)
        End If
        ' The CDF result is clamped into the range bounded by ConstantKeyValue(5) and
        ' ConstantKeyValue(0) before BetaTrial is derived as its complement.
        If u.PowerTrial < ConstantTable2.ConstantKeyValue(5) Then
            u.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        End If
        If u.PowerTrial > ConstantTable2.ConstantKeyValue(0) Then
            u.PowerTrial = ConstantTable2.ConstantKeyValue(0)
        End If
        u.BetaTrial = ConstantTable2.ConstantKeyValue(0) - u.PowerTrial
    End Sub

    ''' <summary>
    ''' Only z is written. The tails code picks the quantile argument: 0 uses the upper tail, the
    ''' second code uses alpha itself, and any other value splits alpha by ConstantKeyValue(8).
    ''' </summary>
    Private Sub ComputeCriticalZ(ByRef alpha As Double, ByRef tails As Integer, ByRef z As Double)
        Dim rh As Double
        Dim sel As Integer = tails
        If sel = 0 Then
            rh = ConstantTable2.ConstantKeyValue(0) - alpha
        ElseIf sel = ConstantTable2.ConstantHashValue(1) Then
            rh = alpha
        Else
            rh = ConstantTable2.ConstantKeyValue(0) - alpha / ConstantTable2.ConstantKeyValue(8)
        End If
        z = ApproximationMath.StandardNormalQuantile(rh)
    End Sub

    ''' <summary>
    ''' Initial and Test share the value 0, so either name compares equal to the other.
    ''' </summary>
    Private Enum LoadStage As Integer
        Initial = 0
        Test = 0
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
    End Enum

    Private Enum SolveMode As Integer
        Start = 1
        N1 = 2
        Mid1 = 3
        Mid2 = 4
        Mid3 = 5
        Mid4 = 6
        Mid5 = 7
        Mid6 = 8
        H1 = 9
        H0 = 10
        Late1 = 11
        Late2 = 12
        Late3 = 13
        Late4 = 14
    End Enum

End Module
