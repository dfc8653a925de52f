' Computes a trial power and beta for a two-group mean comparison stored in a
' PowerTypes.CRMeanType record, and loads that record from one position of the Evar grid.
' SolvePowerTrialAlt builds the factors DE1/DE2 and RE1/RE2 from M1, MM2, Rho and COV. It then
' combines them with Sigma and the rounded-up group sizes into SigmaXbar and feeds a standardized
' shift t2 to ApproximationMath's t quantile and noncentral t CDF. LoadAltResultsRow copies the
' row's inputs into Results, copies the hypothesis settings from Interface3, and resets the run
' flags. The fields SolvePowerTrialAlt reads must already hold the row's values when it is called.
' Both routines advance through Select loops whose step codes are XORed with ConstantTable2
' entries.
Option Strict Off
Module CrmAltPowerSolver
    ''' <summary>
    ''' Results is both input and output: DE1, DE2, RE1, RE2, SigmaXbar, TCrit, Xa, PowerTrial and
    ''' BetaTrial are written back into the same record, so later reads of those fields see this
    ''' solve's values.
    ''' </summary>
    Public Sub SolvePowerTrialAlt(ByRef Results As PowerTypes.CRMeanType)
        Dim denomp1 As Double = 0, denomp2 As Double = 0, p1e As Double = 0
        Dim p2r As Double = 0, t2 As Double = 0
        Dim alternative As Integer = 0
        Dim u2 As Double = 0
        Dim p2e As Double, N1 As Double, N2 As Double, KeqReq As Double
        Dim u As Double, v As Double, p1r As Double, T1 As Double
        Dim StepA As Integer, StepB As Integer, StepC As Integer
        ' DE1 grows linearly with M1 at slope Rho, measured from the ConstantKeyValue(0) entry;
        ' DE2 is built the same way from MM2.
        Results.DE1 = ConstantTable2.ConstantKeyValue(0) + (Results.M1 - ConstantTable2.ConstantKeyValue(0)) * Results.Rho
        GoTo L1
L0:
        ' Each case stores the next step code and jumps back here, where it is XORed with a table
        ' entry before the next Select; a case that jumps to another label instead of L0 ends this
        ' loop.
        StepA = StepA Xor ConstantTable2.ConstantHashValue(633)
        Select Case StepA
            Case 174
                ' denomp2 is the denominator for p2e and is tested against ConstantKeyValue(5) at
                ' L3 before any division.
                denomp2 = Results.MM2 * Results.Rho + (ConstantTable2.ConstantKeyValue(0) - Results.Rho)
                GoTo L10
            Case 175
                ' denomp1 must be set before the case that tests it and the case that divides by
                ' it, because it starts at 0.
                denomp1 = Results.M1 * Results.Rho + (ConstantTable2.ConstantKeyValue(0) - Results.Rho)
                StepA = 25
                GoTo L0
            Case 176
                p1e = ConstantTable2.ConstantKeyValue(5)
                StepA = 6
                GoTo L0
            Case 177
                p2e = ConstantTable2.ConstantKeyValue(5)
                StepA = 4
                GoTo L0
            Case 178
                p1e = Results.M1 * Results.Rho / denomp1
                StepA = 2
                GoTo L0
            Case 179
                ' A denominator equal to the ConstantKeyValue(5) entry skips the division and
                ' sends control to L2, which gives p1e that entry directly.
                If denomp1 = ConstantTable2.ConstantKeyValue(5) Then
                    GoTo L2
                End If
                StepA = 5
                GoTo L0
            Case 180
                Results.DE2 = ConstantTable2.ConstantKeyValue(0) +
                              (Results.MM2 - ConstantTable2.ConstantKeyValue(0)) * Results.Rho
                StepA = 24
                GoTo L0
            Case 181
                GoTo L3
        End Select
L1:
        StepA = ConstantTable2.ConstantHashValue(12)
        GoTo L0
L2:
        p1e = ConstantTable2.ConstantKeyValue(5)
L3:
        ' p2e gets the same guard as p1e: it is divided out only when denomp2 differs from the
        ' ConstantKeyValue(5) entry.
        If denomp2 <> ConstantTable2.ConstantKeyValue(5) Then
            p2e = Results.MM2 * Results.Rho / denomp2
        Else
            p2e = ConstantTable2.ConstantKeyValue(5)
        End If
        ' RE1 and RE2 subtract COV squared times p·(ConstantKeyValue(0) − p) from the
        ' ConstantKeyValue(0) entry, so a larger COV or a p further from both ends lowers them.
        Results.RE1 = ConstantTable2.ConstantKeyValue(0) -
                      Results.COV * Results.COV * p1e * (ConstantTable2.ConstantKeyValue(0) - p1e)
        Results.RE2 = ConstantTable2.ConstantKeyValue(0) -
                      Results.COV * Results.COV * p2e * (ConstantTable2.ConstantKeyValue(0) - p2e)
        ' The ConstantKeyValue(5) entry is replaced by ConstantKeyValue(0) for DE1, DE2, RE1 and
        ' RE2. The divisions into p1r and p2r below therefore never have an RE equal to that entry
        ' as divisor.
        If Results.DE1 = ConstantTable2.ConstantKeyValue(5) Then Results.DE1 = ConstantTable2.ConstantKeyValue(0)
        If Results.DE2 = ConstantTable2.ConstantKeyValue(5) Then Results.DE2 = ConstantTable2.ConstantKeyValue(0)
        If Results.RE1 = ConstantTable2.ConstantKeyValue(5) Then Results.RE1 = ConstantTable2.ConstantKeyValue(0)
        If Results.RE2 = ConstantTable2.ConstantKeyValue(5) Then Results.RE2 = ConstantTable2.ConstantKeyValue(0)
        ' Group sizes are rounded up, so with K1 = 10 and M1 = 2.5, N1 = 25, and with K1 = 7 and
        ' M1 = 2.5, N1 = Ceiling(17.5) = 18.
        N1 = Math.Ceiling(Results.K1 * Results.M1)
        N2 = Math.Ceiling(Results.KK2 * Results.MM2)
        ' A TestType of 0 takes the degrees value from the rounded totals N1 + N2. Any other
        ' TestType takes it from K1 + KK2 alone. Both subtract the ConstantKeyValue(8) entry.
        If Results.TestType = 0 Then
            KeqReq = N1 + N2 - ConstantTable2.ConstantKeyValue(8)
        Else
            KeqReq = Results.K1 + Results.KK2 - ConstantTable2.ConstantKeyValue(8)
        End If
        u = Results.NIM
        v = Results.Delta
        ' When NIM minus Delta equals the ConstantKeyValue(5) entry, v is replaced by
        ' ConstantKeyValue(66) times Sigma before u − v feeds t2 and the power formulas.
        If u - v = ConstantTable2.ConstantKeyValue(5) Then
            v = ConstantTable2.ConstantKeyValue(66) * Results.Sigma
        End If
        ' p1r scales the variance Sigma² by DE1/RE1; p2r, set in the loop below, uses DE2/RE2 the
        ' same way.
        p1r = Results.Sigma * Results.Sigma * Results.DE1 / Results.RE1
        GoTo L5
L4:
        ' Second dispatch loop; SigmaXbar depends on p2r, and t2 depends on SigmaXbar, so each
        ' value must be set before the case that reads it.
        StepB = StepB Xor ConstantTable2.ConstantHashValue(218)
        Select Case StepB
            Case 171
                ' t2 is the shift u − v measured in SigmaXbar units, for example (5 − 2) / 1.5 =
                ' 2; it is the noncentrality argument of both CDF calls.
                t2 = (u - v) / Results.SigmaXbar
                StepB = 4
                GoTo L4
            Case 172
                ' The AltHypo value copied into alternative chooses the path. A match with
                ' ConstantHashValue(1) goes to L6, which uses Alpha directly. A match with
                ' ConstantHashValue(2) goes to L7, which uses ConstantKeyValue(0) minus Alpha.
                ' Only these two paths assign TCrit, Xa, PowerTrial and BetaTrial.
                If alternative = ConstantTable2.ConstantHashValue(2) Then
                    GoTo L7
                End If
                StepB = 27
                GoTo L4
            Case 173
                If alternative = ConstantTable2.ConstantHashValue(1) Then
                    GoTo L6
                End If
                StepB = ConstantTable2.ConstantHashValue(8)
                GoTo L4
            Case 174
                alternative = Results.AltHypo
                StepB = 7
                GoTo L4
            Case 175
                ' With p1r = 4, N1 = 16, p2r = 9 and N2 = 36, SigmaXbar = Sqrt(0.25 + 0.25) ≈
                ' 0.707. A zero N1 or N2 makes the division undefined.
                Results.SigmaXbar = Math.Sqrt(p1r / N1 + p2r / N2)
                StepB = 1
                GoTo L4
            Case 176
                p2r = Results.Sigma * Results.Sigma * Results.DE2 / Results.RE2
                StepB = 5
                GoTo L4
            Case 177
                Exit Sub
        End Select
L5:
        StepB = ConstantTable2.ConstantHashValue(66)
        GoTo L4
L6:
        ' KeqReq from the TestType choice above is the degrees argument for both the quantile here
        ' and the noncentral CDF below.
        Results.TCrit = ApproximationMath.StudentTQuantile(Results.Alpha, KeqReq)
        Results.Xa = Results.TCrit * Results.SigmaXbar
        ' (Xa − (u − v)) / SigmaXbar equals TCrit − t2, so adding t2 back leaves T1 equal to TCrit
        ' up to rounding; with TCrit = 1.7, SigmaXbar = 2 and u − v = 3, Xa = 3.4, the quotient is
        ' 0.2 and T1 = 0.2 + 1.5 = 1.7 when t2 = 1.5.
        T1 = (Results.Xa - (u - v)) / Results.SigmaXbar + t2
        ' On this path the CDF value itself becomes PowerTrial and beta is derived from it, the
        ' reverse of the L7 path.
        Results.PowerTrial = ApproximationMath.NoncentralTCdf(T1, KeqReq, t2)
        Results.BetaTrial = ConstantTable2.ConstantKeyValue(0) - Results.PowerTrial
        Exit Sub
L7:
        ' This alternative uses the ConstantKeyValue(0) entry minus Alpha. BetaTrial comes from
        ' NoncentralTCdf, and PowerTrial is derived from BetaTrial.
        Results.TCrit = ApproximationMath.StudentTQuantile(ConstantTable2.ConstantKeyValue(0) - Results.Alpha, KeqReq)
        GoTo L9
L8:
        StepC = StepC Xor ConstantTable2.ConstantHashValue(218)
        Select Case StepC
            Case 184
                ' Xa must be set before u2 is formed from it in the next case reached.
                Results.Xa = Results.TCrit * Results.SigmaXbar
                StepC = 19
                GoTo L8
            Case 185
                ' u2 mirrors T1 on the other path: it shifts the critical point by −(u − v) in
                ' SigmaXbar units and adds t2 back.
                u2 = (Results.Xa - (u - v)) / Results.SigmaXbar + t2
                StepC = 17
                GoTo L8
            Case 186
                Results.PowerTrial = ConstantTable2.ConstantKeyValue(0) - Results.BetaTrial
                StepC = ConstantTable2.ConstantHashValue(120)
                GoTo L8
            Case 187
                ' BetaTrial must exist before the case that derives PowerTrial from it; control
                ' then leaves through L11 with a fresh step code.
                Results.BetaTrial = ApproximationMath.NoncentralTCdf(u2, KeqReq, t2)
                GoTo L11
            Case 188
                Exit Sub
        End Select
L9:
        StepC = ConstantTable2.ConstantHashValue(64)
        GoTo L8
L10:
        StepA = 7
        GoTo L0
L11:
        StepC = 16
        GoTo L8
    End Sub
    ''' <summary>
    ''' Copies one position of Evar (second index ActiveRowPos) into Results and copies TestType and
    ''' AltHypo from Interface3. It resets OneOrNoChange, LastRun, DeltaStd and SimulationAlpha and
    ''' sets Interface3.PowerTrial, ActAlpha and Active to table entries. It writes N1, N2, N, KK2
    ''' and MM2 from Results back into that position of the grid.
    ''' </summary>
    Private Sub LoadAltResultsRow(ByRef OneOrNoChange As Integer, ByRef LastRun As Integer, ByRef ActiveRowPos As Integer,
                    ByRef DeltaStd As Double, ByRef SimulationAlpha As Double,
                    ByRef Results As PowerTypes.CRMeanType,
                    ByRef Evar(,) As Double, ByRef Interface3 As PowerTypes.CRM2Type)
        ' StepA picks a label among L4–L11 only when StepB decodes to the inner Select case; the
        ' other StepB cases rearm or rescan, so both codes must match for a field to load.
        Dim StepA As Integer, StepB As Integer, StepC As Integer
        OneOrNoChange = ConstantTable2.ConstantHashValue(0)
        GoTo L3
L0:
        StepA = StepA Xor ConstantTable2.ConstantHashValue(52)
        GoTo L2
L1:
        StepB = StepB Xor ConstantTable2.ConstantHashValue(50)
        Select Case StepB
            Case -173
                Select Case StepA
                    Case 176
                        GoTo L4
                    Case 177
                        GoTo L5
                    Case 178
                        GoTo L6
                    Case 179
                        GoTo L7
                    Case 180
                        GoTo L8
                    Case 181
                        GoTo L9
                    Case 182
                        GoTo L10
                    Case 183
                        GoTo L11
                End Select
                GoTo L16
            Case -172
                GoTo L3
            Case -171
                GoTo L0
        End Select
L2:
        ' The StepB seed comes from Support.ValueSource.SeedKey, so the order of the first loop
        ' depends on that entry as well as on ConstantTable2.
        StepB = Support.ValueSource.SeedKey(80)
        GoTo L1
L3:
        StepA = ConstantTable2.ConstantHashValue(30)
        StepB = -7
        GoTo L1
L4:
        Results.Alpha = Evar(ConstantTable2.ConstantHashValue(7), ActiveRowPos)
        StepA = 30
        GoTo L0
L5:
        LastRun = ConstantTable2.ConstantHashValue(0)
        StepA = 24
        GoTo L0
L6:
        ' Beta is computed here from the Power value held in Results, so Power must be read from
        ' the grid before this case runs.
        Results.Beta = ConstantTable2.ConstantKeyValue(0) - Results.Power
        StepA = 27
        GoTo L0
L7:
        Results.Power = Evar(ConstantTable2.ConstantHashValue(15), ActiveRowPos)
        StepA = 25
        GoTo L0
L8:
        ' A Power equal to the ConstantKeyValue(9) entry leads to L12, which sets Beta and its
        ' grid cell to that entry; otherwise Beta is derived from Power.
        If Results.Power = ConstantTable2.ConstantKeyValue(9) Then
            GoTo L12
        End If
        StepA = 31
        GoTo L0
L9:
        Results.TestType = Interface3.TestType
        StepA = 29
        GoTo L0
L10:
        Evar(ConstantTable2.ConstantHashValue(31), ActiveRowPos) = Results.Beta
        StepA = ConstantTable2.ConstantHashValue(66)
        GoTo L0
L11:
        GoTo L13
L12:
        Results.Beta = ConstantTable2.ConstantKeyValue(9)
        Evar(ConstantTable2.ConstantHashValue(31), ActiveRowPos) = ConstantTable2.ConstantKeyValue(9)
L13:
        ' All reads from here on and all writes back index Evar by a table entry and the same
        ' ActiveRowPos, so only that one position of the grid is touched.
        Results.NIM = Evar(ConstantTable2.ConstantHashValue(1), ActiveRowPos)
        GoTo L15
L14:
        StepC = StepC Xor ConstantTable2.ConstantHashValue(52)
        Select Case StepC
            Case 176
                Results.Sigma = Evar(ConstantTable2.ConstantHashValue(12), ActiveRowPos)
                StepC = 31
                GoTo L14
            Case 177
                ' SurvivalPowerCalc.SumOfCeilingProducts receives the K, M and N fields of
                ' Results, and the grid cells for N1, N2, N, KK2 and MM2 are written from those
                ' Results fields in other cases of this loop.
                SurvivalPowerCalc.SumOfCeilingProducts(Results.K1, Results.K2, Results.KK2, Results.K, Results.M1,
                                                       Results.M2, Results.MM2, Results.N1, Results.N2, Results.N)
                StepC = 20
                GoTo L14
            Case 178
                Results.Rho = Evar(ConstantTable2.ConstantHashValue(3), ActiveRowPos)
                StepC = 16
                GoTo L14
            Case 179
                Evar(ConstantTable2.ConstantHashValue(26), ActiveRowPos) = Results.N2
                StepC = 25
                GoTo L14
            Case 180
                Evar(ConstantTable2.ConstantHashValue(68), ActiveRowPos) = Results.N
                StepC = 110
                GoTo L14
            Case 181
                ' AltHypo copied here is what SolvePowerTrialAlt later reads to pick its L6 or L7
                ' path.
                Results.AltHypo = Interface3.AltHypo
                StepC = 111
                GoTo L14
            Case 182
                Results.Delta = Evar(ConstantTable2.ConstantHashValue(2), ActiveRowPos)
                StepC = 29
                GoTo L14
            Case 183
                ' SimulationAlpha and DeltaStd are reset to the ConstantKeyValue(9) entry, the
                ' same entry that marks a Power with no derived Beta.
                SimulationAlpha = ConstantTable2.ConstantKeyValue(9)
                StepC = 105
                GoTo L14
            Case 184
                Interface3.PowerTrial = ConstantTable2.ConstantKeyValue(5)
                StepC = 23
                GoTo L14
            Case 185
                Evar(ConstantTable2.ConstantHashValue(48), ActiveRowPos) = Results.KK2
                StepC = 108
                GoTo L14
            Case 186
                DeltaStd = ConstantTable2.ConstantKeyValue(9)
                StepC = 26
                GoTo L14
            Case 187
                Interface3.ActAlpha = ConstantTable2.ConstantKeyValue(5)
                StepC = 21
                GoTo L14
            Case 188
                Results.M2 = Evar(ConstantTable2.ConstantHashValue(25), ActiveRowPos)
                StepC = 28
                GoTo L14
            Case 189
                Results.K1 = Evar(ConstantTable2.ConstantHashValue(8), ActiveRowPos)
                StepC = 19
                GoTo L14
            Case 190
                Results.K2 = Evar(ConstantTable2.ConstantHashValue(6), ActiveRowPos)
                StepC = 109
                GoTo L14
            Case 191
                Evar(ConstantTable2.ConstantHashValue(67), ActiveRowPos) = Results.N1
                StepC = ConstantTable2.ConstantHashValue(107)
                GoTo L14
            Case 192
                Results.M1 = Evar(ConstantTable2.ConstantHashValue(24), ActiveRowPos)
                StepC = 17
                GoTo L14
            Case 193
                Evar(ConstantTable2.ConstantHashValue(18), ActiveRowPos) = Results.MM2
                StepC = 18
                GoTo L14
            Case 194
                Interface3.Active = ConstantTable2.ConstantHashValue(1)
                StepC = 22
                GoTo L14
            Case 195
                Results.COV = Evar(ConstantTable2.ConstantHashValue(4), ActiveRowPos)
                GoTo L17
            Case 196
                Exit Sub
        End Select
L15:
        StepC = ConstantTable2.ConstantHashValue(458)
        GoTo L14
L16:
        StepB = -8
        GoTo L1
L17:
        StepC = 24
        GoTo L14
    End Sub
    ''' <summary>
    ''' Members are numbered consecutively from 0 to 20; only Alpha, Power, M1, M2, N1, N and K
    ''' carry field names, the rest are numbered slots.
    ''' </summary>
    Private Enum CrmAltField
        Slot0 = 0
        Slot1 = 1
        Slot2 = 2
        Slot3 = 3
        Alpha = 4
        Power = 5
        Slot6 = 6
        Slot7 = 7
        M1 = 8
        M2 = 9
        Slot10 = 10
        Slot11 = 11
        Slot12 = 12
        Slot13 = 13
        Slot14 = 14
        N1 = 15
        Slot16 = 16
        N = 17
        K = 18
        Slot19 = 19
        Slot20 = 20
    End Enum
End Module
