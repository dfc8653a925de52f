''' <summary>
''' Converts a significance level into a standard normal quantile, picking which probability to
''' invert from a hypothesis code, and declares two stage enumerations whose members partly share
''' values.
''' </summary>
Friend Module AltLogRankPowerCalc


    Private Sub ComputeCriticalZ(ByRef Alpha As Double, ByRef ZAlpha As Double, ByRef AltHypo As Integer)

        Dim Z As Double
        Dim Hypo As Integer = AltHypo

        ' The case is the hypothesis code's offset from ConstantHashValue(1). An offset of 1
        ' passes Alpha unchanged, and any offset outside 0 to 2 leaves Z at its default of zero.
        Select Case Hypo - ConstantTable2.ConstantHashValue(1)
            Case 2
                Z = ConstantTable2.ConstantKeyValue(0) - Alpha / ConstantTable2.ConstantKeyValue(8)
            Case 1
                Z = Alpha
            Case 0
                Z = ConstantTable2.ConstantKeyValue(0) - Alpha
        End Select

        ZAlpha = ApproximationMath.StandardNormalQuantile(Z)

    End Sub

    Private Enum AltStage
        Idle = 0
        Ready = 1
        Busy = 2
        Waiting = 3
        Halted = 4
        Group = 6
        N1 = 1
        Settled = 2
    End Enum

    Private Enum AltPowerStage
        Open = 0
        Load = 1
        Verify = 3
        Pause = 4
        [Resume] = 5
        NA = 6
        N1 = 7
        Trim = 8
        Invert = 9
        Shift = 10
        Blend = 11
        Save = 15
        H1 = 16
        Rounding = 12
        Adjusting = 13
        Normalizing = 14
        Emitting = 19
        Flushing = 20
        Publishing = 21
        Releasing = 22
        Completing = 23
        Finishing = 24
    End Enum

End Module
