''' <summary>
''' Fills a set of ByRef values for column grp of the table z. Iter and Opt are reset and Scale and
''' Alpha are read directly. SectionCalculator2.InterpolateValue is called with lower, Upper, Power
''' and N, and BoundaryMath supplies NR and the values ApplyBoundaryStep sets, both from the
''' truncated size Nratioder. Rho and Q end at key value 9.
''' </summary>
Module LeafGrowthCalculator

    Private Enum LeafPhase As Integer
        Emerging = 1
        Expanding = 2
        Flowering = 3
        Filling = 4
        Ripening = 5
        Alpha = 6
        Power = 7
        N = 8
    End Enum

    Private Sub ReadParameters(ByRef Iter As Integer, ByRef Opt As Integer, ByRef grp As Integer, ByRef Rho As Double, ByRef Q As Double, ByRef Scale As Double, ByRef Alpha As Double, ByRef side As Integer, ByRef lower As Double, ByRef Upper As Double, ByRef Power As Double, ByRef N As Double, ByRef J1 As Double, ByRef J2 As Double, ByRef Nratioder As Double, ByRef z As Double(,), ByRef M As Double, ByRef NR As Double, ByRef Spower As Double, ByRef ese As Double, ByRef X As Double, ByRef xx As Double, ByRef i As Double, ByRef est As PassStructures.EquivalenceInputSet)
        Dim Bound As Double
        Iter = ConstantTable2.ConstantHashValue(0)
        Opt = ConstantTable2.ConstantHashValue(0)
        Scale = z(ConstantTable2.ConstantHashValue(1), grp)
        Alpha = z(ConstantTable2.ConstantHashValue(2), grp)
        Call SectionCalculator2.InterpolateValue(grp, side, ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(15), lower, Upper, Power, N, z)
        J1 = z(ConstantTable2.ConstantHashValue(8), grp)
        J2 = z(ConstantTable2.ConstantHashValue(6), grp)
        ' Fix truncates toward zero, so a row value of 0.5 with M 7 gives 3.5 and Nratioder 3. The
        ' result is then clamped from below at key value 0.
        Nratioder = Fix(z(ConstantTable2.ConstantHashValue(24), grp) * M)
        If Nratioder < ConstantTable2.ConstantKeyValue(0) Then Nratioder = ConstantTable2.ConstantKeyValue(0)
        ' Nratioder sits under the square root as a divisor, so the clamp above has to run before
        ' NR is formed.
        NR = BoundaryMath.ScaleByRoot(lower, Nratioder, est.PopulationSize) * System.Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / Nratioder)
        Spower = ConstantTable2.ConstantKeyValue(0) - J2
        Call BoundaryMath.ApplyBoundaryStep(J1, Bound, Nratioder, ese, X, xx, i, NR, est)
        Rho = ConstantTable2.ConstantKeyValue(9)
        Q = ConstantTable2.ConstantKeyValue(9)
    End Sub

End Module
