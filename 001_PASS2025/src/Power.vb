''' <summary>
''' Two modules of private helpers support a power and sample-size search built on noncentral t
''' probabilities. LoadSavedParms unpacks one saved parameter column into PropDn. The power routines
''' fill PropDn.PowerCalc or a Power argument. MinimumValue picks the weakest of several powers, and
''' NextTrialValue proposes the next whole-number sample size from the LowEnd/HighEnd bounds. PropDn
''' is shared by reference throughout. CalcOneGroupPower depends on state prepared elsewhere,
''' because it neither computes Ni nor resizes PowerCalc.
''' </summary>
Module SampleSizeHelpers

    ''' <summary>
    ''' Sets both search bounds to the same table constant and clears Status and Cnt, then copies
    ''' column NumSave of ParmSave. Rows 1–4 hold power, alpha, N and NBase, rows 5 through MaxSets
    ''' hold the per-set values, and two rows located through ConstantHashValue hold SD and NIM.
    ''' </summary>
    Private Sub LoadSavedParms(ByRef Status As Integer, ByRef Cnt As Integer, ByRef NumSave As Integer, ByRef LowEnd As Double, ByRef HighEnd As Double, ByRef PropDn As PowerTypes.MCcntlPropDetailType, ByRef ParmSave(,) As Double)
        Dim HighSubscript As Integer
        Dim LowSubscript As Integer
        Status = 0
        Cnt = 0
        LowEnd = ConstantTable2.ConstantKeyValue(9)
        HighEnd = ConstantTable2.ConstantKeyValue(9)
        PropDn.Power = ParmSave(1, NumSave)
        PropDn.Alpha = ParmSave(2, NumSave)
        PropDn.N = ParmSave(3, NumSave)
        PropDn.NBase = ParmSave(4, NumSave)
        ' ReDim discards any earlier PSet contents, so only indices 5..MaxSets are set here and
        ' 0–4 stay zero.
        ReDim PropDn.PSet(PropDn.MaxSets)
        HighSubscript = PropDn.MaxSets
        LowSubscript = 5
        For I As Integer = LowSubscript To HighSubscript
            PropDn.PSet(I) = ParmSave(I, NumSave)
        Next
        PropDn.SD = ParmSave(ConstantTable2.ConstantHashValue(26), NumSave)
        PropDn.NIM = ParmSave(ConstantTable2.ConstantHashValue(68), NumSave)
    End Sub

    ''' <summary>
    ''' Compares group 1 with each group j from 2 to NumGroups and stores each power in
    ''' PowerCalc(j).
    ''' </summary>
    Private Sub CalcGroupPowers(ByRef p As PowerTypes.MCcntlPropType, ByRef PropDn As PowerTypes.MCcntlPropDetailType)
        Dim K As Integer
        Dim CntGrp As Integer
        Dim HighSubscript As Integer
        Dim Rw As Integer
        Dim TCutoff1, DenDiff, DenEf1, ScaleFactor As Double
        Dim NumSets As Integer = 5
        Call ButtonSetLoader.ComputeNiDistribution(NumSets, PropDn)
        ' N is rebuilt from Ni after ComputeNiDistribution, so any earlier N is overwritten; for
        ' example, Ni = 10, 12, 12 gives N = 34.
        PropDn.N = 0
        NumSets = PropDn.NumGroups
        Dim SetLab() As String
        For n As Integer = 1 To NumSets
            PropDn.N = PropDn.N + PropDn.Ni(n)
        Next
        ' Labels are taken at index CntGrp + 1, so the set in row 5 is labelled α, row 6 "1", and
        ' so on. The array and the number of set rows must stay within these twelve entries.
        Dim z(ConstantTable2.ConstantHashValue(31) - 1) As String
        z(0) = ""
        z(1) = ChrW(945)
        z(2) = "1"
        z(3) = "2"
        z(4) = "3"
        z(5) = "4"
        z(6) = "5"
        z(7) = "N"
        z(8) = "NBase"
        z(9) = "t"
        z(10) = "y"
        z(11) = "z"
        SetLab = z

        ' Each set row Rw expands into NGroups(Rw) groups that share PSet(Rw), and the label gets
        ' a suffix J when the row has several groups. With NGroups(5) = 1 and NGroups(6) = 2, K =
        ' 1..3 gets labels α, 11, 12. The total of NGroups must not exceed NumGroups.
        ' MultipleTreatmentSets is only incremented, never reset, so repeated calls accumulate it.
        K = 0
        ReDim PropDn.P(PropDn.NumGroups)
        ReDim PropDn.Gcnt(PropDn.NumGroups)
        ReDim PropDn.SetLab(PropDn.NumGroups)
        CntGrp = -1
        HighSubscript = PropDn.MaxSets
        Dim LowSubscript As Integer = 5
        Dim NumCol As Integer
        For Rw = LowSubscript To HighSubscript
            CntGrp = CntGrp + 1
            If PropDn.NGroups(Rw) > 1 Then
                PropDn.MultipleTreatmentSets = PropDn.MultipleTreatmentSets + 1
            End If
            NumCol = PropDn.NGroups(Rw)
            For J As Integer = 1 To NumCol
                K = K + 1
                PropDn.P(K) = PropDn.PSet(Rw)
                PropDn.SetLab(K) = SetLab(CntGrp + 1)
                If PropDn.NGroups(Rw) > 1 Then
                    PropDn.SetLab(K) = PropDn.SetLab(K) & J.ToString
                End If
                PropDn.Gcnt(K) = PropDn.NGroups(Rw)
            Next
        Next
        ReDim PropDn.PowerCalc(PropDn.NumGroups)
        ' Simple divides by NumGroups - 1, the number of comparisons against group 1; for example,
        ' 0.05 with 3 groups gives 0.025. Any other option leaves p.AdjAlpha as it was.
        Select Case p.BonferroniOption
            Case 0 'None
                p.AdjAlpha = PropDn.Alpha
            Case 1 'Simple
                p.AdjAlpha = PropDn.Alpha / (PropDn.NumGroups - 1)
            Case 2 'User
                p.AdjAlpha = PropDn.Alpha / p.BonferroniValue
        End Select
        PropDn.AdjAlpha = p.AdjAlpha

        Dim Prop1, Prop2, NE1, NE2, DFE, NumEf1, NRatio, Sd, NumDiff, NIM, Check As Double
        ' Every comparison works on a ratio scale relative to group 1. For example, P(1) = 0.5,
        ' P(j) = 0.6 and SD = 0.2 give NumDiff 1.2 and Sd 0.4.
        For j As Integer = 2 To PropDn.NumGroups
            Prop1 = PropDn.P(1)
            Prop2 = PropDn.P(j)
            NE1 = PropDn.Ni(1)
            NE2 = PropDn.Ni(j)
            DFE = NE1 + NE2 - 2
            NumEf1 = 1
            NRatio = NE2 / NE1
            Sd = PropDn.SD / PropDn.P(1)
            NumDiff = Prop2 / Prop1
            NIM = PropDn.NIM
            ' The opposite direction is handled by swapping the sample sizes and inverting the
            ' ratio, margin and size ratio. Because tef is 1, Sd becomes Sd / NumDiff, so 1.2 and
            ' 0.4 become 0.833 and 0.333.
            If p.AltHypo = 1 Then
                Call NumericHelpers.SwapDoubleRefs(NE2, NE1)
                Dim tp As Double = NumDiff
                Dim tef As Double = NumEf1
                Dim tsd As Double = Sd
                NumDiff = 1 / NumDiff
                NIM = 1 / NIM
                NumEf1 = 1 / NumEf1
                NRatio = 1 / NRatio
                Sd = tsd * tef / tp
            End If
            ' The cutoff is the one-sided 1 - AdjAlpha t quantile on NE1 + NE2 - 2 degrees of
            ' freedom. The noncentrality is (NumDiff - NIM) / Sd · sqrt(NE1 / (NumEf1² / NRatio +
            ' NIM²)). With NumDiff 1.2, NIM 1, Sd 0.4 and 20 per group, that is 0.5 · sqrt(10) ≈
            ' 1.58.
            Check = 1 - PropDn.AdjAlpha
            TCutoff1 = ApproximationMath.StudentTQuantile(Check, DFE)
            DenDiff = (NumDiff - NIM) / Sd
            DenEf1 = NumEf1 * NumEf1 / NRatio + NIM * NIM
            ScaleFactor = Math.Sqrt(Math.Abs(NE1 / DenEf1))
            DenDiff = DenDiff * ScaleFactor
            ' The p.T(0) fields are overwritten on each pass and end holding the last comparison;
            ' only PowerCalc keeps every one.
            p.T(0).PowerTrial = 1 - ApproximationMath.NoncentralTCdf(TCutoff1, DFE, DenDiff)
            p.T(0).BetaTrial = 1 - p.T(0).PowerTrial
            p.T(0).ActAlpha = ConstantTable2.ConstantKeyValue(9)
            PropDn.PowerCalc(j) = p.T(0).PowerTrial
        Next
    End Sub

    ''' <summary>
    ''' Repeats the CalcGroupPowers calculation for the single comparison of group 1 with group
    ''' PCnt. Ni must already be filled and PowerCalc already sized to reach PCnt, because neither
    ''' is set up here. N becomes the total of just those two groups.
    ''' </summary>
    Private Sub CalcOneGroupPower(ByRef PCnt As Integer, ByRef p As PowerTypes.MCcntlPropType, ByRef PropDn As PowerTypes.MCcntlPropDetailType)
        Dim SetLab() As String
        Dim K As Integer
        Dim CntGrp As Integer
        Dim HighSubscript As Integer
        Dim Rw As Integer
        Dim TCutoff1, DenDif, DenEf1, ScaleFactor As Double
        PropDn.N = PropDn.Ni(1) + PropDn.Ni(PCnt)
        Dim z(ConstantTable2.ConstantHashValue(31) - 1) As String
        z(0) = ""
        z(1) = ChrW(945)
        z(2) = "1"
        z(3) = "2"
        z(4) = "3"
        z(5) = "4"
        z(6) = "5"
        z(7) = "N"
        z(8) = "NBase"
        z(9) = "t"
        z(10) = "y"
        z(11) = "z"
        SetLab = z

        K = 0
        ReDim PropDn.P(PropDn.NumGroups)
        ReDim PropDn.Gcnt(PropDn.NumGroups)
        ReDim PropDn.SetLab(PropDn.NumGroups)
        CntGrp = -1
        HighSubscript = PropDn.MaxSets
        Dim LowSubscript As Integer = 5
        Dim NumCol As Integer
        For Rw = LowSubscript To HighSubscript
            CntGrp = CntGrp + 1
            If PropDn.NGroups(Rw) > 1 Then
                PropDn.MultipleTreatmentSets = PropDn.MultipleTreatmentSets + 1
            End If
            NumCol = PropDn.NGroups(Rw)
            For J As Integer = 1 To NumCol
                K = K + 1
                PropDn.P(K) = PropDn.PSet(Rw)
                PropDn.SetLab(K) = SetLab(CntGrp + 1)
                If PropDn.NGroups(Rw) > 1 Then
                    PropDn.SetLab(K) = PropDn.SetLab(K) & J.ToString
                End If
                PropDn.Gcnt(K) = PropDn.NGroups(Rw)
            Next
        Next
        Select Case p.BonferroniOption
            Case 0 'None
                p.AdjAlpha = PropDn.Alpha
            Case 1 'Simple
                p.AdjAlpha = PropDn.Alpha / (PropDn.NumGroups - 1)
            Case 2 'User
                p.AdjAlpha = PropDn.Alpha / p.BonferroniValue
        End Select
        PropDn.AdjAlpha = p.AdjAlpha
        Dim AdjAlpha As Double = p.AdjAlpha / PropDn.Sides
        Call ApproximationMath.StandardNormalQuantile(AdjAlpha)
        Dim ATyp As Integer = p.AltHypo
        Select Case ATyp
            Case 3
                Dim beta As Double = PropDn.AdjAlpha / PropDn.Sides
            Case 1
            Case 2
        End Select

        Dim Prop1 As Double = PropDn.P(1)
        Dim Prop2 As Double = PropDn.P(PCnt)
        Dim NE1 As Double = PropDn.Ni(1)
        Dim NE2 As Double = PropDn.Ni(PCnt)
        Dim DFE As Double = NE1 + NE2 - 2
        Dim NumEf1 As Double = 1
        Dim NRatio As Double = NE2 / NE1
        Dim Sd As Double = PropDn.SD / PropDn.P(1)
        Dim NumDiff As Double = Prop2 / Prop1
        Dim NIM As Double = PropDn.NIM
        If p.AltHypo = 1 Then
            Call NumericHelpers.SwapDoubleRefs(NE2, NE1)
            Dim tp As Double = NumDiff
            Dim tef As Double = NumEf1
            Dim tsd As Double = Sd
            NumDiff = 1 / NumDiff
            NIM = 1 / NIM
            NumEf1 = 1 / NumEf1
            NRatio = 1 / NRatio
            Sd = tsd * tef / tp
        End If
        ' The t cutoff uses the Bonferroni-adjusted level without the Sides split.
        AdjAlpha = 1 - PropDn.AdjAlpha
        TCutoff1 = ApproximationMath.StudentTQuantile(AdjAlpha, DFE)
        DenDif = (NumDiff - NIM) / Sd
        DenEf1 = NumEf1 * NumEf1 / NRatio + NIM * NIM
        ScaleFactor = Math.Sqrt(Math.Abs(NE1 / DenEf1))
        DenDif = DenDif * ScaleFactor
        p.T(0).PowerTrial = 1 - ApproximationMath.NoncentralTCdf(TCutoff1, DFE, DenDif)
        p.T(0).BetaTrial = 1 - p.T(0).PowerTrial
        p.T(0).ActAlpha = ConstantTable2.ConstantKeyValue(9)
        PropDn.PowerCalc(PCnt) = p.T(0).PowerTrial
    End Sub

    ''' <summary>
    ''' Starts at 1 and scans only Values(2..Count), which is the indexing PowerCalc uses, so
    ''' Values(1) is ignored and the result never exceeds 1. A Count below 2 returns 1; Values(2) =
    ''' 0.8 and Values(3) = 0.72 give 0.72.
    ''' </summary>
    Private Sub MinimumValue(ByRef Values() As Double, ByRef Count As Integer, ByRef MinValue As Double)
        Dim Last As Integer
        MinValue = 1
        Last = Count
        For I As Integer = 2 To Last
            If Values(I) < MinValue Then
                MinValue = Values(I)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Each call advances Iter, and the first call returns a fixed table guess regardless of the
    ''' bounds. A range of at most 1 collapses LowEnd onto HighEnd, so the midpoint fallback returns
    ''' Fix(HighEnd). Otherwise the first table threshold the range exceeds picks the fraction of
    ''' the range added to LowEnd. Fix truncates toward zero, so LowEnd 20 and HighEnd 31 falling
    ''' through to the midpoint give 25. The caller must narrow the bounds between calls.
    ''' </summary>
    Private Sub NextTrialValue(ByRef Iter As Integer, ByRef LowEnd As Double, ByRef HighEnd As Double, ByRef NewGuess As Double)
        Dim IterNum As Integer
        Dim Range As Double
        Iter = Iter + 1
        IterNum = Iter
        If IterNum = 1 Then
            NewGuess = ConstantTable2.ConstantKeyValue(19)
            Exit Sub
        End If
        Range = HighEnd - LowEnd
        If Range <= 1 Then
            LowEnd = HighEnd
            Range = 0
        End If
        If Range > ConstantTable2.ConstantKeyValue(42) Then
            NewGuess = Fix(LowEnd + Range * ConstantTable2.ConstantKeyValue(43))
            Exit Sub
        End If
        If Range > ConstantTable2.ConstantKeyValue(44) Then
            NewGuess = Fix(LowEnd + Range * ConstantTable2.ConstantKeyValue(45))
            Exit Sub
        End If
        If Range > ConstantTable2.ConstantKeyValue(46) Then
            NewGuess = Fix(LowEnd + Range * ConstantTable2.ConstantKeyValue(47))
            Exit Sub
        End If
        NewGuess = Fix((LowEnd + HighEnd) / 2)
    End Sub

End Module

''' <summary>
''' Holds the same private helpers as SampleSizeHelpers, with LogRatioPower as its power routine;
''' private members are visible only inside their own module.
''' </summary>
Module PowerHelpers

    ''' <summary>
    ''' Matches the version in SampleSizeHelpers except that R0 is read from the same row as NIM, so
    ''' the two are equal after loading.
    ''' </summary>
    Private Sub LoadSavedParms(ByRef Status As Integer, ByRef Cnt As Integer, ByRef NumSave As Integer, ByRef LowEnd As Double, ByRef HighEnd As Double, ByRef PropDn As PowerTypes.MCcntlPropDetailType, ByRef ParmSave(,) As Double)
        Dim HighSubscript As Integer
        Dim LowSubscript As Integer
        Status = 0
        Cnt = 0
        LowEnd = ConstantTable2.ConstantKeyValue(9)
        HighEnd = ConstantTable2.ConstantKeyValue(9)
        PropDn.Power = ParmSave(1, NumSave)
        PropDn.Alpha = ParmSave(2, NumSave)
        PropDn.N = ParmSave(3, NumSave)
        PropDn.NBase = ParmSave(4, NumSave)
        ReDim PropDn.PSet(PropDn.MaxSets)
        HighSubscript = PropDn.MaxSets
        LowSubscript = 5
        For I As Integer = LowSubscript To HighSubscript
            PropDn.PSet(I) = ParmSave(I, NumSave)
        Next
        PropDn.SD = ParmSave(ConstantTable2.ConstantHashValue(26), NumSave)
        PropDn.NIM = ParmSave(ConstantTable2.ConstantHashValue(68), NumSave)
        PropDn.R0 = ParmSave(ConstantTable2.ConstantHashValue(68), NumSave)
    End Sub

    ''' <summary>
    ''' Power for a ratio of log-normal means: SigmaLog = sqrt(ln(CV² + 1)) and SE = SigmaLog ·
    ''' sqrt(1/N1 + 1/N2). CV 0.3 gives SigmaLog ≈ 0.294, and with 10 per group SE ≈ 0.131.
    ''' </summary>
    Private Sub LogRatioPower(ByRef AltType As Integer, ByRef Alpha As Double, ByRef R1 As Double, ByRef R0 As Double, ByRef CV As Double, ByRef N1 As Double, ByRef N2 As Double, ByRef Power As Double)
        Dim Lower As Double
        Dim NonCent As Double
        Dim LogR1 As Double
        Dim SE As Double
        Dim TCrit As Double
        Dim AltCase As Integer
        Dim Invalid As Integer
        ' Groups that are empty, or a combined size of 2 or less, would leave no degrees of
        ' freedom, so they go straight to the fallback result.
        If N1 > 0 And N2 > 0 And N1 + N2 > 2 Then
            Invalid = 0
        Else
            Invalid = 1
        End If
        If Invalid = 0 Then
            Dim Prob1, Prob2, TValue, Upper, LogR0, SigmaLog, DFE, LowCut, HighCut, AlphaLevel As Double
            Dim AltSides As Integer = AltType
            ' Type 1 uses the upper quantile 1 - Alpha and type 2 the lower quantile Alpha; any
            ' other type is two-sided, with Alpha / 2.
            If AltSides = 1 Then
                AlphaLevel = 1 - Alpha
            ElseIf AltSides = 2 Then
                AlphaLevel = Alpha
            Else
                AlphaLevel = Alpha / 2
            End If
            SigmaLog = Math.Sqrt(Math.Log(CV * CV + 1))
            SE = SigmaLog * Math.Sqrt(1 / N1 + 1 / N2)
            ' A nonpositive ratio has no logarithm, so a table constant stands in.
            If R1 > 0 Then
                LogR1 = Math.Log(R1)
            Else
                LogR1 = ConstantTable2.ConstantKeyValue(90)
            End If
            If R0 > 0 Then
                LogR0 = Math.Log(R0)
            Else
                LogR0 = ConstantTable2.ConstantKeyValue(90)
            End If
            ' When both logs coincide, LogR0 is moved from LogR1 by a table-constant multiple of 2
            ' · SigmaLog.
            If LogR1 - LogR0 = 0 Then
                LogR0 = LogR1 + ConstantTable2.ConstantKeyValue(15) * (SigmaLog + SigmaLog)
            End If
            DFE = N1 + N2 - 2
            TCrit = ApproximationMath.StudentTQuantile(AlphaLevel, DFE)
            NonCent = (LogR1 - LogR0) / SE
            AltCase = AltType
            If AltCase = 1 Then
                ' The shift terms cancel, so TValue equals TCrit and power is the noncentral t
                ' upper tail beyond it; type 2 instead takes the lower tail below its lower
                ' quantile.
                TValue = (TCrit * SE - (LogR1 - LogR0)) / SE + NonCent
                Power = 1 - ApproximationMath.NoncentralTCdf(TValue, DFE, NonCent)
                Exit Sub
            End If
            If AltCase = 2 Then
                TValue = (TCrit * SE - (LogR1 - LogR0)) / SE + NonCent
                Power = ApproximationMath.NoncentralTCdf(TValue, DFE, NonCent)
                Exit Sub
            End If
            ' The cutoffs ±TCrit · SE are ordered first, and after the same cancellation Upper and
            ' Lower are ±TCrit. Power is 1 minus the noncentral probability between them.
            HighCut = TCrit * SE
            LowCut = -TCrit * SE
            If LowCut > HighCut Then
                Call NumericHelpers.SwapDoubleRefs(LowCut, HighCut)
            End If
            Upper = (HighCut - (LogR1 - LogR0)) / SE + NonCent
            Lower = (LowCut - (LogR1 - LogR0)) / SE + NonCent
            If Upper < Lower Then
                Call NumericHelpers.SwapDoubleRefs(Upper, Lower)
            End If
            Prob1 = ApproximationMath.NoncentralTCdf(Lower, DFE, NonCent)
            Prob2 = ApproximationMath.NoncentralTCdf(Upper, DFE, NonCent)
            Power = 1 - (Prob2 - Prob1)
            Exit Sub
        End If
        ' Reached only when the sample sizes failed the validity test.
        Power = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Same as the SampleSizeHelpers version: it scans indices 2..Count starting from 1.
    ''' </summary>
    Private Sub MinimumValue(ByRef Values() As Double, ByRef Count As Integer, ByRef MinValue As Double)
        Dim Last As Integer
        MinValue = 1
        Last = Count
        For I As Integer = 2 To Last
            If Values(I) < MinValue Then
                MinValue = Values(I)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same as the SampleSizeHelpers version: the first call returns the table guess, a range of at
    ''' most 1 collapses onto HighEnd, and otherwise a threshold picks the fraction or the midpoint
    ''' is used.
    ''' </summary>
    Private Sub NextTrialValue(ByRef Iter As Integer, ByRef LowEnd As Double, ByRef HighEnd As Double, ByRef NewGuess As Double)
        Dim IterNum As Integer
        Dim Range As Double
        Iter = Iter + 1
        IterNum = Iter
        If IterNum = 1 Then
            NewGuess = ConstantTable2.ConstantKeyValue(19)
            Exit Sub
        End If
        Range = HighEnd - LowEnd
        If Range <= 1 Then
            LowEnd = HighEnd
            Range = 0
        End If
        If Range > ConstantTable2.ConstantKeyValue(42) Then
            NewGuess = Fix(LowEnd + Range * ConstantTable2.ConstantKeyValue(43))
            Exit Sub
        End If
        If Range > ConstantTable2.ConstantKeyValue(44) Then
            NewGuess = Fix(LowEnd + Range * ConstantTable2.ConstantKeyValue(45))
            Exit Sub
        End If
        If Range > ConstantTable2.ConstantKeyValue(46) Then
            NewGuess = Fix(LowEnd + Range * ConstantTable2.ConstantKeyValue(47))
            Exit Sub
        End If
        NewGuess = Fix((LowEnd + HighEnd) / 2)
    End Sub

End Module
