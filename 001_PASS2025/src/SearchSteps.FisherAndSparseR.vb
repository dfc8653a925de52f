' Builds two pieces of input for the likelihood search. One is a symmetric matrix that sums
' quadratic forms of sparse term columns through each group's G matrix, plus extra diagonal or
' off-diagonal increments. The other is a sparse upper-triangle list of a subject's
' permutation-matrix entries for observations in the same permutation block. Both methods replace
' their output arrays on every call.
Option Strict Off
Option Explicit On

Imports System
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Math

Partial Module SearchSteps

    ''' <summary>
    ''' Each entry (a, b) sums z_b·G·z_a over all groups. The z vectors are the sparse HRows lists
    ''' of terms a and b for that group, and G is the group's GMatrix picked through term a's
    ''' GroupIndices. Only pairs with a ≥ b are computed; each is mirrored so the result is
    ''' symmetric.
    ''' </summary>
    Public Sub AccumulateCovariance(ByRef NumTermPar As Integer, ByRef NumGrp As Integer, ByRef Mdl As MixedModelTypes.MxM_SDataType, ByRef GrpD() As MixedModelTypes.MxM_GrType, ByRef FisherNR(,) As Double, ByRef NumExtra As Integer, ByRef TNumGrp() As Integer, ByRef TGrp() As Integer, ByRef PValue() As Double)
        Dim aloop1 As Integer, aloop2 As Integer, aloop As Integer, neq2 As Integer, i1 As Integer, i2 As Integer
        Dim FNRik As Double, Zik As Double, GIJ As Double, GPi As Integer
        Dim m As Integer, RowP As Integer, ColP As Integer

        ' The matrix is reallocated, so the caller's previous contents are discarded rather than
        ' added to.
        FisherNR = New Double(NumTermPar, NumTermPar) {}
        For i1 = 1 To NumGrp
            For aloop2 = 1 To NumTermPar
                With Mdl.ZrList(aloop2).HRows(i1)
                    For aloop = aloop2 To NumTermPar
                        FNRik = 0.0
                        For aloop1 = 1 To .RowCount
                            i2 = .RowIndices(aloop1)
                            Zik = .ZValues(aloop1)
                            If Zik <> 0.0 Then
                                With Mdl.ZrList(aloop).HRows(i1)
                                    For neq2 = 1 To .RowCount
                                        GPi = Mdl.zi(aloop).GroupIndices(i1)
                                        GIJ = GrpD(i1).Grp(GPi).GMatrix(i2, .RowIndices(neq2))
                                        ' A zero G entry adds nothing, so it is skipped.
                                        If GIJ = 0.0 Then Continue For
                                        FNRik = FNRik + .ZValues(neq2) * Zik * GIJ
                                    Next neq2
                                End With
                            End If
                        Next aloop1

                        FisherNR(aloop, aloop2) = FisherNR(aloop, aloop2) + FNRik
                        ' The mirror copies the running total, so the two halves stay equal after
                        ' each group. On the diagonal, where a = b, it rewrites the same cell.
                        FisherNR(aloop2, aloop) = FisherNR(aloop, aloop2)
                    Next aloop
                End With
            Next aloop2
        Next i1

        ' Each extra term adds PValue(m) at row TNumGrp(m), column TGrp(m). Off-diagonal additions
        ' are mirrored, and a diagonal one is added only once.
        For m = 1 To NumExtra
            RowP = TNumGrp(m)
            ColP = TGrp(m)
            FisherNR(RowP, ColP) = FisherNR(RowP, ColP) + PValue(m)
            If RowP <> ColP Then FisherNR(ColP, RowP) = FisherNR(RowP, ColP)
        Next m

    End Sub


    ''' <summary>
    ''' Lists the nonzero entries of the subject's observation-by-observation matrix as triplets,
    ''' taking only r ≤ n. Entries exist only where both observations share a Perm block. Example:
    ''' with N = 3 and Perm = (1,1,2), pairs (1,1), (1,2), (2,2) and (3,3) are looked up, while
    ''' (1,3) and (2,3) are skipped.
    ''' </summary>
    Public Sub BuildPermutationIndex(ByRef ThisPtr As Integer, ByRef SubjPtr As Integer, ByRef NumNonZero As Integer, ByRef RowIdx() As Integer, ByRef ColIdx() As Integer, ByRef Values() As Double, ByRef MxModel As MixedModelTypes.MxM_Type, ByRef Pnl As PanelFrm)
        Dim NumObs As Integer, MaxSize As Integer, r As Integer, n As Integer
        Dim Ti As Integer, Tj As Integer, PermI As Integer, PermJ As Integer, RVal As Double

        With MxModel.Subject(SubjPtr)
            NumObs = .N
            ' N·N slots is more than the upper triangle can fill. The triplet arrays are 1-based
            ' and NumNonZero gives how many are valid.
            MaxSize = NumObs * NumObs
            RowIdx = New Integer(MaxSize) {}
            ColIdx = New Integer(MaxSize) {}
            Values = New Double(MaxSize) {}
            NumNonZero = 0
            For r = 1 To NumObs
                Ti = .Tmi(r)
                PermI = .Perm(r)
                For n = r To NumObs
                    Tj = .Tmi(n)
                    PermJ = .Perm(n)
                    If PermI = PermJ Then
                        ' The block's matrix is indexed by the observations' Tmi values, not by
                        ' their positions r and n.
                        RVal = MxModel.Pool(ThisPtr).Perm(PermI).PermutationMatrix(Ti, Tj)
                        If RVal <> 0.0 Then
                            NumNonZero = NumNonZero + 1
                            RowIdx(NumNonZero) = r
                            ColIdx(NumNonZero) = n
                            Values(NumNonZero) = RVal
                        End If
                    End If
                Next n
            Next r
        End With
    End Sub

End Module
