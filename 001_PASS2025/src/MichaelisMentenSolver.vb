' Builds normal-approximation confidence limits for Km and VMax, and reads the detail inputs for
' one row of a value table. ComputeMichaelisMentenWidths first calls ComputeGroupSizes to spread
' NonStdMM.N over NonStdMM.NGroups using MM.AllocType and MM.Ri. It then forms a fitted value
' VMax/(Si+Km) for each group from MM.Si and derives standard errors, limits and trial widths,
' which it writes back into NonStdMM. ReadMichaelisMentenDetail supplies N, CC, VMax, Km and
' Sigma, the detail fields the width routine reads.
Partial Module MichaelisMentenSolver
  Public Sub ComputeMichaelisMentenWidths(ByRef NonStdMM As PowerTypes.MichaelisMentenDetailType, ByRef MM As PowerTypes.MichaelisMentenType)

    Dim Temp, TempDifY, TempDifY2, Ni1, V, TempL, L1, VarVMax As Double
    Dim UnadjConf As Double
    Dim YH() As Double
    Dim I, M, K1, N As Integer
    Dim Llmp As Double

    ' UnadjConf is (CC + entry 0) divided by entry 8. The absolute normal quantile of it is the
    ' single multiplier used for both the Km and VMax limits.
    UnadjConf = (NonStdMM.CC + ConstantTable2.ConstantKeyValue(0)) / ConstantTable2.ConstantKeyValue(8)

    TempDifY = Math.Abs(ApproximationMath.StandardNormalQuantile(UnadjConf))

    ' After this call, Ni(0) holds the total and Ni(1..NGroups) the group sizes. When NGroups is
    ' below 1, Ni is left as it was passed in.
    ComputeGroupSizes(MM.AllocType, NonStdMM.N, NonStdMM.NGroups, MM.Ri, NonStdMM.Ni)

    ' A total at or below entry 5 ends the routine early, leaving every CI field and trial width
    ' unchanged.
    If (NonStdMM.Ni(ConstantTable2.ConstantHashValue(0)) <= ConstantTable2.ConstantKeyValue(5)) Then Return

    ' YH has NGroups + hash entry 1 elements, and both loops below index it from hash entry 1 up
    ' to NGroups.
    YH = New Double(NonStdMM.NGroups + ConstantTable2.ConstantHashValue(1) - 1) {}
    Llmp = ConstantTable2.ConstantKeyValue(5)
    M = NonStdMM.NGroups

    ' Llmp starts at entry 5 and adds each group's fitted value times its size. Dividing by the
    ' total Ni(0) then gives Temp.
    For I = ConstantTable2.ConstantHashValue(1) To M Step ConstantTable2.ConstantHashValue(1)
      YH(I) = NonStdMM.VMax / (MM.Si(I) + NonStdMM.Km)
      Llmp = Llmp + YH(I) * NonStdMM.Ni(I)
    Next I
    Temp = Llmp / NonStdMM.Ni(ConstantTable2.ConstantHashValue(0))

    Ni1 = ConstantTable2.ConstantKeyValue(5)
    N = NonStdMM.NGroups
    ' Ni1 sums the size-weighted squared deviations of the fitted values from Temp, and it forms
    ' the denominator of V.
    For K1 = ConstantTable2.ConstantHashValue(1) To N Step ConstantTable2.ConstantHashValue(1)
      TempDifY2 = YH(K1) - Temp
      Ni1 = Ni1 + TempDifY2 * TempDifY2 * NonStdMM.Ni(K1)
    Next K1
    L1 = NonStdMM.Sigma * NonStdMM.Sigma

    ' TempL is entry 0 plus entry 8 times Sigma squared over VMax squared, and it scales the
    ' denominator of V.
    TempL = ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(8) * L1 / (NonStdMM.VMax * NonStdMM.VMax)

    V = L1 / (TempL * Ni1)

    ' The VMax variance adds Sigma squared over the total to Temp squared times the Km variance V.
    VarVMax = L1 / NonStdMM.Ni(ConstantTable2.ConstantHashValue(0)) + Temp * Temp * V

    ' Math.Abs keeps both square roots defined, so both standard errors are non-negative.
    NonStdMM.CIKm.StdError = Math.Sqrt(Math.Abs(V))

    NonStdMM.CIVMax.StdError = Math.Sqrt(Math.Abs(VarVMax))

    ' Each limit is the estimate plus or minus the shared multiplier times its standard error, so
    ' each trial width equals twice that product. For example, multiplier 2 and error 0.5 give Km
    ' ± 1 and a width of 2.
    NonStdMM.CIKm.Upper = NonStdMM.Km + TempDifY * NonStdMM.CIKm.StdError

    NonStdMM.CIKm.Lower = NonStdMM.Km - TempDifY * NonStdMM.CIKm.StdError

    NonStdMM.KmWidthTrial = NonStdMM.CIKm.Upper - NonStdMM.CIKm.Lower

    NonStdMM.CIVMax.Upper = NonStdMM.VMax + TempDifY * NonStdMM.CIVMax.StdError

    NonStdMM.CIVMax.Lower = NonStdMM.VMax - TempDifY * NonStdMM.CIVMax.StdError

    NonStdMM.VMaxWidthTrial = NonStdMM.CIVMax.Upper - NonStdMM.CIVMax.Lower
  End Sub    '       MichaelisMentenSolver.ComputeMichaelisMentenWidths
  Public Sub ReadMichaelisMentenDetail(ByRef JobMMConst As Integer, ByRef Dumm As Integer, _
                 ByRef ROW As Integer, ByRef Constant As Double, ByRef Mark As Double, _
                 ByRef Detail As PowerTypes.MichaelisMentenDetailType, ByRef Values(,) As Double, _
                 ByRef FIT As PowerTypes.MichaelisMentenType, ByRef K1 As Integer)

    ' Every read takes column ROW of Values, with the first index from a hash entry.
    JobMMConst = ConstantTable2.ConstantHashValue(0)
    Dumm = ConstantTable2.ConstantHashValue(0)
    Detail.N = Values(ConstantTable2.ConstantHashValue(1), ROW)
    ' N is floored at entry 0 before the other fields are read.
    If (Detail.N < ConstantTable2.ConstantKeyValue(0)) Then
      Detail.N = ConstantTable2.ConstantKeyValue(0)
    End If
    Detail.CC = Values(ConstantTable2.ConstantHashValue(2), ROW)
    Detail.VMax = Values(ConstantTable2.ConstantHashValue(12), ROW)
    Detail.VMaxWidth = Values(ConstantTable2.ConstantHashValue(7), ROW)
    Detail.Km = Values(ConstantTable2.ConstantHashValue(15), ROW)
    Detail.KmWidth = Values(ConstantTable2.ConstantHashValue(8), ROW)
    Detail.Sigma = Values(ConstantTable2.ConstantHashValue(6), ROW)
    ' Constant and Mark are both reset to entry 9.
    Constant = ConstantTable2.ConstantKeyValue(9)
    Mark = ConstantTable2.ConstantKeyValue(9)
  End Sub    '       MichaelisMentenSolver.ReadMichaelisMentenDetail

  ''' <summary>
  ''' Splits the total n over groups: allocType 0 gives equal groups, any other value divides n in
  ''' proportion to ratios(1..groups). sizes(0) receives the total and sizes(1..groups) the group
  ''' sizes, which are not rounded. Ratios that are missing or sum to zero fall back to equal groups.
  ''' </summary>
  Private Sub ComputeGroupSizes(ByVal allocType As Integer, ByVal n As Double, ByVal groups As Integer, ByRef ratios() As Double, ByRef sizes() As Double)
    Dim i As Integer
    Dim ratioSum As Double = 0.0
    If groups < 1 Then Exit Sub
    ReDim sizes(groups)
    If allocType <> 0 AndAlso ratios IsNot Nothing AndAlso ratios.GetUpperBound(0) >= groups Then
      For i = 1 To groups
        ratioSum += ratios(i)
      Next i
    End If
    For i = 1 To groups
      If ratioSum > 0.0 Then sizes(i) = n * ratios(i) / ratioSum Else sizes(i) = n / groups
    Next i
    sizes(0) = n
  End Sub

End Module    '       MichaelisMentenSolver
