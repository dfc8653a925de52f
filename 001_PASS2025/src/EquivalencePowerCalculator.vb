' Computes group sizes, critical values and power for a two-group or one-sample comparison on the
' log scale, and writes each design's settings into column PASS.J of a shared DesignArray.
' ComputeEquivalencePower sets the two group sizes and then calls ComputeCriticalValue, which
' leaves Sigma, DF, SigmaXbar and Xa in PASS; ComputeTestPower reads those fields, so it must run
' after that call. PrepareLogStatistics and ComputePowerTrial form the same kind of pair for a
' single N. ParseInputRange turns typed text or a THRU range into a checked numeric array, and
' ComputeBlockResults runs a shrinking-step search over BoundCalculator results.
Imports System.Math

Module EquivalencePowerCalculator

    Public Sub ComputeEquivalencePower(ByRef PASS As AdjustmentModels.PASSEquivRType, _
        ByRef PASS2 As AdjustmentModels.PASSEquivRType, ByRef DesignArray As Double(,))

        Dim SampleSize As Double
        Dim NewSampleSize As Double
        Dim TotalSampleSize As Double

        ' Search state (Finish, iter, Old1, Old2) is reset here so that a later iteration starts
        ' fresh; Old1 and Old2 take the same ConstantKeyValue(9) value that CopyTrialResults uses.
        PASS.Finish = ConstantTable2.ConstantHashValue(0)
        PASS.iter = ConstantTable2.ConstantHashValue(0)
        PASS.Power = ConstantTable2.ConstantKeyValue(0) - PASS.Beta
        PASS.Old1 = ConstantTable2.ConstantKeyValue(9)
        PASS.Old2 = ConstantTable2.ConstantKeyValue(9)
        ' The raw N1 and N2 inputs are stored before SkipCode overwrites PASS.N1 and PASS.N2 with
        ' derived group sizes, so the table keeps what the user entered.
        DesignArray(ConstantTable2.ConstantHashValue(6), PASS.J) = PASS.N1
        DesignArray(ConstantTable2.ConstantHashValue(24), PASS.J) = PASS.N2
        ' UseR decides how N1 and N2 are read: 0 gives both group sizes directly, 1 treats N2 as a
        ' multiplier of group one, and 2 treats N1 as a total split by N2. Any other value goes
        ' straight to SkipCode with both locals at their default of zero.
        Select Case PASS.UseR
            Case 0 : GoTo OptionA
            Case 1 : GoTo OptionB
            Case 2 : GoTo OptionC
            Case Else : GoTo SkipCode
        End Select

OptionA:
        SampleSize = NumericHelpers.RoundHalfAway(PASS.N1)
        If SampleSize < ConstantTable2.ConstantKeyValue(0) Then SampleSize = ConstantTable2.ConstantKeyValue(0)
        NewSampleSize = NumericHelpers.RoundHalfAway(PASS.N2)
        GoTo SkipCode

OptionB:
        SampleSize = NumericHelpers.RoundHalfAway(PASS.N1)
        If SampleSize < ConstantTable2.ConstantKeyValue(0) Then SampleSize = ConstantTable2.ConstantKeyValue(0)
        ' Group two is the rounded group one scaled by N2 and made non-negative. For example,
        ' group one of 20 with N2 = 1.5 gives 30.
        TotalSampleSize = SampleSize * PASS.N2
        NewSampleSize = Abs(NumericHelpers.RoundHalfAway(TotalSampleSize))
        GoTo SkipCode

OptionC:
        ' Group one is the rounded total times N2, divided by ConstantKeyValue(10). Group two is
        ' whatever is left of the rounded total.
        TotalSampleSize = NumericHelpers.RoundHalfAway(PASS.N1) * PASS.N2 / ConstantTable2.ConstantKeyValue(10)
        SampleSize = Abs(NumericHelpers.RoundHalfAway(TotalSampleSize))
        If SampleSize < ConstantTable2.ConstantKeyValue(0) Then SampleSize = ConstantTable2.ConstantKeyValue(0)
        ' Abs keeps group two non-negative even when the lower clamp on group one raises it above
        ' the rounded total.
        NewSampleSize = Abs(NumericHelpers.RoundHalfAway(PASS.N1) - SampleSize)
        GoTo SkipCode

SkipCode:
        PASS.N1 = SampleSize
        PASS.N2 = NewSampleSize
        ' N2 gets the same lower clamp that each branch applies to group one, because the next
        ' line divides by both sizes.
        If PASS.N2 < ConstantTable2.ConstantKeyValue(0) Then PASS.N2 = ConstantTable2.ConstantKeyValue(0)
        ' SigmaXbar uses the Sigma already in PASS. ComputeCriticalValue then recomputes Sigma
        ' from COV, and in its large-sample branch it also replaces SigmaXbar.
        PASS.SigmaXbar = PASS.Sigma * Sqrt(ConstantTable2.ConstantKeyValue(0) / PASS.N1 + ConstantTable2.ConstantKeyValue(0) / PASS.N2)

        ComputeCriticalValue(PASS)
        ' PASS2 is assigned only after the critical value is set, so it carries the new Xa, DF and
        ' group sizes.
        PASS2 = PASS
        ' COV is written to two rows, CHV(12) and CHV(7). CopyTrialResults uses row CHV(7) for
        ' Alpha instead, so the two routines lay out the column differently.
        DesignArray(ConstantTable2.ConstantHashValue(1), PASS2.J) = PASS2.EVal
        DesignArray(ConstantTable2.ConstantHashValue(2), PASS2.J) = PASS2.RVal
        DesignArray(ConstantTable2.ConstantHashValue(12), PASS2.J) = PASS2.COV
        DesignArray(ConstantTable2.ConstantHashValue(7), PASS2.J) = PASS2.COV
        DesignArray(ConstantTable2.ConstantHashValue(15), PASS2.J) = PASS2.Alpha
        DesignArray(ConstantTable2.ConstantHashValue(8), PASS2.J) = PASS2.Beta
        DesignArray(ConstantTable2.ConstantHashValue(25), PASS2.J) = PASS2.HoldInputPower
    End Sub

    ''' <summary>
    ''' Sets PASS.Xa as a Student t quantile of M times a scale. With small groups (either size not
    ''' above ConstantKeyValue(5), or the total not above ConstantKeyValue(8)) it uses the fixed DF
    ''' ConstantKeyValue(154) and scales by Sigma alone, leaving PASS.DF and PASS.SigmaXbar as they
    ''' were. Otherwise it recomputes both and scales by SigmaXbar.
    ''' </summary>
    Public Sub ComputeCriticalValue(ByRef PASS As AdjustmentModels.PASSEquivRType)

        Dim M As Double
        ' AltHypo equal to ConstantHashValue(1) takes the upper-tail probability
        ' ConstantKeyValue(0) minus Alpha; every other code uses Alpha itself.
        Select Case PASS.AltHypo
            Case ConstantTable2.ConstantHashValue(1) : GoTo OptionA
            Case Else : GoTo OptionB
        End Select
OptionA:
        M = ConstantTable2.ConstantKeyValue(0) - PASS.Alpha
        GoTo SkipCode
OptionB:
        M = PASS.Alpha
        GoTo SkipCode
SkipCode:

        ' Sigma is derived from the coefficient of variation by a log transform, so
        ' ComputeTestPower and PrepareLogStatistics work on log-scale values.
        PASS.Sigma = Sqrt(Log(PASS.COV * PASS.COV + ConstantTable2.ConstantKeyValue(0)))

        If PASS.N1 > ConstantTable2.ConstantKeyValue(5) And PASS.N2 > ConstantTable2.ConstantKeyValue(5) And PASS.N1 + PASS.N2 > ConstantTable2.ConstantKeyValue(8) Then GoTo Skip1

        PASS.Xa = ApproximationMath.StudentTQuantile(M, ConstantTable2.ConstantKeyValue(154)) * PASS.Sigma
        GoTo SkipCode1

Skip1:
        PASS.SigmaXbar = PASS.Sigma * Sqrt(ConstantTable2.ConstantKeyValue(0) / PASS.N1 + ConstantTable2.ConstantKeyValue(0) / PASS.N2)
        PASS.DF = PASS.N1 + PASS.N2 - ConstantTable2.ConstantKeyValue(8)
        PASS.Xa = ApproximationMath.StudentTQuantile(M, PASS.DF) * PASS.SigmaXbar
SkipCode1:

    End Sub

    ''' <summary>
    ''' Derives the null ratio R0Val from the margin EVal, then evaluates a noncentral t CDF at a
    ''' shifted critical value. Xa and SigmaXbar are not computed here and must already hold
    ''' ComputeCriticalValue's results.
    ''' </summary>
    Public Sub ComputeTestPower(ByRef PASS As AdjustmentModels.PASSEquivRType)

        Dim D As Double

        PASS.Sigma = Sqrt(Log(PASS.COV * PASS.COV + ConstantTable2.ConstantKeyValue(0)))

        PASS.DF = PASS.N1 + PASS.N2 - ConstantTable2.ConstantKeyValue(8)
        ' R0Val is ConstantKeyValue(0) minus |EVal| when TestType is 0 with HighMeans 0, or
        ' TestType nonzero with HighMeans nonzero. The other two combinations add |EVal|.
        Select Case PASS.TestType
            Case 0 : GoTo OptionA
            Case Else : GoTo OptionD
        End Select

OptionA:
        Select Case PASS.HighMeans
            Case 0 : GoTo OptionB
            Case Else : GoTo OptionC
        End Select

OptionB:
        PASS.R0Val = ConstantTable2.ConstantKeyValue(0) - Abs(PASS.EVal)
        GoTo SkipCode

OptionC:
        PASS.R0Val = ConstantTable2.ConstantKeyValue(0) + Abs(PASS.EVal)
        GoTo SkipCode
OptionD:
        Select Case PASS.HighMeans
            Case 0 : GoTo OptionE
            Case Else : GoTo OptionB
        End Select
OptionE:
        PASS.R0Val = ConstantTable2.ConstantKeyValue(0) + Abs(PASS.EVal)
        GoTo SkipCode
SkipCode:
        Dim ZR0 As Double
        Dim ZR As Double
        ' A log is taken only for values above ConstantKeyValue(5); anything else is replaced by
        ' the fixed ConstantKeyValue(90). The same rule applies to RVal below.
        If PASS.R0Val > ConstantTable2.ConstantKeyValue(5) Then
            ZR0 = Log(PASS.R0Val)
        Else
            ZR0 = ConstantTable2.ConstantKeyValue(90)
        End If

        If PASS.RVal > ConstantTable2.ConstantKeyValue(5) Then
            ZR = Log(PASS.RVal)
        Else
            ZR = ConstantTable2.ConstantKeyValue(90)
        End If

        ' When both logs are equal the effect would be exactly ConstantKeyValue(5), so ZR is
        ' shifted by ConstantKeyValue(15) times twice Sigma to give a nonzero effect.
        If ZR0 - ZR = ConstantTable2.ConstantKeyValue(5) Then ZR = ZR0 + ConstantTable2.ConstantKeyValue(15) * (PASS.Sigma + PASS.Sigma)

        ' D is the noncentrality: the log difference divided by Sigma times the same group-size
        ' factor used for SigmaXbar.
        D = (ZR0 - ZR) / (PASS.Sigma * Sqrt(ConstantTable2.ConstantKeyValue(0) / PASS.N1 + ConstantTable2.ConstantKeyValue(0) / PASS.N2))

        Dim B As Double
        ' B moves the critical value Xa by the log difference, standardizes it by SigmaXbar, and
        ' recentres it by adding D.
        B = (PASS.Xa - (ZR0 - ZR)) / PASS.SigmaXbar + D

        ' For AltHypo ConstantHashValue(1) the CDF is the miss probability and power is its
        ' complement. Other codes take the CDF as the power itself.
        Select Case PASS.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                PASS.BetaTrial = ApproximationMath.NoncentralTCdf(B, PASS.DF, D)
                PASS.PowerTrial = ConstantTable2.ConstantKeyValue(0) - PASS.BetaTrial
            Case Else
                PASS.PowerTrial = ApproximationMath.NoncentralTCdf(B, PASS.DF, D)
                PASS.BetaTrial = ConstantTable2.ConstantKeyValue(0) - PASS.PowerTrial
        End Select

    End Sub

    ''' <summary>
    ''' Error1 changes meaning as the routine runs. It starts as the status from ParseRanges, then
    ''' holds the element count used to size and check ArrayOut. Failures are reported by setting
    ''' [Error] and exiting early.
    ''' </summary>
    Public Sub ParseInputRange(ByRef StringS As String, ByRef Name As String, ByRef V1 As Double, ByRef V2 As Double, ByRef ArrayOut() As Double, ByRef Error1 As Integer, ByRef [Error] As String, ByVal F As PASS_2025.SpreadsheetFrm)

        Dim StringA As String
        Dim V() As Integer
        Dim STRING0() As String
        Dim VariableValue As SpreadsheetFormats.ValueType
        Dim V3 As Integer
        Dim I As Integer
        Error1 = ConstantTable2.ConstantHashValue(0)
        Dim STSTRING As String = Trim(UCase(StringS))
        If Len(STSTRING) = 0 Then
            [Error] = Name & " 2030-Array Not Defined"
            Exit Sub
        End If
        ' The THRU form names spreadsheet variables. The keyword is removed, ParseRanges fills V,
        ' and only a status that is nonzero and below ConstantHashValue(2) is allowed through.
        If InStr(STSTRING, " THRU ") > ConstantTable2.ConstantHashValue(0) Then
            StringA = " THRU "
            TextFormatter.RemoveAll(STSTRING, StringA)
            If Len(STSTRING) < ConstantTable2.ConstantHashValue(1) Then
                [Error] = Name & " 2037-Array Not Defined"
                Exit Sub
            End If
            Dim W As Double
            Dim NOT2 As Integer
            NOT2 = ConstantTable2.ConstantHashValue(0)
            PageRangeParser.ParseRanges(NOT2, STSTRING, Error1, V, F)
            If Error1 = 0 Then
                [Error] = Name & " 2134-Array Not Defined"
                Exit Sub
            End If
            If Error1 >= ConstantTable2.ConstantHashValue(2) Then
                [Error] = Name & " 2341-Array Not Defined"
                Exit Sub
            End If
            ' The count is taken from the spreadsheet variable V(ConstantHashValue(1)). ArrayOut
            ' is sized so that index Error1 + ConstantHashValue(1) - 1 is its last slot.
            Error1 = SpreadsheetNative.NumberOfElements(F, V(ConstantTable2.ConstantHashValue(1)))

            ReDim ArrayOut(Error1 + ConstantTable2.ConstantHashValue(1) - 1)
            VariableValue.InternalType = ConstantTable2.ConstantHashValue(0)
            VariableValue.VarNo = V(ConstantTable2.ConstantHashValue(1))
            Dim NOT33 As Integer
            NOT33 = Error1

            For I = ConstantTable2.ConstantHashValue(1) To NOT33

                VariableValue.Row = I
                ' Each row is read through VariableValue3 with InternalType ConstantHashValue(0)
                ' and converted with CDbl. A value equal to ConstantKeyValue(9) is stored as
                ' ConstantKeyValue(5).
                W = CDbl(SpreadsheetNative.VariableValue3(VariableValue, F))
                If W = ConstantTable2.ConstantKeyValue(9) Then W = ConstantTable2.ConstantKeyValue(5)
                ArrayOut(I) = W
            Next
        Else
            ' Otherwise the text is split into STRING0 as a delimited list, and its token count
            ' sizes ArrayOut the same way as the THRU branch.
            Error1 = DelimitedTextParser.NumberOfParameters(STSTRING, STRING0)
            ReDim ArrayOut(Error1 + ConstantTable2.ConstantHashValue(1) - 1)
            Dim NOT50 As Integer
            NOT50 = Error1
            For I = ConstantTable2.ConstantHashValue(1) To NOT50
                NumericHelpers.GetNumberOrDefault(STRING0(I), ArrayOut(I), V3)
                ' GetNumberOrDefault sets V3 to ConstantHashValue(1) for a token that is not
                ' numeric. Only the first such token is reported, and ArrayOut keeps the values
                ' parsed before it.
                If V3 = ConstantTable2.ConstantHashValue(1) Then
                    [Error] = Name & " Not Number " & STRING0(I)
                    Exit Sub
                End If
            Next I
        End If

        Dim J As Integer
        ' Bounds are inclusive, V1 <= value <= V2. The first value outside them stops the check,
        ' and later entries are not examined.
        For J = ConstantTable2.ConstantHashValue(1) To Error1
            If ArrayOut(J) < V1 Then
                [Error] = Name & " " & CStr(ArrayOut(J)) & " <Lower Limit"
                Exit Sub
            End If
            If ArrayOut(J) > V2 Then
                [Error] = Name & " " & CStr(ArrayOut(J)) & " >Upper Limit"
                Exit Sub
            End If
        Next

    End Sub

    ''' <summary>
    ''' One-sample counterpart of the two-group setup. It fills LnR0Val, LnRVal, Sm, SigmaXbar, DF
    ''' and the critical bound(s) that ComputePowerTrial reads, so it must be called first.
    ''' </summary>
    Public Sub PrepareLogStatistics(ByRef PASS As AdjustmentModels.PASSEquivRType)
        Dim D As Double

        If PASS.R0Val > ConstantTable2.ConstantKeyValue(5) Then
            PASS.LnR0Val = Log(Abs(PASS.R0Val))
        Else
            PASS.LnR0Val = ConstantTable2.ConstantKeyValue(90)
        End If

        If PASS.RVal > ConstantTable2.ConstantKeyValue(5) Then
            PASS.LnRVal = Log(Abs(PASS.RVal))
        Else
            PASS.LnRVal = ConstantTable2.ConstantKeyValue(90)
        End If

        ' Sm is the log-scale Sigma scaled by the shared GlobalState.SmScale, so changing that
        ' global changes every later power result.
        PASS.Sm = Sqrt(Log(PASS.COV * PASS.COV + ConstantTable2.ConstantKeyValue(0))) * GlobalState.SmScale
        PASS.SigmaXbar = PASS.Sm * Sqrt(ConstantTable2.ConstantKeyValue(0) / PASS.N)

        PASS.DF = PASS.N - ConstantTable2.ConstantKeyValue(8)
        ' AltHypo ConstantHashValue(1) uses Alpha and ConstantHashValue(2) uses its complement.
        ' Any other code divides Alpha by ConstantKeyValue(8) to spread it over two tails.
        Select Case PASS.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                D = PASS.Alpha
            Case ConstantTable2.ConstantHashValue(2)
                D = ConstantTable2.ConstantKeyValue(0) - PASS.Alpha
            Case Else
                D = PASS.Alpha / ConstantTable2.ConstantKeyValue(8)
        End Select
        D = ApproximationMath.StudentTQuantile(D, PASS.DF)

        Select Case PASS.AltHypo
            ' Codes from ConstantHashValue(1) through twice that value get a single bound Xa.
            ' Others get a pair at minus and plus D times SigmaXbar, ordered by the swap. For
            ' example, D = -2 and SigmaXbar = 0.5 give Xa2 = -1 and Xa1 = 1, which are swapped to
            ' Xa1 = -1 and Xa2 = 1.
            Case ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(1) + ConstantTable2.ConstantHashValue(1)
                PASS.Xa = D * PASS.SigmaXbar
            Case Else
                PASS.Xa2 = D * PASS.SigmaXbar
                PASS.Xa1 = -D * PASS.SigmaXbar
                If PASS.Xa1 > PASS.Xa2 Then NumericHelpers.SwapDoubleRefs(PASS.Xa1, PASS.Xa2)
        End Select
    End Sub

    ''' <summary>
    ''' Evaluates power for the one-sample setup, using only fields set by PrepareLogStatistics.
    ''' </summary>
    Public Sub ComputePowerTrial(ByRef PASS As AdjustmentModels.PASSEquivRType)
        Dim P As Double
        Dim Z As Double
        Dim m0 As Double = PASS.LnR0Val

        P = PASS.LnRVal
        ' Equal logs would give a zero effect, so P is moved by ConstantKeyValue(29) times Sm.
        If m0 - P = ConstantTable2.ConstantKeyValue(5) Then P = m0 + ConstantTable2.ConstantKeyValue(29) * PASS.Sm

        ' When Sm is not above ConstantKeyValue(5), the effect is multiplied by
        ' ConstantKeyValue(10) instead of being divided by a scale built on Sm.
        If PASS.Sm > ConstantTable2.ConstantKeyValue(5) Then
            Z = (m0 - P) / (PASS.Sm * Sqrt(ConstantTable2.ConstantKeyValue(0) / PASS.N))
        Else
            Z = (m0 - P) / Sqrt(PASS.N) * ConstantTable2.ConstantKeyValue(10)
        End If

        Dim B As Double
        ' The one-sided codes return early. For ConstantHashValue(1) the CDF is taken as power,
        ' and for ConstantHashValue(2) as beta. This is the reverse of ComputeTestPower's
        ' convention for ConstantHashValue(1).
        Select Case PASS.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                If PASS.SigmaXbar > ConstantTable2.ConstantKeyValue(5) Then
                    B = (PASS.Xa - (m0 - P)) / PASS.SigmaXbar + Z
                Else
                    ' When SigmaXbar is not above ConstantKeyValue(5), the code multiplies by
                    ' ConstantKeyValue(19) instead of dividing by SigmaXbar. The same fallback
                    ' appears in the other branches.
                    B = (PASS.Xa - (m0 - P)) * ConstantTable2.ConstantKeyValue(19) + Z
                End If
                PASS.PowerTrial = ApproximationMath.NoncentralTCdf(B, PASS.DF, Z)
                PASS.BetaTrial = ConstantTable2.ConstantKeyValue(0) - PASS.PowerTrial
                Exit Sub
            Case ConstantTable2.ConstantHashValue(2)
                If PASS.SigmaXbar > ConstantTable2.ConstantKeyValue(5) Then
                    B = (PASS.Xa - (m0 - P)) / PASS.SigmaXbar + Z
                Else
                    B = (PASS.Xa - (m0 - P)) * ConstantTable2.ConstantKeyValue(19) + Z
                End If
                PASS.BetaTrial = ApproximationMath.NoncentralTCdf(B, PASS.DF, Z)
                PASS.PowerTrial = ConstantTable2.ConstantKeyValue(0) - PASS.BetaTrial
                Exit Sub
        End Select

        ' Two-sided case: beta is the noncentral t mass between the two standardized bounds. The
        ' swap puts B1 below B2, so Q minus P is the mass inside the interval.
        Dim B2 As Double
        Dim B1 As Double
        If PASS.SigmaXbar > ConstantTable2.ConstantKeyValue(5) Then
            B2 = (PASS.Xa2 - (m0 - P)) / PASS.SigmaXbar + Z
            B1 = (PASS.Xa1 - (m0 - P)) / PASS.SigmaXbar + Z
        Else
            B2 = (PASS.Xa2 - (m0 - P)) * ConstantTable2.ConstantKeyValue(19) + Z
            B1 = (PASS.Xa1 - (m0 - P)) * ConstantTable2.ConstantKeyValue(19) + Z
        End If
        If B2 < B1 Then NumericHelpers.SwapDoubleRefs(B2, B1)

        ' P is reused here to hold the CDF at B1; its earlier role as the log ratio is no longer
        ' needed.
        P = ApproximationMath.NoncentralTCdf(B1, PASS.DF, Z)
        Dim Q As Double = ApproximationMath.NoncentralTCdf(B2, PASS.DF, Z)

        PASS.BetaTrial = Q - P
        PASS.PowerTrial = ConstantTable2.ConstantKeyValue(0) - PASS.BetaTrial

    End Sub

    ''' <summary>
    ''' Prepares a fresh trial from a total N. It resets the search state, supplies the default
    ''' Alpha ConstantKeyValue(55) when Alpha is not above ConstantKeyValue(5), and seeds BetaTrial
    ''' with Beta. SplitHalf divides N into N1 and N2 before PASS is copied to PASS2 with RMean set
    ''' to ConstantKeyValue(5).
    ''' </summary>
    Public Sub CopyTrialResults(ByRef PASS As AdjustmentModels.PASSEquivRType, ByRef PASS2 As AdjustmentModels.PASSEquivRType, ByRef DesignArray As Double(,))

        PASS.Finish = ConstantTable2.ConstantHashValue(0)
        PASS.iter = ConstantTable2.ConstantHashValue(0)
        PASS.Old1 = ConstantTable2.ConstantKeyValue(9)
        PASS.Old2 = ConstantTable2.ConstantKeyValue(9)
        If PASS.Alpha <= ConstantTable2.ConstantKeyValue(5) Then
            PASS.Alpha = ConstantTable2.ConstantKeyValue(55)
        End If

        PASS.BetaTrial = PASS.Beta
        PASS.Power = ConstantTable2.ConstantKeyValue(0) - PASS.Beta
        NumericHelpers.SplitHalf(PASS.N, PASS.N1, PASS.N2)
        PASS2 = PASS
        PASS2.RMean = ConstantTable2.ConstantKeyValue(5)

        DesignArray(ConstantTable2.ConstantHashValue(1), PASS.J) = PASS2.R0Val 'R0
        DesignArray(ConstantTable2.ConstantHashValue(2), PASS.J) = PASS2.RVal 'R
        DesignArray(ConstantTable2.ConstantHashValue(12), PASS.J) = PASS2.COV
        DesignArray(ConstantTable2.ConstantHashValue(7), PASS.J) = PASS2.Alpha
        DesignArray(ConstantTable2.ConstantHashValue(15), PASS.J) = PASS2.Beta
        DesignArray(ConstantTable2.ConstantHashValue(8), PASS.J) = PASS2.N

    End Sub

    ''' <summary>
    ''' Searches for a value NewNCheck that matches the TrialBeta returned by BoundCalculator. Each
    ''' pass tries the centre, centre plus step and centre minus step, writing each candidate into
    ''' the Beta cell (row ConstantHashValue(15)) before rerunning FillTableValues and
    ''' ComputeLowerBound. The step starts at ConstantKeyValue(11) and is divided by
    ''' ConstantKeyValue(8) at every pass, including the first.
    ''' </summary>
    Public Sub ComputeBlockResults(ByRef We As Integer, ByRef F As Double, ByRef DesignArray As Double(,), ByRef CurrentRow As Integer, ByRef Design As Double, ByRef TotalPower As Double, ByRef PASS1 As PowerTypes.PassMATtest2Type, ByRef MoveFrm2 As PASS_2025.PanelFrm)

        Dim Z As Double
        Dim Zz As Double
        Dim EVal As Double
        Dim EVal1 As Double
        Dim Alpha0 As Double
        Dim DeltaAlpha1 As Double
        Dim Alpha1 As Double
        Dim N1 As Double
        Dim Var1 As Double
        Dim Alpha1Grp As Double
        Dim Scale As Double
        Dim GroupVariance As Double
        Dim VP As Double
        Dim VH As Double
        Dim HalfUp As Double
        Dim PowerTolerance As Double
        Dim Power As Double
        Dim TrialPower As Double
        Dim ConvergeTol As Double
        Dim OldNCheck As Double
        Dim SmallLoop As Double
        Dim Grp As Integer
        Dim GroupVariances As Integer
        Dim TrialBeta As Double
        Dim DiffLow As Double
        Dim DiffMid As Double
        Dim DiffHigh As Double
        Dim NewNLow As Double
        Dim NewNHigh As Double
        Dim NewN As Double
        Dim NewNCheck As Double

        ' The original Beta is read once, before the loop, so every candidate's cell value is
        ' derived from that value and not from earlier trials.
        Dim Beta As Double = DesignArray(ConstantTable2.ConstantHashValue(15), CurrentRow)

        NewNCheck = ConstantTable2.ConstantKeyValue(11)
        NewN = ConstantTable2.ConstantKeyValue(11)
5:      NewN /= ConstantTable2.ConstantKeyValue(8)

        ' The bounds are recomputed after label 5, around the centre chosen on the previous pass
        ' and with the smaller step.
        NewNHigh = NewNCheck + NewN
        NewNLow = NewNCheck - NewN

        ' The candidate is mapped into the Beta cell using the original Beta, F and the row
        ' ConstantHashValue(25) value. After the search ends, the cell keeps the value from the
        ' last low trial.
        DesignArray(ConstantTable2.ConstantHashValue(15), CurrentRow) = (ConstantTable2.ConstantKeyValue(0) - NewNCheck) * DesignArray(ConstantTable2.ConstantHashValue(25), CurrentRow) * Beta / ((F - DesignArray(ConstantTable2.ConstantHashValue(25), CurrentRow)) * (ConstantTable2.ConstantKeyValue(0) - Beta))
        BoundCalculator.FillTableValues(GroupVariances, Grp, CurrentRow, Z, Zz, EVal, EVal1, Alpha0, DeltaAlpha1, Alpha1, N1, Var1, Alpha1Grp, DesignArray, Design, Scale, GroupVariance, VP, VH, HalfUp, PowerTolerance, PASS1)
        BoundCalculator.ComputeLowerBound(We, EVal, EVal1, VP, Var1, Alpha1Grp, Power, Alpha0, DeltaAlpha1, TrialPower, VH, HalfUp, PowerTolerance, Scale, TrialBeta, ConvergeTol, OldNCheck, SmallLoop, PASS1)
        DiffMid = TrialBeta - NewNCheck

        DesignArray(ConstantTable2.ConstantHashValue(15), CurrentRow) = (ConstantTable2.ConstantKeyValue(0) - NewNHigh) * DesignArray(ConstantTable2.ConstantHashValue(25), CurrentRow) * Beta / ((F - DesignArray(ConstantTable2.ConstantHashValue(25), CurrentRow)) * (ConstantTable2.ConstantKeyValue(0) - Beta))
        BoundCalculator.FillTableValues(GroupVariances, Grp, CurrentRow, Z, Zz, EVal, EVal1, Alpha0, DeltaAlpha1, Alpha1, N1, Var1, Alpha1Grp, DesignArray, Design, Scale, GroupVariance, VP, VH, HalfUp, PowerTolerance, PASS1)
        BoundCalculator.ComputeLowerBound(We, EVal, EVal1, VP, Var1, Alpha1Grp, Power, Alpha0, DeltaAlpha1, TrialPower, VH, HalfUp, PowerTolerance, Scale, TrialBeta, ConvergeTol, OldNCheck, SmallLoop, PASS1)
        DiffHigh = TrialBeta - NewNHigh

        DesignArray(ConstantTable2.ConstantHashValue(15), CurrentRow) = (ConstantTable2.ConstantKeyValue(0) - NewNLow) * DesignArray(ConstantTable2.ConstantHashValue(25), CurrentRow) * Beta / ((F - DesignArray(ConstantTable2.ConstantHashValue(25), CurrentRow)) * (ConstantTable2.ConstantKeyValue(0) - Beta))
        BoundCalculator.FillTableValues(GroupVariances, Grp, CurrentRow, Z, Zz, EVal, EVal1, Alpha0, DeltaAlpha1, Alpha1, N1, Var1, Alpha1Grp, DesignArray, Design, Scale, GroupVariance, VP, VH, HalfUp, PowerTolerance, PASS1)
        BoundCalculator.ComputeLowerBound(We, EVal, EVal1, VP, Var1, Alpha1Grp, Power, Alpha0, DeltaAlpha1, TrialPower, VH, HalfUp, PowerTolerance, Scale, TrialBeta, ConvergeTol, OldNCheck, SmallLoop, PASS1)
        DiffLow = TrialBeta - NewNLow

        ' The centre moves to the high side only if it matches better than the centre. The low
        ' side is considered only when the high side does not win.
        If Abs(DiffHigh) < Abs(DiffMid) Then
            NewNCheck = NewNHigh
        ElseIf Abs(DiffLow) < Abs(DiffMid) Then
            NewNCheck = NewNLow
        End If

        ' The Power note is written on every pass, so the notes box collects one line per
        ' iteration.
        RichTextFormatter.InsertTaggedText(MoveFrm2.RichTextBox_Notes, "Power=" & CStr(ConstantTable2.ConstantKeyValue(0) - TrialBeta))

        ' Only the high candidate is tested against PowConverge, and that value is what is
        ' returned in TotalPower.
        If Abs(DiffHigh) < PASS1.PowConverge Then
            TotalPower = NewNHigh
            Exit Sub
        End If
        GoTo 5

    End Sub

    ''' <summary>
    ''' Returns a piecewise value of X and P2. The tests are checked in order, so an earlier match
    ''' hides later ones: X at or above ConstantKeyValue(0), X at or below ConstantKeyValue(5), and
    ''' X up to ConstantKeyValue(41) each return fixed values. A large P2 uses the normal quantile.
    ''' </summary>
    Public Function ComputeProbabilityQuantile(ByRef X As Double, ByRef P2 As Double) As Double
        Dim Y As Double
        Dim IITRIAL As Integer
        Dim YTRIAL As Double
        If X >= ConstantTable2.ConstantKeyValue(0) Then
            Y = ConstantTable2.ConstantKeyValue(1179)
        ElseIf X <= ConstantTable2.ConstantKeyValue(5) Then
            Y = ConstantTable2.ConstantKeyValue(5)
        ElseIf X <= ConstantTable2.ConstantKeyValue(41) Then
            Y = ConstantTable2.ConstantKeyValue(724)
        ElseIf P2 > ConstantTable2.ConstantKeyValue(1236) Then
            Y = ApproximationMath.StandardNormalQuantile(X)
        ElseIf P2 < ConstantTable2.ConstantKeyValue(5) Then
            Y = ConstantTable2.ConstantKeyValue(5)
        Else
            Dim A As Double = ConstantTable2.ConstantKeyValue(11)
            Dim n As Double
            Dim Q As Double = P2 / ConstantTable2.ConstantKeyValue(8)
            ' X at or above ConstantKeyValue(11) is handled directly. Smaller X is mirrored
            ' through ConstantKeyValue(0) minus X, and IITRIAL records that so the result is
            ' negated at the end.
            If X >= ConstantTable2.ConstantKeyValue(11) Then
                n = ConstantTable2.ConstantKeyValue(8) * X - ConstantTable2.ConstantKeyValue(0)
                IITRIAL = ConstantTable2.ConstantHashValue(0)
            Else
                IITRIAL = -1
                n = ConstantTable2.ConstantKeyValue(8) * (ConstantTable2.ConstantKeyValue(0) - X) - ConstantTable2.ConstantKeyValue(0)
            End If
            YTRIAL = ApproximationMath.InverseIncompleteBetaRatio(n, A, Q)

            ' The inverse incomplete beta result y is mapped to the square root of P2 times y
            ' divided by ConstantKeyValue(0) minus y.
            Y = P2 * YTRIAL / (ConstantTable2.ConstantKeyValue(0) - YTRIAL)
            Y = Sqrt(Y)

            If IITRIAL <> ConstantTable2.ConstantHashValue(0) Then Y = -Y
        End If

        ComputeProbabilityQuantile = Y
    End Function

    ''' <summary>
    ''' Writes the result into X. P is the difference D minus A; when it is not larger than
    ''' GlobalState.MinDifference, the division is skipped and X is set to
    ''' GlobalState.DefaultStatistic.
    ''' </summary>
    Public Sub ComputeStandardizedStatistic(ByRef X As Double, ByRef A As Double, ByRef D As Double, ByRef P2 As Double, ByRef B As Double, ByRef IIBB As Integer, ByRef N As Double)

        Dim P1 As Double
        Dim YY As Double
        Dim ScaledP2 As Double

        Dim P As Double = D - A

        If Abs(P) > GlobalState.MinDifference Then
            ' IIBB equal to ConstantHashValue(2) divides P2 by ConstantKeyValue(8) before taking
            ' the quantile, which splits it over two tails.
            If IIBB = ConstantTable2.ConstantHashValue(2) Then
                ScaledP2 = P2 / ConstantTable2.ConstantKeyValue(8)
                P1 = Abs(ApproximationMath.StandardNormalQuantile(ScaledP2))
            Else
                P1 = Abs(ApproximationMath.StandardNormalQuantile(P2))
            End If
            YY = Abs(ApproximationMath.StandardNormalQuantile(B))

            ' The two quantiles are weighted by the spread terms at A and at D, summed, divided by
            ' the difference and then squared.
            X = (P1 * Sqrt(A * (ConstantTable2.ConstantKeyValue(0) - A)) + YY * Sqrt(D * (ConstantTable2.ConstantKeyValue(0) - D))) / P
            X = X * X
            ' A positive N shrinks X to X times N over X plus N. For example, X = 100 and N = 50
            ' give 5000 / 150, about 33.3.
            If N > ConstantTable2.ConstantKeyValue(5) Then
                X = X * N / (X + N)
            End If
        Else
            X = GlobalState.DefaultStatistic
        End If

    End Sub

    ''' <summary>
    ''' ReDim without Preserve discards any earlier contents. Five arrays get upper bound
    ''' ConstantHashValue(24) - 1, and MeansIn and Term get ConstantHashValue(15) - 1.
    ''' </summary>
    Public Function CreateRandomBlocks(ByRef PASS As PowerTypes.PassRndBlkType) As Object
        ReDim PASS.Alpha(ConstantTable2.ConstantHashValue(24) - 1)
        ReDim PASS.Beta(ConstantTable2.ConstantHashValue(24) - 1)
        ReDim PASS.Levels(ConstantTable2.ConstantHashValue(24) - 1)
        ReDim PASS.Model(ConstantTable2.ConstantHashValue(24) - 1)
        ReDim PASS.SigmaM(ConstantTable2.ConstantHashValue(24) - 1)
        ReDim PASS.MeansIn(ConstantTable2.ConstantHashValue(15) - 1)
        ReDim PASS.Term(ConstantTable2.ConstantHashValue(15) - 1)
    End Function

End Module
