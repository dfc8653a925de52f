' Recomputes a two-group set of figures from whichever pair of quantities the user typed, chosen
' by Iopt, and writes every other figure back into the form's text boxes. Recalculate parses three
' boxes into two fields picked by Iopt plus SharedAmount and pushes out-of-range values to the
' ConstantKeyValue(9) marker. It then derives the rest through one exponential relation per group
' and two between-group ratios, and passes the eight values it did not read to ShowResults, which
' blanks any still holding the marker. The eleven fields persist between calls, and each case 0 to
' 7 reads three of them and rewrites the other eight, so no stale value reaches the display.
Partial Public Class SurviveFrm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks the input layout: which two fields SecondFooterBoxOne and SecondFooterBoxTwo feed and
    ''' which eight fields ShowResults receives. As an Integer field it starts at 0. Recalculate
    ''' handles only 0 through 7; any other value matches no Case, so only the range checks run and
    ''' nothing is displayed.
    ''' </summary>
    Dim Iopt As Integer

    ''' <summary>
    ''' Runs in three stages that must stay in this order: read the inputs for the current Iopt,
    ''' replace out-of-range values with the marker, then derive and display. The derivations trust
    ''' the marker test alone in several places, so they rely on the range checks having run first.
    ''' </summary>
    Private Sub Recalculate()
        ' Cases 0 to 3 take one quantity per group (first group in SecondFooterBoxOne, second in
        ' SecondFooterBoxTwo). Cases 4 to 7 instead take a between-group ratio plus one group's
        ' quantity. Input6 always feeds SharedAmount.
        Select Case Iopt
            Case 0
                FirstAmount = NumericHelpers.ParseAndNormalize(SecondFooterBoxOne.Text)
                FifthAmount = NumericHelpers.ParseAndNormalize(SecondFooterBoxTwo.Text)
                SharedAmount = NumericHelpers.ParseAndNormalize(Input6.Text)
            Case 1
                SecondAmount = NumericHelpers.ParseAndNormalize(SecondFooterBoxOne.Text)
                SixthAmount = NumericHelpers.ParseAndNormalize(SecondFooterBoxTwo.Text)
                SharedAmount = NumericHelpers.ParseAndNormalize(Input6.Text)
            Case 2
                ThirdAmount = NumericHelpers.ParseAndNormalize(SecondFooterBoxOne.Text)
                SeventhAmount = NumericHelpers.ParseAndNormalize(SecondFooterBoxTwo.Text)
                SharedAmount = NumericHelpers.ParseAndNormalize(Input6.Text)
            Case 3
                FourthAmount = NumericHelpers.ParseAndNormalize(SecondFooterBoxOne.Text)
                EighthAmount = NumericHelpers.ParseAndNormalize(SecondFooterBoxTwo.Text)
                SharedAmount = NumericHelpers.ParseAndNormalize(Input6.Text)
            Case 4
                ' The box order is reversed relative to cases 0 to 3 here: SecondFooterBoxOne now
                ' carries the ratio and SecondFooterBoxTwo carries a group amount.
                HazardRatio = NumericHelpers.ParseAndNormalize(SecondFooterBoxOne.Text)
                FirstAmount = NumericHelpers.ParseAndNormalize(SecondFooterBoxTwo.Text)
                SharedAmount = NumericHelpers.ParseAndNormalize(Input6.Text)
            Case 5
                HazardRatio = NumericHelpers.ParseAndNormalize(SecondFooterBoxOne.Text)
                FifthAmount = NumericHelpers.ParseAndNormalize(SecondFooterBoxTwo.Text)
                SharedAmount = NumericHelpers.ParseAndNormalize(Input6.Text)
            Case 6
                FailureRatio = NumericHelpers.ParseAndNormalize(SecondFooterBoxOne.Text)
                ThirdAmount = NumericHelpers.ParseAndNormalize(SecondFooterBoxTwo.Text)
                SharedAmount = NumericHelpers.ParseAndNormalize(Input6.Text)
            Case 7
                FailureRatio = NumericHelpers.ParseAndNormalize(SecondFooterBoxOne.Text)
                SeventhAmount = NumericHelpers.ParseAndNormalize(SecondFooterBoxTwo.Text)
                SharedAmount = NumericHelpers.ParseAndNormalize(Input6.Text)
        End Select
        ' These checks also run on fields this call did not read, which still hold the previous
        ' call's values. That is harmless only because the Select below overwrites every such
        ' field.
        If FirstAmount < ConstantTable2.ConstantKeyValue(5) Then FirstAmount = ConstantTable2.ConstantKeyValue(9)
        If FifthAmount < ConstantTable2.ConstantKeyValue(5) Then FifthAmount = ConstantTable2.ConstantKeyValue(9)
        ' SecondAmount, SixthAmount, ThirdAmount and SeventhAmount are bounded on both sides,
        ' between ConstantKeyValue(5) and ConstantKeyValue(0). Both bounds themselves pass this
        ' check, but the later derivation gates use strict comparisons and exclude them.
        If SecondAmount < ConstantTable2.ConstantKeyValue(5) Or SecondAmount > ConstantTable2.ConstantKeyValue(0) Then SecondAmount = ConstantTable2.ConstantKeyValue(9)
        If SixthAmount < ConstantTable2.ConstantKeyValue(5) Or SixthAmount > ConstantTable2.ConstantKeyValue(0) Then SixthAmount = ConstantTable2.ConstantKeyValue(9)
        If ThirdAmount < ConstantTable2.ConstantKeyValue(5) Or ThirdAmount > ConstantTable2.ConstantKeyValue(0) Then ThirdAmount = ConstantTable2.ConstantKeyValue(9)
        If SeventhAmount < ConstantTable2.ConstantKeyValue(5) Or SeventhAmount > ConstantTable2.ConstantKeyValue(0) Then SeventhAmount = ConstantTable2.ConstantKeyValue(9)
        ' FourthAmount, EighthAmount and SharedAmount get only a lower bound, so any large value
        ' passes through to the derivations.
        If FourthAmount < ConstantTable2.ConstantKeyValue(5) Then FourthAmount = ConstantTable2.ConstantKeyValue(9)
        If EighthAmount < ConstantTable2.ConstantKeyValue(5) Then EighthAmount = ConstantTable2.ConstantKeyValue(9)
        If SharedAmount < ConstantTable2.ConstantKeyValue(5) Then SharedAmount = ConstantTable2.ConstantKeyValue(9)
        ' The ratios use <= rather than <, so a ratio exactly equal to ConstantKeyValue(5) also
        ' becomes the marker. Cases 4 to 7 later multiply or divide by the ratio, and this keeps
        ' that bound value out of those steps.
        If HazardRatio <= ConstantTable2.ConstantKeyValue(5) Then HazardRatio = ConstantTable2.ConstantKeyValue(9)
        If FailureRatio <= ConstantTable2.ConstantKeyValue(5) Then FailureRatio = ConstantTable2.ConstantKeyValue(9)
        ' Each case follows the same pattern. It sets the derived fields of one group to the
        ' marker, fills them only if the inputs pass the gates, and repeats for the other group.
        ' The ratios are computed last, because they read the freshly derived fields.
        Select Case Iopt
            Case 0
                SecondAmount = ConstantTable2.ConstantKeyValue(9)
                ThirdAmount = ConstantTable2.ConstantKeyValue(9)
                FourthAmount = ConstantTable2.ConstantKeyValue(9)
                ' Each operand turns a marker test into 1 or 0 and compares it with
                ' ConstantHashValue(0). Both the first-group amount and SharedAmount must pass
                ' before the bound checks on the next line are tried.
                If (If(FirstAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(SharedAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
                    If (FirstAmount > ConstantTable2.ConstantKeyValue(5)) And (SharedAmount > ConstantTable2.ConstantKeyValue(5)) Then
                        ' FourthAmount depends only on FirstAmount, scaling as its reciprocal. For
                        ' example, halving FirstAmount from 0.2 to 0.1 doubles FourthAmount. Case
                        ' 3 inverts this same formula.
                        FourthAmount = -Math.Log(ConstantTable2.ConstantKeyValue(11)) / FirstAmount
                        ' This is an exponential decay in the product of FirstAmount and
                        ' SharedAmount. FirstAmount 0.1 with SharedAmount 2 gives Exp(-0.2), about
                        ' 0.8187.
                        SecondAmount = Math.Exp(-FirstAmount * SharedAmount)
                        ' ThirdAmount is the complement of SecondAmount against
                        ' ConstantKeyValue(0). Cases 2, 6 and 7 start from ThirdAmount and undo
                        ' this step.
                        ThirdAmount = ConstantTable2.ConstantKeyValue(0) - SecondAmount
                    End If
                End If
                ' The second group mirrors the first field for field: FifthAmount plays
                ' FirstAmount's role, and SixthAmount, SeventhAmount and EighthAmount play
                ' SecondAmount, ThirdAmount and FourthAmount. Both groups share the same
                ' SharedAmount.
                SixthAmount = ConstantTable2.ConstantKeyValue(9)
                SeventhAmount = ConstantTable2.ConstantKeyValue(9)
                EighthAmount = ConstantTable2.ConstantKeyValue(9)
                If (If(FifthAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(SharedAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
                    If (FifthAmount > ConstantTable2.ConstantKeyValue(5)) And (SharedAmount > ConstantTable2.ConstantKeyValue(5)) Then
                        EighthAmount = -Math.Log(ConstantTable2.ConstantKeyValue(11)) / FifthAmount
                        SixthAmount = Math.Exp(-FifthAmount * SharedAmount)
                        SeventhAmount = ConstantTable2.ConstantKeyValue(0) - SixthAmount
                    End If
                End If
                ' Reset first so that a failed gate leaves the marker, and ShowResults then shows
                ' a blank instead of a stale ratio.
                HazardRatio = ConstantTable2.ConstantKeyValue(9)
                ' FirstAmount must lie above the ConstantKeyValue(5) bound because it is the
                ' divisor. For example, FifthAmount 0.2 over FirstAmount 0.1 gives HazardRatio 2.
                If (If(FirstAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(FifthAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (FirstAmount > ConstantTable2.ConstantKeyValue(5)) Then
                    HazardRatio = FifthAmount / FirstAmount
                End If
                ' FailureRatio compares the two groups' complement values. It relies on
                ' ThirdAmount and SeventhAmount having just been rederived, or reset to the
                ' marker, above.
                FailureRatio = ConstantTable2.ConstantKeyValue(9)
                ' ThirdAmount is the divisor here, so it must exceed the ConstantKeyValue(5)
                ' bound. For example, SeventhAmount 0.3 over ThirdAmount 0.2 gives 1.5.
                If (If(ThirdAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(SeventhAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (ThirdAmount > ConstantTable2.ConstantKeyValue(5)) Then
                    FailureRatio = SeventhAmount / ThirdAmount
                End If
            Case 1
                ' Case 1 starts from SecondAmount and works back to FirstAmount, then derives
                ' ThirdAmount and FourthAmount forward from it.
                FirstAmount = ConstantTable2.ConstantKeyValue(9)
                ThirdAmount = ConstantTable2.ConstantKeyValue(9)
                FourthAmount = ConstantTable2.ConstantKeyValue(9)
                If (If(SecondAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(SharedAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
                    ' Strict bounds on both sides keep Math.Log away from the range ends. They
                    ' also exclude the exact bound values that passed the earlier two-sided check.
                    If (SecondAmount > ConstantTable2.ConstantKeyValue(5)) And (SecondAmount < ConstantTable2.ConstantKeyValue(0)) And (SharedAmount > ConstantTable2.ConstantKeyValue(5)) Then
                        ' This inverts case 0's Exp step. SecondAmount 0.8187 with SharedAmount 2
                        ' gives -Log(0.8187) / 2, about 0.1.
                        FirstAmount = -Math.Log(SecondAmount) / SharedAmount
                        ThirdAmount = ConstantTable2.ConstantKeyValue(0) - SecondAmount
                        ' FirstAmount feeds a division, so when it equals ConstantKeyValue(5) the
                        ' division is skipped and FourthAmount keeps the marker.
                        If FirstAmount <> ConstantTable2.ConstantKeyValue(5) Then FourthAmount = -Math.Log(ConstantTable2.ConstantKeyValue(11)) / FirstAmount
                    End If
                End If
                FifthAmount = ConstantTable2.ConstantKeyValue(9)
                SeventhAmount = ConstantTable2.ConstantKeyValue(9)
                EighthAmount = ConstantTable2.ConstantKeyValue(9)
                If (If(SixthAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(SharedAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
                    If (SixthAmount > ConstantTable2.ConstantKeyValue(5)) And (SixthAmount < ConstantTable2.ConstantKeyValue(0)) And (SharedAmount > ConstantTable2.ConstantKeyValue(5)) Then
                        ' This is the same inversion as for FirstAmount, applied to the second
                        ' group with the shared SharedAmount.
                        FifthAmount = -Math.Log(SixthAmount) / SharedAmount
                        SeventhAmount = ConstantTable2.ConstantKeyValue(0) - SixthAmount
                        If FifthAmount <> ConstantTable2.ConstantKeyValue(5) Then EighthAmount = -Math.Log(ConstantTable2.ConstantKeyValue(11)) / FifthAmount
                    End If
                End If
                HazardRatio = ConstantTable2.ConstantKeyValue(9)
                ' From this point case 1 repeats case 0's ratio steps unchanged, now fed by the
                ' back-derived FirstAmount and FifthAmount.
                If (If(FirstAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(FifthAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (FirstAmount > ConstantTable2.ConstantKeyValue(5)) Then
                    HazardRatio = FifthAmount / FirstAmount
                End If
                FailureRatio = ConstantTable2.ConstantKeyValue(9)
                If (If(ThirdAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(SeventhAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (ThirdAmount > ConstantTable2.ConstantKeyValue(5)) Then
                    FailureRatio = SeventhAmount / ThirdAmount
                End If
            Case 2
                ' Case 2 starts from the complement. It rebuilds SecondAmount first, because the
                ' Log needs it.
                FirstAmount = ConstantTable2.ConstantKeyValue(9)
                SecondAmount = ConstantTable2.ConstantKeyValue(9)
                FourthAmount = ConstantTable2.ConstantKeyValue(9)
                If (If(ThirdAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(SharedAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
                    If (ThirdAmount > ConstantTable2.ConstantKeyValue(5)) And (ThirdAmount < ConstantTable2.ConstantKeyValue(0)) And (SharedAmount > ConstantTable2.ConstantKeyValue(5)) Then
                        ' The strict bounds on ThirdAmount in the gate above keep SecondAmount
                        ' strictly inside the range, so the Log on the next line receives a value
                        ' other than the range ends.
                        SecondAmount = ConstantTable2.ConstantKeyValue(0) - ThirdAmount
                        FirstAmount = -Math.Log(SecondAmount) / SharedAmount
                        If FirstAmount <> ConstantTable2.ConstantKeyValue(5) Then FourthAmount = -Math.Log(ConstantTable2.ConstantKeyValue(11)) / FirstAmount
                    End If
                End If
                FifthAmount = ConstantTable2.ConstantKeyValue(9)
                SixthAmount = ConstantTable2.ConstantKeyValue(9)
                EighthAmount = ConstantTable2.ConstantKeyValue(9)
                If (If(SeventhAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(SharedAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
                    If (SeventhAmount > ConstantTable2.ConstantKeyValue(5)) And (SeventhAmount < ConstantTable2.ConstantKeyValue(0)) And (SharedAmount > ConstantTable2.ConstantKeyValue(5)) Then
                        ' SixthAmount must be rebuilt before FifthAmount, just as SecondAmount is
                        ' before FirstAmount in the first group.
                        SixthAmount = ConstantTable2.ConstantKeyValue(0) - SeventhAmount
                        FifthAmount = -Math.Log(SixthAmount) / SharedAmount
                        If FifthAmount <> ConstantTable2.ConstantKeyValue(5) Then EighthAmount = -Math.Log(ConstantTable2.ConstantKeyValue(11)) / FifthAmount
                    End If
                End If
                HazardRatio = ConstantTable2.ConstantKeyValue(9)
                If (If(FirstAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(FifthAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (FirstAmount > ConstantTable2.ConstantKeyValue(5)) Then
                    HazardRatio = FifthAmount / FirstAmount
                End If
                FailureRatio = ConstantTable2.ConstantKeyValue(9)
                If (If(ThirdAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(SeventhAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (ThirdAmount > ConstantTable2.ConstantKeyValue(5)) Then
                    FailureRatio = SeventhAmount / ThirdAmount
                End If
            Case 3
                ' Case 3 starts from FourthAmount and inverts its reciprocal formula to recover
                ' FirstAmount, then runs the same forward chain as case 0.
                FirstAmount = ConstantTable2.ConstantKeyValue(9)
                SecondAmount = ConstantTable2.ConstantKeyValue(9)
                ThirdAmount = ConstantTable2.ConstantKeyValue(9)
                If (If(FourthAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(SharedAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
                    If (FourthAmount > ConstantTable2.ConstantKeyValue(5)) And (SharedAmount > ConstantTable2.ConstantKeyValue(5)) Then
                        ' This is the same expression as case 0's FourthAmount with the roles
                        ' swapped. Feeding the result back through that formula returns the
                        ' FourthAmount typed in.
                        FirstAmount = -Math.Log(ConstantTable2.ConstantKeyValue(11)) / FourthAmount
                        SecondAmount = Math.Exp(-FirstAmount * SharedAmount)
                        ThirdAmount = ConstantTable2.ConstantKeyValue(0) - SecondAmount
                    End If
                End If
                FifthAmount = ConstantTable2.ConstantKeyValue(9)
                SixthAmount = ConstantTable2.ConstantKeyValue(9)
                SeventhAmount = ConstantTable2.ConstantKeyValue(9)
                If (If(EighthAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(SharedAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
                    If (EighthAmount > ConstantTable2.ConstantKeyValue(5)) And (SharedAmount > ConstantTable2.ConstantKeyValue(5)) Then
                        ' EighthAmount is only lower-bounded, so a very large EighthAmount yields
                        ' a FifthAmount close to zero. The Exp step then gives a SixthAmount close
                        ' to ConstantKeyValue(0) when that constant holds the value at which the
                        ' decay starts.
                        FifthAmount = -Math.Log(ConstantTable2.ConstantKeyValue(11)) / EighthAmount
                        SixthAmount = Math.Exp(-FifthAmount * SharedAmount)
                        SeventhAmount = ConstantTable2.ConstantKeyValue(0) - SixthAmount
                    End If
                End If
                HazardRatio = ConstantTable2.ConstantKeyValue(9)
                If (If(FirstAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(FifthAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (FirstAmount > ConstantTable2.ConstantKeyValue(5)) Then
                    HazardRatio = FifthAmount / FirstAmount
                End If
                FailureRatio = ConstantTable2.ConstantKeyValue(9)
                If (If(ThirdAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(SeventhAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (ThirdAmount > ConstantTable2.ConstantKeyValue(5)) Then
                    FailureRatio = SeventhAmount / ThirdAmount
                End If
            Case 4
                ' The second-group rate comes from the ratio and the first-group rate together.
                ' Both must pass the marker test, and the ratio must exceed the
                ' ConstantKeyValue(5) bound.
                If (If(HazardRatio = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (HazardRatio > ConstantTable2.ConstantKeyValue(5)) And (If(FirstAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
                    ' HazardRatio 2 and FirstAmount 0.1 give FifthAmount 0.2. This product is not
                    ' range-checked again, but the gate before the Exp step below still requires
                    ' it to exceed ConstantKeyValue(5).
                    FifthAmount = HazardRatio * FirstAmount
                Else
                    ' An explicit marker is written here because FifthAmount may still hold the
                    ' previous call's value.
                    FifthAmount = ConstantTable2.ConstantKeyValue(9)
                End If
                ' HazardRatio is an input in this case and is left untouched. FailureRatio is the
                ' only ratio derived, and only at the end, once both complements exist.
                FailureRatio = ConstantTable2.ConstantKeyValue(9)
                SecondAmount = ConstantTable2.ConstantKeyValue(9)
                ThirdAmount = ConstantTable2.ConstantKeyValue(9)
                FourthAmount = ConstantTable2.ConstantKeyValue(9)
                If (If(FirstAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(SharedAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
                    If (FirstAmount > ConstantTable2.ConstantKeyValue(5)) And (SharedAmount > ConstantTable2.ConstantKeyValue(5)) Then
                        FourthAmount = -Math.Log(ConstantTable2.ConstantKeyValue(11)) / FirstAmount
                        SecondAmount = Math.Exp(-FirstAmount * SharedAmount)
                        ThirdAmount = ConstantTable2.ConstantKeyValue(0) - SecondAmount
                    End If
                End If
                SixthAmount = ConstantTable2.ConstantKeyValue(9)
                SeventhAmount = ConstantTable2.ConstantKeyValue(9)
                EighthAmount = ConstantTable2.ConstantKeyValue(9)
                ' The forward chain for the second group runs off the just-computed FifthAmount,
                ' so an invalid ratio blanks that whole group through the marker.
                If (If(FifthAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(SharedAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
                    If (FifthAmount > ConstantTable2.ConstantKeyValue(5)) And (SharedAmount > ConstantTable2.ConstantKeyValue(5)) Then
                        EighthAmount = -Math.Log(ConstantTable2.ConstantKeyValue(11)) / FifthAmount
                        SixthAmount = Math.Exp(-FifthAmount * SharedAmount)
                        SeventhAmount = ConstantTable2.ConstantKeyValue(0) - SixthAmount
                    End If
                End If
                ' No ratio-to-HazardRatio step follows, because HazardRatio is this case's input.
                If (If(ThirdAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(SeventhAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (ThirdAmount > ConstantTable2.ConstantKeyValue(5)) Then
                    FailureRatio = SeventhAmount / ThirdAmount
                End If
            Case 5
                If (If(HazardRatio = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (HazardRatio > ConstantTable2.ConstantKeyValue(5)) And (If(FifthAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
                    ' This is the inverse of case 4. FifthAmount 0.2 divided by HazardRatio 2
                    ' gives FirstAmount 0.1. The HazardRatio gate above ensures the divisor
                    ' exceeds the ConstantKeyValue(5) bound.
                    FirstAmount = FifthAmount / HazardRatio
                Else
                    FirstAmount = ConstantTable2.ConstantKeyValue(9)
                End If
                SecondAmount = ConstantTable2.ConstantKeyValue(9)
                ThirdAmount = ConstantTable2.ConstantKeyValue(9)
                FourthAmount = ConstantTable2.ConstantKeyValue(9)
                ' Both groups then go through case 0's forward chain unchanged. FirstAmount is the
                ' derived value here, and FifthAmount is the typed one.
                If (If(FirstAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(SharedAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
                    If (FirstAmount > ConstantTable2.ConstantKeyValue(5)) And (SharedAmount > ConstantTable2.ConstantKeyValue(5)) Then
                        FourthAmount = -Math.Log(ConstantTable2.ConstantKeyValue(11)) / FirstAmount
                        SecondAmount = Math.Exp(-FirstAmount * SharedAmount)
                        ThirdAmount = ConstantTable2.ConstantKeyValue(0) - SecondAmount
                    End If
                End If
                SixthAmount = ConstantTable2.ConstantKeyValue(9)
                SeventhAmount = ConstantTable2.ConstantKeyValue(9)
                EighthAmount = ConstantTable2.ConstantKeyValue(9)
                If (If(FifthAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(SharedAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
                    If (FifthAmount > ConstantTable2.ConstantKeyValue(5)) And (SharedAmount > ConstantTable2.ConstantKeyValue(5)) Then
                        EighthAmount = -Math.Log(ConstantTable2.ConstantKeyValue(11)) / FifthAmount
                        SixthAmount = Math.Exp(-FifthAmount * SharedAmount)
                        SeventhAmount = ConstantTable2.ConstantKeyValue(0) - SixthAmount
                    End If
                End If
                FailureRatio = ConstantTable2.ConstantKeyValue(9)
                If (If(ThirdAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(SeventhAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (ThirdAmount > ConstantTable2.ConstantKeyValue(5)) Then
                    FailureRatio = SeventhAmount / ThirdAmount
                End If
            Case 6
                ' The second group's complement is scaled from the first group's complement using
                ' the typed FailureRatio.
                If (If(FailureRatio = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (FailureRatio > ConstantTable2.ConstantKeyValue(5)) And (If(ThirdAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
                    ' FailureRatio 1.5 and ThirdAmount 0.2 give SeventhAmount 0.3. A product at or
                    ' above ConstantKeyValue(0) fails the strict gate before the Log below, so the
                    ' second group's derived fields then stay blank.
                    SeventhAmount = FailureRatio * ThirdAmount
                Else
                    SeventhAmount = ConstantTable2.ConstantKeyValue(9)
                End If
                FirstAmount = ConstantTable2.ConstantKeyValue(9)
                SecondAmount = ConstantTable2.ConstantKeyValue(9)
                FourthAmount = ConstantTable2.ConstantKeyValue(9)
                ' The first group is rebuilt from ThirdAmount exactly as in case 2: first the
                ' complement, then the rate through the Log, then FourthAmount.
                If (If(ThirdAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(SharedAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
                    If (ThirdAmount > ConstantTable2.ConstantKeyValue(5)) And (ThirdAmount < ConstantTable2.ConstantKeyValue(0)) And (SharedAmount > ConstantTable2.ConstantKeyValue(5)) Then
                        SecondAmount = ConstantTable2.ConstantKeyValue(0) - ThirdAmount
                        FirstAmount = -Math.Log(SecondAmount) / SharedAmount
                        If FirstAmount <> ConstantTable2.ConstantKeyValue(5) Then FourthAmount = -Math.Log(ConstantTable2.ConstantKeyValue(11)) / FirstAmount
                    End If
                End If
                FifthAmount = ConstantTable2.ConstantKeyValue(9)
                SixthAmount = ConstantTable2.ConstantKeyValue(9)
                EighthAmount = ConstantTable2.ConstantKeyValue(9)
                If (If(SeventhAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(SharedAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
                    If (SeventhAmount > ConstantTable2.ConstantKeyValue(5)) And (SeventhAmount < ConstantTable2.ConstantKeyValue(0)) And (SharedAmount > ConstantTable2.ConstantKeyValue(5)) Then
                        SixthAmount = ConstantTable2.ConstantKeyValue(0) - SeventhAmount
                        FifthAmount = -Math.Log(SixthAmount) / SharedAmount
                        If FifthAmount <> ConstantTable2.ConstantKeyValue(5) Then EighthAmount = -Math.Log(ConstantTable2.ConstantKeyValue(11)) / FifthAmount
                    End If
                End If
                ' HazardRatio is derived last, from the two rates that the complements were turned
                ' back into.
                HazardRatio = ConstantTable2.ConstantKeyValue(9)
                If (If(FirstAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(FifthAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (FirstAmount > ConstantTable2.ConstantKeyValue(5)) Then
                    HazardRatio = FifthAmount / FirstAmount
                End If
            Case 7
                If (If(FailureRatio = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (FailureRatio > ConstantTable2.ConstantKeyValue(5)) And (If(SeventhAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
                    ' This is the inverse of case 6. SeventhAmount 0.3 divided by FailureRatio 1.5
                    ' gives ThirdAmount 0.2. The result must then pass the strict two-sided gate
                    ' below before the first group is filled.
                    ThirdAmount = SeventhAmount / FailureRatio
                Else
                    ThirdAmount = ConstantTable2.ConstantKeyValue(9)
                End If
                FirstAmount = ConstantTable2.ConstantKeyValue(9)
                SecondAmount = ConstantTable2.ConstantKeyValue(9)
                FourthAmount = ConstantTable2.ConstantKeyValue(9)
                ' From this point case 7 runs the same steps as case 6, using the ThirdAmount just
                ' computed and the SeventhAmount typed in.
                If (If(ThirdAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(SharedAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
                    If (ThirdAmount > ConstantTable2.ConstantKeyValue(5)) And (ThirdAmount < ConstantTable2.ConstantKeyValue(0)) And (SharedAmount > ConstantTable2.ConstantKeyValue(5)) Then
                        SecondAmount = ConstantTable2.ConstantKeyValue(0) - ThirdAmount
                        FirstAmount = -Math.Log(SecondAmount) / SharedAmount
                        If FirstAmount <> ConstantTable2.ConstantKeyValue(5) Then FourthAmount = -Math.Log(ConstantTable2.ConstantKeyValue(11)) / FirstAmount
                    End If
                End If
                FifthAmount = ConstantTable2.ConstantKeyValue(9)
                SixthAmount = ConstantTable2.ConstantKeyValue(9)
                EighthAmount = ConstantTable2.ConstantKeyValue(9)
                If (If(SeventhAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(SharedAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
                    If (SeventhAmount > ConstantTable2.ConstantKeyValue(5)) And (SeventhAmount < ConstantTable2.ConstantKeyValue(0)) And (SharedAmount > ConstantTable2.ConstantKeyValue(5)) Then
                        SixthAmount = ConstantTable2.ConstantKeyValue(0) - SeventhAmount
                        FifthAmount = -Math.Log(SixthAmount) / SharedAmount
                        If FifthAmount <> ConstantTable2.ConstantKeyValue(5) Then EighthAmount = -Math.Log(ConstantTable2.ConstantKeyValue(11)) / FifthAmount
                    End If
                End If
                HazardRatio = ConstantTable2.ConstantKeyValue(9)
                If (If(FirstAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (If(FifthAmount = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And (FirstAmount > ConstantTable2.ConstantKeyValue(5)) Then
                    HazardRatio = FifthAmount / FirstAmount
                End If
        End Select

        ' This passes the eight fields that were not read. The last two slots change meaning with
        ' Iopt, so Input2 and Input1 show ratios in cases 0 to 3 but a mix of a ratio and a group
        ' amount in cases 4 to 7.
        Select Case Iopt
            Case 0
                ShowResults(SecondAmount, ThirdAmount, FourthAmount, SixthAmount, SeventhAmount, EighthAmount, HazardRatio, FailureRatio)
            Case 1
                ShowResults(FirstAmount, ThirdAmount, FourthAmount, FifthAmount, SeventhAmount, EighthAmount, HazardRatio, FailureRatio)
            Case 2
                ShowResults(FirstAmount, SecondAmount, FourthAmount, FifthAmount, SixthAmount, EighthAmount, HazardRatio, FailureRatio)
            Case 3
                ShowResults(FirstAmount, SecondAmount, ThirdAmount, FifthAmount, SixthAmount, SeventhAmount, HazardRatio, FailureRatio)
            Case 4
                ' In case 4, FailureRatio lands in Input2 and the derived FifthAmount in Input1.
                ' In case 5, the derived FirstAmount goes to Input2 and FailureRatio to Input1.
                ShowResults(SecondAmount, ThirdAmount, FourthAmount, SixthAmount, SeventhAmount, EighthAmount, FailureRatio, FifthAmount)
            Case 5
                ShowResults(SecondAmount, ThirdAmount, FourthAmount, SixthAmount, SeventhAmount, EighthAmount, FirstAmount, FailureRatio)
            Case 6
                ' In case 6, the derived SeventhAmount takes Input1 and HazardRatio stays in
                ' Input2. In case 7, the derived ThirdAmount goes to Input2 and HazardRatio moves
                ' to Input1.
                ShowResults(FirstAmount, SecondAmount, FourthAmount, FifthAmount, SixthAmount, EighthAmount, HazardRatio, SeventhAmount)
            Case 7
                ShowResults(FirstAmount, SecondAmount, FourthAmount, FifthAmount, SixthAmount, EighthAmount, ThirdAmount, HazardRatio)
        End Select
    End Sub
    ''' <summary>
    ''' This writes eight values into eight fixed boxes in argument order. The caller decides which
    ''' quantity goes in each slot, so the parameter names do not fix what a box shows.
    ''' </summary>
    Private Sub ShowResults(ByVal LLambda As Double,
                        ByVal PHat0 As Double, ByVal PPHat30 As Double,
                        ByVal MMTTFT As Double, ByVal SSE0 As Double,
                        ByVal SE30 As Double, ByVal SSE60 As Double,
                        ByVal LLength As Double)
        ' A value still equal to the ConstantKeyValue(9) marker shows as an empty box rather than
        ' a number. Everything else is formatted with the form's FormatString.
        SecondThirdBox.Text = If(LLambda = ConstantTable2.ConstantKeyValue(9), "", Format(LLambda, FormatString))
        SecondSecondBox.Text = If(PHat0 = ConstantTable2.ConstantKeyValue(9), "", Format(PHat0, FormatString))
        SecondFirstBox.Text = If(PPHat30 = ConstantTable2.ConstantKeyValue(9), "", Format(PPHat30, FormatString))
        Input5.Text = If(MMTTFT = ConstantTable2.ConstantKeyValue(9), "", Format(MMTTFT, FormatString))
        Input4.Text = If(SSE0 = ConstantTable2.ConstantKeyValue(9), "", Format(SSE0, FormatString))
        Input3.Text = If(SE30 = ConstantTable2.ConstantKeyValue(9), "", Format(SE30, FormatString))
        Input2.Text = If(SSE60 = ConstantTable2.ConstantKeyValue(9), "", Format(SSE60, FormatString))
        Input1.Text = If(LLength = ConstantTable2.ConstantKeyValue(9), "", Format(LLength, FormatString))
    End Sub
End Class
