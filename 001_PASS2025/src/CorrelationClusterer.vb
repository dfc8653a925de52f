' Draws two bounded samples and reorders the first so that its sample correlation with the second
' moves toward the target Err, then returns both in that pairing. Only the cross-product sum is
' updated when two positions of the first sample's index array are swapped. The two sums of
' squares, and so the denominator, stay fixed because a permutation leaves them unchanged.
' Progress goes to the notes panel, and SubErr reports whether the tolerance was missed.
Imports System.Math

Module CorrelationClusterer
    Public Sub RunClustering(ByRef SP As SimulationMath.SimDataType, ByRef COV As SimulationMath.SimDataType, ByRef Err As Double, ByRef Xa#(), ByRef CovB#(), ByRef SubErr As Integer, ByRef NotesFrm As PASS_2025.PanelFrm)
        Dim Temp%
        Dim Xs#(), Ys#()
        Dim MeanX#, MeanY#
        Dim SumXX#, SumYY#, SumXY#
        Dim NoChange%
        Dim DevX1#, DevY1#
        Dim DevXP#, DevYP#, DevXQ#, DevYQ#
        Dim Cross1#, Cross2#
        Dim P%, Q%, MsgCount%
        Dim Denom#
        Dim Iter%, NmOdd%, i%
        Dim Indx%(), indxc%()
        Dim Corr#, OldCorr#, CorrEx#
        Dim MaxIter% = SP.MaxIters

        CorrEx = SP.CorrInc
        NmOdd = SP.NMaster
        ' Both index arrays start as the identity over positions ConstantHashValue(1) through
        ' NmOdd. Only Indx is permuted later, so the second sample keeps its drawn order.
        ReDim Indx(NmOdd + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim indxc(NmOdd + ConstantTable2.ConstantHashValue(1) - 1)
        SubErr = ConstantTable2.ConstantHashValue(0)

        For i = ConstantTable2.ConstantHashValue(1) To NmOdd
            Indx(i) = i
            indxc(i) = i
        Next
        'set up beginning indexes

        Iter = ConstantTable2.ConstantHashValue(0)

        RichTextFormatter.InsertTaggedText(NotesFrm.RichTextBox_Notes, StringTable.GetString(2997321))
        WindowHelpers.HighlightSelectionRed()
        DistributionSampling.GenerateBoundedSamples(NmOdd, SP, Xs)
        DistributionSampling.GenerateBoundedSamples(NmOdd, COV, Ys)
        MeanX = SP.MeanData
        MeanY = COV.MeanData
        SumXX = ConstantTable2.ConstantKeyValue(5)
        SumYY = ConstantTable2.ConstantKeyValue(5)
        SumXY = ConstantTable2.ConstantKeyValue(5)

        ' Deviations use the stored means SP.MeanData and COV.MeanData, not the means of the drawn
        ' values.
        For i = ConstantTable2.ConstantHashValue(1) To NmOdd
            DevX1 = Xs(Indx(i)) - MeanX
            DevY1 = Ys(indxc(i)) - MeanY
            SumXX += DevX1 * DevX1
            SumYY += DevY1 * DevY1
            SumXY += DevX1 * DevY1
        Next

        ' Abs keeps Sqrt off a negative product. A zero denominator, such as every draw equal to
        ' its mean, gives the correlation ConstantKeyValue(5) instead of a division.
        Denom = Sqrt(Abs(SumXX * SumYY))
        If Denom <> ConstantTable2.ConstantKeyValue(5) Then
            Corr = SumXY / Denom
        Else
            Corr = ConstantTable2.ConstantKeyValue(5)
        End If
        OldCorr = ConstantTable2.ConstantKeyValue(27)
        MsgCount = ConstantTable2.ConstantHashValue(0)

        ' Stops when Corr is within CorrEx of Err, after MaxIter swap attempts, or after
        ' ConstantHashValue(4532) steps in a row with no change in Corr. NoChange starts at zero
        ' as an uninitialized Integer local.
        Do While Abs(Corr - Err) > CorrEx And Iter < MaxIter And NoChange < ConstantTable2.ConstantHashValue(4532)
            MsgCount += ConstantTable2.ConstantHashValue(1)
            ' A progress line with the iteration count and current correlation is written every
            ' ConstantHashValue(29) iterations.
            If MsgCount = ConstantTable2.ConstantHashValue(29) Then
                RichTextFormatter.InsertTaggedText(NotesFrm.RichTextBox_Notes, StringTable.GetString(2997396) & CStr(Iter) & StringTable.GetString(2996493) & TextFormatter.FormatValue(Corr, StringTable.GetString(2995381)))
                WindowHelpers.HighlightSelectionRed()
                MsgCount = ConstantTable2.ConstantHashValue(0)
            End If
            Iter += ConstantTable2.ConstantHashValue(1)

            ' Q is redrawn until it differs from P, so NmOdd must be at least two.
            P = PseudoRandom.NextIntInRange(ConstantTable2.ConstantHashValue(1), NmOdd)
            Q = P
            Do While P = Q
                Q = PseudoRandom.NextIntInRange(ConstantTable2.ConstantHashValue(1), NmOdd)
            Loop

            DevXP = Xs(Indx(P)) - MeanX
            DevYP = Ys(indxc(P)) - MeanY
            DevXQ = Xs(Indx(Q)) - MeanX
            DevYQ = Ys(indxc(Q)) - MeanY
            ' Cross1 is the pair's contribution under the current pairing and Cross2 its
            ' contribution after a swap, so swapping changes SumXY by Cross2 minus Cross1. For
            ' example, with X deviations 2 and -1 and Y deviations 1 and 3, Cross1 is -1 and
            ' Cross2 is 5, so a swap raises SumXY by 6.
            Cross1 = DevXP * DevYP + DevXQ * DevYQ
            Cross2 = DevXP * DevYQ + DevXQ * DevYP

            ' Below the target, only swaps that raise SumXY are kept; at or above it, only swaps
            ' that lower it. The correlation is pushed toward Err but can overshoot.
            If Corr < Err Then
                If Cross2 > Cross1 Then
                    SumXY = SumXY - Cross1 + Cross2
                    Temp = Indx(P)
                    Indx(P) = Indx(Q)
                    Indx(Q) = Temp
                End If
            Else
                If Cross2 < Cross1 Then
                    SumXY = SumXY - Cross1 + Cross2
                    Temp = Indx(P)
                    Indx(P) = Indx(Q)
                    Indx(Q) = Temp
                End If
            End If

            If Denom <> ConstantTable2.ConstantKeyValue(5) Then
                Corr = SumXY / Denom
            Else
                Corr = ConstantTable2.ConstantKeyValue(5)
            End If
            ' Stalls are detected by exact equality of successive correlations.
            If Corr = OldCorr Then
                NoChange += ConstantTable2.ConstantHashValue(1)
            Else
                OldCorr = Corr
                NoChange = ConstantTable2.ConstantHashValue(0)
            End If
        Loop

        ' Set when the loop ended on the iteration or stall limit while still outside CorrEx.
        If Abs(Corr - Err) > CorrEx Then
            SubErr = ConstantTable2.ConstantHashValue(1)
        End If

        ' Xa and CovB are replaced with the samples in their final pairing.
        ReDim Xa(NmOdd + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim CovB(NmOdd + ConstantTable2.ConstantHashValue(1) - 1)
        For i = ConstantTable2.ConstantHashValue(1) To NmOdd
            Xa(i) = Xs(Indx(i))
            CovB(i) = Ys(indxc(i))
        Next
    End Sub

End Module
