' Resets a ratio-equivalence record's iteration state and derives the null ratio R0Val from the
' margin EVal, TestType and HighMeans. It then copies the record to Xsave and computes the
' log-scale means and the standard error of the mean on that scale. Inputs and N, Alpha and Beta
' go back into column Temp.J of Xa.
Imports System.Math

Module EquivalenceOutputs

    Public Sub SetEquivalenceOutputs(ByRef Temp As AdjustmentModels.PASSEquivRType, ByRef Xsave As AdjustmentModels.PASSEquivRType, ByRef Xa#(,))
        Temp.Finish = ConstantTable2.ConstantHashValue(0)
        Temp.iter = ConstantTable2.ConstantHashValue(0)
        Temp.Old1 = ConstantTable2.ConstantKeyValue(9)
        Temp.Old2 = ConstantTable2.ConstantKeyValue(9)
        If Temp.Alpha <= ConstantTable2.ConstantKeyValue(5) Then
            Temp.Alpha = ConstantTable2.ConstantKeyValue(55)
        End If
        Temp.BetaTrial = Temp.Beta
        Temp.Power = ConstantTable2.ConstantKeyValue(0) - Temp.Beta

        ' R0Val is ConstantKeyValue(0) minus |EVal| when TestType and HighMeans are both zero or
        ' both non-zero, and plus |EVal| when exactly one of them is zero.
        If Temp.TestType = 0 Then
            If Temp.HighMeans = 0 Then
                Temp.R0Val = ConstantTable2.ConstantKeyValue(0) - Abs(Temp.EVal)
            Else
                Temp.R0Val = ConstantTable2.ConstantKeyValue(0) + Abs(Temp.EVal)
            End If
        ElseIf Temp.HighMeans = 0 Then
            Temp.R0Val = ConstantTable2.ConstantKeyValue(0) + Abs(Temp.EVal)
        Else
            Temp.R0Val = ConstantTable2.ConstantKeyValue(0) - Abs(Temp.EVal)
        End If
        NumericHelpers.SplitHalf(Temp.N, Temp.N1, Temp.N2)

        Xsave = Temp
        ' Sm is scaled by GlobalState.SigmaScale. SigmaXbar divides Sm's variance by N, so N must
        ' be non-zero.
        Xsave.Sm = Sqrt(Log(Xsave.COV * Xsave.COV + ConstantTable2.ConstantKeyValue(0))) * GlobalState.SigmaScale
        Xsave.SigmaXbar = Xsave.Sm * Sqrt(ConstantTable2.ConstantKeyValue(0) / Xsave.N)
        Xsave.RMean = ConstantTable2.ConstantKeyValue(5)
        ' TMean and LnRVal get the same value from RVal, and a non-positive RVal gives
        ' ConstantKeyValue(90) for both.
        If Temp.RVal > ConstantTable2.ConstantKeyValue(5) Then
            Xsave.TMean = Log(Abs(Temp.RVal))
        Else
            Xsave.TMean = ConstantTable2.ConstantKeyValue(90)
        End If

        ' A subtracted margin can leave R0Val non-positive, in which case the table value is used
        ' instead of a logarithm.
        If Xsave.R0Val > ConstantTable2.ConstantKeyValue(5) Then
            Xsave.LnR0Val = Log(Abs(Xsave.R0Val))
        Else
            Xsave.LnR0Val = ConstantTable2.ConstantKeyValue(90)
        End If
        If Temp.RVal > ConstantTable2.ConstantKeyValue(5) Then
            Xsave.LnRVal = Log(Abs(Temp.RVal))
        Else
            Xsave.LnRVal = ConstantTable2.ConstantKeyValue(90)
        End If

        Xa(ConstantTable2.ConstantHashValue(1), Temp.J) = Temp.EVal
        Xa(ConstantTable2.ConstantHashValue(2), Temp.J) = Temp.RVal
        Xa(ConstantTable2.ConstantHashValue(12), Temp.J) = Temp.COV
        Xa(ConstantTable2.ConstantHashValue(8), Temp.J) = Xsave.N
        Xa(ConstantTable2.ConstantHashValue(7), Temp.J) = Xsave.Alpha
        Xa(ConstantTable2.ConstantHashValue(15), Temp.J) = Xsave.Beta
    End Sub

End Module
