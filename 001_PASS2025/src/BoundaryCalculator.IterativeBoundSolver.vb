' Finds a boundary scale for a sequence of B segments by stepping and refining a shift iS until
' two end values agree, then builds and sums the final boundary rows. SolveIterations first runs
' ComputeSegmentForces to build the first-stage bounds. It seeds iS from the last segment bound,
' optionally refines that bound by regula falsi, and then repeatedly calls ComputeBendingProfile
' or ComputeReverseProfile (chosen by mI) with trial iS values. The gap RI(B) - oR(B) drives a
' coarse fixed-step search and then a shrinking-step search. ComputeSegmentForces walks the
' segments in order, and each segment's integration grid aR is built from the previous segment's
' bounds.
Partial Module BoundaryCalculator

    Public Sub SolveIterations(ByRef i As Integer, ByRef B As Integer, ByRef D As Integer, ByRef e() As Integer, ByRef f As Integer, ByRef h() As Integer, ByRef J As Integer,
ByRef K As Double, ByRef L() As Double, ByRef M As Integer, ByRef N As Double, ByRef r() As Double, ByRef x As Integer, ByRef Y As Double, ByRef [aS] As Integer,
ByRef bY As Double, ByRef cC As Double, ByRef dF As Double, ByRef [dO] As Double, ByRef ID As Integer, ByRef [iF] As Double, ByRef [iN] As Double, ByRef [iS] As Double,
ByRef mI As Integer, ByRef nZ() As Double, ByRef [oN]() As Double, ByRef [oR]() As Double, ByRef RI() As Double, ByRef ZI() As Double, ByRef add() As Double, ByRef [aND]() As Double,
ByRef [FOR]() As Double, ByRef get1 As Double, ByRef GRP As Double, ByRef gvs As PASS_2025.PanelFrm)

        Dim Y1NEXT As Double
        Dim Y1LAST As Double
        Dim Y6 As Double
        Dim ItrnNo As Integer
        Dim nZa As Double
        Dim profA() As Double
        Dim profB() As Double
        Dim ISa As Double
        Dim segCum() As Double
        Dim segInc() As Double
        Dim segLow() As Double
        Dim segBnd() As Double
        Dim ItrnCnt As Integer
        Dim Y7() As Double
        Dim Y8() As Double
        Dim Y9() As Double
        Dim ITRN As Integer
        ' NZb is sized from B as it stands on entry and is only filled by AssembleBoundaryRows in
        ' the Ori_55 branch.
        Dim NZb(B) As Double
        Dim ORa As Double
        Dim Y2 As Double
        Dim Y3 As Double

        ReDim segInc(B)
        ReDim [FOR](B)
        nZa = ConstantTable2.ConstantKeyValue(0) - dF

        ' When x = 0 every work array is freshly sized and oN starts as a copy of nZ. Otherwise
        ' add and aND are always reset, and the rest are reset only when the search below will
        ' run.
        If x = 0 Then
            ReDim segCum(B)
            ReDim segLow(B)
            ReDim segBnd(B)
            ReDim profA(B)
            ReDim profB(B)
            For ItrnNo = 1 To B
                [oN](ItrnNo) = nZ(ItrnNo)
            Next ItrnNo
        Else
            ReDim add(B)
            ReDim [aND](B)
            ReDim segLow(B)
            ReDim profB(B)
            ' With x nonzero and J below ConstantHashValue(0), the whole iS search is skipped, and
            ' the RI and oR values passed in go straight to the row assembly at Ori_55.
            If J < ConstantTable2.ConstantHashValue(0) Then GoTo Ori_55
            ReDim segCum(B)
            ReDim profA(B)
            ReDim segBnd(B)
            ReDim ZI(B)
        End If

        ' Arguments are positional. B becomes the segment count i, D becomes B, e becomes D, Y
        ' becomes the cap bb, segInc becomes sIS, segBnd becomes sIF, and get1 becomes the
        ' threshold cr.
        ComputeSegmentForces(B, D, e, bY, nZ, [oN], [iF], J, K, L, Y, segCum, segInc, segLow, segBnd, [aS], get1, gvs)

        ' Initial guess: the last segment's bound plus the normal quantile of nZa, scaled by
        ' 1/sqrt(nZ(B)). For example, with nZ(B) = 4 the sum is halved.
        [iS] = (segBnd(B) + ApproximationMath.StandardNormalQuantileCappedTolerance(nZa)) / Math.Sqrt(nZ(B))

        If mI = 1 Then

            ' This refines segBnd using the starting iS. RI then takes the refined bounds as the
            ' reference row that the profile routines compare against.
            RegulaFalsiSearch(B, nZ, segLow, segBnd, nZa, [iS], [aS], GRP, gvs)

            For ITRN = 1 To B
                RI(ITRN) = segBnd(ITRN)
            Next ITRN

        End If

        ' Y2 is the fixed step of the coarse bracketing search. The refinement phase starts from
        ' Y2 / ConstantKeyValue(8).
        Y2 = ConstantTable2.ConstantKeyValue(45)

        If mI = 0 Then
            ComputeBendingProfile(B, D, e, f, h, bY, dF, nZ, [oN], [iF], ID, J, K, L, M, N, r, Y, profA, profB, ZI, add, [oR], RI, [iS], GRP, [aS], get1, gvs)
        Else
            ComputeReverseProfile(B, D, e, f, h, bY, dF, nZ, [oN], [iF], ID, J, K, L, M, N, r, Y, profA, profB, ZI, add, [oR], RI, [iS], GRP, [aS], get1, gvs)
        End If

        ' ORa is the mismatch at the last segment. Its sign relative to ConstantKeyValue(5)
        ' decides whether iS must move up or down to bracket the crossing.
        ORa = RI(B) - [oR](B)
        If ORa > ConstantTable2.ConstantKeyValue(5) Then
            ' This loop steps iS upward by Y2 until the mismatch drops below ConstantKeyValue(5)
            ' or the iteration budget aS is used up. Each trial is logged to the panel notes.
            Do
                [iS] = [iS] + Y2
                ItrnCnt = ItrnCnt + 1

                Dim LOOK As PASS_2025.PanelFrm = gvs
                Dim rrICHX As RichTextBox = LOOK.RichTextBox_Notes
                RichTextFormatter.InsertTaggedText(rrICHX, StringTable.GetString(1412439) & ItrnCnt & StringTable.GetString(1412668) & CSng([iS]))
                LOOK.RichTextBox_Notes = rrICHX

                If mI = 0 Then
                    ComputeBendingProfile(B, D, e, f, h, bY, dF, nZ, [oN], [iF], ID, J, K, L, M, N, r, Y, profA, profB, ZI, add, [oR], RI, [iS], GRP, [aS], get1, gvs)
                Else
                    ComputeReverseProfile(B, D, e, f, h, bY, dF, nZ, [oN], [iF], ID, J, K, L, M, N, r, Y, profA, profB, ZI, add, [oR], RI, [iS], GRP, [aS], get1, gvs)
                End If
                ORa = RI(B) - [oR](B)
                If ORa < ConstantTable2.ConstantKeyValue(5) Then Exit Do
            Loop While ItrnCnt <= [aS]
        Else
            ' This is the mirror case. iS steps downward until the mismatch rises above
            ' ConstantKeyValue(5), again bounded by aS iterations.
            Do
                [iS] = [iS] - Y2
                ItrnCnt = ItrnCnt + 1

                Dim LOOK1 As PASS_2025.PanelFrm = gvs
                Dim rrICHX1 As RichTextBox = LOOK1.RichTextBox_Notes
                RichTextFormatter.InsertTaggedText(rrICHX1, StringTable.GetString(1412439) & ItrnCnt & StringTable.GetString(1412668) & CSng([iS]))
                LOOK1.RichTextBox_Notes = rrICHX1

                If mI = 0 Then
                    ComputeBendingProfile(B, D, e, f, h, bY, dF, nZ, [oN], [iF], ID, J, K, L, M, N, r, Y, profA, profB, ZI, add, [oR], RI, [iS], GRP, [aS], get1, gvs)
                Else
                    ComputeReverseProfile(B, D, e, f, h, bY, dF, nZ, [oN], [iF], ID, J, K, L, M, N, r, Y, profA, profB, ZI, add, [oR], RI, [iS], GRP, [aS], get1, gvs)
                End If
                ORa = RI(B) - [oR](B)
            Loop While Not (ORa > ConstantTable2.ConstantKeyValue(5)) AndAlso ItrnCnt <= [aS]
        End If

        Y3 = Y2 / ConstantTable2.ConstantKeyValue(8)
        ' The counter restarts from ConstantHashValue(0), so the refinement phase gets its own aS
        ' budget separate from the bracketing phase.
        ItrnCnt = ConstantTable2.ConstantHashValue(0)

        Do
            ItrnCnt = ItrnCnt + 1

            Dim LOOK2 As PASS_2025.PanelFrm = gvs
            Dim rrICHX2 As RichTextBox = LOOK2.RichTextBox_Notes
            RichTextFormatter.InsertTaggedText(rrICHX2, StringTable.GetString(1412439) & ItrnCnt & StringTable.GetString(1412668) & CSng([iS]))
            LOOK2.RichTextBox_Notes = rrICHX2

            If mI = 0 Then
                ComputeBendingProfile(B, D, e, f, h, bY, dF, nZ, [oN], [iF], ID, J, K, L, M, N, r, Y, profA, profB, ZI, add, [oR], RI, [iS], GRP, [aS], get1, gvs)
            Else
                ComputeReverseProfile(B, D, e, f, h, bY, dF, nZ, [oN], [iF], ID, J, K, L, M, N, r, Y, profA, profB, ZI, add, [oR], RI, [iS], GRP, [aS], get1, gvs)
            End If
            ORa = RI(B) - [oR](B)
            ' Refinement stops when the mismatch is within GRP, or when iS has moved less than GRP
            ' / ConstantKeyValue(20) since the previous step held in ISa.
            If Math.Abs(ORa) <= GRP OrElse Math.Abs([iS] - ISa) <= GRP / ConstantTable2.ConstantKeyValue(20) Then Exit Do
            ' The step direction follows the mismatch sign, and the step shrinks by the factor
            ' ConstantKeyValue(8) on every pass, so iS homes in on the crossing. For example,
            ' successive steps Y3, Y3/ConstantKeyValue(8) and so on.
            If ORa > ConstantTable2.ConstantKeyValue(5) Then
                ISa = [iS]
                [iS] = [iS] + Y3
            Else
                ISa = [iS]
                [iS] = [iS] - Y3
            End If
            Y3 = Y3 / ConstantTable2.ConstantKeyValue(8)
        Loop While ItrnCnt <= [aS]

Ori_55:
        ' In case 0, iS is recomputed from RI(B) and regula falsi is rerun on oR/RI before the
        ' rows are assembled. In case 1 the current iS is used as is. Any other value of i skips
        ' this assembly.
        Select Case i - ConstantTable2.ConstantHashValue(2)
            Case 0
                [iS] = (RI(B) + ApproximationMath.StandardNormalQuantile(nZa)) / Math.Sqrt(nZ(B))
                RegulaFalsiSearch(B, nZ, [oR], RI, nZa, [iS], [aS], GRP, gvs)
                AssembleBoundaryRows(B, nZ, [oR], RI, [iS], NZb, [aND], [FOR], Y1NEXT, Y1LAST, Y6, gvs)
            Case 1
                AssembleBoundaryRows(B, nZ, [oR], RI, [iS], NZb, [aND], [FOR], Y1NEXT, Y1LAST, Y6, gvs)
        End Select

        ReDim Y7(B)
        ReDim Y8(B)
        ReDim Y9(B)

        ' This second assembly passes ConstantKeyValue(5) in place of iS. Its Y7 and Y8 outputs
        ' become the returned ZI and add rows.
        AssembleBoundaryRows(B, nZ, [oR], RI, ConstantTable2.ConstantKeyValue(5), Y9, Y7, Y8, Y1NEXT, Y1LAST, Y6, gvs)

        ReDim ZI(B)
        cC = ConstantTable2.ConstantKeyValue(5)
        [dO] = ConstantTable2.ConstantKeyValue(5)

        ' cC and dO return the totals of the ZI and add rows. Both start from ConstantKeyValue(5)
        ' and accumulate over segments 1 to B.
        For ItrnNo = 1 To B
            ZI(ItrnNo) = Y7(ItrnNo)
            add(ItrnNo) = Y8(ItrnNo)
            cC = cC + ZI(ItrnNo)
            [dO] = [dO] + add(ItrnNo)
        Next ItrnNo
    End Sub

    Public Sub ComputeSegmentForces(ByRef i As Integer, ByRef B As Integer, ByRef D() As Integer, ByRef cC As Double, ByRef sI() As Double,
ByRef sI3() As Double, ByRef sL As Double, ByRef Bd As Integer, ByRef L As Double, ByRef sW() As Double,
ByRef bb As Double, ByRef sI2() As Double, ByRef sIS() As Double, ByRef sIL() As Double,
ByRef sIF() As Double, ByRef tp As Integer, ByRef cr As Double, ByRef df As PASS_2025.PanelFrm)
        Dim ty As String
        Dim ad3 As Integer
        Dim tw1 As Double
        Dim WCNT As Double
        ' Bd2 is the current upper index of the shared grid aR. It grows by ReDim Preserve
        ' whenever a segment needs more points, so earlier grid values survive the resize.
        Dim Bd2 As Integer = ConstantTable2.ConstantHashValue(149)
        WCNT = ConstantTable2.ConstantKeyValue(55)
        Dim BP2(i) As Double
        Dim BP3(i) As Double
        Dim aR(Bd2) As Double
        Dim sILo(i) As Double
        Dim sIHi(i) As Double
        Dim SRi(i) As Integer
        Dim d2 As Integer

        tw1 = ConstantTable2.ConstantKeyValue(27)

        ' A cap bb at or below ConstantKeyValue(5) is replaced by -tw1. Through ByRef, that
        ' changes the caller's value too.
        If bb <= ConstantTable2.ConstantKeyValue(5) Then bb = -tw1

        ComputeCumulativeSpend(Bd, L, sW, i, B, D, cC, sL, sI, sI2, sIS, cr)

        ' BP2 and BP3 are per-segment scale factors. Upper bounds use sIF * BP3 (BP2 for segment
        ' 1), and grid spacing uses WCNT * BP2.
        ComputeSqrtFactors(i, sI3, BP2, BP3)

        ' Out-of-range increments are clamped into the interval from ConstantKeyValue(5) to
        ' ConstantKeyValue(0). This lets the exact equality tests below select the edge cases.
        If sIS(1) < ConstantTable2.ConstantKeyValue(5) Or sIS(1) > ConstantTable2.ConstantKeyValue(0) Then
            d2 = 0
        Else
            d2 = 1
        End If
        If d2 = 0 Then
            sIS(1) = NumericHelpers.MinDouble(ConstantTable2.ConstantKeyValue(0), sIS(1))
            sIS(1) = NumericHelpers.MaxDouble(ConstantTable2.ConstantKeyValue(5), sIS(1))
        End If

        If sIS(1) = ConstantTable2.ConstantKeyValue(5) Then
            sIF(1) = -tw1
            ' When the bound exceeds bb, it is held at bb and the increment is recomputed as sL
            ' times the upper normal tail at bb. The cumulative value is then reset, and the next
            ' increment is re-derived so that the increments still difference the cumulative row.
            If sIF(1) > bb Then
                sIF(1) = bb
                sIS(1) = sL * (ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(sIF(1)))
                sI2(1) = sIS(1)
                If i > 1 Then
                    sIS(ConstantTable2.ConstantHashValue(2)) = sI2(ConstantTable2.ConstantHashValue(2)) - sI2(1)
                End If
            End If
            sIHi(1) = sIF(1) * BP2(1)
        ElseIf sIS(1) = ConstantTable2.ConstantKeyValue(0) Then
            sIF(1) = ConstantTable2.ConstantKeyValue(5)
            sIHi(1) = sIF(1) * BP2(1)
        Else
            ' In the interior case the bound is the normal quantile of one minus the fraction
            ' sIS(1)/sL of the total sL.
            sIF(1) = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - sIS(1) / sL)
            If sIF(1) > bb Then
                sIF(1) = bb
                sIS(1) = sL * (ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(sIF(1)))
                sI2(1) = sIS(1)
                If i > 1 Then
                    sIS(ConstantTable2.ConstantHashValue(2)) = sI2(ConstantTable2.ConstantHashValue(2)) - sI2(1)
                End If
            End If
            sIHi(1) = sIF(1) * BP2(1)
        End If

        ' When sL equals ConstantKeyValue(0) the lower bound is fixed at tw1. Otherwise the lower
        ' bound mirrors the upper bound, so the interval is symmetric.
        If sL = ConstantTable2.ConstantKeyValue(0) Then
            sIL(1) = tw1
            sILo(1) = sIL(1) * BP2(1)
        Else
            sIL(1) = -sIF(1)
            sILo(1) = -sIHi(1)
        End If

        ' SRi is the grid point count for the segment. For example, with hi - lo = 4 and WCNT *
        ' BP2(1) = 0.5, Int gives 8, and ConstantKeyValue(0) is then added.
        SRi(1) = CInt(Int((sIHi(1) - sILo(1)) / (WCNT * BP2(1))) + ConstantTable2.ConstantKeyValue(0))

        If Bd2 < SRi(1) + 1 Then
            Bd2 = SRi(1) + 1
            ReDim Preserve aR(Bd2)
        End If

        For ad3 = ConstantTable2.ConstantHashValue(2) To i

            Dim LOOK As PASS_2025.PanelFrm = df
            Dim rrICHX As RichTextBox = LOOK.RichTextBox_Notes
            RichTextFormatter.InsertTaggedText(rrICHX, ty & StringTable.GetString(1412028) & ad3)
            LOOK.RichTextBox_Notes = rrICHX

            ' Segment 1 has no predecessor to integrate against, so its grid is filled directly
            ' from its own bounds on the first pass.
            If ad3 = ConstantTable2.ConstantHashValue(2) Then FillInterpolatedGrid(sILo(1), sIHi(1), BP2(1), aR, SRi)

            Dim d3 As Integer
            If sIS(ad3) < ConstantTable2.ConstantKeyValue(5) Or sIS(ad3) > ConstantTable2.ConstantKeyValue(0) Then
                d3 = 0
            Else
                d3 = 1
            End If
            If d3 = 0 Then
                sIS(ad3) = NumericHelpers.MinDouble(ConstantTable2.ConstantKeyValue(0), sIS(ad3))
                sIS(ad3) = NumericHelpers.MaxDouble(ConstantTable2.ConstantKeyValue(5), sIS(ad3))
            End If

            ' Increments below cr take the -tw1 bound. If capped by bb, the increment comes from
            ' integrating the previous segment's grid up to the capped point.
            If sIS(ad3) < cr Then
                sIF(ad3) = -tw1
                If sIF(ad3) > bb Then
                    sIF(ad3) = bb
                    sIS(ad3) = sL * EvaluateKernelIntegral(sIF(ad3) * BP3(ad3), aR, SRi(ad3 - 1), sILo(ad3 - 1), sIHi(ad3 - 1), WCNT, BP2(ad3), tp)
                    sI2(ad3) = sIS(ad3) + sI2(ad3 - 1)
                    If i > ad3 Then
                        sIS(ad3 + 1) = sI2(ad3 + 1) - sI2(ad3)
                    End If
                End If
                sIHi(ad3) = sIF(ad3) * BP3(ad3)
            ElseIf sIS(ad3) = ConstantTable2.ConstantKeyValue(0) Then
                sIF(ad3) = ConstantTable2.ConstantKeyValue(5)
                sIHi(ad3) = sIF(ad3) * BP2(ad3)
            Else
                ' RefineRootBracket solves for the upper bound sIHi(ad3) whose integral over the
                ' previous grid matches the target fraction sIS/sL. sIF is then recovered by
                ' undoing the BP3 scaling.
                RefineRootBracket(aR, SRi, ad3, WCNT, sIS(ad3) / sL, BP2(ad3), sILo, sIHi, tp)
                sIF(ad3) = sIHi(ad3) / BP3(ad3)
                If sIF(ad3) > bb Then
                    sIF(ad3) = bb
                    sIS(ad3) = sL * EvaluateKernelIntegral(sIF(ad3) * BP3(ad3), aR, SRi(ad3 - 1), sILo(ad3 - 1), sIHi(ad3 - 1), WCNT, BP2(ad3), tp)
                    sI2(ad3) = sIS(ad3) + sI2(ad3 - 1)
                    If i > ad3 Then
                        sIS(ad3 + 1) = sI2(ad3 + 1) - sI2(ad3)
                    End If
                End If
                sIHi(ad3) = sIF(ad3) * BP3(ad3)
            End If

            If sL = ConstantTable2.ConstantKeyValue(0) Then
                sILo(ad3) = tw1 * BP3(ad3)
                sIL(ad3) = tw1
            Else
                sILo(ad3) = -sIHi(ad3)
                sIL(ad3) = -sIF(ad3)
            End If

            SRi(ad3) = CInt(Int((sIHi(ad3) - sILo(ad3)) / (WCNT * BP2(ad3))) + ConstantTable2.ConstantKeyValue(0))

            If Bd2 < SRi(ad3) + 1 Then
                Bd2 = SRi(ad3) + 1
                ReDim Preserve aR(Bd2)
            End If

            ' The grid is advanced to the current segment's bounds only while a later segment
            ' still needs it as its predecessor.
            If ad3 <> i Then
                UpdateCoefficients(sILo, sIHi, ad3, BP2(ad3), WCNT, aR, SRi)
            End If

        Next ad3

    End Sub

End Module
