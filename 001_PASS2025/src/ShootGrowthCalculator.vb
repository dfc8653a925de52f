''' <summary>
''' Reads one column grp of the table z into ByRef parameters. It resets Iter and Opt, reads Scale,
''' Alpha, J1 and J2, and calls SectionCalculator2.InterpolateValue with lower, Upper, Power and N.
''' From Nratioder it derives NR, which it passes on to BoundaryMath.ApplyBoundaryStep. Rho and Q
''' are left at key value 9.
''' </summary>
Module ShootGrowthCalculator
    Private Enum ShootPhase As Integer
        Initial = 1
        Growth = 2
        Mature = 3
        Senescent = 4
        Dormant = 5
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
        ' Fix drops the fraction toward zero, so a product of -2.7 becomes -2 before the clamp
        ' raises it to key value 0.
        Nratioder = Fix(z(ConstantTable2.ConstantHashValue(24), grp) * M)
        If Nratioder < ConstantTable2.ConstantKeyValue(0) Then Nratioder = ConstantTable2.ConstantKeyValue(0)
        NR = BoundaryMath.ScaleByRoot(lower, Nratioder, est.PopulationSize) * System.Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / Nratioder)
        Spower = ConstantTable2.ConstantKeyValue(0) - J2
        ' Bound is a local Double never assigned before this call, so it enters as 0. Nratioder
        ' and NR must already be set here, since both are passed in.
        Call BoundaryMath.ApplyBoundaryStep(J1, Bound, Nratioder, ese, X, xx, i, NR, est)
        Rho = ConstantTable2.ConstantKeyValue(9)
        Q = ConstantTable2.ConstantKeyValue(9)
    End Sub
End Module
