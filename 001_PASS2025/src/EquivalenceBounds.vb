' Prepares a ratio-equivalence record before a search. Iteration state in Temp is reset, then Temp
' is copied to Xsave, and Xsave's equivalence limits, their logs and a COV-derived sigma are
' filled in. Temp keeps the raw inputs and Xsave holds the derived ones, so the reset must happen
' before the copy. Selected values are then stored in column Temp.J of Xa.
Imports System.Math

Module EquivalenceBounds

    Private Sub SetEquivalenceBounds(ByRef Temp As AdjustmentModels.PASSEquivRType, ByRef Xsave As AdjustmentModels.PASSEquivRType, ByRef Xa#(,))
        Dim LimitsEq%
        Temp.Finish = ConstantTable2.ConstantHashValue(0)
        Temp.iter = ConstantTable2.ConstantHashValue(0)
        Temp.Old1 = ConstantTable2.ConstantKeyValue(9)
        Temp.Old2 = ConstantTable2.ConstantKeyValue(9)
        ' A non-positive alpha is replaced by the table default ConstantKeyValue(55).
        If Temp.Alpha <= ConstantTable2.ConstantKeyValue(5) Then
            Temp.Alpha = ConstantTable2.ConstantKeyValue(55)
        End If
        Temp.BetaTrial = Temp.Beta
        Temp.Power = ConstantTable2.ConstantKeyValue(0) - Temp.Beta
        ' N1 and N2 are split from N before the copy, so Xsave carries them too.
        NumericHelpers.SplitHalf(Temp.N, Temp.N1, Temp.N2)
        Xsave = Temp
        LimitsEq = Xsave.LimitsEqual

        ' With one limit mode, the stated limit's magnitude is kept and the other is
        ' ConstantKeyValue(0) divided by it. Otherwise both magnitudes are used. A zero magnitude
        ' is replaced by a table default before any reciprocal or log is formed.
        If LimitsEq = ConstantTable2.ConstantHashValue(1) Then
            Xsave.ULVal = Abs(Temp.ULVal)
            If Xsave.ULVal = ConstantTable2.ConstantKeyValue(5) Then
                Xsave.ULVal = ConstantTable2.ConstantKeyValue(21)
            End If
            Xsave.LLVal = ConstantTable2.ConstantKeyValue(0) / Xsave.ULVal
        ElseIf LimitsEq = ConstantTable2.ConstantHashValue(2) Then
            Xsave.LLVal = Abs(Temp.LLVal)
            If Xsave.LLVal = ConstantTable2.ConstantKeyValue(5) Then
                Xsave.LLVal = ConstantTable2.ConstantKeyValue(83)
            End If
            Xsave.ULVal = ConstantTable2.ConstantKeyValue(0) / Xsave.LLVal
        Else
            Xsave.LLVal = Abs(Temp.LLVal)
            Xsave.ULVal = Abs(Temp.ULVal)
            If Xsave.LLVal = ConstantTable2.ConstantKeyValue(5) Then
                Xsave.LLVal = ConstantTable2.ConstantKeyValue(83)
            End If
            If Xsave.ULVal = ConstantTable2.ConstantKeyValue(5) Then
                Xsave.ULVal = ConstantTable2.ConstantKeyValue(21)
            End If
        End If

        Xsave.ThetaL = Log(Xsave.LLVal)
        Xsave.ThetaU = Log(Xsave.ULVal)
        Xsave.Sigma = Sqrt(Log(Xsave.COV * Xsave.COV + ConstantTable2.ConstantKeyValue(0)))
        Xsave.RMean = ConstantTable2.ConstantKeyValue(5)
        ' A non-positive RVal takes the table value ConstantKeyValue(90) instead of a logarithm.
        If Xsave.RVal > ConstantTable2.ConstantKeyValue(5) Then
            Xsave.LnRVal = Log(Abs(Xsave.RVal))
        Else
            Xsave.LnRVal = ConstantTable2.ConstantKeyValue(90)
        End If

        ' RMean, RVal and COV are taken from Temp's raw fields, while the limits, N, Alpha and
        ' Beta come from Xsave. Temp.RMean is written here, not the Xsave.RMean just set above.
        Xa(ConstantTable2.ConstantHashValue(1), Temp.J) = Temp.RMean
        Xa(ConstantTable2.ConstantHashValue(2), Temp.J) = Temp.RVal
        Xa(ConstantTable2.ConstantHashValue(12), Temp.J) = Temp.COV
        Xa(ConstantTable2.ConstantHashValue(7), Temp.J) = Xsave.LLVal
        Xa(ConstantTable2.ConstantHashValue(15), Temp.J) = Xsave.ULVal
        Xa(ConstantTable2.ConstantHashValue(8), Temp.J) = Xsave.N
        Xa(ConstantTable2.ConstantHashValue(24), Temp.J) = Xsave.Alpha
        Xa(ConstantTable2.ConstantHashValue(25), Temp.J) = Xsave.Beta
    End Sub

End Module
