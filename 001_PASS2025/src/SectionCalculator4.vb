''' <summary>
''' Prepares the inputs of a simulation over three groups, T, R and P, and its model text.
''' ComputeSampleSizes copies column J of YPlot and the PassTS settings into an M3SimType record.
''' PanSimSetFormula later reads that record's counts, alphas and EquivTestType to set degrees of
''' freedom and Student t quantiles, so on the same record it must run after ComputeSampleSizes.
''' ComputeVariance turns random draws into a mean and sample variance, and SetSimModel normalises a
''' model string in SimData before DistributionSampling.ParseModel parses it.
''' </summary>
Module SectionCalculator4

    ''' <summary>
    ''' Nploty and J2 are reset to zero and Mdl is filled in place; YPlot is only read, except that
    ''' SampleSizeType 3 writes ConstantKeyValue(80) into YPlot(2, J).
    ''' </summary>
    Public Sub ComputeSampleSizes(ByRef Nploty As Integer, ByRef J2 As Integer, ByRef J As Integer, ByRef Mdl As SimulationMath.M3SimType, ByRef YPlot As Double(,), ByRef PassTS As PowerTypes.PassTSimType, ByRef PanelFrm As PASS_2025.PanelFrm)
        Dim NumerTHIGH As Double
        Dim DenomTHIGH As Double
        Nploty = 0
        With Mdl
            J2 = 0
            .NormalType = PassTS.NormalType
            .EquivTestType = PassTS.EquivTestProc
            .AlphaLower = YPlot(ConstantTable2.ConstantHashValue(6), J)
            .AlphaUpper = YPlot(8, J)
            .Beta = YPlot(1, J)

            ' Case 1 splits the total in row ConstantHashValue(68) by three fractions and rounds
            ' each up: fractions 0.5, 0.3 and 0.2 of 25 give 13, 8 and 5, summing to 26 rather
            ' than 25. Case 3 and any unlisted type set no count, so the counts keep what Mdl
            ' already held.
            Select Case PassTS.SampleSizeType
                Case 0
                    .CountT = YPlot(2, J)
                    .CountR = YPlot(2, J)
                    .CountP = YPlot(2, J)

                Case 1
                    .CountT = Math.Ceiling(YPlot(ConstantTable2.ConstantHashValue(120), J) * YPlot(ConstantTable2.ConstantHashValue(68), J))
                    .CountR = Math.Ceiling(YPlot(ConstantTable2.ConstantHashValue(86), J) * YPlot(ConstantTable2.ConstantHashValue(68), J))
                    .CountP = Math.Ceiling(YPlot(24, J) * YPlot(ConstantTable2.ConstantHashValue(68), J))

                Case 2
                    .CountT = YPlot(2, J)
                    .CountR = YPlot(3, J)
                    .CountP = YPlot(4, J)

                Case 3
                    YPlot(2, J) = ConstantTable2.ConstantKeyValue(80)

                ' Same fractions and rounding up as case 1, applied to a base count from
                ' ConstantKeyValue(80) instead of the table.
                Case 4
                    .CountB = ConstantTable2.ConstantKeyValue(80)
                    .CountT = Math.Ceiling(.CountB * YPlot(ConstantTable2.ConstantHashValue(120), J))
                    .CountR = Math.Ceiling(.CountB * YPlot(ConstantTable2.ConstantHashValue(86), J))
                    .CountP = Math.Ceiling(.CountB * YPlot(24, J))

            End Select

            ' Each count is raised to at least ConstantKeyValue(8) after rounding, so CountN can
            ' exceed the table total. The floored counts also feed the degrees-of-freedom
            ' subtractions in PanSimSetFormula.
            If .CountT < ConstantTable2.ConstantKeyValue(8) Then
                .CountT = ConstantTable2.ConstantKeyValue(8)
            End If

            If .CountR < ConstantTable2.ConstantKeyValue(8) Then
                .CountR = ConstantTable2.ConstantKeyValue(8)
            End If

            If .CountP < ConstantTable2.ConstantKeyValue(8) Then
                .CountP = ConstantTable2.ConstantKeyValue(8)
            End If

            .CountN = .CountT + .CountR + .CountP

            .UT = YPlot(ConstantTable2.ConstantHashValue(25), J)
            .UR = YPlot(ConstantTable2.ConstantHashValue(4), J)
            .UP = YPlot(ConstantTable2.ConstantHashValue(3), J)
            ' EA places UT between UP and UR: UT = 12, UP = 10 and UR = 14 give 2 / 4 = 0.5. When
            ' the denominator equals ConstantKeyValue(5), the division is skipped and EA takes
            ' that same value.
            NumerTHIGH = .UT - .UP
            DenomTHIGH = .UR - .UP
            If DenomTHIGH <> ConstantTable2.ConstantKeyValue(5) Then
                .EA = NumerTHIGH / DenomTHIGH
            Else
                .EA = ConstantTable2.ConstantKeyValue(5)
            End If

            ' SDType 0 uses row 12 for all three groups and SDType 1 reads rows 12, 13 and 14. Any
            ' other value leaves ST, SR and SP as they were.
            Select Case PassTS.SDType
                Case 0
                    .ST = YPlot(12, J)
                    .SR = .ST
                    .SP = .ST
                Case 1
                    .ST = YPlot(12, J)
                    .SR = YPlot(13, J)
                    .SP = YPlot(14, J)
            End Select

            .Power = ConstantTable2.ConstantKeyValue(0) - .Beta
            .Old1 = ConstantTable2.ConstantKeyValue(9)
            .Old2 = ConstantTable2.ConstantKeyValue(9)

            .EquivLower = YPlot(5, J)
            .EquivUpper = YPlot(6, J)
        End With

    End Sub

    ''' <summary>
    ''' Each result is a ratio. The numerator is the sum of variance-over-size terms raised to
    ''' ConstantKeyValue(8), and the denominator sums each term raised to that power and divided by
    ''' its size minus ConstantKeyValue(0). A denominator not above ConstantKeyValue(5) yields
    ''' ConstantKeyValue(5) without dividing. Outputs that DFType does not select keep their caller
    ''' values.
    ''' </summary>
    Private Sub FindDegreesOfFreedom(ByRef DFType As Integer,
                                     ByRef VarA As Double,
                                     ByRef VarB As Double,
                                     ByRef VarC As Double,
                                     ByRef SizeA As Double,
                                     ByRef SizeB As Double,
                                     ByRef SizeC As Double,
                                     ByRef WeightA As Double,
                                     ByRef WeightB As Double,
                                     ByRef DFA As Double,
                                     ByRef DFB As Double,
                                     ByRef DFC As Double
                                     )
        Dim Numer As Double
        Dim Denom As Double
        Dim WeightSq As Double
        Dim Compl As Double
        Select Case DFType
            ' DFType 2 pairs A with C for DFA, and A with B scaled by the squared weight for DFB
            ' (WeightA) and DFC (WeightB); C does not enter DFB or DFC.
            Case 2
                Numer = (VarA / SizeA + VarC / SizeC) ^ ConstantTable2.ConstantKeyValue(8)
                Denom = (VarA / SizeA) ^ ConstantTable2.ConstantKeyValue(8) / (SizeA - ConstantTable2.ConstantKeyValue(0)) + (VarC / SizeC) ^ ConstantTable2.ConstantKeyValue(8) / (SizeC - ConstantTable2.ConstantKeyValue(0))
                If Denom > ConstantTable2.ConstantKeyValue(5) Then
                    DFA = Numer / Denom
                Else
                    DFA = ConstantTable2.ConstantKeyValue(5)
                End If

                WeightSq = WeightA * WeightA
                Numer = (VarA / SizeA + WeightSq * VarB / SizeB) ^ ConstantTable2.ConstantKeyValue(8)
                Denom = (VarA / SizeA) ^ ConstantTable2.ConstantKeyValue(8) / (SizeA - ConstantTable2.ConstantKeyValue(0)) + (WeightSq * VarB / SizeB) ^ ConstantTable2.ConstantKeyValue(8) / (SizeB - ConstantTable2.ConstantKeyValue(0))
                If Denom > ConstantTable2.ConstantKeyValue(5) Then
                    DFB = Numer / Denom
                Else
                    DFB = ConstantTable2.ConstantKeyValue(5)
                End If

                WeightSq = WeightB * WeightB
                Numer = (VarA / SizeA + WeightSq * VarB / SizeB) ^ ConstantTable2.ConstantKeyValue(8)
                Denom = (VarA / SizeA) ^ ConstantTable2.ConstantKeyValue(8) / (SizeA - ConstantTable2.ConstantKeyValue(0)) + (WeightSq * VarB / SizeB) ^ ConstantTable2.ConstantKeyValue(8) / (SizeB - ConstantTable2.ConstantKeyValue(0))
                If Denom > ConstantTable2.ConstantKeyValue(5) Then
                    DFC = Numer / Denom
                Else
                    DFC = ConstantTable2.ConstantKeyValue(5)
                End If

            Case 1
                Numer = (VarA / SizeA + VarC / SizeC) ^ ConstantTable2.ConstantKeyValue(8)
                Denom = (VarA / SizeA) ^ ConstantTable2.ConstantKeyValue(8) / (SizeA - ConstantTable2.ConstantKeyValue(0)) + (VarC / SizeC) ^ ConstantTable2.ConstantKeyValue(8) / (SizeC - ConstantTable2.ConstantKeyValue(0))
                If Denom > ConstantTable2.ConstantKeyValue(5) Then
                    DFA = Numer / Denom
                Else
                    DFA = ConstantTable2.ConstantKeyValue(5)
                End If

                ' DFB and DFC also add a C term weighted by ConstantKeyValue(0) minus the weight,
                ' raised to ConstantKeyValue(8), so all three groups contribute.
                WeightSq = WeightA * WeightA
                Compl = (ConstantTable2.ConstantKeyValue(0) - WeightA) ^ ConstantTable2.ConstantKeyValue(8)
                Numer = (VarA / SizeA + WeightSq * VarB / SizeB + Compl * VarC / SizeC) ^ ConstantTable2.ConstantKeyValue(8)
                Denom = (VarA / SizeA) ^ ConstantTable2.ConstantKeyValue(8) / (SizeA - ConstantTable2.ConstantKeyValue(0)) + (WeightSq * VarB / SizeB) ^ ConstantTable2.ConstantKeyValue(8) / (SizeB - ConstantTable2.ConstantKeyValue(0)) + (Compl * VarC / SizeC) ^ ConstantTable2.ConstantKeyValue(8) / (SizeC - ConstantTable2.ConstantKeyValue(0))
                If Denom > ConstantTable2.ConstantKeyValue(5) Then
                    DFB = Numer / Denom
                Else
                    DFB = ConstantTable2.ConstantKeyValue(5)
                End If

                WeightSq = WeightB * WeightB
                Compl = (ConstantTable2.ConstantKeyValue(0) - WeightB) ^ ConstantTable2.ConstantKeyValue(8)
                Numer = (VarA / SizeA + WeightSq * VarB / SizeB + Compl * VarC / SizeC) ^ ConstantTable2.ConstantKeyValue(8)
                Denom = (VarA / SizeA) ^ ConstantTable2.ConstantKeyValue(8) / (SizeA - ConstantTable2.ConstantKeyValue(0)) + (WeightSq * VarB / SizeB) ^ ConstantTable2.ConstantKeyValue(8) / (SizeB - ConstantTable2.ConstantKeyValue(0)) + (Compl * VarC / SizeC) ^ ConstantTable2.ConstantKeyValue(8) / (SizeC - ConstantTable2.ConstantKeyValue(0))
                If Denom > ConstantTable2.ConstantKeyValue(5) Then
                    DFC = Numer / Denom
                Else
                    DFC = ConstantTable2.ConstantKeyValue(5)
                End If

            ' Only DFB and DFC are assigned; DFA keeps its caller value, and a DFType outside 0 to
            ' 2 assigns nothing.
            Case 0
                WeightSq = WeightA * WeightA
                Compl = (ConstantTable2.ConstantKeyValue(0) - WeightA) ^ ConstantTable2.ConstantKeyValue(8)
                Numer = (VarA / SizeA + WeightSq * VarB / SizeB + Compl * VarC / SizeC) ^ ConstantTable2.ConstantKeyValue(8)
                Denom = (VarA / SizeA) ^ ConstantTable2.ConstantKeyValue(8) / (SizeA - ConstantTable2.ConstantKeyValue(0)) + (WeightSq * VarB / SizeB) ^ ConstantTable2.ConstantKeyValue(8) / (SizeB - ConstantTable2.ConstantKeyValue(0)) + (Compl * VarC / SizeC) ^ ConstantTable2.ConstantKeyValue(8) / (SizeC - ConstantTable2.ConstantKeyValue(0))
                If Denom > ConstantTable2.ConstantKeyValue(5) Then
                    DFB = Numer / Denom
                Else
                    DFB = ConstantTable2.ConstantKeyValue(5)
                End If

                WeightSq = WeightB * WeightB
                Compl = (ConstantTable2.ConstantKeyValue(0) - WeightB) ^ ConstantTable2.ConstantKeyValue(8)
                Numer = (VarA / SizeA + WeightSq * VarB / SizeB + Compl * VarC / SizeC) ^ ConstantTable2.ConstantKeyValue(8)
                Denom = (VarA / SizeA) ^ ConstantTable2.ConstantKeyValue(8) / (SizeA - ConstantTable2.ConstantKeyValue(0)) + (WeightSq * VarB / SizeB) ^ ConstantTable2.ConstantKeyValue(8) / (SizeB - ConstantTable2.ConstantKeyValue(0)) + (Compl * VarC / SizeC) ^ ConstantTable2.ConstantKeyValue(8) / (SizeC - ConstantTable2.ConstantKeyValue(0))
                If Denom > ConstantTable2.ConstantKeyValue(5) Then
                    DFC = Numer / Denom
                Else
                    DFC = ConstantTable2.ConstantKeyValue(5)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Each quantile is StudentTQuantile at ConstantKeyValue(0) minus an alpha, with the degrees of
    ''' freedom that match that limit.
    ''' </summary>
    Private Sub PanSimSetFormula(ByRef M As SimulationMath.M3SimType, ByRef PassTS As PowerTypes.PassTSimType)
        Select Case PassTS.TestType
            ' TestType 0 derives degrees of freedom from the counts: sums of two counts subtract
            ' ConstantKeyValue(8), and the three-count sum subtracts ConstantKeyValue(51).
            Case 0
                Select Case M.EquivTestType
                    Case 2
                        M.DegFree1 = M.CountT + M.CountP - ConstantTable2.ConstantKeyValue(8)
                        M.DegFree2 = M.CountT + M.CountR - ConstantTable2.ConstantKeyValue(8)
                        M.Xb1 = ApproximationMath.StudentTQuantile(ConstantTable2.ConstantKeyValue(0) - M.AlphaLower, M.DegFree1)
                        M.XbL = ApproximationMath.StudentTQuantile(ConstantTable2.ConstantKeyValue(0) - M.AlphaUpper, M.DegFree2)
                        ' The upper limit uses the same alpha and degrees of freedom as the lower
                        ' limit, so its quantile is copied rather than recomputed.
                        M.XbU = M.XbL
                    Case 1
                        M.DegFree1 = M.CountT + M.CountP - ConstantTable2.ConstantKeyValue(8)
                        M.DegFree2 = M.CountT + M.CountR + M.CountP - ConstantTable2.ConstantKeyValue(51)
                        M.Xc1 = ApproximationMath.StudentTQuantile(ConstantTable2.ConstantKeyValue(0) - M.AlphaLower, M.DegFree1)
                        M.XcL = ApproximationMath.StudentTQuantile(ConstantTable2.ConstantKeyValue(0) - M.AlphaUpper, M.DegFree2)
                        M.XcU = M.XcL
                    Case 0
                        M.DegFree2 = M.CountT + M.CountR + M.CountP - ConstantTable2.ConstantKeyValue(51)
                        M.XdL = ApproximationMath.StudentTQuantile(ConstantTable2.ConstantKeyValue(0) - M.AlphaLower, M.DegFree2)
                        M.XdU = ApproximationMath.StudentTQuantile(ConstantTable2.ConstantKeyValue(0) - M.AlphaUpper, M.DegFree2)
                End Select
            ' TestType 1 computes no degrees of freedom; it reads DegFree1, DegFree2Lower and
            ' DegFree2Upper as already stored on M, so the upper and lower quantiles can differ.
            Case 1
                Select Case M.EquivTestType
                    Case 2
                        M.Xb1 = ApproximationMath.StudentTQuantile(ConstantTable2.ConstantKeyValue(0) - M.AlphaLower, M.DegFree1)
                        M.XbL = ApproximationMath.StudentTQuantile(ConstantTable2.ConstantKeyValue(0) - M.AlphaUpper, M.DegFree2Lower)
                        M.XbU = ApproximationMath.StudentTQuantile(ConstantTable2.ConstantKeyValue(0) - M.AlphaUpper, M.DegFree2Upper)

                    Case 1
                        M.Xc1 = ApproximationMath.StudentTQuantile(ConstantTable2.ConstantKeyValue(0) - M.AlphaLower, M.DegFree1)
                        M.XcL = ApproximationMath.StudentTQuantile(ConstantTable2.ConstantKeyValue(0) - M.AlphaUpper, M.DegFree2Lower)
                        M.XcU = ApproximationMath.StudentTQuantile(ConstantTable2.ConstantKeyValue(0) - M.AlphaUpper, M.DegFree2Upper)

                    Case 0
                        M.XdL = ApproximationMath.StudentTQuantile(ConstantTable2.ConstantKeyValue(0) - M.AlphaLower, M.DegFree2Lower)
                        M.XdU = ApproximationMath.StudentTQuantile(ConstantTable2.ConstantKeyValue(0) - M.AlphaUpper, M.DegFree2Upper)
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Draws N values, scaled by Scale and shifted by Offset, then returns their average, the sum
    ''' of squared deviations and the sample variance through Avg, SumSq and S2. For N below 2,
    ''' nothing is assigned and the caller's values remain.
    ''' </summary>
    Public Sub ComputeVariance(ByRef I As Integer,
                               ByRef N As Integer,
                               ByRef Offset As Double,
                               ByRef Scale As Double,
                               ByRef Avg As Double,
                               ByRef S2 As Double,
                               ByRef SumSq As Double)

        If N >= 2 Then

            ' XArray(N) has indices 0 to N; the loops fill and read only 1 to N.
            Dim XArray(N) As Double
            Dim J As Integer
            Dim M As Integer
            Dim K As Double    'Holds XArray(M) - Avg

            Avg = ConstantTable2.ConstantKeyValue(5)
            For J = 1 To N
                XArray(J) = DistributionSampling.NextRandom(I) * Scale + Offset
                Avg += XArray(J)
            Next J

            ' The deviations need the finished mean, so a second pass runs over the stored draws;
            ' this is why the draws are kept in XArray.
            Avg = Avg / N
            SumSq = ConstantTable2.ConstantKeyValue(5)
            For M = 1 To N
                K = XArray(M) - Avg
                SumSq += K * K
            Next M
            ' Divides by N - 1: SumSq = 2 with N = 3 gives S2 = 1.
            S2 = SumSq / (N - 1)
        End If

    End Sub

    ''' <summary>
    ''' SampleCount is the absolute value of the first panel value, rounded to an Integer by CInt.
    ''' MdlTitle keeps the text as entered, and Model is upper-cased and has one StringTable string
    ''' replaced before Model2 takes a copy of it.
    ''' </summary>
    Private Sub SetSimModel(ByRef Index As Integer,
                            ByRef ModelText As String,
                            ByRef Panels As PassStructures.PanelObjType(),
                            ByRef SimData As SimulationMath.SimDataType,
                            ByRef ParseFlag As Integer,
                            ByRef Message As String)
        Dim ParseText As String = Nothing
        SimData.SampleCount = CInt(Math.Abs(NumericHelpers.GetNumberNormalized(Panels(Index).ValueArray(0))))
        SimData.Model = ModelText
        SimData.Model1 = ModelText
        SimData.MdlTitle = SimData.Model
        SimData.Model = UCase(SimData.Model)
        SimData.Model = TextFormatter.ReplaceWithCompareMode(0, SimData.Model, StringTable.GetString(914005), StringTable.GetString(914149))
        ' The Force flags are cleared so values from an earlier model on the same SimData do not
        ' carry into this parse.
        SimData.ForceInteger = 0
        SimData.ForcePositive = 0
        SimData.ForceExp = 0
        SimData.ForceLog = 0
        SimData.ForceSQR = 0
        SimData.Model2 = SimData.Model
        ' ParseModel gets a local copy, so any change it makes through its text argument stays in
        ' ParseText.
        ParseText = SimData.Model
        DistributionSampling.ParseModel(ParseText, SimData, ParseFlag, Message)
        ' Only a ParseFlag of 0 upper-cases Model2 again and gives Model1, still in its original
        ' case, its own StringTable replacement.
        If ParseFlag = 0 Then
            SimData.Model2 = UCase(SimData.Model2)
            SimData.Model1 = TextFormatter.ReplaceWithCompareMode(0, SimData.Model1, StringTable.GetString(914149), StringTable.GetString(914428))
        End If
    End Sub

    Private Enum SoilGrade
        Dense = 0
        Compact = 1
        Loose = 2
    End Enum

End Module
