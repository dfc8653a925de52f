' Sets up and solves sample-size problems for two designs. In PowerSolver11,
' ProcessDetailVariables copies one column of the VE table into a VEDetailType record and rounds
' its sizes. DesignVE turns the record's P2, P11, N1, N2 and Alpha into a trial power through the
' standard normal quantile and CDF. Design and Design3 call DesignVE over and over: first they
' grow a size until the trial power reaches the target in A.Power, then they narrow the gap
' between the last failing size and the first passing size. In OneWayStatistics, SigmaBuild
' derives a contrast, effect size and noncentral t power for given group sizes, and
' OneWaySampleSize feeds it candidate totals and logs each trial.
Imports System.Math

Module PowerSolver11

    ''' <summary>
    ''' Builds the list of group codes selected by the group list.
    ''' </summary>
    ''' <param name="GL">The group list</param>
    ''' <param name="GI">The group code list</param>
    ''' <param name="GG">The selected group codes</param>
    ''' <param name="G">The number of groups</param>
    Private Sub NMBuild(ByRef GL() As Integer,
                        ByRef GI() As String, ByRef GG() As String, ByRef G As Integer)
        Dim I As Integer
        ' G takes the length of GL and GG is resized to match, so each entry of GL is an index
        ' into GI. For example, GL = {2, 0} gives G = 2 and GG = {GI(2), GI(0)}, and an empty GL
        ' gives G = 0 and an empty GG.
        G = GL.Count()
        ReDim GG(G - 1)
        For I = 0 To G - 1
            GG(I) = GI(GL(I))
        Next
    End Sub

    Private Sub ProcessDetailVariables(ByRef iter As Integer, ByRef J As Integer, ByRef CU As Integer, ByRef P2 As Double, ByRef r As Double, ByRef A As PowerTypes.VEDetailType, ByRef VE(,) As Double, ByRef B As PowerTypes.VEType)
        Dim NewN1 As Double
        Dim NewN2 As Double
        iter = 0
        J = 0
        A.Finish = 0
        A.iter = 0
        A.VEinput = B.VEinput
        A.P2 = VE(2, CU)
        A.Alpha = VE(3, CU)
        A.Power = VE(4, CU)
        A.Beta = ConstantTable2.ConstantKeyValue(0) - A.Power
        A.H1 = VE(1, CU)
        A.UseR = B.UseR

        ' VEinput sets how H1 is read. With 0, H1 is VE1 and P11 is derived from it and P2. With
        ' 1, H1 is P11 itself and VE1 is derived back from it. Other values leave P11 and VE1 as
        ' they were and go straight on to the sizes.
        Select Case A.VEinput
            Case 0
                ' When H1 equals ConstantKeyValue(9), P11 and VE1 take that same value and the
                ' method returns before N1 and N2 are read, without setting Ecode.
                If A.H1 = ConstantTable2.ConstantKeyValue(9) Then
                    A.P11 = ConstantTable2.ConstantKeyValue(9) : A.VE1 = ConstantTable2.ConstantKeyValue(9)
                    Exit Sub
                End If
                A.VE1 = A.H1
                A.P11 = (ConstantTable2.ConstantKeyValue(0) - A.VE1) * A.P2
                ' P11 must lie strictly between ConstantKeyValue(5) and ConstantKeyValue(0).
                ' Otherwise both results take ConstantKeyValue(9), Ecode becomes 1, and the sizes
                ' are left unprocessed.
                If A.P11 <= ConstantTable2.ConstantKeyValue(5) Or A.P11 >= ConstantTable2.ConstantKeyValue(0) Then
                    A.P11 = ConstantTable2.ConstantKeyValue(9) : A.VE1 = ConstantTable2.ConstantKeyValue(9) : A.Ecode = 1
                    Exit Sub
                End If
            Case 1
                A.P11 = A.H1
                If A.P11 <= ConstantTable2.ConstantKeyValue(5) Or A.P11 >= ConstantTable2.ConstantKeyValue(0) Then
                    A.P11 = ConstantTable2.ConstantKeyValue(9) : A.VE1 = ConstantTable2.ConstantKeyValue(9) : A.Ecode = 1
                    Exit Sub
                End If
                ' This inverts the case 0 formula, so VE1 and P11 agree whichever of the two was
                ' entered.
                A.VE1 = ConstantTable2.ConstantKeyValue(0) - A.P11 / A.P2
        End Select

        A.N1 = VE(ConstantTable2.ConstantHashValue(15), CU)
        A.N2 = VE(ConstantTable2.ConstantHashValue(8), CU)
        ' For UseR values other than 0, 1 or 2, NewN1 and NewN2 keep their Double default of zero,
        ' so both sizes become zero. In case 2, N1 becomes the rounded fraction N2 /
        ' ConstantKeyValue(10) of the rounded input N1, and N2 is what remains of the rounded N1.
        Select Case B.UseR
            ' With UseR 0 both sizes are rounded on their own; N1 is raised to at least
            ' ConstantKeyValue(0), but N2 has no bound.
            Case 0
                NewN1 = NumericHelpers.RoundHalfAway(A.N1)
                If NewN1 < ConstantTable2.ConstantKeyValue(0) Then NewN1 = ConstantTable2.ConstantKeyValue(0)
                NewN2 = NumericHelpers.RoundHalfAway(A.N2)
            ' With UseR 1, N2 is read as a ratio and becomes the rounded absolute product with the
            ' already bounded N1. For example, N1 = 10.4 and a ratio of 1.5 give NewN1 = 10 and
            ' NewN2 = 15 when the bound does not apply.
            Case 1
                NewN1 = NumericHelpers.RoundHalfAway(A.N1)
                If NewN1 < ConstantTable2.ConstantKeyValue(0) Then NewN1 = ConstantTable2.ConstantKeyValue(0)
                NewN2 = Abs(NumericHelpers.RoundHalfAway(NewN1 * A.N2))
            Case 2
                NewN1 = Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(A.N1) * A.N2 / ConstantTable2.ConstantKeyValue(10)))
                If NewN1 < ConstantTable2.ConstantKeyValue(0) Then NewN1 = ConstantTable2.ConstantKeyValue(0)
                NewN2 = Abs(NumericHelpers.RoundHalfAway(A.N1) - NewN1)
        End Select
        A.N1 = NewN1
        A.N2 = NewN2
        A.Old1 = ConstantTable2.ConstantKeyValue(9)
        A.Old2 = ConstantTable2.ConstantKeyValue(9)
    End Sub

    Private Sub DesignVE(ByRef A As PowerTypes.VEDetailType, ByRef form As PASS_2025.PanelFrm)

        Dim r As Double
        Dim r0 As Double
        Dim N1P2 As Double
        Dim N2P2 As Double
        Dim N1P11 As Double
        Dim GltN As Double
        Dim LltN As Double
        Dim Var As Double
        Dim VarLL As Double

        ' ZCrit is the standard normal quantile at ConstantKeyValue(0) minus Alpha; below it
        ' scales the spread term of r.
        A.ZCrit = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - A.Alpha)
        LltN = (A.P2 - A.P11) / A.P2
        GltN = A.N2 / A.N1
        N1P2 = A.N1 * A.P2
        N2P2 = A.N2 * A.P2
        N1P11 = A.N1 * A.P11
        ' r0 and r are the first group's share of a weighted total, with N1 weighted by P11 and by
        ' P2 respectively and N2 weighted by P2 in both. For example, N1 = N2 = 100, P2 = 0.2 and
        ' P11 = 0.1 give r0 = 10/30 and r = 20/40.
        r0 = N1P11 / (N1P11 + N2P2)
        r = N1P2 / (N1P2 + N2P2)
        ' Var starts as ZCrit times the spread term of r, then subtracts the square root of the
        ' P11-weighted total times the shift r - r0. Abs keeps Sqrt from ever receiving a negative
        ' argument.
        Var = A.ZCrit * Sqrt(Abs(r * (ConstantTable2.ConstantKeyValue(0) - r)))
        Var = Var - Sqrt(Abs(N1P11 + N2P2)) * (r - r0)
        VarLL = Sqrt(Abs(r0 * (ConstantTable2.ConstantKeyValue(0) - r0)))

        ' If the spread term of r0 is not above ConstantKeyValue(5), the division is skipped and
        ' the trial gets fixed PowerTrial and BetaTrial values. Not (x > y) also catches a NaN
        ' spread.
        If Not (VarLL > ConstantTable2.ConstantKeyValue(5)) Then
            A.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            A.BetaTrial = ConstantTable2.ConstantKeyValue(0)
            Exit Sub
        End If
        Var = Var / VarLL
        ' PowerTrial is ConstantKeyValue(0) minus the normal CDF at the standardized Var. Design
        ' and Design3 read it after every call.
        A.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Var)
        A.BetaTrial = ConstantTable2.ConstantKeyValue(0) - A.PowerTrial ' Current Type II Error Prob.
    End Sub

    Private Sub Design(ByVal Power As Double, ByRef A As PowerTypes.VEDetailType, ByRef form As PASS_2025.PanelFrm)
        Dim Smallest_N As Double = ConstantTable2.ConstantKeyValue(0)
        Dim HIGH_2nd_N As Double = ConstantTable2.ConstantKeyValue(19)
        Dim INTERATIONS As Integer
        Dim i As Integer
        Dim C As PowerTypes.VEDetailType

        ' A.Power serves as the fixed target throughout, while C.Power is overwritten with trial
        ' results during narrowing.
        C = CType(WindowHelpers.DeepCopy(A), PowerTypes.VEDetailType)
        INTERATIONS = 0

        ' In the expansion phase, N1 starts at ConstantKeyValue(19) and is multiplied by
        ' ConstantKeyValue(8) after each failing trial, and Smallest_N keeps the failing size. The
        ' phase stops at the first passing size, after ConstantHashValue(149) passes, or once a
        ' failing size exceeds GlobalState.MaxSampSize.
        For i = 1 To ConstantTable2.ConstantHashValue(149)
            C.N1 = HIGH_2nd_N
            Select Case C.UseR
                Case 0
                    C.N2 = Power
                Case 1
                    C.N2 = C.N1 * Power
                Case 2
                    C.N2 = C.N1 * (ConstantTable2.ConstantKeyValue(10) - Power) / Power
            End Select
            DesignVE(C, form)
            If C.PowerTrial >= A.Power Then
                HIGH_2nd_N = C.N1
                INTERATIONS = 1
                Exit For
            End If
            HIGH_2nd_N = HIGH_2nd_N * ConstantTable2.ConstantKeyValue(8)
            Smallest_N = C.N1
            If Smallest_N > GlobalState.MaxSampSize Then Exit For
        Next i

        ' INTERATIONS is 1 only when a passing size was found. Otherwise label 50 sets N1, Alpha
        ' and Power to ConstantKeyValue(9) and leaves N2 as it was.
        If INTERATIONS <> 1 Then GoTo 50

        Dim Dinit As Double = ConstantTable2.ConstantKeyValue(20)
        Dim RMIN As Double = ConstantTable2.ConstantKeyValue(27)
        Dim RR As Double = ConstantTable2.ConstantKeyValue(5)
        Dim DR As Double = ConstantTable2.ConstantKeyValue(5)
        Dim STARTING_N As Integer
        Dim DELTA As Double

        ' In the narrowing phase, each trial size is the ceiling of the bracket sum divided by
        ' ConstantKeyValue(8). A passing size lowers HIGH_2nd_N and records its power in Dinit; a
        ' failing size raises Smallest_N and records its power in RMIN. The loop ends after
        ' ConstantHashValue(32) passes, when the same N1 and N2 repeat, or when Dinit - RMIN falls
        ' below ConstantKeyValue(29).
        For STARTING_N = 1 To ConstantTable2.ConstantHashValue(32)
            C.N1 = Ceiling((Smallest_N + HIGH_2nd_N) / ConstantTable2.ConstantKeyValue(8))
            Select Case C.UseR
                Case 0
                    C.N2 = Power
                Case 1
                    C.N2 = C.N1 * Power
                Case 2
                    C.N2 = C.N1 * (ConstantTable2.ConstantKeyValue(10) - Power) / Power
            End Select
            DesignVE(C, form)
            C.Power = C.PowerTrial
            If C.Power >= A.Power Then
                HIGH_2nd_N = C.N1
                Dinit = C.Power
            Else
                Smallest_N = C.N1
                RMIN = C.Power
            End If
            DELTA = Dinit - RMIN
            If (RR = C.N1 And DR = C.N2) OrElse DELTA < ConstantTable2.ConstantKeyValue(29) Then Exit For

            RR = C.N1
            DR = C.N2
        Next STARTING_N

        ' HIGH_2nd_N is only ever set from passing sizes, so the result takes its ceiling and
        ' rebuilds N2 from it. DesignVE then runs again so that PowerTrial matches the returned
        ' sizes.
        A.N1 = Ceiling(HIGH_2nd_N)
        Select Case A.UseR
            Case 0
                A.N2 = Power
            Case 1
                A.N2 = A.N1 * Power
            Case 2
                A.N2 = A.N1 * (ConstantTable2.ConstantKeyValue(10) - Power) / Power
        End Select
        C.N1 = A.N1
        C.N2 = A.N2
        DesignVE(C, form)
        ' A receives the whole of C, including C.Power, which now holds the power of the last
        ' narrowing trial.
        A = C
        Exit Sub

50:
        A.N1 = ConstantTable2.ConstantKeyValue(9)
        A.Alpha = ConstantTable2.ConstantKeyValue(9)
        A.Power = ConstantTable2.ConstantKeyValue(9)

    End Sub

    Private Sub Design3(ByRef A As PowerTypes.VEDetailType, ByRef form As PASS_2025.PanelFrm)
        Dim Smallest_N As Double = ConstantTable2.ConstantKeyValue(0)
        Dim HIGH_2nd_N As Double = ConstantTable2.ConstantKeyValue(19)
        Dim INTERATIONS As Integer
        Dim i As Integer
        Dim C As PowerTypes.VEDetailType

        ' UseR is set to 0 on A before the copy, so the record returned in A also carries UseR 0;
        ' the search then runs over N2 with N1 held fixed.
        A.UseR = 0
        C = CType(WindowHelpers.DeepCopy(A), PowerTypes.VEDetailType)
        INTERATIONS = 0

        For i = 1 To ConstantTable2.ConstantHashValue(149)
            C.N2 = HIGH_2nd_N
            DesignVE(C, form)
            If C.PowerTrial >= A.Power Then
                HIGH_2nd_N = C.N2
                INTERATIONS = 1
                Exit For
            End If
            HIGH_2nd_N = HIGH_2nd_N * ConstantTable2.ConstantKeyValue(8)
            Smallest_N = C.N2
            If Smallest_N > GlobalState.MaxSampSize Then Exit For
        Next i

        If INTERATIONS <> 1 Then GoTo 50

        Dim Dinit As Double = ConstantTable2.ConstantKeyValue(20)
        Dim RMIN As Double = ConstantTable2.ConstantKeyValue(27)
        Dim RR As Double = ConstantTable2.ConstantKeyValue(5)
        Dim DR As Double = ConstantTable2.ConstantKeyValue(5)
        Dim STARTING_N As Integer
        Dim DELTA As Double

        For STARTING_N = 1 To ConstantTable2.ConstantHashValue(32)
            C.N2 = Ceiling((Smallest_N + HIGH_2nd_N) / ConstantTable2.ConstantKeyValue(8))
            DesignVE(C, form)
            C.Power = C.PowerTrial
            If C.Power >= A.Power Then
                HIGH_2nd_N = C.N2
                Dinit = C.Power
            Else
                Smallest_N = C.N2
                RMIN = C.Power
            End If
            DELTA = Dinit - RMIN
            ' C.N1 does not change in this method, so the repeat test in effect compares N2 alone.
            If (RR = C.N1 And DR = C.N2) OrElse DELTA < ConstantTable2.ConstantKeyValue(29) Then Exit For

            RR = C.N1
            DR = C.N2
        Next STARTING_N

        C.N2 = Ceiling(HIGH_2nd_N)
        DesignVE(C, form)
        A = C
        Exit Sub

50:
        ' On failure N2, not N1, is set to ConstantKeyValue(9), since N2 is the size this search
        ' varies.
        A.N2 = ConstantTable2.ConstantKeyValue(9)
        A.Alpha = ConstantTable2.ConstantKeyValue(9)
        A.Power = ConstantTable2.ConstantKeyValue(9)

    End Sub

    Private Enum VeField As Integer
        H1 = 1
        Power = 2
        Alpha = 3
        Beta = 4
        N1 = 5
        Sample = 6
        Test = 8
    End Enum

    Private Enum ResultField As Integer
        Start = 1
        N1 = 2
        [Stop] = 3
        Middle = 6
        Limit = 8
        [Step] = 5
        Ceiling = 17
        Floor = 18
        Tolerance = 21
        Residual = 22
        Total = 24
    End Enum

End Module

Module OneWayStatistics

    Private Function FormatHeading(ByVal Mode As Integer, ByVal Text As String) As String
        Dim Result As String = Text
        ' Text changes only when it contains the 864082 delimiter and each SplitFields call
        ' returns 2. Mode 0 joins Parts(1), a separator, Parts(2) and SubParts(1); other modes
        ' keep Parts(1) alone.
        If InStr(Text, StringTable.GetString(864082)) > 0 Then
            Dim Parts(0) As String
            If DelimitedTextParser.SplitFields(Text, StringTable.GetString(864082), Parts) = 2 Then
                Dim SubParts(0) As String
                If DelimitedTextParser.SplitFields(Text, StringTable.GetString(864064), SubParts) = 2 Then
                    Select Case Mode
                        Case 0
                            Result = Parts(1) & StringTable.GetString(864228) & Parts(2) & SubParts(1)
                        Case Else
                            Result = Parts(1)
                    End Select
                End If
            End If
        End If
        Return Result
    End Function

    Private Sub SigmaBuild(ByRef G As SampleSizeCalc.OneWayDetailType)
        Dim CB As Double
        Dim Ni As Double
        Dim i As Integer
        Dim Sum2 As Double
        Dim sem As Double
        Dim SigmaM As Double
        Dim HalfL As Double
        Dim LRing As Double
        Dim AlphaC As Object
        Dim AInv As Double
        Dim B1 As Double
        Dim B2 As Double
        Dim B3 As Double
        Dim B4 As Double

        CB = ConstantTable2.ConstantKeyValue(5)
        ' Ni(0) holds the total and Ni(1) to Ni(G.G) hold the groups, so gi(0) is the total used
        ' to turn group sizes into the shares ci.
        Dim ci(G.G) As Double
        Dim gi(G.G) As Double
        For i = 0 To G.G
            gi(i) = G.Ni(i)
        Next i
        For i = 1 To G.G
            If gi(0) > ConstantTable2.ConstantKeyValue(5) Then
                ci(i) = gi(i) / gi(0)
            Else
                ci(i) = ConstantTable2.ConstantKeyValue(5)
            End If
            CB = CB + (ci(i) * G.Mu(i))
        Next i
        ' For the InType given by ConstantHashValue(15), each coefficient becomes Ni(i) times the
        ' deviation of Mu(i) from CB. It is then divided by the root of the weighted sum of
        ' deviations raised to ConstantKeyValue(8). If that root is not above ConstantKeyValue(5),
        ' Con.Coef keeps its previous values.
        If G.Con.InType = ConstantTable2.ConstantHashValue(15) Then
            Dim CoefTemp(G.G) As Double
            Sum2 = ConstantTable2.ConstantKeyValue(5)
            For i = 1 To G.G
                CoefTemp(i) = G.Ni(i) * (G.Mu(i) - CB)
                Sum2 = Sum2 + G.Ni(i) * ((G.Mu(i) - CB) ^ ConstantTable2.ConstantKeyValue(8))
            Next i
            Sum2 = Sqrt(Abs(Sum2))
            If Sum2 > ConstantTable2.ConstantKeyValue(5) Then
                For i = 1 To G.G
                    G.Con.Coef(i) = CoefTemp(i) / Sum2
                Next i
            End If
        End If
        ' G.CB is recomputed from Con.Coef, so the local CB serves only the coefficient rebuild
        ' above.
        G.CB = ConstantTable2.ConstantKeyValue(5)
        For i = 1 To G.G
            G.CB = G.CB + G.Con.Coef(i) * G.Mu(i)
        Next i
        Dim TEMPC(G.G) As Double
        Dim GT As Double
        GT = gi(0)
        G.SigmaM = ConstantTable2.ConstantKeyValue(5)
        sem = ConstantTable2.ConstantKeyValue(5)
        SigmaM = ConstantTable2.ConstantKeyValue(5)
        ' sem adds up Coef(i) times Mu(i), and SigmaM adds Coef(i) squared over Ni(i), but only
        ' for groups whose size exceeds ConstantKeyValue(5).
        For i = 1 To G.G
            Ni = G.Con.Coef(i)
            sem = sem + (Ni * G.Mu(i))
            If G.Ni(i) > ConstantTable2.ConstantKeyValue(5) Then
                SigmaM = SigmaM + (Ni * Ni / G.Ni(i))
            End If
        Next i
        sem = Abs(sem)
        SigmaM = Sqrt(Abs(SigmaM))
        G.Se = SigmaM
        ' SigmaM is the absolute contrast divided by Se and by the square root of the total. When
        ' Sigma exceeds ConstantKeyValue(5), HalfL becomes that ratio over Sigma, squared, times
        ' the total, and its root, signed like G.CB, gives Delta.
        G.SigmaM = sem / SigmaM / Sqrt(G.Ni(0))
        If G.Sigma > ConstantTable2.ConstantKeyValue(5) Then G.ES = G.SigmaM / G.Sigma
        If G.Sigma > ConstantTable2.ConstantKeyValue(5) Then HalfL = (G.SigmaM * G.SigmaM) / (G.Sigma * G.Sigma) * G.Ni(0) Else HalfL = ConstantTable2.ConstantKeyValue(5)
        G.Phi1 = G.CB / G.Se
        AlphaC = ConstantTable2.ConstantKeyValue(0) - G.Alpha
        ' The degrees of freedom are the total minus the number of groups; for example, three
        ' groups of 10 give 27.
        LRing = gi(0) - G.G
        G.Delta = Sqrt(Abs(HalfL)) * Sign(G.CB)
        ' AltHypo chooses the tails. 1 takes the noncentral CDF at the t quantile at Alpha. 2
        ' takes the upper tail past the quantile at ConstantKeyValue(0) minus Alpha. 3 splits
        ' Alpha by ConstantKeyValue(8), uses the absolute Delta and adds both tails. Any other
        ' value leaves ActualPower unchanged.
        Select Case G.AltHypo
            Case 1
                G.ActualPower = ApproximationMath.NoncentralTCdf(ApproximationMath.StudentTQuantile(G.Alpha, LRing), LRing, G.Delta)
            Case 2
                AInv = ConstantTable2.ConstantKeyValue(0) - G.Alpha
                G.ActualPower = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.NoncentralTCdf(ApproximationMath.StudentTQuantile(AInv, LRing), LRing, G.Delta)
            Case 3
                G.Delta = Abs(G.Delta)
                AInv = G.Alpha / ConstantTable2.ConstantKeyValue(8)
                B1 = ApproximationMath.StudentTQuantile(AInv, LRing)
                B3 = ApproximationMath.NoncentralTCdf(B1, LRing, G.Delta)
                AInv = ConstantTable2.ConstantKeyValue(0) - G.Alpha / ConstantTable2.ConstantKeyValue(8)
                B2 = ApproximationMath.StudentTQuantile(AInv, LRing)
                B4 = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.NoncentralTCdf(B2, LRing, G.Delta)
                G.ActualPower = B3 + B4
        End Select
    End Sub

    Private Sub OneWaySampleSize(ByRef G As SampleSizeCalc.OneWayDetailType, ByRef form As PASS_2025.PanelFrm)
        Dim Bin As StatModels.BinInfo
        Dim GN As Double
        Dim i As Integer
        Dim m As Integer
        Dim dosub As Integer

        ' Bin searches totals between ConstantKeyValue(0) and GlobalState.MaxSampSize, and the
        ' first pass tries ConstantKeyValue(19) in place of the value taken from the bounds.
        FormNavigator.ClampToRange(Bin.Limit)
        Bin.BinCount = 2
        Bin.LowN = ConstantTable2.ConstantKeyValue(0)
        Bin.HighN = GlobalState.MaxSampSize
        Bin.Pass = 0
        ' The loop exits once LowN equals HighN or Bin.Done is true. In this method only the
        ' collapse step below changes the bounds, and Done is not set here.
        Do
            Bin.Pass = Bin.Pass + 1
            If Bin.HighN - Bin.LowN <= ConstantTable2.ConstantKeyValue(0) Then
                Bin.LowN = Bin.HighN
            End If
            GN = Fix((Bin.LowN + Bin.HighN) / ConstantTable2.ConstantKeyValue(8))
            If Bin.Pass = 1 Then GN = ConstantTable2.ConstantKeyValue(19)
            ' Ni is rebuilt on every pass: each group gets the absolute truncated share R(i) of
            ' GN, and Ni(0) starts at ConstantKeyValue(5) and adds them up. For example, R(i) =
            ' 0.5 for two groups with GN = 25 gives 12 each.
            ReDim G.Ni(G.G)
            G.Ni(0) = ConstantTable2.ConstantKeyValue(5)
            For i = 1 To G.G
                G.Ni(i) = Abs(-Fix(G.Ri.R(i) * GN))
                G.Ni(0) = G.Ni(0) + G.Ni(i)
            Next i
            SigmaBuild(G)
            ' Bin.Power carries the target G.Power and Bin.Weight the achieved power; both go to
            ' WriteBinLog together with the trial size.
            Bin.Power = G.Power
            Bin.Weight = G.ActualPower
            Bin.TrialN = GN
            dosub = 0
            LogWriter.WriteBinLog(dosub, Bin, form)
        Loop Until (Bin.LowN = Bin.HighN) Or Bin.Done

        ' If the last trial's achieved power differs from the target by more than
        ' ConstantKeyValue(157), N and every Ni entry, the total included, are set to
        ' ConstantKeyValue(9).
        If Abs(Bin.Power - Bin.Weight) > ConstantTable2.ConstantKeyValue(157) Then
            G.N = ConstantTable2.ConstantKeyValue(9)
            For m = 0 To G.G
                G.Ni(m) = ConstantTable2.ConstantKeyValue(9)
            Next m
        End If
    End Sub

    Private Enum TailKind As Integer
        Positive = 0
        Negative = 1
    End Enum

    Private Enum TestKind As Integer
        Empty = 0
        Mean = 1
        Lower = 2
        Control = 3
    End Enum

    Private Enum LinkKind As Integer
        Exact = 0
        Lower = 1
        Corrected = 2
    End Enum

    Private Enum ErrorKind As Integer
        Equal = 0
        LowerBound = 1
        Kappa = 2
        Corrected = 3
    End Enum

End Module
