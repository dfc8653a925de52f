''' <summary>
''' Prepares inputs and solves for values in a two-group calculation driven by PassTADType settings.
''' CompactPassArrays drops unusable entries from the X, Y and x1 lists. ComputeTadFactors turns one
''' column of Parms into group weights, rates and pooled and separate variance terms.
''' IterateRootSearch steps an odds ratio until a squared balance of z terms is met, calling
''' ComputeCriticalValue on each pass to scale its standard errors and treating that routine's
''' ConstantKeyValue(9) outputs as a signal to stop. ComputeStepOffset is a standalone conversion
''' between normal tail areas.
''' </summary>
Module PassTadSolver
    ''' <summary>
    ''' Each list is compacted in place and then shrunk with ReDim Preserve to its new count. The
    ''' counts are ByRef, so callers see both the shorter arrays and the updated ND1, ND2 and NX. If
    ''' any list empties, AlertMsg is set and the routine returns at once, leaving that array
    ''' unresized and later lists unchecked.
    ''' </summary>
    Public Sub CompactPassArrays(ByRef PassTAD As PowerTypes.PassTADType, ByRef ND1 As Integer, ByRef X() As Double, _
            ByRef ND2 As Integer, ByRef Y() As Double, ByRef NX As Integer, ByRef x1() As Double, _
            ByRef AlertMsg As String)
        Dim iRow As Integer
        Dim irow2 As Integer

        ' Initial checks on the X values
        If PassTAD.SolveFor <> ConstantTable2.ConstantHashValue(15) Then
            ' X is screened only when SolveFor differs from ConstantHashValue(15); a ParmType
            ' matching neither case leaves X untouched.
            Select Case PassTAD.ParmType
                Case PASS_2025.Enums._ParmType.Binomial   ' Remove X values outside the open range
                    ' The upper limit is fixed when the loop starts, so the Exit For is what stops
                    ' it once removals shrink ND1. Because of CShort, an ND1 outside the Short
                    ' range raises OverflowException.
                    For iRow = ConstantTable2.ConstantHashValue(1) To CShort(ND1)
                        If iRow > ND1 Then Exit For
                        ' Removing an entry shifts every later entry down by ConstantKeyValue(0)
                        ' slots and lowers ND1. iRow is then stepped back so the entry that moved
                        ' into this slot is tested on the next pass instead of being skipped.
                        If X(iRow) <= ConstantTable2.ConstantKeyValue(5) Or X(iRow) >= ConstantTable2.ConstantKeyValue(0) Then
                            For irow2 = CInt(iRow + ConstantTable2.ConstantKeyValue(0)) To ND1
                                X(CInt(irow2 - ConstantTable2.ConstantKeyValue(0))) = X(irow2)
                            Next
                            ND1 = CInt(ND1 - ConstantTable2.ConstantKeyValue(0))
                            ' Once the count reaches ConstantKeyValue(5) nothing is left to work
                            ' with, so the StringTable alert is returned and X is not resized.
                            If ND1 = ConstantTable2.ConstantKeyValue(5) Then
                                AlertMsg = StringTable.GetString(2934752)
                                Exit Sub
                            End If
                            iRow = CInt(iRow - ConstantTable2.ConstantKeyValue(0))
                        End If
                    Next iRow
                    ReDim Preserve X(ND1)

                ' This case keeps values lying beyond the two end values and drops only exact
                ' matches to either of them, whereas the Binomial case drops everything at or
                ' beyond them.
                Case ConstantTable2.ConstantHashValue(12)    ' Remove X values equal to a boundary value
                    For iRow = ConstantTable2.ConstantHashValue(1) To CShort(ND1)
                        If iRow > ND1 Then Exit For
                        If X(iRow) = ConstantTable2.ConstantKeyValue(0) Or X(iRow) = ConstantTable2.ConstantKeyValue(5) Then
                            For irow2 = CInt(iRow + ConstantTable2.ConstantKeyValue(0)) To ND1
                                X(CInt(irow2 - ConstantTable2.ConstantKeyValue(0))) = X(irow2)
                            Next
                            ND1 = CInt(ND1 - ConstantTable2.ConstantKeyValue(0))
                            If ND1 = ConstantTable2.ConstantKeyValue(5) Then
                                AlertMsg = StringTable.GetString(2933495)
                                Exit Sub
                            End If
                            iRow = CInt(iRow - ConstantTable2.ConstantKeyValue(0))
                        End If
                    Next iRow
                    ReDim Preserve X(ND1)
            End Select
        End If

        ' Remove Y values outside the open range
        For iRow = ConstantTable2.ConstantHashValue(1) To CShort(ND2)
            ' Y is screened for every SolveFor and ParmType, using the same open-range rule as the
            ' Binomial X case.
            If iRow > ND2 Then Exit For
            If Y(iRow) <= ConstantTable2.ConstantKeyValue(5) Or Y(iRow) >= ConstantTable2.ConstantKeyValue(0) Then
                For irow2 = CInt(iRow + ConstantTable2.ConstantKeyValue(0)) To ND2
                    Y(CInt(irow2 - ConstantTable2.ConstantKeyValue(0))) = Y(irow2)
                Next
                ND2 = CInt(ND2 - ConstantTable2.ConstantKeyValue(0))
                If ND2 = ConstantTable2.ConstantKeyValue(5) Then
                    AlertMsg = StringTable.GetString(2933522)
                    Exit Sub
                End If
                iRow = CInt(iRow - ConstantTable2.ConstantKeyValue(0))
            End If
        Next iRow
        ReDim Preserve Y(ND2)

        ' Remove X1 values equal to the boundary value
        For iRow = ConstantTable2.ConstantHashValue(1) To CShort(NX)
            If iRow > NX Then Exit For
            ' x1 drops only entries equal to ConstantKeyValue(5). Here the shift and the count
            ' step use ConstantHashValue(1), and emptiness is tested against a literal 0.
            If x1(iRow) = ConstantTable2.ConstantKeyValue(5) Then
                For irow2 = iRow + ConstantTable2.ConstantHashValue(1) To NX
                    x1(irow2 - ConstantTable2.ConstantHashValue(1)) = x1(irow2)
                Next
                NX = NX - ConstantTable2.ConstantHashValue(1)
                If NX = 0 Then
                    AlertMsg = StringTable.GetString(2933681)
                    Exit Sub
                End If
                iRow = iRow - ConstantTable2.ConstantHashValue(1)
            End If
        Next iRow
        ReDim Preserve x1(NX)   ' New X1 array
    End Sub        ' CompactPassArrays
    '-----------------------------------------------------------------


    Public Sub ComputeTadFactors(ByRef Ncol As Integer, ByRef n As Integer, ByRef [LET] As Integer, ByRef P0 As Double, ByRef P1 As Double, ByRef IN2 As Integer, ByRef SHRPE As Double, ByRef alfa As Double, ByRef lam As Double, ByRef XET As Double, ByRef LAMpr As Double, ByRef SN As Double, ByRef Vbar As Double, ByRef XN0bar As Double, ByRef XN1bar As Double, ByRef FNbar As Double, ByRef LAMbar As Double, ByRef LAMsig As Double, ByRef Parms(,) As Double, ByRef RGEe1 As Double, ByRef PassTAD As PowerTypes.PassTADType)
        Dim SumN As Double
        Dim VarPool As Double
        Dim VarSep As Double

        Ncol = ConstantTable2.ConstantHashValue(0)
        n = ConstantTable2.ConstantHashValue(0)
        XN1bar = Parms(ConstantTable2.ConstantHashValue(1), [LET])

        ' UseR chooses how FNbar, LAMbar and LAMsig are built from rows ConstantHashValue(2) and
        ' ConstantHashValue(12); any UseR outside 0 to 2 leaves all three at the values passed in.
        Select Case PassTAD.UseR
            Case 0
                FNbar = NumericHelpers.RoundHalfAway(Parms(ConstantTable2.ConstantHashValue(2), [LET]))
                If FNbar < ConstantTable2.ConstantKeyValue(0) Then
                    FNbar = ConstantTable2.ConstantKeyValue(0)
                End If
                LAMbar = NumericHelpers.RoundHalfAway(Parms(ConstantTable2.ConstantHashValue(12), [LET]))
                LAMsig = Parms(ConstantTable2.ConstantHashValue(12), [LET])

            Case 1
                FNbar = NumericHelpers.RoundHalfAway(Parms(ConstantTable2.ConstantHashValue(2), [LET]))
                If FNbar < ConstantTable2.ConstantKeyValue(0) Then
                    FNbar = ConstantTable2.ConstantKeyValue(0)
                End If
                ' Case 1 treats row ConstantHashValue(12) as a multiplier of the rounded FNbar,
                ' while case 0 rounds that row on its own.
                LAMbar = System.Math.Abs(NumericHelpers.RoundHalfAway(FNbar * Parms(ConstantTable2.ConstantHashValue(12), [LET])))
                LAMsig = Parms(ConstantTable2.ConstantHashValue(12), [LET])

            Case 2
                ' Case 2 rounds row ConstantHashValue(2), scales it by row ConstantHashValue(12)
                ' over ConstantKeyValue(10) and rounds again. LAMbar is then what remains of the
                ' unrounded row value after FNbar. LAMsig is (ConstantKeyValue(10) - p) / p for
                ' the row value p, so a zero p gives an infinite or NaN LAMsig.
                FNbar = System.Math.Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(Parms(ConstantTable2.ConstantHashValue(2), [LET])) * Parms(ConstantTable2.ConstantHashValue(12), [LET]) / ConstantTable2.ConstantKeyValue(10)))
                If FNbar < ConstantTable2.ConstantKeyValue(0) Then
                    FNbar = ConstantTable2.ConstantKeyValue(0)
                End If
                LAMbar = System.Math.Abs(Parms(ConstantTable2.ConstantHashValue(2), [LET]) - FNbar)
                LAMsig = (ConstantTable2.ConstantKeyValue(10) - Parms(ConstantTable2.ConstantHashValue(12), [LET])) / Parms(ConstantTable2.ConstantHashValue(12), [LET])
        End Select

        ' LAMbar is floored for every UseR, but FNbar only inside the three cases, so SumN can
        ' still carry an unfloored FNbar.
        If LAMbar < ConstantTable2.ConstantKeyValue(0) Then
            LAMbar = ConstantTable2.ConstantKeyValue(0)
        End If
        SumN = FNbar + LAMbar

        ' CInt rounds halves to the nearest even integer (banker's rounding).
        IN2 = CInt(Parms(ConstantTable2.ConstantHashValue(7), [LET]))
        alfa = Parms(ConstantTable2.ConstantHashValue(8), [LET])

        Select Case PassTAD.ParmType
            Case PASS_2025.Enums._ParmType.Binomial
                lam = Parms(ConstantTable2.ConstantHashValue(15), [LET])
                ' A lam outside the open range between ConstantKeyValue(5) and
                ' ConstantKeyValue(0), or equal to ConstantKeyValue(9), falls back to alfa, so
                ' SHRPE becomes a term divided by the same term.
                If lam <= ConstantTable2.ConstantKeyValue(5) Or lam >= ConstantTable2.ConstantKeyValue(0) Or lam = ConstantTable2.ConstantKeyValue(9) Then
                    lam = alfa
                End If
                SHRPE = lam / (ConstantTable2.ConstantKeyValue(0) - lam) / (alfa / (ConstantTable2.ConstantKeyValue(0) - alfa))

            Case ConstantTable2.ConstantHashValue(12)
                ' Here SHRPE is taken as given and lam is derived from it and alfa; a ParmType
                ' matching neither case leaves both lam and SHRPE as passed in.
                SHRPE = Parms(ConstantTable2.ConstantHashValue(15), [LET])
                lam = SHRPE * alfa / (ConstantTable2.ConstantKeyValue(0) - alfa + SHRPE * alfa)
        End Select

        Vbar = Parms(ConstantTable2.ConstantHashValue(6), [LET])
        ' StatType 0 measures the effect as the difference lam - alfa. Any other StatType uses the
        ' log of SHRPE, which is finite only for SHRPE above zero.
        If PassTAD.StatType = 0 Then
            SN = lam - alfa
        Else
            SN = System.Math.Log(SHRPE)
        End If
        XN0bar = Parms(ConstantTable2.ConstantHashValue(24), [LET])

        ' VarPool weights lam and alfa by FNbar and LAMbar. For StatType 0, XET is its square
        ' root; otherwise XET is ConstantKeyValue(0) divided by that root.
        VarPool = (FNbar * lam + LAMbar * alfa) * (FNbar * (ConstantTable2.ConstantKeyValue(0) - lam) + LAMbar * (ConstantTable2.ConstantKeyValue(0) - alfa)) / SumN ^ ConstantTable2.ConstantKeyValue(8)
        If PassTAD.StatType = 0 Then
            XET = System.Math.Sqrt(VarPool)
        Else
            XET = ConstantTable2.ConstantKeyValue(0) / System.Math.Sqrt(VarPool)
        End If

        ' VarSep adds each group's own lam or alfa variance term, weighted the same way and
        ' divided by SumN; LAMpr follows the same StatType rule as XET.
        VarSep = (FNbar * lam * (ConstantTable2.ConstantKeyValue(0) - lam) + LAMbar * alfa * (ConstantTable2.ConstantKeyValue(0) - alfa)) / SumN
        If PassTAD.StatType = 0 Then
            LAMpr = System.Math.Sqrt(VarSep)
        Else
            LAMpr = ConstantTable2.ConstantKeyValue(0) / System.Math.Sqrt(VarSep)
        End If

        ' RGEe1 is the complement of row ConstantHashValue(1), the same value already read into
        ' XN1bar.
        RGEe1 = ConstantTable2.ConstantKeyValue(0) - XN1bar
        P0 = ConstantTable2.ConstantKeyValue(9)
        P1 = ConstantTable2.ConstantKeyValue(9)
    End Sub        ' ComputeTadFactors
    '-----------------------------------------------------------------


    Public Sub ComputeCriticalValue(ByRef AltHypo As Integer, ByRef RN0 As Double, ByRef RN1 As Double, ByRef RD0 As Double, ByRef RD1 As Double, ByRef ParmL0Ch As Double, ByRef RNd As Double, ByRef L0Ch As Integer, ByRef Theta As Double)
        Dim DN As Double
        Dim Ratio As Double

        Dim barDR As Double = ParmL0Ch + RNd

        Select Case AltHypo
            Case 0
                ' In case 0 the numerator grows linearly in Theta through (L0Ch -
                ' ConstantKeyValue(0)) * Theta and is divided by L0Ch only once.
                Ratio = barDR * (ConstantTable2.ConstantKeyValue(0) + (L0Ch - ConstantTable2.ConstantKeyValue(0)) * Theta) / (L0Ch * ParmL0Ch * RNd)

            Case 1
                DN = L0Ch
                ' K runs from ConstantHashValue(1) to L0Ch - ConstantHashValue(1), adding
                ' ConstantHashValue(2) * K * Theta raised to L0Ch - K. If that upper limit is
                ' below ConstantHashValue(1), the loop does not run and DN stays at L0Ch.
                For K As Integer = ConstantTable2.ConstantHashValue(1) To L0Ch - ConstantTable2.ConstantHashValue(1)
                    DN += ConstantTable2.ConstantHashValue(2) * K * Theta ^ (L0Ch - K)
                Next
                Ratio = barDR * DN / (L0Ch ^ ConstantTable2.ConstantKeyValue(8) * ParmL0Ch * RNd)

            Case 2
                ' Case 2 is a closed form with a single Theta term, over L0Ch raised to
                ' ConstantKeyValue(8) as in case 1.
                Ratio = barDR * (L0Ch + ConstantTable2.ConstantKeyValue(8) * (L0Ch - ConstantTable2.ConstantKeyValue(0)) * Theta) / (L0Ch ^ ConstantTable2.ConstantKeyValue(8) * ParmL0Ch * RNd)

            Case Else
                ' Any other AltHypo ignores Theta entirely.
                Ratio = barDR / (L0Ch * ParmL0Ch * RNd)
        End Select

        ' A zero L0Ch, ParmL0Ch or RNd makes Ratio infinite or NaN. NaN fails this comparison, so
        ' it lands in the sentinel branch.
        If Ratio > ConstantTable2.ConstantKeyValue(5) Then
            Ratio = System.Math.Sqrt(Ratio)
            RN0 = Ratio * RD0
            RN1 = Ratio * RD1
            Exit Sub
        End If

        RN0 = ConstantTable2.ConstantKeyValue(9)
        RN1 = ConstantTable2.ConstantKeyValue(9)
    End Sub        ' ComputeCriticalValue
    '-------------------------------------------


    Public Sub ComputeStepOffset(ByRef AltHypo As Integer, ByRef Zw As Double, ByRef nD As Double, ByRef LamR As Double, ByRef LTCH As Double, ByRef ECS As Double, ByRef Psig As Double)
        Dim X As Double
        Dim ZX As Double

        ' An AltHypo other than 0 and ConstantHashValue(1) leaves ZX at its default of zero, so
        ' PXT reduces to -|Zw| / LamR.
        Select Case AltHypo
            Case 0
                X = ConstantTable2.ConstantKeyValue(0) - LTCH
                ZX = ApproximationMath.StandardNormalQuantile(X)

            Case ConstantTable2.ConstantHashValue(1)
                X = ConstantTable2.ConstantKeyValue(0) - LTCH / ConstantTable2.ConstantKeyValue(8)
                ZX = ApproximationMath.StandardNormalQuantile(X)

        End Select

        ' The Zw term enters with a fixed sign whatever Zw's own sign is; a LamR of zero makes PXT
        ' infinite or NaN.
        Dim PXT As Double = nD * ZX / LamR - System.Math.Abs(Zw) / LamR

        ECS = ApproximationMath.StandardNormalCdf(PXT)
        Psig = ConstantTable2.ConstantKeyValue(0) - ECS

    End Sub        ' ComputeStepOffset
    '------------------------------------------


    Public Sub IterateRootSearch(ByRef Index As Integer, ByRef Iter As Integer, ByRef MaxIter As Double, ByRef TestType As Integer, ByRef StatType As Integer, ByRef AltHypo As Integer, ByRef NRep As Integer, ByRef OddsRatio As Double, ByRef P0 As Double, ByRef P1 As Double, ByRef Effect As Double, ByRef SD0 As Double, ByRef SD1 As Double, ByRef SE0 As Double, ByRef SE1 As Double, ByRef Theta As Double, ByRef Alpha As Double, ByRef Beta As Double, ByRef N1 As Double, ByRef N2 As Double, ByRef Parms(,) As Double, ByRef Reserved1 As Double, ByRef Reserved2 As Double, ByRef Direction As Integer)
        Dim Diff As Double
        Dim StepSize As Double
        Dim BestDiff As Double
        Dim ZAlpha As Double
        Dim ZBeta As Double
        Dim VarPool As Double
        Dim VarSep As Double
        Dim SumN As Double
        Dim Term1 As Double
        Dim Term2 As Double

        ' For AltHypo ConstantHashValue(1), Alpha is divided by ConstantKeyValue(8) before the
        ' quantile is taken. Any AltHypo besides that and 0 leaves ZAlpha at zero.
        Select Case AltHypo
            Case 0
                ZAlpha = ApproximationMath.StandardNormalQuantile(Alpha)

            Case ConstantTable2.ConstantHashValue(1)
                ZAlpha = ApproximationMath.StandardNormalQuantile(Alpha / ConstantTable2.ConstantKeyValue(8))
        End Select

        ZBeta = ApproximationMath.StandardNormalQuantile(Beta)

        ' BestDiff starts at ConstantKeyValue(4) and changes only in the middle branch below. The
        ' loop's convergence test reads BestDiff, not Diff.
        BestDiff = ConstantTable2.ConstantKeyValue(4)
        Diff = BestDiff
        OddsRatio = ConstantTable2.ConstantKeyValue(0)
        StepSize = ConstantTable2.ConstantKeyValue(0)

        SumN = N1 + N2
        Do
            Iter = Iter + ConstantTable2.ConstantHashValue(1)
            ' P1 is built from P0 and the current OddsRatio by the same formula ComputeTadFactors
            ' uses to derive lam from SHRPE and alfa.
            P1 = OddsRatio * P0 / (ConstantTable2.ConstantKeyValue(0) - P0 + OddsRatio * P0)

            If StatType = 0 Then
                Effect = P1 - P0
            Else
                Effect = System.Math.Log(OddsRatio)
            End If

            SumN = N1 + N2
            ' VarPool and VarSep repeat the ComputeTadFactors formulas, with N1 and N2 as the
            ' weights and P1 and P0 in place of lam and alfa.
            VarPool = (N1 * P1 + N2 * P0) * (N1 * (ConstantTable2.ConstantKeyValue(0) - P1) + N2 * (ConstantTable2.ConstantKeyValue(0) - P0)) / SumN ^ ConstantTable2.ConstantKeyValue(8)

            If StatType = 0 Then
                SE0 = System.Math.Sqrt(VarPool)
            Else
                SE0 = ConstantTable2.ConstantKeyValue(0) / System.Math.Sqrt(VarPool)
            End If

            VarSep = (N1 * P1 * (ConstantTable2.ConstantKeyValue(0) - P1) + N2 * P0 * (ConstantTable2.ConstantKeyValue(0) - P0)) / SumN

            If StatType = 0 Then
                SE1 = System.Math.Sqrt(VarSep)
            Else
                SE1 = ConstantTable2.ConstantKeyValue(0) / System.Math.Sqrt(VarSep)
            End If

            ' Arguments map by position. TestType acts as AltHypo, SD0 and SD1 receive the scaled
            ' SE0 and SE1, N1 and N2 fill ParmL0Ch and RNd, and NRep serves as L0Ch.
            ComputeCriticalValue(TestType, SD0, SD1, SE0, SE1, N1, N2, NRep, Theta)
            ' A ConstantKeyValue(9) in either output is the stop signal. Diff then keeps its
            ' previous value, and setting Iter to MaxIter ends the loop once a later increment
            ' carries Iter past MaxIter.
            If SD0 <> ConstantTable2.ConstantKeyValue(9) And SD1 <> ConstantTable2.ConstantKeyValue(9) Then
                Term1 = (SD0 * ZAlpha / SD1 + ZBeta) ^ ConstantTable2.ConstantKeyValue(8)
                Term2 = (Effect / SD1) ^ ConstantTable2.ConstantKeyValue(8)
                Diff = Term1 - Term2
            Else
                Iter = CInt(MaxIter)
            End If

            Select Case Direction
                Case 0
                    ' Direction 0 walks OddsRatio upward. A negative Diff means the last step went
                    ' too far, so it is undone, StepSize is scaled by ConstantKeyValue(47), and
                    ' the rescaled step is retaken.
                    If Diff < ConstantTable2.ConstantKeyValue(5) Then
                        OddsRatio = OddsRatio - StepSize
                        StepSize *= ConstantTable2.ConstantKeyValue(47)
                        OddsRatio = OddsRatio + StepSize
                    ElseIf System.Math.Abs(Diff) < BestDiff Then
                        OddsRatio = OddsRatio + StepSize
                        BestDiff = System.Math.Abs(Diff)
                    ElseIf Diff > ConstantTable2.ConstantKeyValue(5) Then
                        OddsRatio = OddsRatio + StepSize
                    End If

                Case ConstantTable2.ConstantHashValue(1)
                    ' Direction ConstantHashValue(1) mirrors this, walking downward. Any other
                    ' Direction never moves OddsRatio or BestDiff, so the loop runs to the Iter
                    ' limit unless the starting BestDiff already passes the test.
                    If Diff < ConstantTable2.ConstantKeyValue(5) Then
                        OddsRatio = OddsRatio + StepSize
                        StepSize *= ConstantTable2.ConstantKeyValue(47)
                        OddsRatio = OddsRatio - StepSize
                    ElseIf System.Math.Abs(Diff) < BestDiff Then
                        OddsRatio = OddsRatio - StepSize
                        ' A step that would take OddsRatio to ConstantKeyValue(5) or below is
                        ' undone and retaken with StepSize scaled by ConstantKeyValue(47) before
                        ' BestDiff is recorded.
                        If OddsRatio <= ConstantTable2.ConstantKeyValue(5) Then
                            OddsRatio = OddsRatio + StepSize
                            StepSize *= ConstantTable2.ConstantKeyValue(47)
                            OddsRatio = OddsRatio - StepSize
                        End If
                        BestDiff = System.Math.Abs(Diff)
                    ElseIf Diff > ConstantTable2.ConstantKeyValue(5) Then
                        OddsRatio = OddsRatio - StepSize
                    End If
            End Select
        Loop Until System.Math.Abs(BestDiff) < ConstantTable2.ConstantKeyValue(103) Or Iter > MaxIter

        ' For StatType 0, Effect is the absolute difference from the last pass's P1, which was
        ' built from OddsRatio before that pass's final step.
        If StatType = 0 Then
            Effect = System.Math.Abs(P1 - P0)
            Exit Sub
        End If
        ' On convergence, Effect keeps the log computed inside the loop for the pre-step
        ' OddsRatio. Otherwise it is recomputed from the OddsRatio left after the last step, which
        ' can differ from the one P1 was built from.
        If System.Math.Abs(BestDiff) < ConstantTable2.ConstantKeyValue(103) Then
            Exit Sub
        End If
        Effect = System.Math.Log(OddsRatio)
    End Sub        ' IterateRootSearch
    '----------------------------------------------------------


End Module        ' PassTadSolver
