''' <summary>
''' Computes power and sample size for comparing the logit-scale time slopes of a binary outcome
''' between two groups. ComputeBinaryPower and ComputeBinarySampleSize share one pipeline: they fit
''' a logit-linear trend per group from the start and end proportions, get a correlation matrix from
''' PanelCalculator.BuildRhoMatrix, and get per-time and pairwise weights from ComputeQValues.
''' ComputeQValues in turn dispatches to the linear, step, interpolated, independent and monotone
''' helpers. Both routines read and write a GEEBinDetailType passed ByRef, so fitted slopes,
''' proportions and Qs arrays stay on it after the call. GetColumnData and CheckDataRange load
''' worksheet columns and report validation failures through ErrFlag and ErrMsg.
''' </summary>
Module PowerCalculator
    ''' <summary>
    ''' Resolves the variable name in scol to one worksheet column and copies its rows into
    ''' Column.Values, 1-based, so index 0 stays unused. The caller must set Column.DataRangeFlag
    ''' beforehand; when it is 1, every value must lie in [0,1]. On any failure ErrFlag becomes 1
    ''' and the routine returns at once, so Values may be only partly filled.
    ''' </summary>
    Private Sub GetColumnData(ByVal scol As String, ByRef SCRTemp As PASS_2025.SpreadsheetFrm, ByRef Column As SampleSizeCalc.GEEColumnOfDataType)
        'return data values in variable named scol (e.g., X or TRT)
        Dim NumColDef As Integer, VarNos() As Integer, VarNo As SpreadFormats.ValueType, j As Integer, k As Integer

        Column.ErrFlag = 0
        Column.ErrMsg = ""
        Column.ColNum = 0
        Column.NumValues = 0
        j = 1
        ' NumColDef and VarNos are read back after this call, and only VarNos(1) is used, so a
        ' name that matches several columns takes the first.
        PageRangeParser.ParseRanges(j, scol, NumColDef, VarNos, SCRTemp) 'finds Variable name and Column number
        ' No match leaves ErrFlag 1 with ErrMsg still empty and ColNum and NumValues at 0;
        ' CheckDataRange supplies its own message in that case.
        If NumColDef < 1 Then
            Column.ErrFlag = 1
            Exit Sub
        End If
        Column.ColNum = VarNos(1)
        Column.ColName = SCRTemp._sheetData.ColumnNames(Column.ColNum)
        Column.NumValues = SpreadsheetNative.WorkspaceColumnLength(SCRTemp, Column.ColNum)
        ' An empty column is rejected here, so the loop below and the callers can rely on at least
        ' one value.
        If Column.NumValues < 1 Then
            Column.ErrMsg = StringTable.GetString(1826959)
            Column.ErrFlag = 1
            Exit Sub
        End If
        ' ReDim to NumValues gives indices 0..NumValues; the loop fills 1..NumValues to match the
        ' 1-based worksheet rows.
        ReDim Column.Values(Column.NumValues)
        Dim VarVal(1) As Object
        VarNo.VarNo = Column.ColNum
        j = Column.NumValues
        For k = 1 To j
            VarNo.Row = k
            ' Each cell comes back as an Object and is converted with CDbl, so a non-numeric cell
            ' raises a conversion exception rather than setting ErrFlag.
            VarVal(1) = SpreadsheetNative.ReadWorkspaceCell(VarNo, SCRTemp)
            Column.Values(k) = CDbl(VarVal(1))
            ' A cell equal to ConstantTable2.ConstantKeyValue(9) stops the read with an error;
            ' this is the same value ComputeBinaryPower leaves in ActualPower when it cannot
            ' compute a power.
            If Column.Values(k) = ConstantTable2.ConstantKeyValue(9) Then
                Column.ErrMsg = StringTable.GetString(1827176)
                Column.ErrFlag = 1
                Exit Sub
            End If
            'check each data value to see if within range
            If Column.DataRangeFlag = 1 Then
                ' Only the closed range passes, so 0.0 and 1.0 are accepted; a value of 1.2 fails
                ' with a message naming scol.
                If Column.Values(k) > 1.0 Or Column.Values(k) < 0.0 Then
                    Column.ErrFlag = 1
                    Column.ErrMsg = "Variable " & scol & " is out of range."
                    Exit Sub
                End If
            End If
        Next k
    End Sub
    ''' <summary>
    ''' Loads the control and treatment columns named in the first ValueArray entry of panels CtlNo
    ''' and TrtNo, with range checking on, and requires both columns to have the same length. It
    ''' stops at the first error, so TrtSet is not loaded when the control column fails. ErrFlag is
    ''' only ever set to 1 here, so its prior value must already be clear.
    ''' </summary>
    Private Sub CheckDataRange(ByVal CtlNo As Integer, ByVal TrtNo As Integer, ByRef Treats() As PassStructures.PanelObjType, ByRef CtlSet As SampleSizeCalc.GEEColumnOfDataType, ByRef TrtSet As SampleSizeCalc.GEEColumnOfDataType, ByRef PopTemp As PASS_2025.SpreadsheetFrm, ByRef ErrFlag As Integer, ByRef ErrMsg As String)
        'Check Group and Trt datarange variables
        Dim ctlcolumn As String, trtcolumn As String
        ' Set before GetColumnData so each value is checked against [0,1] as it is read.
        CtlSet.DataRangeFlag = 1
        TrtSet.DataRangeFlag = 1
        ' Names are trimmed and upper-cased before lookup, so " trt " and "TRT" are passed on as
        ' the same name.
        ctlcolumn = UCase(Trim(CStr(Treats(CtlNo).ValueArray(0))))
        trtcolumn = UCase(Trim(CStr(Treats(TrtNo).ValueArray(0))))
        GetColumnData(ctlcolumn, PopTemp, CtlSet)
        If CtlSet.ErrFlag = 1 Then
            ErrMsg = StringTable.GetString(1827734)
            ErrFlag = 1
            Exit Sub
        End If
        GetColumnData(trtcolumn, PopTemp, TrtSet)
        If TrtSet.ErrFlag = 1 Then ErrMsg = "Invalid Variable in TRT setting." : ErrFlag = 1 : Exit Sub
        ' The two columns must have matching lengths; 5 control values against 4 treatment values
        ' fail here.
        If TrtSet.NumValues <> CtlSet.NumValues Then ErrFlag = 1 : ErrMsg = "Size of control group and treatment are different. Must be changed in Data Worksheet." : Exit Sub
        If CtlSet.NumValues = 0 Then ErrFlag = 1 : ErrMsg = "Must click on table in the Data Worksheet before running this procedure." : Exit Sub
        If TrtSet.NumValues = 0 Then ErrFlag = 1 : ErrMsg = "Data of dimension 0x0 can not be created in the Data Worksheet."
    End Sub
    ''' <summary>
    ''' Computes power for a difference in logit-scale slopes between two groups from the fields of
    ''' Bin. It writes the fitted slopes, intercepts, per-time proportions P1 and P2, Rhoo, Qs,
    ''' ActualPower and Power back onto Bin. Every step up to the variance terms matches
    ''' ComputeBinarySampleSize, and only the final formula differs, so the two pipelines must
    ''' change together to stay consistent.
    ''' </summary>
    Private Sub ComputeBinaryPower(ByRef Bin As SampleSizeCalc.GEEBinDetailType)
        'Compute power for general binary data
        Dim TimeDiffSq As Double
        Dim AltFactor As Double, delta As Double, SampleN As Double, P1HatLog As Double, P210Log As Double
        Dim P1BarLog As Double, P2BarLog As Double
        Dim TimeBar As Double, TimeEnd As Double, Th1 As Double, Th2 As Double, Th3 As Double
        Dim Sum1 As Double, Sum2 As Double, Sum3 As Double, Sum4 As Double
        Dim Part1a As Double, Part1b As Double, Part2 As Double
        Dim Part3 As Double, Part4 As Double, Part5 As Double, Part5a As Double, Part5b As Double, nlb As Double
        Dim RR1 As Double, RR2 As Double, TimeDiff As Double
        Dim GreekTerm1 As Double, GreekTerm2 As Double
        Dim i As Integer, j As Integer

        ' Alpha is divided by AltHypo + 1. With Alpha 0.05, AltHypo 1 gives the 0.975 quantile,
        ' about 1.96, and AltHypo 0 gives the 0.95 quantile, about 1.645.
        AltFactor = Bin.AltHypo + 1
        delta = ApproximationMath.StandardNormalQuantile(1.0 - Bin.Alpha / AltFactor)
        SampleN = Bin.N
        ' Logit maps proportions at or below 0 and at or above 1 to fixed constants before
        ' transforming them.
        P1HatLog = Logit(Bin.P10)
        P210Log = Logit(Bin.P20) 'log transformed values
        P1BarLog = Logit(Bin.P11) 'log transformed values
        P2BarLog = Logit(Bin.P21) 'log transformed values
        ' Each group's logit is linear in time, through P10 or P20 at the first time and P11 or
        ' P21 at the last. For example, P10 = 0.5 and P11 = 0.731 give logits 0 and 1; with times
        ' 0 and 2, the slope is 0.5 and the intercept is 0.
        TimeBar = Bin.Tm.Times(1)
        TimeEnd = Bin.Tm.Times(Bin.Tm.M)
        ' If the times are not increasing, the end time becomes the start plus Bin.i10, so the
        ' divisor below is i10 instead of zero or a negative span.
        If TimeBar >= TimeEnd Then TimeEnd = TimeBar + Bin.i10
        Bin.Slope1 = (P1BarLog - P1HatLog) / (TimeEnd - TimeBar)
        Bin.Slope2 = (P2BarLog - P210Log) / (TimeEnd - TimeBar)
        Bin.Intercept1 = P1HatLog - (Bin.Slope1 * TimeBar)
        Bin.Intercept2 = P210Log - (Bin.Slope2 * TimeBar)
        ' DiffSlope is the tested effect; power grows with its square.
        Bin.DiffSlope = Bin.Slope1 - Bin.Slope2
        ReDim Bin.P1(Bin.Tm.M)
        ReDim Bin.P2(Bin.Tm.M)
        ' Back-transforms each fitted logit with exp(x)/(1+exp(x)); in the example above, time 1
        ' gives logit 0.5 and a proportion of about 0.622.
        For i = 1 To Bin.Tm.M
            Bin.P1(i) = Bin.Intercept1 + Bin.Slope1 * Bin.Tm.Times(i)
            Bin.P2(i) = Bin.Intercept2 + Bin.Slope2 * Bin.Tm.Times(i)
            Bin.P1(i) = Math.Exp(Bin.P1(i))
            Bin.P2(i) = Math.Exp(Bin.P2(i))
            Bin.P1(i) = Bin.P1(i) / (1.0# + Bin.P1(i))
            Bin.P2(i) = Bin.P2(i) / (1.0# + Bin.P2(i))
        Next i
        ' A correlation-matrix failure is copied to Bin and ends the calculation before 148, so
        ' ActualPower and Power keep their earlier values.
        PanelCalculator.BuildRhoMatrix(Bin.Tm, Bin.Rhoo)
        If Bin.Rhoo.ErrFlag = 1 Then Bin.ErrFlag = 1 : Bin.ErrMsg = Bin.Rhoo.ErrMsg : Exit Sub
        ' Fills Bin.Qs.Qi and Bin.Qs.Qij for the M times from the settings already on Bin.Qs;
        ' these weights enter every sum below.
        ComputeQValues(Bin.Tm.M, Bin.Tm.Times, Bin.Qs)
        ' Only sze(1) and sze(2) are used, as the weighted mean times of the two groups.
        Dim sze(11) As Double
        Sum1 = 0.0 : Sum2 = 0.0 : Sum3 = 0.0 : Sum4 = 0.0
        ' Weights each time by p(1-p)·Qi. sze(1) = Sum1/Sum2 is the weighted mean time, so two
        ' times 0 and 2 with equal weights give 1. A zero total weight sets the mean to 0 instead
        ' of dividing by zero.
        For i = 1 To Bin.Tm.M
            GreekTerm1 = Bin.P1(i) * (1.0 - Bin.P1(i)) * Bin.Qs.Qi(i)
            GreekTerm2 = Bin.P2(i) * (1.0 - Bin.P2(i)) * Bin.Qs.Qi(i)
            Sum1 = Sum1 + (GreekTerm1 * Bin.Tm.Times(i))
            Sum2 = Sum2 + GreekTerm1
            Sum3 = Sum3 + (GreekTerm2 * Bin.Tm.Times(i))
            Sum4 = Sum4 + GreekTerm2
        Next
        If Sum2 <> 0.0 Then
            sze(1) = Sum1 / Sum2
        Else
            sze(1) = 0.0
        End If
        If Sum4 <> 0.0 Then
            sze(2) = Sum3 / Sum4
        Else
            sze(2) = 0.0
        End If
        Part1a = 0.0 : Part1b = 0.0
        ' Part1a and Part1b are weighted sums of squared deviations of time from each group's mean
        ' time, the diagonal part of each slope's information.
        For i = 1 To Bin.Tm.M
            Part1a = Part1a + (Bin.Qs.Qi(i) * Bin.P1(i) * (1.0 - Bin.P1(i)) * (Bin.Tm.Times(i) - sze(1)) * (Bin.Tm.Times(i) - sze(1)))
            Part1b = Part1b + (Bin.Qs.Qi(i) * Bin.P2(i) * (1.0 - Bin.P2(i)) * (Bin.Tm.Times(i) - sze(2)) * (Bin.Tm.Times(i) - sze(2)))
        Next i
        Part2 = 0.0 : Part3 = 0.0
        ' Adds the off-diagonal terms: each pair of distinct times contributes Qij times both
        ' scaled deviations times RhoMat(i,j). Both (i,j) and (j,i) are visited, so each pair
        ' counts twice.
        For i = 1 To Bin.Tm.M
            RR1 = Math.Sqrt(Bin.P1(i) * (1.0 - Bin.P1(i))) * (Bin.Tm.Times(i) - sze(1))
            RR2 = Math.Sqrt(Bin.P2(i) * (1.0 - Bin.P2(i))) * (Bin.Tm.Times(i) - sze(2))
            For j = 1 To Bin.Tm.M
                If i <> j Then
                    TimeDiff = Math.Sqrt(Bin.P1(j) * (1.0 - Bin.P1(j))) * (Bin.Tm.Times(j) - sze(1))
                    TimeDiffSq = Math.Sqrt(Bin.P2(j) * (1.0 - Bin.P2(j))) * (Bin.Tm.Times(j) - sze(2))
                    Part2 = Part2 + (Bin.Qs.Qij(i, j) * RR1 * TimeDiff * Bin.Rhoo.RhoMat(i, j))
                    Part3 = Part3 + (Bin.Qs.Qij(i, j) * RR2 * TimeDiffSq * Bin.Rhoo.RhoMat(i, j))
                End If
            Next j
        Next i
        ' Each slope variance is (diagonal + off-diagonal) divided by the diagonal squared.
        ' Requiring both squares to be positive excludes a zero diagonal sum, as with a single
        ' time point, where every deviation is 0.
        Part4 = Part1a * Part1a
        Part5a = Part1b * Part1b
        ' Starts from the ConstantKeyValue(9) value, which remains if any guard below fails.
        Bin.ActualPower = ConstantTable2.ConstantKeyValue(9)
        If Part4 > 0.0 And Part5a > 0.0 Then
            Part5b = (Part1a + Part2) / Part4
            Part5 = (Part1b + Part3) / Part5a 'variance estimate
            ' Rbar divides the group-1 variance and 1 - Rbar divides the group-2 variance, so Rbar
            ' acts as the fraction of N in group 1; both parts must be positive.
            Th1 = Bin.Rbar
            Th2 = 1.0 - Th1
            If Th1 > 0.0 And Th2 > 0.0 Then
                Th3 = SampleN * Bin.DiffSlope * Bin.DiffSlope
                nlb = Part5b / Th1 + Part5 / Th2
                If nlb > 0.0 Then
                    ' Power = Phi(sqrt(N·d²/nlb) − z). With N = 314, d = 0.5 and nlb = 10,
                    ' sqrt(7.85) ≈ 2.80; minus 1.96 gives 0.84, and Phi(0.84) ≈ 0.80.
                    Bin.ActualPower = ApproximationMath.StandardNormalCdf(Math.Sqrt(Math.Abs(Th3 / nlb)) - delta)
                End If
            End If
        End If
        ' Power is set equal to ActualPower, so callers reading either field get the same result,
        ' including the fallback value.
        Bin.Power = Bin.ActualPower
    End Sub
    ''' <summary>
    ''' Returns the log-odds ln(p/(1−p)); 0.75 gives ln 3 ≈ 1.099. Values at or below 0 are replaced
    ''' by ConstantKeyValue(62) and values at or above 1 by ConstantKeyValue(100), then transformed
    ''' through a recursive call.
    ''' </summary>
    Private Function Logit(ByVal P As Double) As Double
        Logit = 0.0
        If P <= 0.0 Then
            Logit = Logit(ConstantTable2.ConstantKeyValue(62))
        ElseIf P >= 1.0 Then
            Logit = Logit(ConstantTable2.ConstantKeyValue(100))
        Else
            Logit = P / (1.0 - P)
            Logit = Math.Log(Logit) 'logistic transformation
        End If
    End Function
    ''' <summary>
    ''' Inverts the power formula to find the total N that reaches the target Bin.Power, then
    ''' recomputes ActualPower at the rounded N. Everything up to the variance terms is the same as
    ''' in ComputeBinaryPower. NExact, N and ActualPower are written only when every guard passes;
    ''' otherwise they keep the values they held on entry.
    ''' </summary>
    Private Sub ComputeBinarySampleSize(ByRef Bin As SampleSizeCalc.GEEBinDetailType)
        'Compute sample size for general binary data
        Dim TimeDiffSq As Double
        Dim AltFactor As Double, delta As Double, tic As Double, P1HatLog As Double, P210Log As Double
        Dim P1BarLog As Double, P2BarLog As Double
        Dim TimeBar As Double, TimeEnd As Double, Th1 As Double, Th2 As Double, Th3 As Double
        Dim Sum1 As Double, Sum2 As Double, Sum3 As Double, Sum4 As Double
        Dim Part1a As Double, Part1b As Double, Part2 As Double
        Dim Part3 As Double, Part4 As Double, Part5 As Double, Part5a As Double, Part5b As Double
        Dim SlopeSq As Double, PowerNum As Double, nlb As Double
        Dim RR1 As Double, RR2 As Double, TimeDiff As Double
        Dim GreekTerm1 As Double, GreekTerm2 As Double
        Dim i As Integer, j As Integer

        AltFactor = Bin.AltHypo + 1
        delta = ApproximationMath.StandardNormalQuantile(1.0 - Bin.Alpha / AltFactor)
        ' tic is the normal quantile of the target power; a target of 0.8 gives about 0.8416.
        tic = ApproximationMath.StandardNormalQuantile(Bin.Power)
        P1HatLog = Logit(Bin.P10)
        P210Log = Logit(Bin.P20) 'log transformed values
        P1BarLog = Logit(Bin.P11) 'log transformed values
        P2BarLog = Logit(Bin.P21) 'log transformed values
        TimeBar = Bin.Tm.Times(1)
        TimeEnd = Bin.Tm.Times(Bin.Tm.M)
        If TimeBar >= TimeEnd Then TimeEnd = TimeBar + Bin.i10
        Bin.Slope1 = (P1BarLog - P1HatLog) / (TimeEnd - TimeBar)
        Bin.Slope2 = (P2BarLog - P210Log) / (TimeEnd - TimeBar)
        Bin.Intercept1 = P1HatLog - (Bin.Slope1 * TimeBar)
        Bin.Intercept2 = P210Log - (Bin.Slope2 * TimeBar)
        Bin.DiffSlope = Bin.Slope1 - Bin.Slope2
        ReDim Bin.P1(Bin.Tm.M)
        ReDim Bin.P2(Bin.Tm.M)
        For i = 1 To Bin.Tm.M
            Bin.P1(i) = Bin.Intercept1 + Bin.Slope1 * Bin.Tm.Times(i)
            Bin.P2(i) = Bin.Intercept2 + Bin.Slope2 * Bin.Tm.Times(i)
            Bin.P1(i) = Math.Exp(Bin.P1(i))
            Bin.P2(i) = Math.Exp(Bin.P2(i))
            Bin.P1(i) = Bin.P1(i) / (1.0# + Bin.P1(i))
            Bin.P2(i) = Bin.P2(i) / (1.0# + Bin.P2(i))
        Next i
        PanelCalculator.BuildRhoMatrix(Bin.Tm, Bin.Rhoo)
        If Bin.Rhoo.ErrFlag = 1 Then Bin.ErrFlag = 1 : Bin.ErrMsg = Bin.Rhoo.ErrMsg : Exit Sub
        ComputeQValues(Bin.Tm.M, Bin.Tm.Times, Bin.Qs)
        Dim sze(11) As Double
        Sum1 = 0.0 : Sum2 = 0.0 : Sum3 = 0.0 : Sum4 = 0.0
        For i = 1 To Bin.Tm.M
            GreekTerm1 = Bin.P1(i) * (1.0 - Bin.P1(i)) * Bin.Qs.Qi(i)
            GreekTerm2 = Bin.P2(i) * (1.0 - Bin.P2(i)) * Bin.Qs.Qi(i)
            Sum1 = Sum1 + (GreekTerm1 * Bin.Tm.Times(i))
            Sum2 = Sum2 + GreekTerm1
            Sum3 = Sum3 + (GreekTerm2 * Bin.Tm.Times(i))
            Sum4 = Sum4 + GreekTerm2
        Next
        If Sum2 <> 0.0 Then
            sze(1) = Sum1 / Sum2
        Else
            sze(1) = 0.0
        End If
        If Sum4 <> 0.0 Then
            sze(2) = Sum3 / Sum4
        Else
            sze(2) = 0.0
        End If
        Part1a = 0.0 : Part1b = 0.0
        For i = 1 To Bin.Tm.M
            Part1a = Part1a + (Bin.Qs.Qi(i) * Bin.P1(i) * (1.0 - Bin.P1(i)) * (Bin.Tm.Times(i) - sze(1)) * (Bin.Tm.Times(i) - sze(1)))
            Part1b = Part1b + (Bin.Qs.Qi(i) * Bin.P2(i) * (1.0 - Bin.P2(i)) * (Bin.Tm.Times(i) - sze(2)) * (Bin.Tm.Times(i) - sze(2)))
        Next i
        Part2 = 0.0 : Part3 = 0.0
        For i = 1 To Bin.Tm.M
            RR1 = Math.Sqrt(Bin.P1(i) * (1.0 - Bin.P1(i))) * (Bin.Tm.Times(i) - sze(1))
            RR2 = Math.Sqrt(Bin.P2(i) * (1.0 - Bin.P2(i))) * (Bin.Tm.Times(i) - sze(2))
            For j = 1 To Bin.Tm.M
                If i <> j Then
                    TimeDiff = Math.Sqrt(Bin.P1(j) * (1.0 - Bin.P1(j))) * (Bin.Tm.Times(j) - sze(1))
                    TimeDiffSq = Math.Sqrt(Bin.P2(j) * (1.0 - Bin.P2(j))) * (Bin.Tm.Times(j) - sze(2))
                    Part2 = Part2 + (Bin.Qs.Qij(i, j) * RR1 * TimeDiff * Bin.Rhoo.RhoMat(i, j))
                    Part3 = Part3 + (Bin.Qs.Qij(i, j) * RR2 * TimeDiffSq * Bin.Rhoo.RhoMat(i, j))
                End If
            Next j
        Next i
        Part4 = Part1a * Part1a
        Part5a = Part1b * Part1b
        If Part4 > 0.0 And Part5a > 0.0 Then
            Part5b = (Part1a + Part2) / Part4
            Part5 = (Part1b + Part3) / Part5a 'variance estimate
            Th1 = Bin.Rbar
            Th2 = 1.0 - Th1
            If Th1 > 0.0 And Th2 > 0.0 Then
                ' N = (z_alpha + z_power)² × nlb / d². With 1.96 and 0.8416, the sum is 2.8016 and
                ' its square is about 7.849; with nlb = 10 and DiffSlope 0.5, this gives 78.49 /
                ' 0.25 ≈ 313.96.
                Th3 = (delta + tic) * (delta + tic) * (Part5b / Th1 + Part5 / Th2)
                SlopeSq = Bin.DiffSlope * Bin.DiffSlope
                ' A zero slope difference leaves N undefined, so nothing is written.
                If SlopeSq > 0.0 Then
                    Bin.NExact = Th3 / SlopeSq
                    ' Rounding up to whole subjects, here 313.96 to 314, means the power
                    ' recomputed at this N with the same nlb is at least the target.
                    Bin.N = CInt(Math.Ceiling(Bin.NExact))
                    PowerNum = Bin.N * Bin.DiffSlope * Bin.DiffSlope
                    nlb = Part5b / Th1 + Part5 / Th2
                    If nlb > 0.0 Then
                        Bin.ActualPower = ApproximationMath.StandardNormalCdf(Math.Sqrt(Math.Abs(PowerNum / nlb)) - delta)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the per-time weights Qi and the pairwise weights Qij in Qq for nsz times according to
    ''' Qq.InType. Each Qi is one minus a proportion, and PmIndex keeps that proportion. Qq.ImMm
    ''' picks how pairs combine: 0 uses the product Qi·Qj, 1 takes Qi at the index
    ''' NumericHelpers.MaxIntValue gives for the pair, and 2 blends both with Qq.Weight. Arrays are
    ''' sized 0..nsz and filled from 1.
    ''' </summary>
    Private Sub ComputeQValues(ByVal nsz As Integer, ByRef Tm() As Double, ByRef Qq As SampleSizeCalc.GeeQType)
        Dim Term As Double, StepTerm As Double, InterpTerm As Double, NQiTerm As Double, NQiTerm2 As Double
        Dim c As Integer, J1 As Integer, J2 As Integer
        Dim PMatRJ() As Double, Q11() As Double, Q12(,) As Double
        Dim PMatRDNS() As Double, Q22() As Double, Q1222(,) As Double
        Dim StepPMi1() As Double, StepQi1() As Double, StepQij1(,) As Double
        Dim StepPMi2() As Double, StepQi2() As Double, StepQij2(,) As Double
        Dim InterpPMi1() As Double, InterpQi1() As Double, InterpQij1(,) As Double
        Dim InterpPMi2() As Double, InterpQi2() As Double, InterpQij2(,) As Double
        Dim NQiPMi1() As Double, NQiQi1() As Double, NQiQij1(,) As Double
        Dim NQiPMi2() As Double, NQiQi2() As Double, NQiQij2(,) As Double
        Dim RowPMi1() As Double, RowQi1() As Double, RowQij1(,) As Double
        Dim RowPMi2() As Double, RowQi2() As Double, RowQij2(,) As Double
        Select Case Qq.InType
            ' With no adjustment, every Qi and Qij is 1 and PmIndex is 0, so the power sums reduce
            ' to unweighted sums.
            Case 0
                ReDim Qq.Qij(nsz, nsz)
                ReDim Qq.PmIndex(nsz), Qq.Qi(nsz)
                Qq.ImMm = 1
                For J1 = 1 To nsz
                    Qq.PmIndex(J1) = 0.0
                    Qq.Qi(J1) = 1.0
                    For J2 = 1 To nsz
                        Qq.Qij(J1, J2) = 1.0
                    Next J2
                Next J1
            Case 1 'Data values are used directly for qij
                ' A single QValue applies at every time: QValue 0.2 gives Qi 0.8 and every Qij
                ' 0.8, off-diagonal pairs included.
                ReDim Qq.Qij(nsz, nsz)
                ReDim Qq.PmIndex(nsz), Qq.Qi(nsz)
                Qq.ImMm = 1
                For J1 = 1 To nsz
                    Qq.PmIndex(J1) = Qq.QValue
                    Qq.Qi(J1) = (1.0 - (Qq.QValue / 1.0))
                    For J2 = 1 To nsz
                        Qq.Qij(J1, J2) = Qq.Qi(J1)
                    Next J2
                Next J1
            ' A straight line of proportions runs from First to Last over the times, using the IM
            ' or MM pair of settings.
            Case 2
                Select Case Qq.ImMm
                    Case 0
                        ComputeQiLinearIM(nsz, Tm, Qq.FirstIM, Qq.LastIM, Qq.PMi_IM, Qq.PmIndex, Qq.Qi, Qq.Qij)
                    Case 1
                        ComputeQiLinearMM(nsz, Tm, Qq.FirstMM, Qq.LastMM, Qq.PMi_MM, Qq.PmIndex, Qq.Qi, Qq.Qij)
                    Case 2
                        ComputeQiLinearIM(nsz, Tm, Qq.FirstIM, Qq.LastIM, Qq.PMi_IM, PMatRJ, Q11, Q12)
                        ComputeQiLinearMM(nsz, Tm, Qq.FirstMM, Qq.LastMM, Qq.PMi_MM, PMatRDNS, Q22, Q1222)
                        ReDim Qq.Qi(nsz), Qq.PmIndex(nsz)
                        ' Both forms are built into local arrays and blended. With Weight 0.3,
                        ' each Qi is 0.3 times the product-form value plus 0.7 times the other,
                        ' and PmIndex is recomputed as 1 − Qi from the blend.
                        Term = Qq.Weight / 1.0#
                        For c = 1 To nsz
                            Qq.Qi(c) = (Term) * Q11(c) + (1.0 - Term) * Q22(c)
                            Qq.PmIndex(c) = (1.0 - Qq.Qi(c)) * 1.0
                        Next c
                        ReDim Qq.Qij(nsz, nsz)
                        For J1 = 1 To nsz
                            For J2 = 1 To nsz
                                Qq.Qij(J1, J2) = (Term) * Q12(J1, J2) + (1.0 - Term) * Q1222(J1, J2)
                            Next J2
                        Next J1
                End Select
            ' Step lookup over the CMP and CTm columns, with the IM or MM pair chosen by ImMm and
            ' blended the same way as case 2.
            Case 3
                Select Case Qq.ImMm
                    Case 0
                        ComputeQiStep(nsz, Qq.CMP_IM, Qq.CTm_IM, Tm, Qq.PMi_IM, Qq.PmIndex, Qq.Qi, Qq.Qij)
                    Case 1
                        ComputeQiStep(nsz, Qq.CMP_MM, Qq.CTm_MM, Tm, Qq.PMi_MM, Qq.PmIndex, Qq.Qi, Qq.Qij)
                    Case 2
                        ComputeQiStep(nsz, Qq.CMP_IM, Qq.CTm_IM, Tm, Qq.PMi_IM, StepPMi1, StepQi1, StepQij1)
                        ComputeQiStep(nsz, Qq.CMP_MM, Qq.CTm_MM, Tm, Qq.PMi_MM, StepPMi2, StepQi2, StepQij2)
                        ReDim Qq.Qi(nsz), Qq.PmIndex(nsz)
                        StepTerm = Qq.Weight / 1.0#
                        For c = 1 To nsz
                            Qq.Qi(c) = StepTerm * StepQi1(c) + (1.0 - StepTerm) * StepQi2(c)
                            Qq.PmIndex(c) = (1.0 - Qq.Qi(c)) * 1.0
                        Next c
                        ReDim Qq.Qij(nsz, nsz)
                        For J1 = 1 To nsz
                            For J2 = 1 To nsz
                                Qq.Qij(J1, J2) = StepTerm * StepQij1(J1, J2) + (1.0 - StepTerm) * StepQij2(J1, J2)
                            Next J2
                        Next J1
                End Select
            ' Linear interpolation between CMP and CTm points, with the same IM, MM and blended
            ' choices.
            Case 4
                Select Case Qq.ImMm
                    Case 0
                        ComputeQiInterpolated(nsz, Qq.CMP_IM, Qq.CTm_IM, Tm, Qq.PMi_IM, Qq.PmIndex, Qq.Qi, Qq.Qij)
                    Case 1
                        ComputeQiInterpolated(nsz, Qq.CMP_MM, Qq.CTm_MM, Tm, Qq.PMi_MM, Qq.PmIndex, Qq.Qi, Qq.Qij)
                    Case 2
                        ComputeQiInterpolated(nsz, Qq.CMP_IM, Qq.CTm_IM, Tm, Qq.PMi_IM, InterpPMi1, InterpQi1, InterpQij1)
                        ComputeQiInterpolated(nsz, Qq.CMP_MM, Qq.CTm_MM, Tm, Qq.PMi_MM, InterpPMi2, InterpQi2, InterpQij2)
                        ReDim Qq.Qi(nsz), Qq.PmIndex(nsz)
                        InterpTerm = Qq.Weight / 1.0#
                        For c = 1 To nsz
                            Qq.Qi(c) = InterpTerm * InterpQi1(c) + (1.0 - InterpTerm) * InterpQi2(c)
                            Qq.PmIndex(c) = (1.0 - Qq.Qi(c)) * 1.0
                        Next c
                        ReDim Qq.Qij(nsz, nsz)
                        For J1 = 1 To nsz
                            For J2 = 1 To nsz
                                Qq.Qij(J1, J2) = InterpTerm * InterpQij1(J1, J2) + (1.0 - InterpTerm) * InterpQij2(J1, J2)
                            Next J2
                        Next J1
                End Select
            ' Per-time proportions come from PMi_IM or PMi_MM, using the first NQiIMs or NQiMMs
            ' entries in order.
            Case 5
                Select Case Qq.ImMm
                    Case 0
                        ComputeQiIndependent(nsz, Qq.NQiIMs, Qq.PMi_IM, Qq.PmIndex, Qq.Qi, Qq.Qij)
                    Case 1
                        ComputeQiMonotone(nsz, Qq.NQiMMs, Qq.PMi_MM, Qq.PmIndex, Qq.Qi, Qq.Qij)
                    Case 2
                        ComputeQiIndependent(nsz, Qq.NQiIMs, Qq.PMi_IM, NQiPMi1, NQiQi1, NQiQij1)
                        ComputeQiMonotone(nsz, Qq.NQiMMs, Qq.PMi_MM, NQiPMi2, NQiQi2, NQiQij2)
                        ReDim Qq.Qi(nsz), Qq.PmIndex(nsz)
                        NQiTerm = Qq.Weight / 1.0#
                        For c = 1 To nsz
                            Qq.Qi(c) = NQiTerm * NQiQi1(c) + (1.0 - NQiTerm) * NQiQi2(c)
                            Qq.PmIndex(c) = (1.0 - Qq.Qi(c)) * 1.0
                        Next c
                        ReDim Qq.Qij(nsz, nsz)
                        For J1 = 1 To nsz
                            For J2 = 1 To nsz
                                Qq.Qij(J1, J2) = NQiTerm * NQiQij1(J1, J2) + (1.0 - NQiTerm) * NQiQij2(J1, J2)
                            Next J2
                        Next J1
                End Select
            ' Takes the same path as case 5, writing into separately named local arrays.
            Case 6
                Select Case Qq.ImMm
                    Case 0
                        ComputeQiIndependent(nsz, Qq.NQiIMs, Qq.PMi_IM, Qq.PmIndex, Qq.Qi, Qq.Qij)
                    Case 1
                        ComputeQiMonotone(nsz, Qq.NQiMMs, Qq.PMi_MM, Qq.PmIndex, Qq.Qi, Qq.Qij)
                    Case 2
                        ComputeQiIndependent(nsz, Qq.NQiIMs, Qq.PMi_IM, RowPMi1, RowQi1, RowQij1)
                        ComputeQiMonotone(nsz, Qq.NQiMMs, Qq.PMi_MM, RowPMi2, RowQi2, RowQij2)
                        ReDim Qq.Qi(nsz), Qq.PmIndex(nsz)
                        NQiTerm2 = Qq.Weight / 1.0#
                        For c = 1 To nsz
                            Qq.Qi(c) = NQiTerm2 * RowQi1(c) + (1.0 - NQiTerm2) * RowQi2(c)
                            Qq.PmIndex(c) = (1.0 - Qq.Qi(c)) * 1.0
                        Next c
                        ReDim Qq.Qij(nsz, nsz)
                        For J1 = 1 To nsz
                            For J2 = 1 To nsz
                                Qq.Qij(J1, J2) = NQiTerm2 * RowQij1(J1, J2) + (1.0 - NQiTerm2) * RowQij2(J1, J2)
                            Next J2
                        Next J1
                End Select
            ' Uses the Qij already on Qq and derives only Qi and PmIndex from its diagonal; Qij is
            ' not redimensioned here, so it must already hold at least nsz by nsz entries.
            Case 7
                ReDim Qq.Qi(nsz), Qq.PmIndex(nsz)
                For c = 1 To nsz
                    Qq.Qi(c) = Qq.Qij(c, c)
                    Qq.PmIndex(c) = (1.0 - Qq.Qi(c)) * 1.0
                Next c
        End Select
    End Sub
    ''' <summary>
    ''' Copies the first NQi proportions from PMiIn and repeats the last one for later times, so NQi
    ''' 2 with 0.1 and 0.2 over four times gives 0.1, 0.2, 0.2, 0.2. Qi is one minus each
    ''' proportion, and pairs of distinct times multiply their Qi, giving 0.9 × 0.8 = 0.72 for the
    ''' first two.
    ''' </summary>
    Private Sub ComputeQiIndependent(ByVal nsz As Integer, ByRef NQi As Integer, ByRef PMiIn() As Double, ByRef PMi() As Double, ByRef Qi() As Double, ByRef Qij(,) As Double)
        Dim j As Integer, J1 As Integer, J2 As Integer
        ReDim Qi(nsz)
        ReDim Qij(nsz, nsz), PMi(nsz)
        For j = 1 To nsz
            If j <= NQi Then
                PMi(j) = PMiIn(j)
            Else
                PMi(j) = PMiIn(NQi)
            End If
            Qi(j) = (1.0 - PMi(j)) / 1.0
        Next j
        For J1 = 1 To nsz
            For J2 = 1 To nsz
                If J1 = J2 Then
                    Qij(J1, J2) = Qi(J1)
                Else
                    Qij(J1, J2) = Qi(J1) * Qi(J2)
                End If
            Next J2
        Next J1
    End Sub
    ''' <summary>
    ''' Fills proportions and Qi the same way as ComputeQiIndependent, but each pair takes Qi at the
    ''' index NumericHelpers.MaxIntValue returns for J1 and J2 instead of a product.
    ''' </summary>
    Private Sub ComputeQiMonotone(ByVal nsz As Integer, ByRef NQi As Integer, ByRef PMiIn() As Double, ByRef PMi() As Double, ByRef Qi() As Double, ByRef Qij(,) As Double)
        Dim j As Integer, J1 As Integer, J2 As Integer, kqq As Integer
        ReDim Qi(nsz)
        ReDim Qij(nsz, nsz), PMi(nsz)
        For j = 1 To nsz
            If j <= NQi Then
                PMi(j) = PMiIn(j)
            Else
                PMi(j) = PMiIn(NQi)
            End If
            Qi(j) = 1.0 - PMi(j)
        Next j
        For J1 = 1 To nsz
            For J2 = 1 To nsz
                kqq = NumericHelpers.MaxIntValue(J1, J2)
                Qij(J1, J2) = Qi(kqq)
            Next J2
        Next J1
    End Sub
    ''' <summary>
    ''' For each time, finds the first CTm interval containing it and interpolates linearly in CMP;
    ''' CTm 1 and 3 with CMP 0.1 and 0.3 give 0.2 at time 2. A time outside every interval keeps the
    ''' zero left by ReDim, so its Qi is 1. PMiModel is redimensioned and receives the same
    ''' proportions.
    ''' </summary>
    Private Sub ComputeQiInterpolated(ByVal nsz As Integer, ByRef CMP As SampleSizeCalc.GEEColumnOfDataType, ByRef CTm As SampleSizeCalc.GEEColumnOfDataType, ByRef Tm() As Double, ByRef PMiModel() As Double, ByRef PMi() As Double, ByRef Qi() As Double, ByRef Qij(,) As Double)
        Dim j As Integer, k As Integer, J1 As Integer, J2 As Integer
        Dim DiffP As Double, DiffT As Double, Slope As Double, Intercept As Double
        ReDim PMiModel(nsz)
        ReDim Qi(nsz), Qij(nsz, nsz), PMi(nsz)
        For j = 1 To nsz
            For k = 1 To CTm.NumValues - 1
                If CTm.Values(k) <= Tm(j) AndAlso Tm(j) <= CTm.Values(k + 1) Then
                    DiffP = CMP.Values(k + 1) - CMP.Values(k)
                    DiffT = CTm.Values(k + 1) - CTm.Values(k)
                    ' Two points at the same time give slope 0, so the value is that point's CMP.
                    If DiffT = 0.0 Then
                        Slope = 0.0
                    Else
                        Slope = DiffP / DiffT
                    End If
                    Intercept = CMP.Values(k) - Slope * CTm.Values(k)
                    PMi(j) = Intercept + Slope * Tm(j)
                    PMiModel(j) = PMi(j)
                    Exit For
                End If
            Next k
        Next j
        For j = 1 To nsz
            Qi(j) = 1.0 - PMi(j)
        Next j
        For J1 = 1 To nsz
            For J2 = 1 To nsz
                If J1 = J2 Then
                    Qij(J1, J2) = Qi(J1)
                Else
                    Qij(J1, J2) = Qi(J1) * Qi(J2)
                End If
            Next J2
        Next J1
    End Sub
    ''' <summary>
    ''' Maps each time to a CMP value by step lookup over CTm, then builds Qi and the product-form
    ''' Qij. PMiModel is redimensioned and overwritten with the same proportions. If CTm has no
    ''' values, every proportion stays 0 and every Qi is 1.
    ''' </summary>
    Private Sub ComputeQiStep(ByVal nsz As Integer, ByRef CMP As SampleSizeCalc.GEEColumnOfDataType, ByRef CTm As SampleSizeCalc.GEEColumnOfDataType, ByRef Tm() As Double, ByRef PMiModel() As Double, ByRef PMi() As Double, ByRef Qi() As Double, ByRef Qij(,) As Double)
        Dim j As Integer, k As Integer, J1 As Integer, J2 As Integer
        ReDim PMiModel(nsz)
        ReDim Qi(nsz), Qij(nsz, nsz), PMi(nsz)
        For j = 1 To nsz
            For k = 1 To CTm.NumValues
                ' Takes the proportion at the first CTm point at or after Tm(j). For example, CTm
                ' 1 and 3 with CMP 0.1 and 0.2 give 0.2 at Tm = 2. Times after the last point take
                ' the last proportion.
                If Tm(j) <= CTm.Values(k) OrElse k = CTm.NumValues Then
                    PMi(j) = CMP.Values(k)
                    PMiModel(j) = PMi(j)
                    Exit For
                End If
            Next k
        Next j
        For j = 1 To nsz
            Qi(j) = 1.0 - PMi(j)
        Next j
        For J1 = 1 To nsz
            For J2 = 1 To nsz
                If J1 = J2 Then
                    Qij(J1, J2) = Qi(J1)
                Else
                    Qij(J1, J2) = Qi(J1) * Qi(J2)
                End If
            Next J2
        Next J1
    End Sub
    ''' <summary>
    ''' Places the proportions on a straight line from First at Tm(1) to Last at Tm(nsz). It then
    ''' forms Qi = 1 − proportion, with Qij = Qi·Qj off the diagonal and Qi on it. Equal First and
    ''' Last give a flat line without reading Tm. Equal first and last times give slope 0, so every
    ''' time gets First. PMiModel is redimensioned and overwritten with the line.
    ''' </summary>
    Private Sub ComputeQiLinearIM(ByVal nsz As Integer, ByRef Tm() As Double, ByRef First As Double, ByRef Last As Double, ByRef PMiModel() As Double, ByRef PMi() As Double, ByRef Qi() As Double, ByRef Qij(,) As Double)
        Dim j As Integer, J1 As Integer, J2 As Integer
        Dim Slope As Double, Intercept As Double
        ReDim PMiModel(nsz)
        ReDim Qi(nsz), Qij(nsz, nsz), PMi(nsz)
        If Last = First Then
            For j = 1 To nsz
                PMiModel(j) = Last
                PMi(j) = Last
            Next j
        Else
            Slope = 0
            If Tm(nsz) <> Tm(1) Then Slope = (Last - First) / (Tm(nsz) - Tm(1))
            ' The line passes through First at the first time and Last at the last time. For
            ' example, 0.1 and 0.3 with times 0 and 1 give 0.2 at Tm = 0.5.
            Intercept = First - Slope * Tm(1)
            For j = 1 To nsz
                PMiModel(j) = Intercept + Slope * Tm(j)
                PMi(j) = PMiModel(j)
            Next j
        End If
        For j = 1 To nsz
            Qi(j) = (1.0 - PMi(j)) / 1.0
        Next j
        For J1 = 1 To nsz
            For J2 = 1 To nsz
                If J1 = J2 Then
                    Qij(J1, J2) = Qi(J1)
                Else
                    Qij(J1, J2) = Qi(J1) * Qi(J2)
                End If
            Next J2
        Next J1
    End Sub
    ''' <summary>
    ''' Derives Result from Value and Factor: type 0 copies, type 1 adds and type 2 multiplies. Type
    ''' 3 scales Value by the odds of Factor and converts back to a proportion, so Value 2 and
    ''' Factor 0.5 give odds 2 and Result 2/3. For add and multiply, a result at or beyond 0 or 1 is
    ''' replaced by a fixed constant, and AdjustFlag records 1 for the low side or 2 for the high
    ''' side.
    ''' </summary>
    Private Sub TransformValue(ByRef TransType As Integer, ByRef Value As Double, ByRef Result As Double, ByRef Factor As Double, ByRef AdjustFlag As Integer)
        AdjustFlag = 0
        ' A Value equal to ConstantKeyValue(9) passes straight through as the result, with no
        ' transform and AdjustFlag 0.
        If Value = ConstantTable2.ConstantKeyValue(9) Then
            Result = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If
        Select Case TransType
            Case 0
                Result = Value
            Case 1 'add
                Result = Value + Factor
                If Result <= 0.0 Then
                    Result = ConstantTable2.ConstantKeyValue(29)
                    ' Value is ByRef, so the caller sees the input moved to match the replaced
                    ' result; adding Factor 0.3 to Value 0.8 gives 1.1, which is replaced, and
                    ' Value becomes that constant minus 0.3.
                    Value = Result - Factor
                    AdjustFlag = 1
                End If
                If Result >= 1.0 Then
                    Result = ConstantTable2.ConstantKeyValue(96)
                    Value = Result - Factor
                    AdjustFlag = 2
                End If
            Case 2 'multiply
                Result = Value * Factor
                If Result <= 0.0 Then
                    Result = ConstantTable2.ConstantKeyValue(29)
                    Value = Result / Factor
                    AdjustFlag = 1
                End If
                If Result >= 1.0 Then
                    Result = ConstantTable2.ConstantKeyValue(96)
                    Value = Result / Factor
                    AdjustFlag = 2
                End If
            Case 3
                Result = Value * Factor / (1.0 - Factor)
                Result = Result / (1.0 + Result)
        End Select
    End Sub
    ''' <summary>
    ''' Builds the same straight line of proportions as ComputeQiLinearIM, with the same flat and
    ''' equal-time cases. Each pair then takes Qi at the index NumericHelpers.MaxIntValue returns
    ''' for J1 and J2 instead of a product.
    ''' </summary>
    Private Sub ComputeQiLinearMM(ByVal nsz As Integer, ByRef Tm() As Double, ByRef First As Double, ByRef Last As Double, ByRef PMiModel() As Double, ByRef PMi() As Double, ByRef Qi() As Double, ByRef Qij(,) As Double)
        Dim j As Integer, J1 As Integer, J2 As Integer, kqq As Integer
        Dim Slope As Double, Intercept As Double
        ReDim PMiModel(nsz)
        ReDim Qi(nsz), Qij(nsz, nsz), PMi(nsz)
        If Last = First Then
            For j = 1 To nsz
                PMiModel(j) = Last
                PMi(j) = Last
            Next j
        Else
            Slope = 0
            If Tm(nsz) <> Tm(1) Then Slope = (Last - First) / (Tm(nsz) - Tm(1))
            ' The line passes through First at the first time and Last at the last time.
            Intercept = First - Slope * Tm(1)
            For j = 1 To nsz
                PMiModel(j) = Intercept + Slope * Tm(j)
                PMi(j) = PMiModel(j)
            Next j
        End If
        For j = 1 To nsz
            Qi(j) = (1.0 - PMi(j)) / 1.0
        Next j
        For J1 = 1 To nsz
            For J2 = 1 To nsz
                kqq = NumericHelpers.MaxIntValue(J1, J2)
                Qij(J1, J2) = Qi(kqq)
            Next J2
        Next J1
    End Sub
    ''' <summary>
    ''' Each member has an explicit Integer value, so any stored or compared code depends on these
    ''' numbers rather than on member order.
    ''' </summary>
    Private Enum SampleParameter As Integer
        Unset = 0
        Power = 1
        Alpha = 2
        N = 3
        R = 4
        Delta = 5
        Epsilon = 6
        Rho = 6
        Sigma = 7
        Tau = 8
        Lambda = 9
        Eta = 10
        Theta = 11
        Kappa = 12
    End Enum
End Module
