' Reads column NC of Xa into a standard-error power routine's inputs after ComputeDistanceMeasure
' fills Alpha, Beta, D1, BTOrig and D0. It then forms a standard deviation from Alpha and a
' whole-number count D5 and passes it to ComputeBoundedPowerStep, which fills the bound and the A,
' B, Ax, X4 and M1 outputs.
Imports System.Math

Module StandardErrorCalc

    Private Sub LoadStandardError(ByRef J%, ByRef K%, ByRef NC%, ByRef OneSamp#, ByRef AA#, ByRef Temp As Object, ByRef CritVal#, ByRef K1%, ByRef Alpha#, ByRef Beta#, ByRef D1#, ByRef BTOrig#, ByRef D0#, ByRef DL#, ByRef D4#, ByRef D5#, ByRef Xa#(,), ByRef SD#, ByRef CHi#, ByRef A#, ByRef B#, ByRef Ax#, ByRef X4#, ByRef M1%)
        Dim Bound#
        J = ConstantTable2.ConstantHashValue(0)
        K = ConstantTable2.ConstantHashValue(0)
        Temp = Xa(ConstantTable2.ConstantHashValue(1), NC)
        CritVal = Xa(ConstantTable2.ConstantHashValue(2), NC)
        PowerCalculations4.ComputeDistanceMeasure(NC, K1, ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(15), Alpha, Beta, D1, BTOrig, D0, Xa)
        DL = Xa(ConstantTable2.ConstantHashValue(8), NC)
        D4 = Xa(ConstantTable2.ConstantHashValue(6), NC)
        ' Fix truncates toward zero, so 7.9 becomes 7. The count is then floored at
        ' ConstantKeyValue(0) before it is used as a divisor.
        D5 = Fix(Xa(ConstantTable2.ConstantHashValue(24), NC))
        If D5 < ConstantTable2.ConstantKeyValue(0) Then
            D5 = ConstantTable2.ConstantKeyValue(0)
        End If
        SD = Alpha * Sqrt(ConstantTable2.ConstantKeyValue(0) / D5)
        ' CHi is the complement of D4 against ConstantKeyValue(0).
        CHi = ConstantTable2.ConstantKeyValue(0) - D4
        PowerCalculations5.ComputeBoundedPowerStep(DL, Bound, D5, A, B, Ax, X4, SD, M1)
        OneSamp = ConstantTable2.ConstantKeyValue(9)
        AA = ConstantTable2.ConstantKeyValue(9)
    End Sub

End Module
