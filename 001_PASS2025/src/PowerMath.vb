' Private numeric helpers for power calculations, all working only through ByRef parameters with
' no module state. LoadReplicateSettings copies one column of a parameter matrix into an
' MCcntlPropDetailType record. LogRatioPower standardizes the difference of two logarithms by a
' log-scale standard error. It then turns a Student t quantile into power with the noncentral t
' CDF, in one of three tail forms. FindMinimum scans an array, and NextSearchPoint proposes the
' next truncated trial value inside a bracket.
Option Strict Off
Option Explicit On
Imports PASS_2025.ConstantTable2
Friend Module PowerMath

    ''' <summary>
    ''' Reads everything from column GroupNum of P: fixed rows give N, Power, NBase, Alpha, SD and
    ''' R0. Rows from ConstantHashValue(15) through MaxSets go into PSet, which is reallocated
    ''' first, so P needs rows up to MaxSets. Rng, Grp, EffectSize and SD are reset to table entries
    ''' rather than taken from P.
    ''' </summary>
    Private Sub LoadReplicateSettings(ByRef Rng As Integer, ByRef Grp As Integer, ByRef GroupNum As Integer, ByRef EffectSize As Double, ByRef SD As Double, ByRef MCDet As PowerTypes.MCcntlPropDetailType, ByRef P As Double(,))
        Dim Nmax As Integer
        Dim K As Integer

        Rng = ConstantHashValue(0)
        Grp = ConstantHashValue(0)
        MCDet.N = P(ConstantHashValue(12), GroupNum)
        MCDet.Power = P(ConstantHashValue(1), GroupNum)
        MCDet.PSet = New Double(MCDet.MaxSets + ConstantHashValue(1) - 1) {}
        MCDet.NBase = P(ConstantHashValue(7), GroupNum)
        MCDet.Alpha = P(ConstantHashValue(2), GroupNum)
        Nmax = MCDet.MaxSets
        EffectSize = ConstantKeyValue(9)
        SD = ConstantKeyValue(9)
        K = ConstantHashValue(15)
        While K <= Nmax
            MCDet.PSet(K) = P(K, GroupNum)
            K = K + ConstantHashValue(1)
        End While
        MCDet.SD = P(ConstantHashValue(26), GroupNum)
        MCDet.R0 = P(ConstantHashValue(68), GroupNum)
    End Sub

    ''' <summary>
    ''' Pow is the only output. The other ByRef arguments are read but not changed, apart from the
    ''' local swaps of bounds.
    ''' </summary>
    Private Sub LogRatioPower(ByRef GroupIndex As Integer, ByRef N As Double, ByRef D1 As Double, ByRef ES As Double, ByRef SD As Double, ByRef NmRep As Double, ByRef NiRep As Double, ByRef Pow As Double)

        Dim TargetPower As Double
        Dim cre As Double
        Dim z1 As Double
        Dim ti As Double
        Dim cle As Double
        Dim the As Double
        Dim Tcrit As Double
        Dim Delta As Double
        Dim Deltahat As Double
        Dim Umpz As Double
        Dim Lmpz As Double
        Dim zu As Double
        Dim zle As Double
        Dim HR As Double
        Dim LR As Double

        ' Both replicate counts and their sum must clear these thresholds; otherwise the whole
        ' calculation is skipped and Pow gets ConstantKeyValue(9).
        If NmRep > ConstantKeyValue(5) And NiRep > ConstantKeyValue(5) And NmRep + NiRep > ConstantKeyValue(8) Then
            Select Case GroupIndex
                Case ConstantHashValue(1)
                    TargetPower = ConstantKeyValue(0) - N
                Case ConstantHashValue(2)
                    TargetPower = N
                Case Else
                    TargetPower = N / ConstantKeyValue(8)
            End Select

            ' z1 is the log-scale spread cre scaled by the replicate counts. It divides every
            ' later distance, so Delta is the log difference measured in z1 units (e.g. ti − cle =
            ' 0.5, z1 = 0.25 gives Delta = 2).
            cre = Math.Sqrt(Math.Log(SD * SD + ConstantKeyValue(0)))
            z1 = cre * Math.Sqrt(ConstantKeyValue(0) / NmRep + ConstantKeyValue(0) / NiRep)
            ' Values not above ConstantKeyValue(5) get the entry-90 fallback instead of a
            ' logarithm.
            If D1 > ConstantKeyValue(5) Then
                ti = Math.Log(D1)
            Else
                ti = ConstantKeyValue(90)
            End If
            If ES > ConstantKeyValue(5) Then
                cle = Math.Log(ES)
            Else
                cle = ConstantKeyValue(90)
            End If
            ' When the two logs differ by exactly that entry, cle is moved to ti plus an entry-15
            ' multiple of 2·cre, so Delta is built from that offset instead.
            If ti - cle = ConstantKeyValue(5) Then
                cle = ti + ConstantKeyValue(15) * (cre + cre)
            End If
            the = NmRep + NiRep - ConstantKeyValue(8)

            Tcrit = ApproximationMath.StudentTQuantile(TargetPower, the)
            Delta = (ti - cle) / z1
            Select Case GroupIndex
                Case ConstantHashValue(1)
                    ' Algebraically Deltahat reduces to Tcrit, because adding Delta cancels the
                    ' (ti − cle)/z1 term. The cases differ only in taking the CDF or its
                    ' complement.
                    Deltahat = (Tcrit * z1 - (ti - cle)) / z1 + Delta
                    Pow = ConstantKeyValue(0) - ApproximationMath.NoncentralTCdf(Deltahat, the, Delta)
                Case ConstantHashValue(2)
                    Deltahat = (Tcrit * z1 - (ti - cle)) / z1 + Delta
                    Pow = ApproximationMath.NoncentralTCdf(Deltahat, the, Delta)
                Case Else
                    ' The bounds are ±Tcrit·z1, ordered so Lmpz ≤ Umpz. zle and zu reduce to those
                    ' bounds over z1, and power is entry 0 minus the noncentral t mass between
                    ' them.
                    Umpz = Tcrit * z1
                    Lmpz = -Tcrit * z1
                    If Lmpz > Umpz Then
                        NumericHelpers.SwapDoubleRefs(Lmpz, Umpz)
                    End If
                    zu = (Umpz - (ti - cle)) / z1 + Delta
                    zle = (Lmpz - (ti - cle)) / z1 + Delta
                    If zu < zle Then
                        NumericHelpers.SwapDoubleRefs(zu, zle)
                    End If
                    LR = ApproximationMath.NoncentralTCdf(zle, the, Delta)
                    HR = ApproximationMath.NoncentralTCdf(zu, the, Delta)
                    Pow = ConstantKeyValue(0) - (HR - LR)
            End Select
        Else
            Pow = ConstantKeyValue(9)
        End If

    End Sub

    ''' <summary>
    ''' Only indices from ConstantHashValue(2) to Count are scanned. MinValue starts at
    ''' ConstantKeyValue(0), so it stays there when the range is empty or no element is smaller.
    ''' </summary>
    Private Sub FindMinimum(ByRef Values As Double(), ByRef Count As Integer, ByRef MinValue As Double)
        Dim Index As Integer

        MinValue = ConstantKeyValue(0)
        For Index = ConstantHashValue(2) To Count Step ConstantHashValue(1)
            If Values(Index) < MinValue Then
                MinValue = Values(Index)
            End If
        Next Index
    End Sub

    ''' <summary>
    ''' Each call advances Iteration; the first call returns entry 19 without using the bounds. A
    ''' non-positive width collapses Lower onto Upper, and wider brackets step a smaller fraction
    ''' in. Fix truncates toward zero, e.g. 12.7 → 12 and −2.5 → −2.
    ''' </summary>
    Private Sub NextSearchPoint(ByRef Iteration As Integer, ByRef Lower As Double, ByRef Upper As Double, ByRef Result As Double)
        Dim Width As Double

        Iteration = Iteration + ConstantHashValue(1)
        Select Case Iteration
            Case ConstantHashValue(1)
                Result = ConstantKeyValue(19)
                Return
        End Select

        Width = Upper - Lower
        If Width <= ConstantKeyValue(0) Then
            Lower = Upper
            Width = ConstantKeyValue(5)
        End If

        If Width > ConstantKeyValue(42) Then
            Result = Fix(Lower + Width * ConstantKeyValue(43))
        ElseIf Width > ConstantKeyValue(44) Then
            Result = Fix(Lower + Width * ConstantKeyValue(45))
        ElseIf Width > ConstantKeyValue(46) Then
            Result = Fix(Lower + Width * ConstantKeyValue(47))
        Else
            Result = Fix((Lower + Upper) / ConstantKeyValue(8))
        End If
    End Sub

End Module
