''' <summary>
''' Estimates how often correlation tests reject, by resampling from a large master population of
''' paired values and counting rejections at fixed critical values. LoadIterationSettings reads one
''' column of the Powers table into Iter and pushes the model parameters into the four distribution
''' sets. ComputeCriticalValues fills the thresholds Z12, Z1 and Z2 for test slots 0 to 2, and
''' RunPowerSimulation compares each sample's statistic against them. GenerateCorrelatedData builds
''' the paired master arrays that RunPowerSimulation draws from. Test 0 uses Pearson's r, test 1 a
''' t-transformed Spearman rho, and test 2 Kendall's normal score, each applied to the alpha pair
''' and the power pair of arrays.
''' </summary>
Module CorrelationSimulator

#Region "Public Subs to Simulate Correlation Tests"

#Region "Support Routines"
   ''' <summary>
   ''' Adds one to MatchCount only when MatData(i, k) equals CurrentEntry and row i is none of the
   ''' three excluded rows (UseColumn2, UseColumn3, MasterIdentifier); otherwise MatchCount is left
   ''' as passed in.
   ''' </summary>
   Private Sub CountEntryMatch(ByVal MatData As Integer(,), ByVal i As Integer,
                    ByVal k As Integer, ByVal CurrentEntry As Integer,
                    ByVal MasterIdentifier As Integer, ByVal UseColumn2 As Integer,
                    ByVal UseColumn3 As Integer, ByRef MatchCount As Integer)

      '     Purpose: Figure out if another entry matches

      If (MatData(i, k) = CurrentEntry) Then

         If (UseColumn2 <> i) And (UseColumn3 <> i) And (MasterIdentifier <> i) Then

            MatchCount = MatchCount + 1

         End If

      End If

   End Sub

   ''' <summary>
   ''' Each distribution parameter and component weight carries a DType index; a nonzero DType means
   ''' its value is taken from Iter.X(DType), while zero keeps the stored value. Iter.X must
   ''' therefore be sized to the largest DType in use. After the values are written, the component
   ''' weights are renormalized.
   ''' </summary>
   Private Sub ApplyIterationParameters(ByRef Iter As PowerTypes.Corr1SimIterType, ByRef Info As SimulationMath.SimDataType)

      '    Purpose: Fix up the distribution parameters for a component.

      Dim n, j, DistNum, DType As Integer
      Dim i As Integer = 0

      For DistNum = 1 To Info.NComps

         With Info.Comp(DistNum)

            n = .NDist

            For j = 1 To n

               For i = 1 To .Dist(j).NParms

                  DType = .Dist(j).Parms(i).DType

                  If (DType <> 0) Then

                     .Dist(j).Parms(i).D = Iter.X(DType)

                  End If

               Next i

            Next j

            DType = .Weight.DType

            If (DType <> 0) Then

               .Weight.D = Iter.X(DType)

            End If

         End With

      Next DistNum

      ' Weights may have just been overwritten from Iter.X, so they are renormalized before the
      ' distributions are sampled.
      Call DistributionSampling.NormalizeComponentWeights(Info)

   End Sub

   ''' <summary>
   ''' Slot 0 of Z12, Z1 and Z2 is filled by ComputeConvertedValue, slot 1 by the Student t routine
   ''' below, and slot 2 by ComputeSecondaryValue. These slot numbers match the test index j in
   ''' RunPowerSimulation.
   ''' </summary>
   Private Sub ComputeCriticalValues(ByVal NTests As Integer,
                   ByVal NumVars As Integer,
                   ByRef Iter As PowerTypes.Corr1SimIterType)

      ReDim Iter.Z12(NTests)
      ReDim Iter.Z1(NTests)
      ReDim Iter.Z2(NTests)

      Call PowerCalculator9.ComputeConvertedValue(Iter.Alpha, Iter.Alpha1, Iter.N,
                        Iter.Corr0, Iter.Z12(0), Iter.Z1(0), Iter.Z2(0), NumVars)

      ' Iter.Alpha1 is passed ByRef and is overwritten here with the tail probability actually
      ' used.
      Call ComputeTCriticalValues(Iter.Alpha, Iter.Alpha1, Iter.N,
                    Iter.Z12(1), Iter.Z1(1), Iter.Z2(1), NumVars)

      Call PowerCalculator9.ComputeSecondaryValue(Iter.Alpha, Iter.Alpha1, Iter.N,
                    Iter.Z12(2), Iter.Z1(2), Iter.Z2(2), NumVars)

   End Sub

   ''' <summary>
   ''' Uses the averages passed in rather than recomputing them, and reads elements 1 to N. For
   ''' example, X = 1,2,3 and Y = 2,4,6 with averages 2 and 4 give S1 = 2, S2 = 8 and S12 = 4, so
   ''' the denominator is 4 and r = 1.
   ''' </summary>
   Private Function ComputePearsonCorrelation(ByVal N As Integer, ByVal Avg1 As Double,
                             ByVal Avg2 As Double, ByVal X As Double(),
                             ByVal Y As Double()) As Double

      Dim i As Integer
      Dim Xtemp, Ytemp, Denom, Corr, S1, S12, S2 As Double

      S1 = 0.0#
      S12 = 0.0#
      S2 = 0.0#

      For i = 1 To N

         Xtemp = X(i) - Avg1
         Ytemp = Y(i) - Avg2

         S1 = S1 + Xtemp * Xtemp
         S2 = S2 + Ytemp * Ytemp
         S12 = S12 + Xtemp * Ytemp

      Next i

      Denom = System.Math.Sqrt(System.Math.Abs(S1 * S2))

      ' A zero variance in either series makes the denominator zero, and r is then reported as 0
      ' instead of dividing.
      If (Denom > 0.0#) Then

         Corr = S12 / Denom

      Else

         Corr = 0.0#

      End If

      Return Corr

   End Function

   ''' <summary>
   ''' Critical values use N - 2 degrees of freedom. Cases 1 and 2 set only Corr12, as one-sided
   ''' cutoffs at 1 - alpha and at alpha. Cases 0 and 3 set only Lower and Upper, splitting alpha in
   ''' two. For example, alpha = 0.05 with N = 20 uses probabilities 0.025 and 0.975 at 18 degrees
   ''' of freedom.
   ''' </summary>
   Private Sub ComputeTCriticalValues(ByRef Alpha1X As Double,
                        ByRef Alpha1Y As Double,
                        ByRef N As Double,
                        ByRef Corr12 As Double,
                        ByRef Lower As Double, ByRef Upper As Double,
                        ByRef NumVars As Integer)

      Dim UseCase As Integer
      Dim TempUpper, Temp As Double

      TempUpper = N - 2.0#

      UseCase = NumVars

      Select Case UseCase

         Case 1

            Alpha1Y = 1.0# - Alpha1X

            Corr12 = ApproximationMath.StudentTQuantile(Alpha1Y, TempUpper)

         Case 2

            Alpha1Y = Alpha1X

            Corr12 = ApproximationMath.StudentTQuantile(Alpha1Y, TempUpper)

         Case 0, 3

            Alpha1Y = Alpha1X / 2.0#

            Upper = ApproximationMath.StudentTQuantile(Alpha1Y, TempUpper)

            Temp = 1.0# - Alpha1Y

            Lower = ApproximationMath.StudentTQuantile(Temp, TempUpper)

            ' Makes sure Lower is not above Upper whatever order StudentTQuantile returns them in.
            If (Lower > Upper) Then

               Call NumericHelpers.SwapDoubleRefs(Lower, Upper)

            End If

      End Select

   End Sub

   ''' <summary>
   ''' Powers holds one column per test setting. Rows 1 to 5 hold Corr0, Corr1, Alpha, Beta and N,
   ''' and further rows hold model parameters. N is floored at 1 so that the sample size used later
   ''' is at least one.
   ''' </summary>
   Private Sub LoadIterationSettings(ByRef i As Integer, ByRef k As Integer,
                         ByRef TestNum As Integer, ByRef Iter As PowerTypes.Corr1SimIterType,
                         ByRef Powers As Double(,), ByRef Sim As PowerTypes.Corr1SimRunType)

      i = 0

      k = 0

      Iter.Corr0 = Powers(1, TestNum)
      Iter.Corr1 = Powers(2, TestNum)
      Iter.Alpha = Powers(3, TestNum)
      Iter.Beta = Powers(4, TestNum)

      Iter.Power = 1.0# - Iter.Beta

      Iter.N = Powers(5, TestNum)

      If (Iter.N < 1.0#) Then

         Iter.N = 1.0#

      End If

      ' Iter.X is resized to cover every DType index that ApplyIterationParameters may look up.
      ReDim Iter.X(Sim.SimPowerX.Parameters.LenParms)

      If (Sim.BivariateNormal = 1) Then

         ' A parameter slot is loaded only for bivariate normal runs, and only when any of the
         ' four parameter sets flags that slot as nonzero; otherwise X keeps the zero left by
         ' ReDim.
         If (Sim.SimAlphaX.Parameters.P(1) Or
             Sim.SimPowerX.Parameters.P(1) Or
             Sim.SimAlphaY.Parameters.P(1) Or Sim.SimPowerY.Parameters.P(1)) <> 0 Then

            Iter.X(1) = Powers(6, TestNum)

         End If

         If (Sim.SimAlphaX.Parameters.P(2) Or
             Sim.SimPowerX.Parameters.P(2) Or
             Sim.SimAlphaY.Parameters.P(2) Or Sim.SimPowerY.Parameters.P(2)) <> 0 Then

            Iter.X(2) = Powers(7, TestNum)

         End If

         If (Sim.SimAlphaX.Parameters.P(3) Or
             Sim.SimPowerX.Parameters.P(3) Or
             Sim.SimAlphaY.Parameters.P(3) Or Sim.SimPowerY.Parameters.P(3)) <> 0 Then

            Iter.X(3) = Powers(8, TestNum)

         End If

         If (Sim.SimAlphaX.Parameters.P(4) Or
             Sim.SimPowerX.Parameters.P(4) Or
             Sim.SimAlphaY.Parameters.P(4) Or Sim.SimPowerY.Parameters.P(4)) <> 0 Then

            Iter.X(4) = Powers(9, TestNum)

         End If

         If (Sim.SimAlphaX.Parameters.P(5) Or
             Sim.SimPowerX.Parameters.P(5) Or
             Sim.SimAlphaY.Parameters.P(5) Or Sim.SimPowerY.Parameters.P(5)) <> 0 Then

            Iter.X(5) = Powers(ConstantTable2.ConstantHashValue(4), TestNum)

         End If

      End If

      Iter.Old1 = ConstantTable2.ConstantKeyValue(9)

      Iter.Old2 = ConstantTable2.ConstantKeyValue(9)

      ' All four distribution sets are updated from the same Iter.X, so the alpha and power data
      ' share one parameter vector.
      Call ApplyIterationParameters(Iter, Sim.SimAlphaY)

      Call ApplyIterationParameters(Iter, Sim.SimPowerY)

      Call ApplyIterationParameters(Iter, Sim.SimAlphaX)

      Call ApplyIterationParameters(Iter, Sim.SimPowerX)

   End Sub

   ''' <summary>
   ''' Runs SampleCount replications. Each draws k = N rows with replacement from the NMaster master
   ''' rows, then evaluates every active test on the alpha pair and on the power pair. Power and
   ''' alpha rates are the rejection counts divided by NCnt. Iter.Z12, Z1 and Z2 must already hold
   ''' critical values for indexes 0 to NumTests.
   ''' </summary>
   Private Sub RunPowerSimulation(ByRef AlphaXData As Double(), ByRef PowerXData As Double(),
                        ByRef AlphaYData As Double(), ByRef PowerYData As Double(),
                        ByRef Iter As PowerTypes.Corr1SimIterType, ByRef Sim As PowerTypes.Corr1SimRunType,
                        ByRef QForm As PASS_2025.PanelFrm)

      Dim j, k, m, t, Pick, NMaster, NumSims As Integer
      Dim PowerCount(Sim.NumTests) As Integer
      Dim AlphaCount() As Integer
      Dim AvgStat, AvgX, AvgY, StatAlpha, StatPower As Double
      Dim SpearAlpha, SpearPower, TauAlpha, ZAlpha, TauPower, ZPower As Double
      Dim MeanAX, MeanAY, MeanPX, MeanPY, Count As Double
      Dim AXi(), AYi(), PXi(), PYi() As Double

      ReDim AlphaCount(Sim.NumTests)
      ReDim Iter.H.AlphaTrial(Sim.NumTests)
      ReDim Iter.H.BetaTrial(Sim.NumTests)
      ReDim Iter.H.PowerTrial(Sim.NumTests)

      k = CInt(Iter.N)

      Sim.SimPowerX.NCnt = 0

      NMaster = Sim.SimPowerX.NMaster

      AvgStat = 0.0#
      AvgX = 0.0#
      AvgY = 0.0#

      NumSims = Sim.SimPowerX.SampleCount

      For m = 1 To NumSims

         If (m Mod ConstantTable2.ConstantHashValue(541)) = 0 Then

            Call RichTextFormatter.InsertTaggedText(QForm.RichTextBox_Notes, "Simulation " & m & " of " & Sim.SimPowerX.SampleCount & " with a Sample Size of " & k)
            Call WindowHelpers.HighlightSelectionRed()

         End If

         ReDim AXi(k)
         ReDim AYi(k)
         ReDim PXi(k)
         ReDim PYi(k)

         MeanAX = 0.0#
         MeanAY = 0.0#
         MeanPX = 0.0#
         MeanPY = 0.0#
         Count = 0.0#

         For t = 1 To k

            ' One Pick indexes all four master arrays, so each drawn row keeps its X and Y values
            ' paired as they were generated.
            Pick = PseudoRandom.NextIntInRange(1, NMaster)

            AXi(t) = AlphaXData(Pick)
            PXi(t) = PowerXData(Pick)
            AYi(t) = AlphaYData(Pick)
            PYi(t) = PowerYData(Pick)

            MeanAX = MeanAX + AXi(t)
            MeanAY = MeanAY + AYi(t)
            MeanPX = MeanPX + PXi(t)
            MeanPY = MeanPY + PYi(t)
            Count = Count + 1.0#

         Next t

         ' Count equals k, so this holds whenever the sample size is at least one.
         If (Count >= 1.0#) Then

            Sim.SimPowerX.NCnt = Sim.SimPowerX.NCnt + 1

            For j = 0 To Sim.NumTests

               If Sim.TestActive(j) Then

                  Select Case j

                     Case 0

                        ' The sums become means only here, once per replication, because index 0
                        ' is visited once; the other tests work on ranks and do not use the means.
                        MeanAX = MeanAX / Count
                        MeanAY = MeanAY / Count

                        AvgX = AvgX + MeanAX
                        AvgY = AvgY + MeanAY

                        MeanPX = MeanPX / Count
                        MeanPY = MeanPY / Count

                        StatAlpha = ComputePearsonCorrelation(k, MeanAX, MeanAY, AXi, AYi)
                        StatPower = ComputePearsonCorrelation(k, MeanPX, MeanPY, PXi, PYi)

                     Case 1

                        ' The t form r * sqrt((k - 2) / (1 - r^2)) needs k >= 3. For example, rho
                        ' = 0.5 with k = 10 gives sqrt(8 / 0.75) = 3.266, so t = 1.633. When |rho|
                        ' = 1 the statistic is set to 0 to avoid a zero denominator.
                        If (k >= 3) Then

                           SpearAlpha = ComputeSpearmanCorrelation(k, AXi, AYi)
                           SpearPower = ComputeSpearmanCorrelation(k, PXi, PYi)

                           If (System.Math.Abs(SpearAlpha) < 1.0#) Then

                              StatAlpha = SpearAlpha * System.Math.Sqrt(System.Math.Abs((k - 2.0#) / (1.0# - System.Math.Pow(SpearAlpha, 2.0#))))

                           Else

                              StatAlpha = 0.0#

                           End If

                           If (System.Math.Abs(SpearPower) < 1.0#) Then

                              StatPower = SpearPower * System.Math.Sqrt(System.Math.Abs((k - 2.0#) / (1.0# - System.Math.Pow(SpearPower, 2.0#))))

                           Else

                              StatPower = 0.0#

                           End If

                        Else

                           StatAlpha = 0.0#
                           StatPower = 0.0#

                        End If

                     Case 2

                        ' Only the tie-corrected normal score (the second output) is compared with
                        ' the critical values; tau itself is discarded here.
                        Call ComputeKendallTau(k, AXi, AYi, TauAlpha, ZAlpha)
                        Call ComputeKendallTau(k, PXi, PYi, TauPower, ZPower)

                        StatAlpha = ZAlpha
                        StatPower = ZPower

                  End Select

                  ' AltHypo 1 rejects above Z12(j), 2 rejects below Z12(j), and 0 or 3 reject
                  ' outside the interval from Z1(j) to Z2(j).
                  Select Case Sim.AltHypo

                     Case 1

                        If (StatPower > Iter.Z12(j)) Then PowerCount(j) = PowerCount(j) + 1

                        If (StatAlpha > Iter.Z12(j)) Then AlphaCount(j) = AlphaCount(j) + 1

                     Case 2

                        If (StatPower < Iter.Z12(j)) Then PowerCount(j) = PowerCount(j) + 1

                        If (StatAlpha < Iter.Z12(j)) Then AlphaCount(j) = AlphaCount(j) + 1

                     Case 0, 3

                        If (StatPower < Iter.Z1(j) Or StatPower > Iter.Z2(j)) Then PowerCount(j) = PowerCount(j) + 1

                        If (StatAlpha < Iter.Z1(j) Or StatAlpha > Iter.Z2(j)) Then AlphaCount(j) = AlphaCount(j) + 1

                        AvgStat = AvgStat + StatAlpha

                  End Select

               End If

            Next j

         End If

      Next m

      AvgStat = AvgStat / Sim.SimPowerX.NCnt

      ' With no completed replications, every rate is set to a fixed constant instead of being
      ' divided by zero.
      If (Sim.SimPowerX.NCnt > 0) Then

         For j = 0 To Sim.NumTests

            If Sim.TestActive(j) Then

               Iter.H.PowerTrial(j) = PowerCount(j) / Sim.SimPowerX.NCnt
               Iter.H.BetaTrial(j) = 1.0# - Iter.H.PowerTrial(j)
               Iter.H.AlphaTrial(j) = AlphaCount(j) / Sim.SimPowerX.NCnt

            End If

         Next j

      Else

         For j = 0 To Sim.NumTests

            Iter.H.BetaTrial(j) = ConstantTable2.ConstantKeyValue(9)
            Iter.H.PowerTrial(j) = ConstantTable2.ConstantKeyValue(9)
            Iter.H.AlphaTrial(j) = ConstantTable2.ConstantKeyValue(9)

         Next j

      End If

   End Sub

   ''' <summary>
   ''' Produces the master arrays p and Q. On a first run they are drawn as bivariate normal pairs
   ''' with correlation RhoPop. On later runs values are drawn from the Info and BivInfo
   ''' distributions and then reordered by pair swaps until their correlation is near RhoPop.
   ''' AdjustCount is set to 1 when the target is not reached.
   ''' </summary>
   Private Sub GenerateCorrelatedData(ByVal NumPrevRuns As Integer,
                   ByRef Info As SimulationMath.SimDataType,
                   ByRef BivInfo As SimulationMath.SimDataType,
                   ByRef RhoPop As Double,
                   ByRef p As Double(),
                   ByRef Q As Double(),
                   ByRef AdjustCount As Integer,
                   ByRef QForm As PASS_2025.PanelFrm)

      Dim i, Temp, NMaster, NumIters, MaxIters, StepCount, SameCount, Pick1, Pick2, FillCount As Integer
      Dim Matrix1(), Matrix2() As Integer
      Dim XData(), YData() As Double
      Dim MeanX, MeanY, SumXSq, YSum2, CurrentVal, T1, TempCurrentVal, PrevCorr, CorrInc As Double
      Dim XiBar, YiBar, Scale, Dx, Dy, Dx1, Dy1, Dxn, Dyn, OldPart, NewPart As Double

      MaxIters = Info.MaxIters
      CorrInc = Info.CorrInc

      NMaster = Info.NMaster

      Call RichTextFormatter.InsertTaggedText(QForm.RichTextBox_Notes, "Successful Completion of Simulation Run")
      Call WindowHelpers.HighlightSelectionRed()

      '   If NumPrevRuns = 0, then fill with normal variates

      If NumPrevRuns = 0 Then

         ReDim p(NMaster), Q(NMaster)

         Scale = Math.Sqrt(Math.Abs(1.0# - RhoPop * RhoPop))

         For i = 1 To NMaster

            FillCount = 1

            XiBar = DistributionSampling.DrawStandardNormal(FillCount)

            FillCount = 1

            YiBar = DistributionSampling.DrawStandardNormal(FillCount)

            p(i) = XiBar

            ' Q = rho * Z1 + sqrt(1 - rho^2) * Z2 has unit variance and correlation rho with p =
            ' Z1; this path returns without changing AdjustCount.
            Q(i) = XiBar * RhoPop + YiBar * Scale

         Next i

         Return

      End If

      ' Matrix1 and Matrix2 start as identity orderings. Only Matrix1 is permuted later, so the Y
      ' values stay in place while the X values are rearranged against them.
      ReDim Matrix1(NMaster), Matrix2(NMaster)
      AdjustCount = 0

      For i = 1 To NMaster

         Matrix1(i) = i
         Matrix2(i) = i

      Next i

      NumIters = 0

      Call DistributionSampling.GenerateBoundedSamples(NMaster, Info, XData)
      Call DistributionSampling.GenerateBoundedSamples(NMaster, BivInfo, YData)

      MeanX = Info.MeanData
      MeanY = BivInfo.MeanData

      SumXSq = 0.0#
      YSum2 = 0.0#
      CurrentVal = 0.0#

      For i = 1 To NMaster

         Dx = XData(Matrix1(i)) - MeanX
         Dy = YData(Matrix2(i)) - MeanY

         CurrentVal = CurrentVal + Dx * Dy
         SumXSq = SumXSq + Dx * Dx
         YSum2 = YSum2 + Dy * Dy

      Next i

      ' A permutation leaves both sums of squares unchanged, so this denominator stays valid for
      ' every later swap, and only the cross-product sum has to be updated.
      T1 = Math.Sqrt(Math.Abs(SumXSq * YSum2))

      If (T1 <> 0.0#) Then

         TempCurrentVal = CurrentVal / T1

      Else

         TempCurrentVal = 0.0#

      End If

      PrevCorr = ConstantTable2.ConstantKeyValue(27)

      ' The loop ends when the correlation is within CorrInc of RhoPop, after MaxIters swaps
      ' tried, or after a fixed number of consecutive steps with no change in correlation.
      StepCount = 0

      '         Exchange ranks until the correlation is close enough

      Do While (Math.Abs(TempCurrentVal - RhoPop) > CorrInc And NumIters < MaxIters And SameCount < ConstantTable2.ConstantHashValue(4532))

         StepCount = StepCount + 1

         If (StepCount Mod ConstantTable2.ConstantHashValue(29)) = 0 Then

            Call RichTextFormatter.InsertTaggedText(QForm.RichTextBox_Notes, "Simulation Step " & StepCount & " and Current Corr = " & TextFormatter.FormatWithPattern(TempCurrentVal, "Decimal"))
            Call WindowHelpers.HighlightSelectionRed()

         End If

         NumIters = NumIters + 1

         Pick1 = PseudoRandom.NextIntInRange(1, NMaster)

         Pick2 = Pick1

         ' Redraws until the two positions differ, so NMaster must be at least 2 for this loop to
         ' end.
         Do While (Pick1 = Pick2)

            Pick2 = PseudoRandom.NextIntInRange(1, NMaster)

         Loop

         Dx1 = XData(Matrix1(Pick1)) - MeanX
         Dy1 = YData(Matrix2(Pick1)) - MeanY

         Dxn = XData(Matrix1(Pick2)) - MeanX
         Dyn = YData(Matrix2(Pick2)) - MeanY

         ' Swapping the X values of the two positions changes only these two cross-product terms.
         ' For example, Dx1 = 1, Dy1 = -1, Dxn = -1 and Dyn = 1 give OldPart = -2 and NewPart = 2,
         ' raising the cross-product sum by 4.
         OldPart = Dx1 * Dy1 + Dxn * Dyn
         NewPart = Dx1 * Dyn + Dxn * Dy1

         ' A swap is kept only when it moves the correlation toward RhoPop; rejected swaps leave
         ' both CurrentVal and Matrix1 unchanged.
         If (TempCurrentVal < RhoPop) Then

            If (NewPart > OldPart) Then

               CurrentVal = CurrentVal - OldPart + NewPart

               Temp = Matrix1(Pick1)
               Matrix1(Pick1) = Matrix1(Pick2)
               Matrix1(Pick2) = Temp

            End If

         Else

            If (NewPart < OldPart) Then

               CurrentVal = CurrentVal - OldPart + NewPart

               Temp = Matrix1(Pick1)
               Matrix1(Pick1) = Matrix1(Pick2)
               Matrix1(Pick2) = Temp

            End If

         End If

         If (T1 <> 0.0#) Then

            TempCurrentVal = CurrentVal / T1

         Else

            TempCurrentVal = 0.0#

         End If

         ' An exact repeat of the previous value counts as a stall, and any change resets the
         ' stall counter.
         If (TempCurrentVal = PrevCorr) Then

            SameCount = SameCount + 1

         Else

            PrevCorr = TempCurrentVal
            SameCount = 0

         End If

      Loop

      If (Math.Abs(TempCurrentVal - RhoPop) > CorrInc) Then

         AdjustCount = 1

      End If

      ' The output arrays are written in the final permuted order, so each p(i) is paired with
      ' Q(i) at the achieved correlation.
      ReDim p(NMaster), Q(NMaster)

      For i = 1 To NMaster

         p(i) = XData(Matrix1(i))
         Q(i) = YData(Matrix2(i))

      Next i

   End Sub

   ''' <summary>
   ''' XY orders the rows by DataA and Ix orders them by DataB. K1 is the pair score divided by
   ''' sqrt((n0 - tiesA)(n0 - tiesB)), where n0 = n(n - 1)/2. K2 is the score moved one unit toward
   ''' zero, divided by the square root of its tie-adjusted variance.
   ''' </summary>
   Private Sub ComputeKendallTau(ByVal DataLength As Integer, ByVal DataA As Double(), ByVal DataB As Double(), ByRef K1 As Double, ByRef K2 As Double)

      '    Purpose: Finds Kendall's tau-b for matched data sets and
      '             its normal score, corrected for ties.

      Dim i, j, Limit, b1, b3, NumDim, TempStorage, XYOld, XOld As Integer
      Dim n1, Ties, D, sz, S, Score, T3, Chosen1, Chosen2 As Double
      Dim Sac, Sae, Sxy, Sbd, Sbe, Sde As Double

      Dim XY(DataLength) As Integer
      Dim Ix, Iy As Integer()

      ReDim Ix(DataLength)
      ReDim Iy(DataLength)

      '   Create sorted index arrays

      Call GradientSorter.SortIndex(DataLength, DataA, XY)
      Call GradientSorter.SortIndex(DataLength, DataB, Ix)

      '   Re-rank sort ranks

      TempStorage = 0

      Call GradientSorter.SortIndexRange(TempStorage, DataLength, Ix, Iy)

      Call WindowHelpers.HighlightSelectionRed()

      Sac = 0.0#
      Sae = 0.0#
      Sxy = 0.0#
      Sbd = 0.0#
      Sbe = 0.0#
      Sde = 0.0#

      ' Samples of two or fewer return zeros; this also keeps the (DataLength - 2) divisor in the
      ' variance from being zero.
      If (DataLength <= 2) Then

         K1 = 0.0#
         K2 = 0.0#
         Return

      End If

      '   Compute the tie corrections

      TempStorage = DataLength

      ' Raising the loop counter inside the inner loop skips the rest of a tied run, so each run
      ' of t equal values is counted once, adding t(t-1), t(t-1)(t-2) and t(t-1)(2t+5) to the
      ' three sums.
      For i = 1 To TempStorage

         XYOld = XY(i)

         n1 = DataA(XYOld)
         Ties = 1.0#

         For Limit = i + 1 To DataLength

            If (DataA(XY(Limit)) <> n1) Then Exit For

            Ties = Ties + 1.0#
            i = i + 1

         Next Limit

         If (Ties > 1.0#) Then

            D = Ties * Ties - Ties
            Sac = Sac + D
            Sae = Sae + D * (Ties - 2.0#)
            Sxy = Sxy + D * (2.0# * Ties + 5.0#)

         End If

      Next i

      For j = 1 To DataLength

         XYOld = Ix(j)
         n1 = DataB(XYOld)
         Ties = 1.0#

         For Limit = j + 1 To DataLength

            If (DataB(Ix(Limit)) <> n1) Then Exit For

            Ties = Ties + 1.0#
            j = j + 1

         Next Limit

         If (Ties > 1.0#) Then

            D = Ties * Ties - Ties
            Sbd = Sbd + D
            Sbe = Sbe + D * (Ties - 2.0#)
            Sde = Sde + D * (2.0# * Ties + 5.0#)

         End If

      Next j

      ' sz = n(n - 1). The variance S is (sz(2n + 5) minus both tie terms)/18, plus the two cross
      ' products of the tie sums.
      sz = DataLength * DataLength - DataLength

      S = (sz * (2 * DataLength + 5) - Sxy - Sde) / 18.0#
      S = S + Sae * Sbe / (9.0# * sz * (DataLength - 2))
      S = S + Sac * Sbd / (2.0# * sz)

      Score = 0.0#

      NumDim = DataLength

      ' Visits every unordered pair once and adds +1 for a concordant pair, -1 for a discordant
      ' pair, and 0 when either value is tied.
      For b1 = 2 To NumDim

         XYOld = XY(b1)

         For b3 = 1 To b1 - 1

            XOld = XY(b3)
            Chosen1 = 0.0#

            If (DataA(XYOld) > DataA(XOld)) Then

               Chosen1 = 1.0#

            ElseIf (DataA(XYOld) < DataA(XOld)) Then

               Chosen1 = -1.0#

            End If

            Chosen2 = 0.0#

            If (DataB(XYOld) > DataB(XOld)) Then

               Chosen2 = 1.0#

            ElseIf (DataB(XYOld) < DataB(XOld)) Then

               Chosen2 = -1.0#

            End If

            Score = Score + Chosen1 * Chosen2

         Next b3

      Next b1

      ' For n = 3 with no ties and all pairs concordant, Score = 3, sz = 6 and T3 = 3, so K1 = 1;
      ' the variance is 66/18 = 3.667, so K2 = 2/1.915 = 1.044.
      T3 = Math.Sqrt(Math.Abs((sz - Sac) * (sz - Sbd) / 4.0#))

      If (T3 <> 0.0#) Then

         K1 = Score / T3

      Else

         K1 = 0.0#

      End If

      If (Score < 0.0#) Then

         K2 = (Score + 1.0#) / System.Math.Sqrt(S)

      ElseIf (Score > 0.0#) Then

         K2 = (Score - 1.0#) / System.Math.Sqrt(S)

      Else

         K2 = 0.0#

      End If

   End Sub

   ''' <summary>
   ''' Computes the Pearson correlation of average ranks. Each observation's X rank and Y rank is
   ''' the mean of the sorted positions in its tied run, and both are centered on (n + 1)/2. For
   ''' example, sorted values 5, 7, 7, 9 get ranks 1, 2.5, 2.5 and 4.
   ''' </summary>
   Private Function ComputeSpearmanCorrelation(ByVal DataLength As Integer, ByVal X As Double(), ByVal Y As Double()) As Double

      Dim n1, ii, Xi, YPos, NumRanks As Integer
      Dim Xbar, XVal, YVal, RankSum, RankCount, XRank, YRank, S, Spxy, Spx, Spy As Double

      Dim Ix(DataLength) As Integer
      Dim Iy, YRanks As Integer()

      ReDim Iy(DataLength)
      ReDim YRanks(DataLength)

      Call GradientSorter.SortIndex(DataLength, X, Ix)
      Call GradientSorter.SortIndex(DataLength, Y, Iy)

      NumRanks = 0

      ' YRanks is then read as the position of each original row within the Y-sorted order Iy,
      ' which lets the loop find its tied neighbours in Y.
      Call GradientSorter.SortIndexRange(NumRanks, DataLength, Iy, YRanks)

      Call WindowHelpers.HighlightSelectionRed()

      Spx = 0.0#
      Spy = 0.0#
      Spxy = 0.0#
      RankSum = 0.0#

      Xbar = (DataLength + 1.0#) / 2.0#

      NumRanks = DataLength

      For n1 = 1 To NumRanks

         Xi = Ix(n1)
         YVal = Y(Xi)
         XVal = X(Xi)

         ' The scans run outward from position n1 in both directions and stop at the first value
         ' that differs, so a tied run is averaged whatever position inside it the loop is at.
         RankSum = n1
         RankCount = 1.0#

         For ii = n1 - 1 To 1 Step -1

            If (X(Ix(ii)) <> XVal) Then Exit For

            RankSum = RankSum + ii
            RankCount = RankCount + 1.0#

         Next ii

         For ii = n1 + 1 To DataLength

            If (X(Ix(ii)) <> XVal) Then Exit For

            RankSum = RankSum + ii
            RankCount = RankCount + 1.0#

         Next ii

         XRank = RankSum / RankCount

         YPos = YRanks(Xi)

         RankSum = YPos
         RankCount = 1.0#

         For ii = YPos - 1 To 1 Step -1

            If (Y(Iy(ii)) <> YVal) Then Exit For

            RankSum = RankSum + ii
            RankCount = RankCount + 1.0#

         Next ii

         For ii = YPos + 1 To DataLength

            If (Y(Iy(ii)) <> YVal) Then Exit For

            RankSum = RankSum + ii
            RankCount = RankCount + 1.0#

         Next ii

         YRank = RankSum / RankCount

         XVal = XRank - Xbar
         YVal = YRank - Xbar

         Spx = Spx + XVal * XVal
         Spy = Spy + YVal * YVal
         Spxy = Spxy + XVal * YVal

      Next n1

      S = 0.0#

      ' The result stays 0 when the product of the rank sums of squares is below a fixed
      ' threshold, which covers the case where every X or every Y value is tied.
      If (Math.Abs(Spy * Spx) >= ConstantTable2.ConstantKeyValue(32)) Then S = Spxy / Math.Sqrt(Spx * Spy)

      Return S

   End Function

#End Region

#End Region

End Module
