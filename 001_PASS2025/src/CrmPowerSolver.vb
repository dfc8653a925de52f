' Computes a trial power for an equivalence-style design with lower and upper limits EL and EU,
' and loads its inputs from one position of the Evar grid. SolvePowerTrial builds DE1/DE2, RE1/RE2
' and SigmaXbar the same way as the alternative solver. It then turns the limits into the
' standardized distances arr and ber and evaluates ApproximationMath.OwensQ at +TCrit and −TCrit.
' The power is the difference of the two OwensQ values, kept from falling below a table entry.
' LoadResultsRow fills EU, EL, Delta, Sigma, Rho, COV and the group fields first, and
' SolvePowerTrial reads them.
Option Strict Off
Module CrmPowerSolver
    ''' <summary>
    ''' Reads Alpha, Delta, EL, EU, Sigma, Rho, COV, M1, MM2, K1, KK2 and TestType from Results and
    ''' writes DE1, DE2, RE1, RE2, SigmaXbar, TCrit, PowerTrial and BetaTrial back into it.
    ''' </summary>
    Public Sub SolvePowerTrial(ByRef Results As PowerTypes.CRMeanType)
        Dim denomp1 As Double = 0, denomp2 As Double = 0, p1e As Double = 0
        Dim p2r As Double = 0, TUpper As Double = 0, TLower As Double = 0
        Dim ScaledLower As Double = 0, ScaledUpper As Double = 0
        Dim arr As Double = 0, ber As Double = 0, Slope As Double = 0
        Dim p2e As Double, N1 As Double, N2 As Double, KeqReq As Double, p1r As Double, DegFree As Double
        Dim StepA As Integer, StepB As Integer, StepC As Integer
        Results.DE1 = ConstantTable2.ConstantKeyValue(0) + (Results.M1 - ConstantTable2.ConstantKeyValue(0)) * Results.Rho
        GoTo L1
L0:
        ' Same dispatch pattern as the other routines: a case sets the next code, and the XOR here
        ' decodes it before the Select.
        StepA = StepA Xor ConstantTable2.ConstantHashValue(271)
        Select Case StepA
            Case -183
                If denomp1 = ConstantTable2.ConstantKeyValue(5) Then
                    GoTo L2
                End If
                GoTo L12
            Case -182
                ' The division is reached only after the ConstantKeyValue(5) test on denomp1,
                ' which routes an equal denominator to L2 instead.
                p1e = Results.M1 * Results.Rho / denomp1
                StepA = -1
                GoTo L0
            Case -181
                p1e = ConstantTable2.ConstantKeyValue(5)
                StepA = -29
                GoTo L0
            Case -180
                p2e = ConstantTable2.ConstantKeyValue(5)
                StepA = PASS_2025.ShapeFrm2.ComputeSelectorCode(122)
                GoTo L0
            Case -179
                denomp1 = Results.M1 * Results.Rho + (ConstantTable2.ConstantKeyValue(0) - Results.Rho)
                StepA = -32
                GoTo L0
            Case -178
                Results.DE2 = ConstantTable2.ConstantKeyValue(0) +
                              (Results.MM2 - ConstantTable2.ConstantKeyValue(0)) * Results.Rho
                StepA = -30
                GoTo L0
            Case -177
                denomp2 = Results.MM2 * Results.Rho + (ConstantTable2.ConstantKeyValue(0) - Results.Rho)
                StepA = -28
                GoTo L0
            Case -176
                GoTo L3
        End Select
L1:
        StepA = TrialBoundsThree.GetCaseValue(103)
        GoTo L0
L2:
        p1e = ConstantTable2.ConstantKeyValue(5)
L3:
        ' Guarding denomp2 here mirrors the denomp1 test, so p2e never divides by the
        ' ConstantKeyValue(5) entry.
        If denomp2 <> ConstantTable2.ConstantKeyValue(5) Then
            p2e = Results.MM2 * Results.Rho / denomp2
        Else
            p2e = ConstantTable2.ConstantKeyValue(5)
        End If
        Results.RE1 = ConstantTable2.ConstantKeyValue(0) -
                      Results.COV * Results.COV * p1e * (ConstantTable2.ConstantKeyValue(0) - p1e)
        GoTo L5
L4:
        StepB = StepB Xor ConstantTable2.ConstantHashValue(208)
        Select Case StepB
            Case 179
                Results.RE2 = ConstantTable2.ConstantKeyValue(0) -
                              Results.COV * Results.COV * p2e * (ConstantTable2.ConstantKeyValue(0) - p2e)
                StepB = 7
                GoTo L4
            Case 180
                ' A DE1 equal to the ConstantKeyValue(5) entry falls through to L6 and is replaced
                ' by ConstantKeyValue(0); any other DE1 skips straight to L7 unchanged.
                If Results.DE1 <> ConstantTable2.ConstantKeyValue(5) Then
                    GoTo L7
                End If
                StepB = 6
                GoTo L4
            Case 181
                GoTo L6
        End Select
L5:
        StepB = ConstantTable2.ConstantHashValue(0)
        GoTo L4
L6:
        Results.DE1 = ConstantTable2.ConstantKeyValue(0)
L7:
        ' The same replacement is done for DE2, RE1 and RE2 so that RE1 and RE2 are never that
        ' entry when they divide into p1r and p2r.
        If Results.DE2 = ConstantTable2.ConstantKeyValue(5) Then Results.DE2 = ConstantTable2.ConstantKeyValue(0)
        If Results.RE1 = ConstantTable2.ConstantKeyValue(5) Then Results.RE1 = ConstantTable2.ConstantKeyValue(0)
        If Results.RE2 = ConstantTable2.ConstantKeyValue(5) Then Results.RE2 = ConstantTable2.ConstantKeyValue(0)
        N1 = Math.Ceiling(Results.K1 * Results.M1)
        N2 = Math.Ceiling(Results.KK2 * Results.MM2)
        ' KeqReq, the degrees argument for the quantile and OwensQ, depends on TestType; DegFree
        ' below always uses N1 + N2 whatever TestType is.
        If Results.TestType = 0 Then
            KeqReq = N1 + N2 - ConstantTable2.ConstantKeyValue(8)
        Else
            KeqReq = Results.K1 + Results.KK2 - ConstantTable2.ConstantKeyValue(8)
        End If
        p1r = Results.Sigma * Results.Sigma * Results.DE1 / Results.RE1
        GoTo L9
L8:
        StepC = StepC Xor ConstantTable2.ConstantHashValue(636)
        Select Case StepC
            Case -180
                ' With p1r = 4, N1 = 16, p2r = 9 and N2 = 36, SigmaXbar ≈ 0.707; arr and ber
                ' divide by it, so it must be set before them.
                Results.SigmaXbar = Math.Sqrt(p1r / N1 + p2r / N2)
                StepC = -2
                GoTo L8
            Case -179
                ' arr is the gap from Delta down to the lower limit EL in SigmaXbar units, ber the
                ' gap to the upper limit EU; with Delta = 0, EL = −2, EU = 2 and SigmaXbar = 1,
                ' arr = 2 and ber = −2.
                arr = (Results.Delta - Results.EL) / Results.SigmaXbar
                StepC = -28
                GoTo L8
            Case -178
                ' One critical value serves both limits: TUpper takes TCrit and TLower its
                ' negative.
                Results.TCrit = ApproximationMath.StudentTQuantile(ConstantTable2.ConstantKeyValue(0) - Results.Alpha, KeqReq)
                StepC = -29
                GoTo L8
            Case -177
                ' ScaledLower holds Sqrt(DegFree) until the −171 case overwrites it with TLower /
                ' ScaledLower. ScaledUpper is therefore right only if this case runs while the
                ' root is still there. With TCrit = 2 and DegFree = 16 the root is 4, ScaledUpper
                ' = 0.5 and ScaledLower becomes −0.5.
                ScaledUpper = TUpper / ScaledLower
                StepC = -27
                GoTo L8
            Case -176
                ' Slope is set to arr − ber here. L10 divides that difference by ScaledUpper −
                ' ScaledLower and is reached only when the two differ, so the division never has a
                ' zero divisor.
                Slope = arr - ber
                StepC = PASS_2025.ShapeFrm2.ComputeSelectorCode(122)
                GoTo L8
            Case -175
                If ScaledUpper <> ScaledLower Then
                    GoTo L10
                End If
                StepC = -32
                GoTo L8
            Case -174
                p2r = Results.Sigma * Results.Sigma * Results.DE2 / Results.RE2
                StepC = -4
                GoTo L8
            Case -173
                ' DegFree, TUpper, TLower and the root of DegFree are all set in this one case, so
                ' the scaled bounds below start from a consistent set.
                DegFree = N1 + N2 - ConstantTable2.ConstantKeyValue(8)
                TUpper = Results.TCrit
                TLower = -Results.TCrit
                ScaledLower = Math.Sqrt(DegFree)
                StepC = -1
                GoTo L8
            Case -172
                ber = (Results.Delta - Results.EU) / Results.SigmaXbar
                StepC = -31
                GoTo L8
            Case -171
                ScaledLower = TLower / ScaledLower
                StepC = -3
                GoTo L8
            Case -170
                GoTo L11
        End Select
L9:
        StepC = SampleSizeCalculator2.SelectConstant(71)
        GoTo L8
L10:
        ' With arr = 2, ber = −2, ScaledUpper = 0.5 and ScaledLower = −0.5, Slope = 4 / 1 = 4.
        Slope = (arr - ber) / (ScaledUpper - ScaledLower)
L11:
        ' ScaledUpper and ScaledLower are reused here to hold the two OwensQ results, so their
        ' earlier scaled-bound meaning is gone after these lines.
        ScaledUpper = ApproximationMath.OwensQ(KeqReq, TUpper, arr, Slope)
        ' When ber equals the ConstantKeyValue(5) entry the lower term is taken as Alpha instead
        ' of a second OwensQ call.
        If ber <> ConstantTable2.ConstantKeyValue(5) Then
            ScaledLower = ApproximationMath.OwensQ(KeqReq, TLower, ber, Slope)
        Else
            ScaledLower = Results.Alpha
        End If
        ' Power is the lower-limit term minus the upper-limit term, for example 0.9 − 0.15 = 0.75.
        Results.PowerTrial = ScaledLower - ScaledUpper
        ' A negative difference is raised to the ConstantKeyValue(5) entry, so PowerTrial never
        ' falls below it.
        If Results.PowerTrial < ConstantTable2.ConstantKeyValue(5) Then Results.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        GoTo L13
L12:
        StepA = -27
        GoTo L0
L13:
        ' BetaTrial is always derived after the clamp, so it reflects the clamped PowerTrial.
        Results.BetaTrial = ConstantTable2.ConstantKeyValue(0) - Results.PowerTrial
    End Sub
    ''' <summary>
    ''' Loads one position of Evar (second index ActiveRowPos) into Results and copies LimitsEqual,
    ''' TestType and AltHypo from Interface3. It resets the run flags and writes N1, N2, N, KK2 and
    ''' MM2 back into the same position. Field positions in Evar differ from those LoadAltResultsRow
    ''' uses.
    ''' </summary>
    Private Sub LoadResultsRow(ByRef OneOrNoChange As Integer, ByRef LastRun As Integer, ByRef ActiveRowPos As Integer,
                    ByRef DeltaStd As Double, ByRef SimulationAlpha As Double, ByRef Results As PowerTypes.CRMeanType,
                    ByRef Evar(,) As Double, ByRef Interface3 As PowerTypes.CRM2Type)
        Dim StepA As Integer, StepB As Integer, StepC As Integer
        ' Nested dispatch: StepB must decode to −171 for StepA to choose one of L4–L12; −172
        ' rearms both codes through L3 and −170 advances StepA through L0.
        OneOrNoChange = ConstantTable2.ConstantHashValue(0)
        GoTo L3
L0:
        StepA = StepA Xor ConstantTable2.ConstantHashValue(208)
        GoTo L2
L1:
        StepB = StepB Xor ConstantTable2.ConstantHashValue(633)
        Select Case StepB
            Case -172
                GoTo L3
            Case -171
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
                    Case 184
                        GoTo L12
                End Select
                StepB = -29
                GoTo L1
            Case -170
                GoTo L0
        End Select
L2:
        ' The StepB seed comes from SampleSizeCalculator2.SelectConstant rather than
        ' ConstantTable2, so the loop order also depends on that entry.
        StepB = SampleSizeCalculator2.SelectConstant(71)
        GoTo L1
L3:
        StepA = ConstantTable2.ConstantHashValue(6)
        StepB = -31
        GoTo L1
L4:
        Results.Alpha = Evar(ConstantTable2.ConstantHashValue(15), ActiveRowPos)
        StepA = 0
        GoTo L0
L5:
        Evar(ConstantTable2.ConstantHashValue(48), ActiveRowPos) = Results.Beta
        StepA = 11
        GoTo L0
L6:
        ' A Power equal to the ConstantKeyValue(9) entry leads to L13, which sets Beta and its
        ' grid cell to that entry; otherwise Beta is derived from Power.
        If Results.Power = ConstantTable2.ConstantKeyValue(9) Then
            GoTo L13
        End If
        StepA = 5
        GoTo L0
L7:
        Results.Power = Evar(ConstantTable2.ConstantHashValue(8), ActiveRowPos)
        StepA = 1
        GoTo L0
L8:
        LastRun = ConstantTable2.ConstantHashValue(0)
        StepA = 6
        GoTo L0
L9:
        ' LimitsEqual is copied in this loader; the alternative loader does not copy it.
        Results.LimitsEqual = Interface3.LimitsEqual
        StepA = 4
        GoTo L0
L10:
        ' Beta is derived from the Power held in Results, so Power must be read from the grid
        ' earlier.
        Results.Beta = ConstantTable2.ConstantKeyValue(0) - Results.Power
        StepA = 2
        GoTo L0
L11:
        Results.TestType = Interface3.TestType
        StepA = ConstantTable2.ConstantHashValue(12)
        GoTo L0
L12:
        GoTo L14
L13:
        Results.Beta = ConstantTable2.ConstantKeyValue(9)
        Evar(ConstantTable2.ConstantHashValue(48), ActiveRowPos) = ConstantTable2.ConstantKeyValue(9)
L14:
        ' EU and EL come from separate grid positions and become the upper and lower limits that
        ' SolvePowerTrial turns into ber and arr.
        Results.EU = Evar(ConstantTable2.ConstantHashValue(1), ActiveRowPos)
        GoTo L16
L15:
        StepC = StepC Xor ConstantTable2.ConstantHashValue(49)
        Select Case StepC
            Case 177
                Results.COV = Evar(ConstantTable2.ConstantHashValue(3), ActiveRowPos)
                StepC = 107
                GoTo L15
            Case 178
                Results.M1 = Evar(ConstantTable2.ConstantHashValue(25), ActiveRowPos)
                StepC = 30
                GoTo L15
            Case 179
                Results.EL = Evar(ConstantTable2.ConstantHashValue(2), ActiveRowPos)
                StepC = 28
                GoTo L15
            Case 180
                SimulationAlpha = ConstantTable2.ConstantKeyValue(9)
                StepC = 109
                GoTo L15
            Case 181
                Results.M2 = Evar(ConstantTable2.ConstantHashValue(4), ActiveRowPos)
                StepC = 110
                GoTo L15
            Case 182
                Interface3.ActAlpha = ConstantTable2.ConstantKeyValue(5)
                StepC = 111
                GoTo L15
            Case 183
                Results.Delta = Evar(ConstantTable2.ConstantHashValue(12), ActiveRowPos)
                StepC = 16
                GoTo L15
            Case 184
                DeltaStd = ConstantTable2.ConstantKeyValue(9)
                StepC = 31
                GoTo L15
            Case 185
                ' These writes store the Results fields KK2, MM2, N1, N2 and N into this row of
                ' the grid.
                Evar(ConstantTable2.ConstantHashValue(67), ActiveRowPos) = Results.MM2
                StepC = 104
                GoTo L15
            Case 186
                Evar(ConstantTable2.ConstantHashValue(68), ActiveRowPos) = Results.N2
                StepC = 21
                GoTo L15
            Case 187
                Results.Sigma = Evar(ConstantTable2.ConstantHashValue(7), ActiveRowPos)
                StepC = 23
                GoTo L15
            Case 188
                Results.Rho = Evar(ConstantTable2.ConstantHashValue(31), ActiveRowPos)
                StepC = 105
                GoTo L15
            Case 189
                Interface3.Active = ConstantTable2.ConstantHashValue(1)
                StepC = 29
                GoTo L15
            Case 190
                Evar(ConstantTable2.ConstantHashValue(64), ActiveRowPos) = Results.N
                StepC = 26
                GoTo L15
            Case 191
                Evar(ConstantTable2.ConstantHashValue(18), ActiveRowPos) = Results.KK2
                StepC = 18
                GoTo L15
            Case 192
                ' AltHypo is copied here as well, though SolvePowerTrial does not read it.
                Results.AltHypo = Interface3.AltHypo
                StepC = ConstantTable2.ConstantHashValue(120)
                GoTo L15
            Case 193
                Results.K2 = Evar(ConstantTable2.ConstantHashValue(24), ActiveRowPos)
                StepC = 25
                GoTo L15
            Case 194
                Results.K1 = Evar(ConstantTable2.ConstantHashValue(6), ActiveRowPos)
                StepC = 106
                GoTo L15
            Case 195
                Evar(ConstantTable2.ConstantHashValue(26), ActiveRowPos) = Results.N1
                StepC = 17
                GoTo L15
            Case 196
                Interface3.PowerTrial = ConstantTable2.ConstantKeyValue(5)
                StepC = 19
                GoTo L15
            Case 197
                ' The call passes the K, M and N fields of Results to
                ' SurvivalPowerCalc.SumOfCeilingProducts within the same loop that copies them to
                ' the grid.
                SurvivalPowerCalc.SumOfCeilingProducts(Results.K1, Results.K2, Results.KK2, Results.K, Results.M1,
                                                       Results.M2, Results.MM2, Results.N1, Results.N2, Results.N)
                StepC = 20
                GoTo L15
            Case 198
                Exit Sub
        End Select
L16:
        StepC = ConstantTable2.ConstantHashValue(87)
        GoTo L15
    End Sub
    ''' <summary>
    ''' Members are numbered consecutively from 0 to 21; only Alpha, Power, M1, M2, N1, N and K
    ''' carry field names, each one above its value in CrmAltField.
    ''' </summary>
    Private Enum CrmMeanField
        Slot0 = 0
        Slot1 = 1
        Slot2 = 2
        Slot3 = 3
        Slot4 = 4
        Alpha = 5
        Power = 6
        Slot7 = 7
        Slot8 = 8
        M1 = 9
        M2 = 10
        Slot11 = 11
        Slot12 = 12
        Slot13 = 13
        Slot14 = 14
        Slot15 = 15
        N1 = 16
        Slot17 = 17
        N = 18
        K = 19
        Slot20 = 20
        Slot21 = 21
    End Enum
End Module
