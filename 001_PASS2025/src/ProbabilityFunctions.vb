''' <summary>
''' Computes a probability from the level BETA, two values DF1 and DF2 and the count PROB. When PROB
''' is below XMID it uses an exact double summation carried in log space; otherwise it uses a normal
''' approximation. While the summation runs, it posts progress counts into the panel's notes box.
''' </summary>
Module ProbabilityFunctions

    ''' <summary>
    ''' Returns ConstantKeyValue(9) when a guard fails, PALPHA when DF1 equals DF2, and the summed
    ''' or approximated value otherwise. Early returns happen before any write to
    ''' pnlFrm.RichTextBox_Notes.
    ''' </summary>
    Public Function McNemarTestPower(ByRef XMID As Double, ByRef PROB As Double, ByRef DF1 As Double, ByRef DF2 As Double,
        ByRef BETA As Double, ByRef ICASE As Integer, ByRef pnlFrm As PASS_2025.PanelFrm) As Double

        Dim RESULT As Double,
            KRAT As Double,
            DENOM As Double,
            NUMER As Double,
            PALPHA As Double,
            NOTES As String,
            PNUM As Integer,
            LOGPK As Double,
            YY As Double,
            LOGPL As Double,
            SUM3 As Double,
            FI As Double,
            SUM2 As Double,
            SUMLOG As Double,
            NTOP As Integer,
            RSUM As Double,
            RATIO As Double,
            ZVAL As Double,
            PL As Double,
            PK As Double,
            KTP As Double,
            S1 As Double,
            NBOT As Integer,
            SUM1 As Double,
            DLOG As Double,
            SUMI As Double,
            S0 As Double,
            FN As Double,
            NCOM As Integer,
            NCOM1 As Integer

        NOTES = RichTextFormatter.GetTaggedText(pnlFrm.RichTextBox_Notes)
        PNUM = ConstantTable2.ConstantHashValue(0)
        RESULT = ConstantTable2.ConstantKeyValue(9) 'DUMMY... MUST RETURN SOMETHING
        ' CInt rounds to the nearest integer with ties to even, so PROB = 12.5 gives NTOP = 12 and
        ' 13.5 gives 14.
        NTOP = CInt(PROB)
        If ICASE <> ConstantTable2.ConstantHashValue(2) Then
            PALPHA = BETA
        Else
            PALPHA = BETA / ConstantTable2.ConstantKeyValue(8)
        End If

        ' PALPHA, DF1 and DF2 must each lie strictly between ConstantKeyValue(5) and
        ' ConstantKeyValue(0), and NTOP must be at least ConstantHashValue(1).
        If PALPHA <= ConstantTable2.ConstantKeyValue(5) OrElse PALPHA >= ConstantTable2.ConstantKeyValue(0) OrElse
            NTOP < ConstantTable2.ConstantHashValue(1) OrElse
            DF1 <= ConstantTable2.ConstantKeyValue(5) OrElse DF1 >= ConstantTable2.ConstantKeyValue(0) OrElse
            DF2 <= ConstantTable2.ConstantKeyValue(5) OrElse DF2 >= ConstantTable2.ConstantKeyValue(0) Then Return RESULT

        If DF2 = DF1 Then
            RESULT = PALPHA
            Return RESULT
        End If

        ' PK holds the smaller of DF1 and DF2 and PL the larger; they can be equal only in the
        ' case already returned.
        If DF1 < DF2 Then
            PK = DF1
            PL = DF2
        Else
            PL = DF1
            PK = DF2
        End If
        ' This guard keeps the argument of the later Math.Log(ConstantKeyValue(0) − PK − PL) from
        ' going negative.
        If DF1 + DF2 > ConstantTable2.ConstantKeyValue(0) Then Return RESULT

        If PROB < XMID Then
            If Math.Abs(DF1 - DF2) > ConstantTable2.ConstantKeyValue(0) Then Return RESULT
            S1 = Math.Log(ConstantTable2.ConstantKeyValue(11))
            ' KTP is the floor of log(PALPHA) in base ConstantKeyValue(11), raised by
            ' ConstantKeyValue(0) when the next power still does not exceed PALPHA. It becomes
            ' NBOT, the outer loop's last NCOM.
            KTP = Int(Math.Log(PALPHA) / S1)
            If ConstantTable2.ConstantKeyValue(11) ^ (KTP + ConstantTable2.ConstantKeyValue(0)) <= PALPHA Then KTP += ConstantTable2.ConstantKeyValue(0)
            NBOT = CInt(KTP)

            YY = Math.Log(ConstantTable2.ConstantKeyValue(0) - PK - PL)
            LOGPK = Math.Log(PK)
            LOGPL = Math.Log(PL)
            SUM3 = ConstantTable2.ConstantKeyValue(5)

            ' NCOM counts down from NTOP; if NBOT exceeds NTOP the body never runs and RESULT is
            ' SUM3's starting value.
            For NCOM = NTOP To NBOT Step -1
                PNUM += ConstantTable2.ConstantHashValue(1)
                FN = NCOM
                ' SUMLOG carries over from one NCOM to the next. It restarts only at NTOP, and
                ' each lower NCOM adds log(FN + ConstantKeyValue(0)) − log(PROB − FN) + YY, so the
                ' descending order is required.
                If NCOM = NTOP Then
                    SUMLOG = ConstantTable2.ConstantKeyValue(5)
                Else
                    SUMLOG = SUMLOG + Math.Log(FN + ConstantTable2.ConstantKeyValue(0)) - Math.Log(PROB - FN) + YY
                End If
                SUM1 = ConstantTable2.ConstantKeyValue(5)
                SUMI = ConstantTable2.ConstantKeyValue(5)
                ' Every ConstantHashValue(149)th outer pass writes the saved notes plus a
                ' StringTable message and the pass count, then highlights it.
                If PNUM Mod ConstantTable2.ConstantHashValue(149) = 0 Then
                    RichTextFormatter.InsertTaggedText(pnlFrm.RichTextBox_Notes, NOTES & StringTable.GetString(2977466) & CStr(PNUM))
                    WindowHelpers.HighlightSelectionRed()
                End If

                ' SUM2 and FI grow term by term in log space through DLOG = log(FN − S0 +
                ' ConstantKeyValue(0)) − log(S0), and FI also adds LOGPK − LOGPL on each step.
                For NCOM1 = ConstantTable2.ConstantHashValue(0) To NCOM Step ConstantTable2.ConstantHashValue(1)
                    S0 = NCOM1
                    If NCOM1 = 0 Then
                        SUM2 = FN * S1
                        FI = FN * LOGPL
                    Else
                        DLOG = Math.Log(FN - S0 + ConstantTable2.ConstantKeyValue(0)) - Math.Log(S0)
                        SUM2 += DLOG
                        FI = FI + DLOG + LOGPK - LOGPL
                    End If
                    SUM1 += Math.Exp(SUM2)

                    ' The test runs after SUM1 grows but before SUMI does, so the term that first
                    ' pushes SUM1 past PALPHA is left out of SUMI. A NaN SUM1 also fails the test
                    ' and ends the loop.
                    If Not (SUM1 <= PALPHA) Then Exit For
                    SUMI += Math.Exp(FI)
                Next

                ' SUMI adds to SUM3, scaled by exp(SUMLOG), only when it exceeds
                ' ConstantKeyValue(5).
                If SUMI > ConstantTable2.ConstantKeyValue(5) Then SUM3 += Math.Exp(Math.Log(SUMI) + SUMLOG)
            Next

            RESULT = SUM3
        Else
            ' RATIO is always the larger of DF1 and DF2 over the smaller, and RSUM is symmetric,
            ' so swapping DF1 and DF2 gives the same KRAT.
            ZVAL = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - PALPHA)
            If DF1 > DF2 Then
                RATIO = DF1 / DF2
            Else
                RATIO = DF2 / DF1
            End If
            RSUM = DF1 + DF2

            NUMER = (RATIO - ConstantTable2.ConstantKeyValue(0)) * Math.Sqrt(PROB * RSUM) - ZVAL * (RATIO + ConstantTable2.ConstantKeyValue(0))
            DENOM = Math.Sqrt((RATIO + ConstantTable2.ConstantKeyValue(0)) * (RATIO + ConstantTable2.ConstantKeyValue(0)) -
                              RSUM * (RATIO - ConstantTable2.ConstantKeyValue(0)) * (RATIO - ConstantTable2.ConstantKeyValue(0)))
            ' A DENOM exactly equal to ConstantKeyValue(5) sets KRAT directly instead of dividing.
            If DENOM = ConstantTable2.ConstantKeyValue(5) Then
                KRAT = ConstantTable2.ConstantKeyValue(5)
            Else
                KRAT = NUMER / DENOM
            End If

            RESULT = ApproximationMath.StandardNormalCdf(KRAT)
        End If

        ' Both computing paths pass the text saved on entry back to InsertTaggedText, after any
        ' progress lines from the loop.
        RichTextFormatter.InsertTaggedText(pnlFrm.RichTextBox_Notes, NOTES)
        Return RESULT
    End Function

End Module
