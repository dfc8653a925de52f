''' <summary>
''' Loads column N of Parms into a set of ByRef values and passes some of them to
''' PowerCalculations4.ComputeDistanceMeasure and PowerCalculations5.ComputeBoundedPowerStep. It
''' combines EBs and a floored row count into DPrag, which is passed into
''' PowerCalculations5.ComputeBoundedPowerStep.
''' </summary>
Module PassStateMachine
    Private Sub ComputePragerStep(
                    ByRef J As Integer,
                    ByRef Index As Integer,
                    ByRef N As Integer,
                    ByRef LB As Double,
                    ByRef TBck As Double,
                    ByRef Background As Object,
                    ByRef RatioBK As Double,
                    ByRef NB As Integer,
                    ByRef EBs As Double,
                    ByRef EMDCS As Double,
                    ByRef EMDN As Double,
                    ByRef LM As Double,
                    ByRef LBs As Double,
                    ByRef LMDCS As Double,
                    ByRef LMDN As Double,
                    ByRef rLB As Double,
                    ByRef Parms(,) As Double,
                    ByRef DPrag As Double,
                    ByRef RM As Double,
                    ByRef REb As Double,
                    ByRef rDL As Double,
                    ByRef LTM As Double,
                    ByRef TM As Double,
                    ByRef R As Integer)
        Dim Temp As Double

        J = ConstantTable2.ConstantHashValue(0)
        Index = ConstantTable2.ConstantHashValue(0)
        ' Background is declared Object, so the Double read from Parms is boxed into it.
        Background = Parms(ConstantTable2.ConstantHashValue(1), N)
        RatioBK = Parms(ConstantTable2.ConstantHashValue(2), N)

        ' EBs is not assigned anywhere else in this routine, so DPrag below depends on what this
        ' call or the caller leaves in it.
        PowerCalculations4.ComputeDistanceMeasure(N, NB, ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(15), EBs, EMDCS, EMDN, LM, LBs, Parms)

        LMDCS = Parms(ConstantTable2.ConstantHashValue(8), N)
        LMDN = Parms(ConstantTable2.ConstantHashValue(6), N)
        ' Fix truncates toward zero, then the floor holds rLB at or above ConstantKeyValue(0)
        ' before it becomes the divisor inside DPrag's square root.
        rLB = Fix(Parms(ConstantTable2.ConstantHashValue(24), N))
        If rLB < ConstantTable2.ConstantKeyValue(0) Then
            rLB = ConstantTable2.ConstantKeyValue(0)
        End If

        DPrag = EBs * System.Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / rLB)
        RM = ConstantTable2.ConstantKeyValue(0) - LMDN

        ' Temp is a local that starts at zero, and whatever the call writes back into it is
        ' dropped.
        PowerCalculations5.ComputeBoundedPowerStep(LMDCS, Temp, rLB, REb, rDL, LTM, TM, DPrag, R)

        ' LB and TBck are reset to ConstantKeyValue(9) rather than computed.
        LB = ConstantTable2.ConstantKeyValue(9)
        TBck = ConstantTable2.ConstantKeyValue(9)
    End Sub        ' ComputePragerStep
End Module        ' PassStateMachine
