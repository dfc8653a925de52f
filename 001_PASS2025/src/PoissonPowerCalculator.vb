' Sizes and scores a two-group comparison of Poisson or overdispersed event rates.
' ReadPoissonType2Row loads one grid column into a Poisson2Structure, including the target Power
' and the rates, ratios or VE values. FindPower2Type2 computes the normal-approximation power for
' the structure's current N1 and N2. The two search routines call it again and again on a deep
' copy, first growing a trial size and then narrowing it, until the power meets the target held in
' the caller's structure. On success the sizes are rounded up and the power is recomputed; on
' failure the fields are set to the key-9 marker.
Imports System.Math

Module PoissonPowerCalculator

    Private Enum PoissonParamField As Integer
        Unset = 0
        Power = 1
        Sigma = 2
        Lambda = 3
        T1 = 4
        Rho = 5
        Gamma = 6
        H1 = 7
        H0 = 8
        Alpha = 9
        N = 10
        N1 = 11
        Delta = 12
        R = 13
        Eta = 14
        Kappa = 15
        Theta = 16
        Omega = 17
        Phi = 18
    End Enum

    ''' <summary>
    ''' Searches for the smallest N1 whose power reaches FNc.Power. N2 is tied to N1 through UseR
    ''' and RR. It writes N1, N2 and the achieved Power back to FNc.
    ''' </summary>
    Private Sub FindN1AndN2PoissonType2(ByVal RR As Double, ByRef FNc As PassStructures.Poisson2Structure)

        Dim Pold As Double
        Dim cPower As Double
        Dim UseR As PASS_2025.Enums._UseRType
        Dim PL As Double = ConstantTable2.ConstantKeyValue(26)
        Dim PH As Double = ConstantTable2.ConstantKeyValue(19)
        Dim FNcr As PassStructures.Poisson2Structure
        Dim UseA As Integer
        Dim i As Integer
        Dim j As Integer

        ' Trials run on a deep copy, so FNc.Power keeps the target while FNcr.Power is overwritten
        ' by every call to FindPower2Type2.
        FNcr = CType(WindowHelpers.DeepCopy(FNc), PassStructures.Poisson2Structure)
        UseA = 0

        'PH - current trial N1
        For j = 1 To ConstantTable2.ConstantHashValue(541)
            ' In the growth phase, PH starts at the key-19 constant and is multiplied by the
            ' key-20 constant after each short trial. PL records the last trial that fell short.
            FNcr.N1 = PH
            ' Under UseR R, for example, N1 = 40 and RR = 1.5 give N2 = 60. Under UseR N2, N2
            ' stays fixed at RR whatever N1 is.
            Select Case FNcr.UseR
                Case PASS_2025.Enums._UseRType.N2
                    FNcr.N2 = RR
                Case PASS_2025.Enums._UseRType.R
                    FNcr.N2 = FNcr.N1 * RR
                Case PASS_2025.Enums._UseRType.PercN1
                    FNcr.N2 = FNcr.N1 * (ConstantTable2.ConstantKeyValue(10) - RR) / RR
            End Select

            Call FindPower2Type2(FNcr)

            ' Reaching the target is tested with >=, so a trial that exactly meets it counts as
            ' success and becomes the upper end PH.
            If FNcr.Power >= FNc.Power Then
                PH = FNcr.N1
                UseA = 1
                Exit For
            End If
            PH *= ConstantTable2.ConstantKeyValue(20)
            PL = FNcr.N1
            ' Growth stops once a short trial exceeds GlobalState.SampleSizeCeiling, which leaves UseA at 0 so
            ' the failure branch runs.
            If PL > GlobalState.SampleSizeCeiling Then
                Exit For
            End If
        Next j

        'PL - current approximation to N1
        'PH - preceding N1
        If UseA = 1 Then
            ' Pold and cPower hold the last powers seen at or above the target and below it. Their
            ' gap is the stopping test.
            Pold = ConstantTable2.ConstantKeyValue(20)
            cPower = ConstantTable2.ConstantKeyValue(27)
            For i = 1 To ConstantTable2.ConstantHashValue(32)
                ' Each pass tries a value built from PL and PH. A success replaces PH and a
                ' shortfall replaces PL, so PH always stays a size that met the target.
                FNcr.N1 = (PL + PH) / ConstantTable2.ConstantKeyValue(8)
                UseR = FNcr.UseR
                Select Case UseR
                    Case PASS_2025.Enums._UseRType.N2
                        FNcr.N2 = RR
                    Case PASS_2025.Enums._UseRType.R
                        FNcr.N2 = FNcr.N1 * RR
                    Case PASS_2025.Enums._UseRType.PercN1
                        FNcr.N2 = FNcr.N1 * (ConstantTable2.ConstantKeyValue(10) - RR) / RR
                End Select

                Call FindPower2Type2(FNcr)

                If FNcr.Power >= FNc.Power Then
                    PH = FNcr.N1
                    Pold = FNcr.Power
                Else
                    PL = FNcr.N1
                    cPower = FNcr.Power
                End If

                ' The loop also ends after ConstantHashValue(32) passes even if the power gap
                ' never closes.
                If Pold - cPower < ConstantTable2.ConstantKeyValue(29) Then Exit For
            Next i
            ' Ceiling turns the last passing trial into a whole count, so 37.2 becomes 38. N2 is
            ' then rebuilt from that rounded N1.
            FNc.N1 = Ceiling(PH)
            Select Case FNc.UseR
                Case PASS_2025.Enums._UseRType.N2
                    FNc.N2 = RR
                Case PASS_2025.Enums._UseRType.R
                    FNc.N2 = FNc.N1 * RR
                Case PASS_2025.Enums._UseRType.PercN1
                    FNc.N2 = FNc.N1 * (ConstantTable2.ConstantKeyValue(10) - RR) / RR
            End Select
            ' Power is recomputed at the final sizes, so FNc.Power now holds the achieved power,
            ' not the target.
            Call FindPower2Type2(FNc)
            Exit Sub
        End If

        ' On failure N1, Alpha and Power all receive the key-9 value, which FindPower2Type2 also
        ' uses to mark an undefined result.
        FNc.N1 = ConstantTable2.ConstantKeyValue(9)
        FNc.Alpha = ConstantTable2.ConstantKeyValue(9)
        FNc.Power = ConstantTable2.ConstantKeyValue(9)

    End Sub

    ''' <summary>
    ''' Same grow-then-narrow search as FindN1AndN2PoissonType2, but it searches over N2 while N1
    ''' stays at the value FNc already holds.
    ''' </summary>
    Private Sub FindIRRUIntialPoissonType2(ByRef FNc As PassStructures.Poisson2Structure)

        Dim PL As Double = ConstantTable2.ConstantKeyValue(26)
        Dim PH As Double
        Dim FNcr As PassStructures.Poisson2Structure
        Dim UseA As Integer
        Dim Pold As Double
        Dim cPower As Double
        Dim i As Integer
        Dim j As Integer

        PH = ConstantTable2.ConstantKeyValue(19)
        ' UseR is set on FNc itself before the copy, so the caller's structure leaves this routine
        ' with UseR set to N2.
        FNc.UseR = PASS_2025.Enums._UseRType.N2
        FNcr = CType(WindowHelpers.DeepCopy(FNc), PassStructures.Poisson2Structure)
        UseA = 0

        'PH - current trial N2
        For j = 1 To ConstantTable2.ConstantHashValue(541)
            FNcr.N2 = PH
            Call FindPower2Type2(FNcr)

            If FNcr.Power >= FNc.Power Then
                PH = FNcr.N2
                UseA = 1
                Exit For
            End If
            PH *= ConstantTable2.ConstantKeyValue(20)
            PL = FNcr.N2
            If PL > GlobalState.SampleSizeCeiling Then
                Exit For
            End If
        Next j

        'PL - current approximation to N2
        'PH - preceding N2
        If UseA = 1 Then
            Pold = ConstantTable2.ConstantKeyValue(20)
            cPower = ConstantTable2.ConstantKeyValue(27)
            For i = 1 To ConstantTable2.ConstantHashValue(32)
                FNcr.N2 = (PL + PH) / ConstantTable2.ConstantKeyValue(8)
                Call FindPower2Type2(FNcr)

                If FNcr.Power >= FNc.Power Then
                    PH = FNcr.N2
                    Pold = FNcr.Power
                Else
                    PL = FNcr.N2
                    cPower = FNcr.Power
                End If

                If Pold - cPower < ConstantTable2.ConstantKeyValue(29) Then Exit For
            Next i
            ' N2 is rounded up from the last passing trial. Power is then recomputed, replacing
            ' the target with the achieved value.
            FNc.N2 = Ceiling(PH)
            Call FindPower2Type2(FNc)
            Exit Sub
        End If

        ' When no trial reaches the target, N2, Alpha and Power are set to the key-9 marker.
        FNc.N2 = ConstantTable2.ConstantKeyValue(9)
        FNc.Alpha = ConstantTable2.ConstantKeyValue(9)
        FNc.Power = ConstantTable2.ConstantKeyValue(9)

    End Sub

    ''' <summary>
    ''' Computes power for the structure's current sizes and writes only Power back. Every other
    ''' field of FNc is left unchanged because the work happens on a copy.
    ''' </summary>
    Private Sub FindPower2Type2(ByRef FNc As PassStructures.Poisson2Structure)

        Dim FNcr As PassStructures.Poisson2Structure
        Dim ZAlpha As Double
        Dim AlphaComplement As Double
        Dim N12 As Double
        Dim Var0 As Double
        Dim VarA As Double
        Dim RRR As Double
        Dim N11 As Double
        Dim A As Double
        Dim B As Double
        Dim C As Double
        Dim D As Double

        FNcr = CType(WindowHelpers.DeepCopy(FNc), PassStructures.Poisson2Structure)

        ' Direction 0 passes Alpha to StandardNormalQuantileCappedTolerance, and any other direction passes its
        ' complement.
        Select Case FNcr.AltHypoDirectionNI
            Case 0
                ZAlpha = ApproximationMath.StandardNormalQuantileCappedTolerance(FNcr.Alpha)
            Case Else
                AlphaComplement = ConstantTable2.ConstantKeyValue(0) - FNcr.Alpha
                ZAlpha = ApproximationMath.StandardNormalQuantileCappedTolerance(AlphaComplement)
        End Select

        ' N12 is the ratio N2 / N1. When N1 is not above the key-5 constant, N12 takes that
        ' constant instead, which avoids dividing by N1.
        If FNcr.N1 > ConstantTable2.ConstantKeyValue(5) Then
            N12 = FNcr.N2 / FNcr.N1
        Else
            N12 = ConstantTable2.ConstantKeyValue(5)
        End If

        ' Var0 is computed only when each divisor differs from the key-5 constant. Otherwise it
        ' takes the key-9 marker.
        If FNcr.T1 <> ConstantTable2.ConstantKeyValue(5) And FNcr.L1 <> ConstantTable2.ConstantKeyValue(5) And FNcr.L21 <> ConstantTable2.ConstantKeyValue(5) And N12 <> ConstantTable2.ConstantKeyValue(5) Then
            Var0 = ConstantTable2.ConstantKeyValue(0) / FNcr.T1 * (ConstantTable2.ConstantKeyValue(0) / FNcr.L1 + ConstantTable2.ConstantKeyValue(0) / (N12 * FNcr.L21)) + (ConstantTable2.ConstantKeyValue(0) + N12) * FNcr.Disp / N12
        Else
            Var0 = ConstantTable2.ConstantKeyValue(9)
        End If

        ' TestType selects the variance under the alternative. 0 reuses Var0, 1 uses RR0 directly,
        ' and 2 solves a quadratic in A, B and C and takes the root (Sqrt(D) - B) / (2 * C), which
        ' stays finite when Disp is zero (A = 0, the Poisson case).
        Select Case FNcr.TestType
            Case 0
                VarA = Var0
            Case 1
                RRR = (ConstantTable2.ConstantKeyValue(0) + FNcr.RR0 * N12) ^ ConstantTable2.ConstantKeyValue(8)
                N11 = FNcr.T1 * FNcr.RR0 * N12 * (FNcr.L1 + N12 * FNcr.L21)
                If N11 <> ConstantTable2.ConstantKeyValue(5) And N12 <> ConstantTable2.ConstantKeyValue(5) Then
                    VarA = RRR / N11 + (ConstantTable2.ConstantKeyValue(0) + N12) * FNcr.Disp / N12
                Else
                    VarA = ConstantTable2.ConstantKeyValue(9)
                End If
            Case 2
                A = -FNcr.Disp * FNcr.T1 * FNcr.RR0 * (ConstantTable2.ConstantKeyValue(0) + N12)
                B = FNcr.Disp * FNcr.T1 * (FNcr.L1 * FNcr.RR0 + N12 * FNcr.L21) - (ConstantTable2.ConstantKeyValue(0) + N12 * FNcr.RR0)
                C = FNcr.L1 + N12 * FNcr.L21
                D = B ^ ConstantTable2.ConstantKeyValue(8) - ConstantTable2.ConstantKeyValue(50) * A * C
                If D >= ConstantTable2.ConstantKeyValue(5) Then
                    N11 = ConstantTable2.ConstantKeyValue(8) * C * FNcr.T1
                    If N11 <> ConstantTable2.ConstantKeyValue(5) And N12 <> ConstantTable2.ConstantKeyValue(5) And FNcr.RR0 <> ConstantTable2.ConstantKeyValue(5) Then
                        VarA = (Sqrt(D) - B) / N11 * (ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(0) / (N12 * FNcr.RR0)) + (ConstantTable2.ConstantKeyValue(0) + N12) * FNcr.Disp / N12
                    Else
                        VarA = ConstantTable2.ConstantKeyValue(9)
                    End If
                Else
                    VarA = ConstantTable2.ConstantKeyValue(9)
                End If
        End Select

        ' Power is computed only when Var0 is above the key-5 constant, L1 differs from it, and
        ' VarA is not the key-9 marker. Log also needs RR0 and L21 / L1 to be positive to give a
        ' finite result.
        If Var0 > ConstantTable2.ConstantKeyValue(5) And FNcr.L1 <> ConstantTable2.ConstantKeyValue(5) And VarA <> ConstantTable2.ConstantKeyValue(9) Then
            Select Case FNcr.AltHypoDirectionNI
                Case 0
                    ' The effect term grows with Sqrt(N1), so a larger N1 pushes the z value away
                    ' from the critical term. Direction 0 then takes the upper tail through the
                    ' complement of the CDF.
                    FNcr.Power = Sqrt(FNcr.N1) * (Log(FNcr.RR0) - Log(FNcr.L21 / FNcr.L1)) - ZAlpha * Sqrt(VarA)
                    FNcr.Power = FNcr.Power / Sqrt(Var0)
                    FNcr.Power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(FNcr.Power)
                Case Else
                    FNcr.Power = Sqrt(FNcr.N1) * (Log(FNcr.RR0) - Log(FNcr.L21 / FNcr.L1)) - ZAlpha * Sqrt(VarA)
                    FNcr.Power = FNcr.Power / Sqrt(Var0)
                    FNcr.Power = ApproximationMath.StandardNormalCdf(FNcr.Power)
            End Select
        Else
            FNcr.Power = ConstantTable2.ConstantKeyValue(9)
        End If

        ' Only Power is copied back to FNc. Var0, VarA and ZAlpha stay local to this call.
        FNc.Power = FNcr.Power

    End Sub

    ''' <summary>
    ''' Loads column Row of PCString into FNc, including the target Power in row 1 that the search
    ''' routines aim for. It must run before either search routine or FindPower2Type2 is called.
    ''' </summary>
    Private Sub ReadPoissonType2Row(ByRef Row As Integer, ByRef FNc As PassStructures.Poisson2Structure, ByRef PCString As Double(,))

        ' UseR decides how row 2 and the hashed key-12 row become N1 and N2. In all three cases N1
        ' is raised to at least the key-0 constant.
        Select Case FNc.UseR
            Case PASS_2025.Enums._UseRType.N2
                FNc.N1 = PCString(2, Row)
                If FNc.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    FNc.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                FNc.N2 = PCString(ConstantTable2.ConstantHashValue(12), Row)
            Case PASS_2025.Enums._UseRType.R
                FNc.N1 = PCString(2, Row)
                If FNc.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    FNc.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                FNc.N2 = FNc.N1 * PCString(ConstantTable2.ConstantHashValue(12), Row)
            Case PASS_2025.Enums._UseRType.PercN1
                ' Under PercN1, row 2 is the total. N1 is that total's share given by the key-12
                ' row over the key-10 constant, and N2 is the absolute remainder.
                FNc.N1 = PCString(2, Row) * PCString(ConstantTable2.ConstantHashValue(12), Row) / ConstantTable2.ConstantKeyValue(10)
                If FNc.N1 < ConstantTable2.ConstantKeyValue(0) Then
                    FNc.N1 = ConstantTable2.ConstantKeyValue(0)
                End If
                FNc.N2 = Abs(PCString(2, Row) - FNc.N1)
        End Select

        FNc.L1 = PCString(ConstantTable2.ConstantHashValue(8), Row)

        ' With rates entered, the ratios are rates over L1; for example, L1 = 2 and L21 = 3 give
        ' RRa = 1.5. With VE entered, the ratios are derived from VE and the rates are rebuilt as
        ' ratio times L1.
        Select Case FNc.L2EntryType
            Case ConstantTable2.ConstantHashValue(67)
                FNc.L21 = PCString(ConstantTable2.ConstantHashValue(6), Row)
                FNc.L20 = PCString(ConstantTable2.ConstantHashValue(24), Row)
                FNc.RRa = FNc.L21 / FNc.L1
                FNc.RR0 = FNc.L20 / FNc.L1
                FNc.VE0 = ConstantTable2.ConstantKeyValue(0) - FNc.RR0
                FNc.VE1 = ConstantTable2.ConstantKeyValue(0) - FNc.RRa
            Case ConstantTable2.ConstantHashValue(26)
                FNc.VE1 = PCString(ConstantTable2.ConstantHashValue(6), Row)
                FNc.VE0 = PCString(ConstantTable2.ConstantHashValue(24), Row)
                FNc.RRa = ConstantTable2.ConstantKeyValue(0) - FNc.VE1
                FNc.RR0 = ConstantTable2.ConstantKeyValue(0) - FNc.VE0
                FNc.L20 = FNc.RR0 * FNc.L1
                FNc.L21 = FNc.RRa * FNc.L1
        End Select

        ' Alpha, Disp and T1 come from their own rows and are read after the rates. None of them
        ' affects the values derived above.
        FNc.Alpha = PCString(ConstantTable2.ConstantHashValue(25), Row)
        FNc.Power = PCString(1, Row)
        FNc.Disp = PCString(ConstantTable2.ConstantHashValue(15), Row)
        FNc.T1 = PCString(ConstantTable2.ConstantHashValue(7), Row)

    End Sub

End Module
