' Loads column Col of Matrix into a simulation record for two groups. It fills SimVal's named
' fields and, for each parameter slot that either distribution spec in Temp.Sim flags, the
' matching entry of SimVal.X. After a probability step the values are pushed into both specs, the
' group means are recomputed from them, and those means overwrite the first two rows of the
' column. A caller reading the matrix afterwards therefore sees simulated means, not the typed
' ones.
Imports System.Math

Module SimParameterLoader

    Private Sub LoadSimValues(ByRef J%, ByRef K%, ByRef Col%, ByRef NC%, ByRef OneSamp#, ByRef AA#, ByRef BB#, ByRef BetaT#, ByRef SimVal As SimulationMath.PASSM1SimType, ByRef Matrix#(,), ByRef Temp As PowerTypes.PassTSimType)
        J = ConstantTable2.ConstantHashValue(0)
        K = ConstantTable2.ConstantHashValue(0)
        SimVal.Mean1 = Matrix(ConstantTable2.ConstantHashValue(1), Col)
        SimVal.Mean2 = Matrix(ConstantTable2.ConstantHashValue(2), Col)
        ' D0 is the difference of the typed means, taken before they are overwritten at the end.
        SimVal.D0 = SimVal.Mean2 - SimVal.Mean1
        SimVal.Alpha = Matrix(ConstantTable2.ConstantHashValue(7), Col)
        SimVal.Beta = Matrix(ConstantTable2.ConstantHashValue(15), Col)
        SimVal.Size1 = Matrix(ConstantTable2.ConstantHashValue(8), Col)
        ' Size1 is floored at ConstantKeyValue(0).
        If SimVal.Size1 < ConstantTable2.ConstantKeyValue(0) Then
            SimVal.Size1 = ConstantTable2.ConstantKeyValue(0)
        End If

        ' SimVal.X is sized from the second spec's LenParms, so every slot index used below must
        ' fit that length.
        ReDim SimVal.X(Temp.Sim(ConstantTable2.ConstantHashValue(1)).Parameters.LenParms + ConstantTable2.ConstantHashValue(1) - 1)
        ' A slot is loaded when the flag from either spec is non-zero.
        If (Temp.Sim(ConstantTable2.ConstantHashValue(0)).Parameters.P(ConstantTable2.ConstantHashValue(1)) Or Temp.Sim(ConstantTable2.ConstantHashValue(1)).Parameters.P(ConstantTable2.ConstantHashValue(1))) <> ConstantTable2.ConstantHashValue(0) Then
            SimVal.X(ConstantTable2.ConstantHashValue(1)) = Matrix(ConstantTable2.ConstantHashValue(1), Col)
        End If
        If (Temp.Sim(ConstantTable2.ConstantHashValue(0)).Parameters.P(ConstantTable2.ConstantHashValue(2)) Or Temp.Sim(ConstantTable2.ConstantHashValue(1)).Parameters.P(ConstantTable2.ConstantHashValue(2))) <> ConstantTable2.ConstantHashValue(0) Then
            SimVal.X(ConstantTable2.ConstantHashValue(2)) = Matrix(ConstantTable2.ConstantHashValue(2), Col)
        End If
        If (Temp.Sim(ConstantTable2.ConstantHashValue(0)).Parameters.P(ConstantTable2.ConstantHashValue(12)) Or Temp.Sim(ConstantTable2.ConstantHashValue(1)).Parameters.P(ConstantTable2.ConstantHashValue(12))) <> ConstantTable2.ConstantHashValue(0) Then
            ' This slot's value comes from InterpolateValue through OneSamp, which also leaves AA,
            ' BB and BetaT changed for the caller.
            SectionCalculator2.InterpolateValue(Col, NC, ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantHashValue(3), OneSamp, AA, BB, BetaT, Matrix)
            SimVal.X(ConstantTable2.ConstantHashValue(12)) = OneSamp
        End If
        If (Temp.Sim(ConstantTable2.ConstantHashValue(0)).Parameters.P(ConstantTable2.ConstantHashValue(7)) Or Temp.Sim(ConstantTable2.ConstantHashValue(1)).Parameters.P(ConstantTable2.ConstantHashValue(7))) <> ConstantTable2.ConstantHashValue(0) Then
            ' Slot numbers and matrix rows differ for the last three: slot 7 reads row 6, slot 15
            ' reads row 24 and slot 8 reads row 25.
            SimVal.X(ConstantTable2.ConstantHashValue(7)) = Matrix(ConstantTable2.ConstantHashValue(6), Col)
        End If
        If (Temp.Sim(ConstantTable2.ConstantHashValue(0)).Parameters.P(ConstantTable2.ConstantHashValue(15)) Or Temp.Sim(ConstantTable2.ConstantHashValue(1)).Parameters.P(ConstantTable2.ConstantHashValue(15))) <> ConstantTable2.ConstantHashValue(0) Then
            SimVal.X(ConstantTable2.ConstantHashValue(15)) = Matrix(ConstantTable2.ConstantHashValue(24), Col)
        End If
        If (Temp.Sim(ConstantTable2.ConstantHashValue(0)).Parameters.P(ConstantTable2.ConstantHashValue(8)) Or Temp.Sim(ConstantTable2.ConstantHashValue(1)).Parameters.P(ConstantTable2.ConstantHashValue(8))) <> ConstantTable2.ConstantHashValue(0) Then
            SimVal.X(ConstantTable2.ConstantHashValue(8)) = Matrix(ConstantTable2.ConstantHashValue(25), Col)
        End If
        SimVal.Power = ConstantTable2.ConstantKeyValue(0) - SimVal.Beta

        ' Fills Alpha1, XaValue, CSLow and CSHi from Alpha and Size1 before the values are pushed
        ' to the specs.
        SimulationStats.ComputeProbability(SimVal.Alpha, SimVal.Alpha1, SimVal.Size1, SimVal.XaValue, SimVal.CSLow, SimVal.CSHi, Temp)
        SimVal.Old1 = ConstantTable2.ConstantKeyValue(9)
        SimVal.Old2 = ConstantTable2.ConstantKeyValue(9)
        ' Both specs must receive the parameters before ComputeMixtureMean, because the means are
        ' computed from the specs' contents.
        SimulationStats.PushParamsToComps(SimVal, Temp.Sim(ConstantTable2.ConstantHashValue(0)))
        SimulationStats.PushParamsToComps(SimVal, Temp.Sim(ConstantTable2.ConstantHashValue(1)))
        SimVal.Mean2 = DistributionSampling.ComputeMixtureMean(Temp.Sim(ConstantTable2.ConstantHashValue(1)))
        SimVal.Mean1 = DistributionSampling.ComputeMixtureMean(Temp.Sim(ConstantTable2.ConstantHashValue(0)))
        Matrix(ConstantTable2.ConstantHashValue(1), Col) = SimVal.Mean1
        Matrix(ConstantTable2.ConstantHashValue(2), Col) = SimVal.Mean2
    End Sub

    Private Enum SimParam
        M0 = 1
        M1 = 2
        Beta = 3
        Alpha = 4
        Power = 5
        N = 6
        A = 7
        B = 8
        C = 9
        CritValue = 10
        TailMode = 11
    End Enum

End Module
