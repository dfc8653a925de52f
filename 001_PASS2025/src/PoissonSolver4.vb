' Finds the sample size needed to reach a target power when comparing two Poisson rates, using a
' normal-approximation power formula on the log scale. SolveN1 and SolveN2 read the target from
' the Power field of the passed structure and work on a deep copy. Each first grows an upper bound
' on the size until the power reaches the target, then narrows the range between the last size
' that fell short and the bound. ComputePower is the only place power is evaluated, and it writes
' back only Power. On success the rounded-up size and its achieved power overwrite the caller's
' structure; on failure the size, Alpha and Power get a table sentinel. FillStructure loads one
' test's inputs from a column of a two-dimensional table.
Imports PASS_2025.Enums

Module PoissonSolver4
    Private Enum StructureField
        Disp = 0
        Power = 1
        L1 = 2
        L2a = 3
        T1 = 4
        RR0 = 5
        RRa = 6
        L2EntryType = 7
        TestType = 8
        Alpha = 9
        N = 10
        N1 = 11
        RatioRR0 = 12
        R = 13
        Tolerance = 14
        Count = 15
        [Step] = 16
    End Enum

    '-----------------------------------------------------------------------------------------------------------------------------
    Public Sub SolveN1(ByVal InAlpha As Double, ByRef InOutStruc As PassStructures.Poisson2Structure)
        ' PowerMax and PowerMin hold the powers at the two ends of the range during refinement,
        ' and their gap is the stopping test.
        Dim PowerMax, PowerMin As Double
        ' N1Min ends up as the last size that fell short of the target, and N1Max as the first
        ' size that reached it.
        Dim N1Min As Double = ConstantTable2.ConstantKeyValue(26)
        Dim N1Max As Double = ConstantTable2.ConstantKeyValue(19)
        '------------------------------------------------------------
        Dim StucCopy As PassStructures.Poisson2Structure
        Dim i, j As Integer
        Dim BlockFlag As Boolean = False
        '-----------------------------------------------------------------------------------------------------------------------------
        StucCopy = CType(WindowHelpers.DeepCopy(InOutStruc), PassStructures.Poisson2Structure)
        '-----------------------------------------------------------
        j = ConstantTable2.ConstantHashValue(0)
        For i = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
            StucCopy.N1 = N1Max

            ' N2 follows the trial N1 according to UseR: InAlpha is taken as N2 itself, as a ratio
            ' (N1=40, InAlpha=1.5 gives N2=60), or through the percentage formula.
            Select Case StucCopy.UseR
                Case _UseRType.N2
                    StucCopy.N2 = InAlpha
                Case _UseRType.R
                    StucCopy.N2 = StucCopy.N1 * InAlpha
                Case _UseRType.PercN1
                    StucCopy.N2 = StucCopy.N1 * (ConstantTable2.ConstantKeyValue(10) - InAlpha) / InAlpha
            End Select

            ComputePower(StucCopy)
            ' InOutStruc.Power is still the caller's target here; it is only replaced by
            ' ComputePower at the very end.
            If StucCopy.Power >= InOutStruc.Power Then
                N1Max = StucCopy.N1
                j = ConstantTable2.ConstantHashValue(1)
                Exit For
            Else
                ' The upper bound grows by a table factor each pass, and the size just tried
                ' becomes the new lower bound.
                N1Max = N1Max * ConstantTable2.ConstantKeyValue(20)
                N1Min = StucCopy.N1
                ' Once the lower bound passes the global size limit the search gives up, leaving j
                ' unset so the failure path runs.
                If N1Min > GlobalState.NMaxLimit Then
                    Exit For
                End If
            End If
        Next
        If j = ConstantTable2.ConstantHashValue(1) Then
            PowerMax = ConstantTable2.ConstantKeyValue(20)
            PowerMin = ConstantTable2.ConstantKeyValue(27)
            BlockFlag = True
        End If
Lab1:
        If BlockFlag Then
            GoTo Lab44
        End If

        ' Failure path: N1, Alpha and Power all get the same sentinel value that ComputePower uses
        ' for an uncomputable power.
        InOutStruc.N1 = ConstantTable2.ConstantKeyValue(9)
        InOutStruc.Alpha = ConstantTable2.ConstantKeyValue(9)
        InOutStruc.Power = ConstantTable2.ConstantKeyValue(9)
        Return

Lab44:
        For j = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
            ' Each trial size is built from the sum of the current bounds; a passing trial
            ' replaces the upper bound and a failing one the lower bound.
            StucCopy.N1 = (N1Min + N1Max) / ConstantTable2.ConstantKeyValue(8)
            Select Case StucCopy.UseR
                Case _UseRType.N2
                    StucCopy.N2 = InAlpha
                Case _UseRType.R
                    StucCopy.N2 = StucCopy.N1 * InAlpha
                Case _UseRType.PercN1
                    StucCopy.N2 = StucCopy.N1 * (ConstantTable2.ConstantKeyValue(10) - InAlpha) / InAlpha
            End Select

            ComputePower(StucCopy)

            If StucCopy.Power >= InOutStruc.Power Then
                N1Max = StucCopy.N1
                PowerMax = StucCopy.Power
            Else
                N1Min = StucCopy.N1
                PowerMin = StucCopy.Power
            End If
            ' Refinement ends when the power gap between the bounds drops below a table tolerance,
            ' or after a fixed number of passes.
            If PowerMax - PowerMin < ConstantTable2.ConstantKeyValue(29) Then
                Exit For
            End If
        Next
        ' Rounding N1Max up gives a whole count (57.2 becomes 58); N2 is rederived from the
        ' rounded N1 so the pair matches, and ComputePower then overwrites the target with the
        ' achieved power.
        InOutStruc.N1 = Math.Ceiling(N1Max)
        Select Case InOutStruc.UseR
            Case _UseRType.N2
                InOutStruc.N2 = InAlpha
            Case _UseRType.R
                InOutStruc.N2 = InOutStruc.N1 * InAlpha
            Case _UseRType.PercN1
                InOutStruc.N2 = InOutStruc.N1 * (ConstantTable2.ConstantKeyValue(10) - InAlpha) / InAlpha
        End Select
        ComputePower(InOutStruc)
    End Sub
    ''' <summary>
    ''' Same two-phase search as SolveN1, but N2 is varied directly while N1 stays as given.
    ''' </summary>
    Public Sub SolveN2(ByRef InOutStruc As PassStructures.Poisson2Structure)
        Dim N2Max, N2Min, PowerMax, PowerMin As Double
        Dim StucCopy As PassStructures.Poisson2Structure
        Dim BlockFlag As Integer

        N2Min = ConstantTable2.ConstantKeyValue(26)
        N2Max = ConstantTable2.ConstantKeyValue(19)
        ' UseR is overwritten on the caller's structure before copying, so the new mode remains
        ' after return.
        InOutStruc.UseR = CType(ConstantTable2.ConstantHashValue(0), _UseRType)

        StucCopy = CType(WindowHelpers.DeepCopy(InOutStruc), PassStructures.Poisson2Structure)

        Dim j As Integer
        BlockFlag = ConstantTable2.ConstantHashValue(0)
        For j = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
            StucCopy.N2 = N2Max
            ComputePower(StucCopy)
            If StucCopy.Power >= InOutStruc.Power Then
                N2Max = StucCopy.N2
                ' BlockFlag marks that a passing N2 was found; without it the else branch reports
                ' failure.
                BlockFlag = ConstantTable2.ConstantHashValue(1)
                Exit For
            Else
                N2Max = N2Max * ConstantTable2.ConstantKeyValue(20)
                N2Min = StucCopy.N2
                If N2Min > GlobalState.NMaxLimit Then
                    Exit For
                End If
            End If
        Next

        If BlockFlag = ConstantTable2.ConstantHashValue(1) Then
            PowerMax = ConstantTable2.ConstantKeyValue(20)
            PowerMin = ConstantTable2.ConstantKeyValue(27)
            For j = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
                StucCopy.N2 = (N2Min + N2Max) / ConstantTable2.ConstantKeyValue(8)
                ComputePower(StucCopy)
                If StucCopy.Power >= InOutStruc.Power Then
                    N2Max = StucCopy.N2
                    PowerMax = StucCopy.Power
                Else
                    N2Min = StucCopy.N2
                    PowerMin = StucCopy.Power
                End If
                If PowerMax - PowerMin < ConstantTable2.ConstantKeyValue(29) Then
                    Exit For
                End If
            Next
            ' The rounded-up N2 is stored and its power recomputed, replacing the target with the
            ' achieved value.
            InOutStruc.N2 = Math.Ceiling(N2Max)
            ComputePower(InOutStruc)
        Else
            InOutStruc.N2 = ConstantTable2.ConstantKeyValue(9)
            InOutStruc.Alpha = ConstantTable2.ConstantKeyValue(9)
            InOutStruc.Power = ConstantTable2.ConstantKeyValue(9)
        End If
    End Sub
    ''' <summary>
    ''' Computes power from the structure's rates, exposure, dispersion, alpha and sizes, writing
    ''' only Power back to the caller.
    ''' </summary>
    Private Sub ComputePower(ByRef InOutStruc As PassStructures.Poisson2Structure)
        Dim A As Double
        Dim Sg2 As Double
        Dim xB, t11 As Double
        Dim StucCopy As PassStructures.Poisson2Structure = CType(WindowHelpers.DeepCopy(InOutStruc), PassStructures.Poisson2Structure)

        ' xB is a standard normal quantile taken at Alpha for the less-than alternative and at the
        ' table value minus Alpha otherwise.
        If StucCopy.AltHypoDirectionNI = _AltHypoDirection3.AltIsLT Then
            xB = ApproximationMath.StandardNormalQuantileCappedTolerance(StucCopy.Alpha)
        Else
            xB = ApproximationMath.StandardNormalQuantileCappedTolerance(ConstantTable2.ConstantKeyValue(0) - StucCopy.Alpha)
        End If

        ' A is the N2-to-N1 ratio, with a table fallback when N1 is not above that value.
        If StucCopy.N1 > ConstantTable2.ConstantKeyValue(5) Then
            A = StucCopy.N2 / StucCopy.N1
        Else
            A = ConstantTable2.ConstantKeyValue(5)
        End If
        ' The variance term is only formed when T1, L1, L2a and A all differ from that fallback
        ' value, since each is a divisor; otherwise Sg2 gets the failure sentinel.
        If ((StucCopy.T1 <> ConstantTable2.ConstantKeyValue(5)) And (StucCopy.L1 <> ConstantTable2.ConstantKeyValue(5)) And (StucCopy.L2a <> ConstantTable2.ConstantKeyValue(5)) And (A <> ConstantTable2.ConstantKeyValue(5))) Then
            Sg2 = StucCopy.Disp / StucCopy.T1 * (ConstantTable2.ConstantKeyValue(0) / StucCopy.L1 + ConstantTable2.ConstantKeyValue(0) / (A * StucCopy.L2a))
        Else
            Sg2 = ConstantTable2.ConstantKeyValue(9)
        End If

        ' TestType 0 uses Sg2 as the variance under the null; type ConstantHashValue(1) uses
        ' Dp/D1; any other type leaves t11 at the default 0.
        Select Case StucCopy.TestType
            Case 0
                t11 = Sg2
            Case ConstantTable2.ConstantHashValue(1)
                Dim D1, Dp As Double
                Dp = StucCopy.Disp * (ConstantTable2.ConstantKeyValue(0) + StucCopy.RR0 * A) ^ ConstantTable2.ConstantKeyValue(8)
                D1 = StucCopy.T1 * StucCopy.RR0 * A * (StucCopy.L1 + A * StucCopy.L2a)
                ' A zero-equal D1 would make Dp/D1 undefined, so t11 is marked with the sentinel
                ' instead.
                If D1 = ConstantTable2.ConstantKeyValue(5) Then
                    t11 = ConstantTable2.ConstantKeyValue(9)
                Else
                    t11 = Dp / D1
                End If
        End Select
        ' Power is only evaluated with a positive Sg2, nonzero L1 and a usable t11; anything else
        ' yields the sentinel.
        If ((Sg2 > ConstantTable2.ConstantKeyValue(5)) And (StucCopy.L1 <> ConstantTable2.ConstantKeyValue(5)) And (t11 <> ConstantTable2.ConstantKeyValue(9))) Then
            If StucCopy.AltHypoDirectionNI = _AltHypoDirection3.AltIsLT Then
                ' The statistic is sqrt(N1) times the gap between log RR0 and the log of the
                ' alternative ratio: N1=100, RR0=1 and L2a/L1=0.5 give 10 x 0.693 = 6.93, before
                ' xB x sqrt(t11) is subtracted and the result scaled by 1/sqrt(Sg2).
                StucCopy.Power = Math.Sqrt(StucCopy.N1) * (Math.Log(StucCopy.RR0) - Math.Log(StucCopy.L2a / StucCopy.L1)) - xB * Math.Sqrt(t11)
                StucCopy.Power = StucCopy.Power / Math.Sqrt(Sg2)
                ' For the less-than alternative the upper tail is taken by subtracting the CDF
                ' from the table value.
                StucCopy.Power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(StucCopy.Power)
            Else
                StucCopy.Power = Math.Sqrt(StucCopy.N1) * (Math.Log(StucCopy.RR0) - Math.Log(StucCopy.L2a / StucCopy.L1)) - xB * Math.Sqrt(t11)
                StucCopy.Power = StucCopy.Power / Math.Sqrt(Sg2)
                StucCopy.Power = ApproximationMath.StandardNormalCdf(StucCopy.Power)
            End If
        Else
            StucCopy.Power = ConstantTable2.ConstantKeyValue(9)
        End If

        ' Only Power leaves this method; all other fields of the caller's structure stay as
        ' passed.
        InOutStruc.Power = StucCopy.Power
    End Sub
#Region "Structure"
    ''' <summary>
    ''' Copies column Test of CurrStr into OutStruc, using table row indices for each field.
    ''' </summary>
    Private Sub FillStructure(ByRef Test As Integer, ByRef OutStruc As PassStructures.Poisson2Structure, ByRef CurrStr As Double(,))
        Dim LEntryType As Integer

        ' UseR decides how the sizes are read: N1 and N2 directly, N2 as a ratio times N1, or N1
        ' as a share of a total with N2 as the rest.
        Select Case OutStruc.UseR
            Case _UseRType.N2
                OutStruc.N1 = CurrStr(ConstantTable2.ConstantHashValue(2), Test)
                If OutStruc.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    OutStruc.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                OutStruc.N2 = CurrStr(ConstantTable2.ConstantHashValue(12), Test)
            Case _UseRType.R
                OutStruc.N1 = CurrStr(ConstantTable2.ConstantHashValue(2), Test)
                If OutStruc.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    OutStruc.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                OutStruc.N2 = OutStruc.N1 * CurrStr(ConstantTable2.ConstantHashValue(12), Test)
            Case _UseRType.PercN1
                OutStruc.N1 = CurrStr(ConstantTable2.ConstantHashValue(2), Test) * CurrStr(ConstantTable2.ConstantHashValue(12), Test) / ConstantTable2.ConstantKeyValue(10)
                If OutStruc.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    OutStruc.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                ' Abs keeps N2 non-negative even when the share gives an N1 larger than the total.
                OutStruc.N2 = Math.Abs(CurrStr(ConstantTable2.ConstantHashValue(2), Test) - OutStruc.N1)
        End Select

        OutStruc.L1 = CurrStr(ConstantTable2.ConstantHashValue(8), Test)
        ' The L2EntryType decides whether the row holds L2a, from which RRa is derived, or RRa,
        ' from which L2a is derived; other types leave both fields unchanged.
        LEntryType = OutStruc.L2EntryType
        If LEntryType = ConstantTable2.ConstantHashValue(67) Then
            OutStruc.L2a = CurrStr(ConstantTable2.ConstantHashValue(6), Test)
            OutStruc.RRa = OutStruc.L2a / OutStruc.L1
        ElseIf LEntryType = ConstantTable2.ConstantHashValue(26) Then
            OutStruc.RRa = CurrStr(ConstantTable2.ConstantHashValue(6), Test)
            OutStruc.L2a = OutStruc.RRa * OutStruc.L1
        End If
        OutStruc.RR0 = CurrStr(ConstantTable2.ConstantHashValue(24), Test)
        OutStruc.Alpha = CurrStr(ConstantTable2.ConstantHashValue(25), Test)
        OutStruc.T1 = CurrStr(ConstantTable2.ConstantHashValue(7), Test)
        OutStruc.Disp = CurrStr(ConstantTable2.ConstantHashValue(15), Test)
        ' Power is loaded as the target power that SolveN1 and SolveN2 search for.
        OutStruc.Power = CurrStr(ConstantTable2.ConstantHashValue(1), Test)

    End Sub
#End Region

End Module
