''' <summary>
''' Converts between forward error rates (AlphaF, BetaF) and backward rates (AlphaB, BetaB) for a
''' prior weight Theta, and stores the results in a table column. DesignAndAnalysis6 maps backward
''' rates to forward rates and Power. Analysis6 maps forward rates to backward rates plus P1 and P2.
''' FillTable6 copies a BayesianType into column z of DT, one BayesianField row per value. Any
''' computed rate outside 0..1, or one whose denominator is not positive, becomes
''' ConstantKeyValue(9).
''' </summary>
Module BayesianPowerCalc

    Private Enum BayesianField
        Test = 0
        AlphaForward = 1
        BetaForward = 2
        ThetaValue = 3
        AlphaBackward = 4
        BetaBackward = 5
        P1Value = 6
        P2Value = 7
        Power = 8
    End Enum

    Private Sub DesignAndAnalysis6(ByRef BT As PowerTypes.BayesianType)
        Dim mD As Double
        ' mE is the denominator for AlphaF. With Theta 0.5, AlphaB 0.1 and BetaB 0.2, mE is
        ' 0.5*0.7 = 0.35, so AlphaF = 0.2*0.4/0.35, about 0.2286.
        Dim [mE] As Double = (1 - BT.Theta) * (1 - BT.AlphaB - BT.BetaB)
        mD = BT.Theta * (1 - BT.AlphaB - BT.BetaB)
        If [mE] > 0 Then
            BT.AlphaF = BT.BetaB * (BT.Theta - BT.AlphaB) / [mE]
            If BT.AlphaF > 1 Then
                BT.AlphaF = ConstantTable2.ConstantKeyValue(9)
            End If
            If BT.AlphaF < 0 Then
                BT.AlphaF = ConstantTable2.ConstantKeyValue(9)
            End If
        Else
            BT.AlphaF = ConstantTable2.ConstantKeyValue(9)
        End If
        If mD > 0 Then
            ' BetaF reads P2 instead of 1-BetaB, so this step inverts Analysis6 only when P2
            ' equals 1-BetaB, as FillTable6 sets it. With P2 at 0.8 the example gives
            ' 0.1*0.3/0.35, about 0.0857, and Power about 0.914.
            BT.BetaF = BT.AlphaB * (BT.P2 - BT.Theta) / mD
            BT.Power = 1 - BT.BetaF
            If BT.BetaF > 1 Then
                BT.BetaF = ConstantTable2.ConstantKeyValue(9)
                BT.Power = ConstantTable2.ConstantKeyValue(9)
            End If
            If BT.BetaF < 0 Then
                BT.BetaF = ConstantTable2.ConstantKeyValue(9)
                BT.Power = ConstantTable2.ConstantKeyValue(9)
            End If
        Else
            BT.BetaF = ConstantTable2.ConstantKeyValue(9)
            BT.Power = ConstantTable2.ConstantKeyValue(9)
        End If
    End Sub

    Private Sub Analysis6(ByRef BT As PowerTypes.BayesianType)
        Dim mD As Double
        ' mA and mD weight the forward rates by 1-Theta and Theta. With Theta 0.5, AlphaF 0.05 and
        ' BetaF 0.2: mA = 0.575 and AlphaB = 1 - 0.475/0.575, about 0.174; mD = 0.425 and BetaB =
        ' 1 - 0.4/0.425, about 0.059.
        Dim mA As Double = (1 - BT.AlphaF) * (1 - BT.Theta) + BT.BetaF * BT.Theta
        mD = (1 - BT.BetaF) * BT.Theta + BT.AlphaF * (1 - BT.Theta)
        If mA > 0 Then
            BT.AlphaB = 1 - (1 - BT.AlphaF) * (1 - BT.Theta) / mA
            BT.P1 = 1 - BT.AlphaB
            If BT.AlphaB > 1 Then
                BT.AlphaB = ConstantTable2.ConstantKeyValue(9)
                BT.P1 = ConstantTable2.ConstantKeyValue(9)
            End If
            If BT.AlphaB < 0 Then
                BT.AlphaB = ConstantTable2.ConstantKeyValue(9)
                BT.P1 = ConstantTable2.ConstantKeyValue(9)
            End If
        Else
            BT.AlphaB = ConstantTable2.ConstantKeyValue(9)
            BT.P1 = ConstantTable2.ConstantKeyValue(9)
        End If
        If mD > 0 Then
            BT.BetaB = 1 - (1 - BT.BetaF) * BT.Theta / mD
            BT.P2 = 1 - BT.BetaB
            If BT.BetaB > 1 Then
                BT.BetaB = ConstantTable2.ConstantKeyValue(9)
                BT.P2 = ConstantTable2.ConstantKeyValue(9)
            End If
            If BT.BetaB < 0 Then
                BT.BetaB = ConstantTable2.ConstantKeyValue(9)
                BT.P2 = ConstantTable2.ConstantKeyValue(9)
            End If
        Else
            BT.BetaB = ConstantTable2.ConstantKeyValue(9)
            BT.P2 = ConstantTable2.ConstantKeyValue(9)
        End If
    End Sub

    Private Sub FillTable6(ByRef z As Integer, ByRef DT As Double(,), ByRef BT As PowerTypes.BayesianType)
        DT(BayesianField.AlphaBackward, z) = BT.AlphaB
        DT(BayesianField.BetaBackward, z) = BT.BetaB
        BT.P1 = 1 - BT.AlphaB
        BT.P2 = 1 - BT.BetaB
        DT(BayesianField.P1Value, z) = BT.P1
        DT(BayesianField.P2Value, z) = BT.P2
        DT(BayesianField.AlphaForward, z) = BT.AlphaF
        DT(BayesianField.BetaForward, z) = BT.BetaF
        ' Power comes from BetaF unless BetaF holds the ConstantKeyValue(9) value, so a failed
        ' forward result is never turned into a power figure.
        If BT.BetaF = ConstantTable2.ConstantKeyValue(9) Then
            BT.Power = ConstantTable2.ConstantKeyValue(9)
        Else
            BT.Power = 1 - BT.BetaF
        End If
        DT(BayesianField.ThetaValue, z) = BT.Theta
    End Sub

End Module
