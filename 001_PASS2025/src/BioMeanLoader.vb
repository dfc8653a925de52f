' Reads column NC of the parameter matrix Xa into the ByRef inputs of a bio-mean power routine,
' after ComputeDistanceMeasure fills the distance, sample-size and ratio values. Both limit rows
' are written back to Xa with a fixed sign, the upper one non-negative and the lower one
' non-positive, so later reads of that column see the normalized limits.
Imports System.Math

Module BioMeanLoader

    Private Sub LoadBioMeanParams(ByRef J%, ByRef K%, ByRef NC%, ByRef OneSamp#, ByRef AA#, ByRef BB#, ByRef BetaT#, ByRef NC2%, ByRef n2#, ByRef CVRat#, ByRef Alpha#, ByRef Beta#, ByRef D1#, ByRef D0#, ByRef DL#, ByRef D4#, ByRef D5#, ByRef CLow#, ByRef CHi#, ByRef CSign#, ByRef Xa#(,), ByRef Temp As PowerTypes.PASSBioMeanType)
        Dim Dist#
        J = ConstantTable2.ConstantHashValue(0)
        K = ConstantTable2.ConstantHashValue(0)
        BB = ConstantTable2.ConstantKeyValue(5)
        BetaT = Xa(ConstantTable2.ConstantHashValue(1), NC)
        PowerCalculations4.ComputeDistanceMeasure(NC, NC2, ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(7), Dist, n2, CVRat, Alpha, Beta, Xa)
        ' When LimitsEqual matches the table flag, the lower limit mirrors the upper magnitude, so
        ' the band is symmetric around zero and row 15's stored value is ignored.
        If Temp.LimitsEqual = ConstantTable2.ConstantHashValue(1) Then
            D0 = Abs(Xa(ConstantTable2.ConstantHashValue(8), NC))
            D1 = -Abs(D0)
        Else
            D0 = Abs(Xa(ConstantTable2.ConstantHashValue(8), NC))
            D1 = -Abs(Xa(ConstantTable2.ConstantHashValue(15), NC))
        End If
        Xa(ConstantTable2.ConstantHashValue(15), NC) = D1
        Xa(ConstantTable2.ConstantHashValue(8), NC) = D0
        DL = Xa(ConstantTable2.ConstantHashValue(6), NC)
        ' DL is floored at the table entry ConstantKeyValue(0).
        If DL < ConstantTable2.ConstantKeyValue(0) Then
            DL = ConstantTable2.ConstantKeyValue(0)
        End If
        D5 = Xa(ConstantTable2.ConstantHashValue(24), NC)
        CLow = Xa(ConstantTable2.ConstantHashValue(25), NC)
        CSign = CLow
        ' CHi is the complement of CLow against that same table entry, and CSign keeps an
        ' unchanged copy of CLow.
        CHi = ConstantTable2.ConstantKeyValue(0) - CLow
        OneSamp = ConstantTable2.ConstantKeyValue(9)
        AA = ConstantTable2.ConstantKeyValue(9)
    End Sub

End Module
