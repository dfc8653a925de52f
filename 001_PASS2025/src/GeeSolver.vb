''' <summary>
''' Computes the power of a test on a contrast of group means measured repeatedly over time, with
''' some measurements missing, and searches total sample sizes to log the power at each size.
''' SetUpPanel picks trial totals, splits each total into group sizes in NDO.Ni, and calls
''' TrialNumber. TrialNumber takes logs of the means, builds the correlation matrix, and calls
''' CompTimes for the observed proportions, then turns these into a normal-approximation power.
''' CompTimes fills NDO.Qs from one of several missing-data patterns; that structure is shared
''' through the ByRef NDO. GetDataValues and LoadAndCheckAltData read paired worksheet columns into
''' GEEColumnOfDataType values with range and length checks.
''' </summary>
Module GeeSolver

    ''' <summary>
    ''' Resolves VarName to a single worksheet column and copies rows 1 to NumValues into GV.Values
    ''' as Double, leaving index 0 unused. It stops at the first missing or out-of-range value with
    ''' ErrFlag 1, so Values may be only partly filled. DataRangeFlag is read but never reset here,
    ''' so the caller must set it before calling.
    ''' </summary>
    Private Sub GetDataValues(ByVal VarName As String, ByRef Sht As SpreadsheetFrm,
           ByRef GV As SampleSizeCalc.GEEColumnOfDataType)

        ' PURPOSE: get column of data for the variable given

        Dim ObjV() As Object
        Dim Row As Integer
        Dim CV As SpreadFormats.ValueType
        Dim LastRow As Integer
        Dim NumVars As Integer
        Dim NumCols As Integer
        Dim ColList() As Integer

        ' GET COLUMN FOR VARIABLE OF INTEREST

        GV.ErrFlag = 0
        GV.ErrMsg = ""
        GV.ColNum = 0
        GV.NumValues = 0
        NumVars = 1
        PageRangeParser.ParseRanges(NumVars, VarName, NumCols, ColList, Sht)

        If NumCols < 1 Then
            GV.ErrFlag = 1 ' Column number not found
            Exit Sub
        End If

        GV.ColNum = ColList(1)
        GV.ColName = Sht._sheetData.ColumnNames(GV.ColNum)

        ' CHECK IF ANY DATA

        GV.NumValues = SpreadsheetNative.GetColumnLength(Sht, GV.ColNum)
        If GV.NumValues < 1 Then
            GV.ErrFlag = 1
            GV.ErrMsg = StringTable.GetString(1790447)
            Exit Sub
        End If

        ' GET DATA FROM CELLS

        ReDim GV.Values(GV.NumValues)
        ReDim ObjV(1)
        CV.VarNo = GV.ColNum
        LastRow = GV.NumValues
        For Row = 1 To LastRow
            CV.Row = Row

            ObjV(1) = SpreadsheetNative.GetValue(CV, Sht)
            GV.Values(Row) = CDbl(ObjV(1))

            ' The missing-value sentinel is compared exactly, and rows after the first missing
            ' value are not read.
            If GV.Values(Row) = MissingValue Then
                GV.ErrFlag = 1
                GV.ErrMsg = StringTable.GetString(1817202)
                Exit Sub
            End If

            ' CHECK THAT DATA ARE BETWEEN ZERO AND ONE IF SPECIFIED

            If GV.DataRangeFlag = 1 Then
                If GV.Values(Row) > 1 Or GV.Values(Row) < 0 Then
                    GV.ErrFlag = 1
                    GV.ErrMsg = MsgBox108
                    Exit Sub
                End If
            End If

        Next Row

    End Sub

    ''' <summary>
    ''' Reads the two columns named in ValueArray(0) of panel entries VarLevel and AV, after
    ''' trimming and upper-casing them. It forces DataRangeFlag on both, so every value must lie in
    ''' [0, 1]. Failures replace the column-level message with a caller-level one. ErrFlag is only
    ''' ever set to 1 here, so the caller must start it at 0.
    ''' </summary>
    Private Sub LoadAndCheckAltData(ByVal VarLevel As Integer, ByVal AV As Integer,
       ByRef Variable() As PassStructures.PanelObjType, ByRef V1 As SampleSizeCalc.GEEColumnOfDataType,
       ByRef V2 As SampleSizeCalc.GEEColumnOfDataType, ByRef Sht As SpreadsheetFrm,
       ByRef ErrFlag As Integer, ByRef ErrMsg As String)

        ' PURPOSE: Load data on worksheet into the V1 and V2 data types and check that
        '          the data range from 0 to 1 and have the same length

        Dim AttributeName1 As String ' names of variables to be read from Worksheet
        Dim AttributeName2 As String ' names of variables to be read from Worksheet

        V1.DataRangeFlag = 1
        V2.DataRangeFlag = 1

        ' get name of variables

        AttributeName1 = UCase$(Trim(CStr(Variable(VarLevel).ValueArray(0)))) ' convert to capitals
        AttributeName2 = UCase$(Trim(CStr(Variable(AV).ValueArray(0)))) ' convert to capitals

        ' get data values on Worksheet for two attributes 1 and 2

        GetDataValues(AttributeName1, Sht, V1)
        If V1.ErrFlag = 1 Then
            ErrFlag = 1
            ErrMsg = MsgBox101
            Exit Sub
        End If

        GetDataValues(AttributeName2, Sht, V2)
        If V2.ErrFlag = 1 Then
            ErrMsg = MsgBox102
            ErrFlag = 1
            Exit Sub
        End If

        ' The two columns are used in pairs row by row, so 5 rows against 6 fails.
        If V2.NumValues <> V1.NumValues Then
            ErrFlag = 1
            ErrMsg = MsgBox103
            Exit Sub
        End If

        If V1.NumValues = 0 Then
            ErrFlag = 1
            ErrMsg = MsgBox104A
            Exit Sub
        End If

        If V2.NumValues = 0 Then
            ErrFlag = 1
            ErrMsg = MsgBox104B
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Computes NDO.ActualPower for the group sizes already in NDO.Ni, so Ni(0) must hold their
    ''' total. It also reads the Mu means, the Tm times, the Con coefficients and NDO.Alpha. The
    ''' result is power = Phi(sqrt(N*F3) - z), where z is the two-sided critical value.
    ''' </summary>
    Private Sub TrialNumber(ByRef NDO As SampleSizeCalc.GEEContDetailType)

        ' PURPOSE: COMPUTE ACTUAL POWER FOR THE CURRENT GROUP SIZES AND A GIVEN ALPHA

        Dim F1 As Double
        Dim F2 As Double
        Dim F3 As Double
        Dim y1 As Double
        Dim y2 As Double
        Dim ZA As Double
        Dim X() As Double
        Dim QX() As Double
        Dim VP() As Object
        Dim QA() As Double
        Dim QS As Double
        Dim QMean As Double
        Dim DPA As Double
        Dim i As Integer
        Dim j As Integer
        Dim ApproxAvgN As Double

        ' A contrast needs at least two groups.
        If NDO.G < 2 Then
            NDO.ErrFlag = 1
            NDO.ErrMsg = MsgBox181
            Exit Sub
        End If

        ReDim X(NDO.G)
        ReDim QA(NDO.G)

        ' QA holds the log of each mean as given by UnPack, and QS sums these logs.
        QS = 0.0
        For i = 1 To NDO.G
            QA(i) = UnPack(NDO.Mu(i))
            QS = QS + QA(i)
        Next i

        ' For InType 15, the coefficients come from the means. The logs are centered, then divided
        ' by the largest absolute deviation, so every coefficient lies in [-1, 1] and at least one
        ' is ±1. Means of e^1, e^2 and e^3 give logs 1, 2, 3 and coefficients -1, 0, 1. If all
        ' means are equal, DPA stays 0 and Con.Coef keeps its previous values.
        If NDO.Con.InType = 15 Then

            QMean = QS / NDO.G
            DPA = 0.0

            For i = 1 To NDO.G
                X(i) = QA(i) - QMean  '  X are centered Q's
                If DPA < Math.Abs(X(i)) Then DPA = Math.Abs(X(i))
            Next i

            ' scale the Q's
            If DPA > 0.0 Then
                For i = 1 To NDO.G
                    X(i) = X(i) / DPA
                    NDO.Con.Coef(i) = X(i)
                Next i
            End If
        End If

        ' computing BETA
        NDO.CB = 0.0
        For i = 1 To NDO.G
            X(i) = NDO.Con.Coef(i)
            NDO.CB = NDO.CB + (X(i) * NDO.Mu(i))
        Next i
        NDO.CB = Math.Abs(NDO.CB)

        ' The correlation matrix between times must exist before F2 sums over it; its error passes
        ' straight up.
        PanelCalculator.BuildRhoMatrix(NDO.Tm, NDO.Rhoo)
        If NDO.Rhoo.ErrFlag = 1 Then
            NDO.ErrFlag = 1
            NDO.ErrMsg = NDO.Rhoo.ErrMsg
            Exit Sub
        End If

        ' ApproxAvgN sums the proportions observed at each time. Four times with Qi of 1, 0.9, 0.8
        ' and 0.7 give 3.4.
        CompTimes(NDO.Tm.M, NDO.Tm.Times, NDO.Qs)
        ApproxAvgN = 0.0
        For i = 1 To NDO.Tm.M
            ApproxAvgN = ApproxAvgN + NDO.Qs.Qi(i)
        Next i

        ReDim QX(NDO.G)

        F1 = 0.0
        For i = 1 To NDO.G
            ' QX is each group's share of the total. The guard avoids dividing by a zero total.
            If NDO.Ni(0) > 0.0 Then
                QX(i) = (NDO.Ni(i) / NDO.Ni(0)) ' Find proportion of Total N in each group
            Else
                QX(i) = 0.0
            End If
            F1 = F1 + (X(i) * QA(i))
        Next i

        ' F2 weights each pair of times by the proportion observed at both and by their
        ' correlation.
        F2 = 0.0
        For i = 1 To NDO.Tm.M
            For j = 1 To NDO.Tm.M
                F2 = F2 + (NDO.Qs.Qij(i, j) * NDO.Rhoo.RhoMat(i, j))
            Next j
        Next i

        ' For a positive mean, exp(log mean) returns the mean, so VP(i) is 1/(mean × group share).
        ' A nonpositive mean uses 0.4 in its place.
        ReDim VP(NDO.G)
        For i = 1 To NDO.G
            VP(i) = 1.0 / (Math.Exp(QA(i)) * QX(i))
        Next i

        F3 = 0.0
        For i = 1 To NDO.G
            F3 = F3 + (VP(i) * X(i) * X(i))
        Next i

        ' F3 becomes the noncentrality contributed by each subject, (F1·ApproxAvgN)² / (F2 · Σ
        ' VP·X²). The total N multiplies it below.
        F3 = (F1 * F1 * ApproxAvgN * ApproxAvgN) / (F2 * F3)

        ' The test is two-sided: an Alpha of 0.05 gives y1 = 0.975 and a ZA near 1.96. If N·F3 =
        ' 7.84, then sqrt gives 2.8, y2 = 0.84 and the power is about 0.80. Abs keeps the square
        ' root defined if the product turns negative.
        y1 = 1.0 - NDO.Alpha / 2.0
        ZA = ApproximationMath.StandardNormalQuantile(y1)

        y2 = Math.Sqrt(Math.Abs(NDO.Ni(0) * F3)) - ZA

        NDO.ActualPower = ApproximationMath.StandardNormalCdf(y2)

    End Sub

    ''' <summary>
    ''' Returns the natural log of Value, with any value of 0 or below replaced by 0.4. For example,
    ''' 0 maps to log 0.4, about -0.916.
    ''' </summary>
    Private Function UnPack(ByVal Value As Double) As Double

        ' PURPOSE: log of a mean value

        Dim Result As Double = 0.0

        If Value <= 0.0 Then
            Result = Math.Log(0.4)
        Else
            Result = Math.Log(Value)
        End If

        Return Result
    End Function

    ''' <summary>
    ''' Tries trial totals between 1 and GlobalState.NMax, runs TrialNumber for each and logs the
    ''' size, the actual power and the target power. The loop ends only when the two bounds meet or
    ''' StopFlag is set. Within this method, the bounds are made equal only once the gap drops to 1
    ''' or less.
    ''' </summary>
    Private Sub SetUpPanel(ByRef NDO As SampleSizeCalc.GEEContDetailType, ByRef PanelProp As PanelFrm)

        ' PURPOSE: search over total sample sizes and log each trial

        Dim Bin As StatModels.BinInfo
        Dim Diff As Double
        Dim I21 As Double
        Dim i As Integer
        Dim LogType As Integer

        FormNavigator.ClampToRange(Bin.RangeValue)
        Bin.BinCount = 2
        Bin.StartNumLev = 1.0
        Bin.LastNumLev = GlobalState.NMax
        Bin.StepNumLev = 0

        Do

            Bin.StepNumLev = Bin.StepNumLev + 1
            Diff = Bin.LastNumLev - Bin.StartNumLev

            ' Setting Start equal to Last makes this trial the final one, because the exit test
            ' below then succeeds.
            If Diff <= 1.0 Then
                Bin.StartNumLev = Bin.LastNumLev
                Diff = 0.0
            End If

            ' first section 20%...
            If Diff > MedMax Then
                I21 = Fix(Bin.StartNumLev + Diff * 0.2)
            ElseIf Diff > SmallMax Then
                I21 = Fix(Bin.StartNumLev + Diff * 0.4)
            ElseIf Diff > VSmallMax Then
                I21 = Fix(Bin.StartNumLev + Diff * 0.6)
            Else
                I21 = Fix((Bin.StartNumLev + Bin.LastNumLev) / 2.0)
            End If

            ' Load N values for each group

            ReDim NDO.Ni(NDO.G)
            NDO.Ni(0) = 0.0
            For i = 1 To NDO.G
                NDO.Ni(i) = Math.Abs(-Fix(NDO.Ri.R(i) * I21))
                NDO.Ni(0) = NDO.Ni(0) + NDO.Ni(i)
            Next i

            ' Must follow the loading of Ni, since TrialNumber reads Ni(0) and each Ni(i).
            TrialNumber(NDO)

            ' Weight receives the computed power and Power the target power from NDO.
            Bin.TrialSize = I21
            Bin.Weight = NDO.ActualPower
            Bin.Power = NDO.Power
            LogType = 0
            LogWriter.WriteBinLog(LogType, Bin, PanelProp)

            If (Bin.StartNumLev = Bin.LastNumLev) Or Bin.StopFlag Then Exit Do
        Loop

    End Sub

    ''' <summary>
    ''' Fills Qs.Qi (the proportion observed at each time), Qs.Qij (the proportion observed at both
    ''' times of a pair) and Qs.PmIndex, with the pattern chosen by Qs.InType. For types 2 to 6,
    ''' ImMm 0 uses the routines that multiply per-time proportions off the diagonal. ImMm 1 uses
    ''' the routines that take the later time's proportion. ImMm 2 computes both into locals and
    ''' mixes them with CombineQ. Any other InType leaves Qs unchanged.
    ''' </summary>
    Private Sub CompTimes(ByVal NumTimes As Integer, ByRef Times() As Double, ByRef Qs As SampleSizeCalc.GeeQType)

        ' PURPOSE: compute the proportions observed at each time and pair of times

        Dim i As Integer
        Dim j As Integer
        Dim W As Double
        Dim PMiIM() As Double
        Dim QiIM() As Double
        Dim QijIM(,) As Double
        Dim PMiMM() As Double
        Dim QiMM() As Double
        Dim QijMM(,) As Double

        Select Case Qs.InType
            ' With no missing data, every proportion is 1.
            Case 0
                ReDim Qs.Qij(NumTimes, NumTimes)
                ReDim Qs.PmIndex(NumTimes)
                ReDim Qs.Qi(NumTimes)
                Qs.ImMm = 1
                For i = 1 To NumTimes
                    Qs.PmIndex(i) = 0.0
                    Qs.Qi(i) = 1.0
                    For j = 1 To NumTimes
                        Qs.Qij(i, j) = 1.0
                    Next j
                Next i

            ' QValue is the missing proportion at every time, and every pair gets the same value.
            ' QValue 0.2 gives Qi = 0.8 and Qij = 0.8.
            Case 1
                ReDim Qs.Qij(NumTimes, NumTimes)
                ReDim Qs.PmIndex(NumTimes)
                ReDim Qs.Qi(NumTimes)
                Qs.ImMm = 1
                For i = 1 To NumTimes
                    Qs.PmIndex(i) = Qs.QValue
                    Qs.Qi(i) = 1.0 - Qs.QValue / 1.0
                    For j = 1 To NumTimes
                        Qs.Qij(i, j) = Qs.Qi(i)
                    Next j
                Next i

            Case 2
                Select Case Qs.ImMm
                    Case 0
                        LinearQIM(NumTimes, Times, Qs.FirstIM, Qs.LastIM, Qs.PMi_IM, Qs.PmIndex, Qs.Qi, Qs.Qij)
                    Case 1
                        LinearQMM(NumTimes, Times, Qs.FirstMM, Qs.LastMM, Qs.PMi_MM, Qs.PmIndex, Qs.Qi, Qs.Qij)
                    Case 2
                        LinearQIM(NumTimes, Times, Qs.FirstIM, Qs.LastIM, Qs.PMi_IM, PMiIM, QiIM, QijIM)
                        LinearQMM(NumTimes, Times, Qs.FirstMM, Qs.LastMM, Qs.PMi_MM, PMiMM, QiMM, QijMM)
                        CombineQ(NumTimes, Qs, QiIM, QijIM, QiMM, QijMM)
                End Select

            ' Types 3 and 4 read tabled times from CTm and missing proportions from CMP.
            Case 3
                Select Case Qs.ImMm
                    Case 0
                        StepQ(NumTimes, Qs.CMP_IM, Qs.CTm_IM, Times, Qs.PMi_IM, Qs.PmIndex, Qs.Qi, Qs.Qij)
                    Case 1
                        StepQ(NumTimes, Qs.CMP_MM, Qs.CTm_MM, Times, Qs.PMi_MM, Qs.PmIndex, Qs.Qi, Qs.Qij)
                    Case 2
                        StepQ(NumTimes, Qs.CMP_IM, Qs.CTm_IM, Times, Qs.PMi_IM, PMiIM, QiIM, QijIM)
                        StepQ(NumTimes, Qs.CMP_MM, Qs.CTm_MM, Times, Qs.PMi_MM, PMiMM, QiMM, QijMM)
                        CombineQ(NumTimes, Qs, QiIM, QijIM, QiMM, QijMM)
                End Select

            Case 4
                Select Case Qs.ImMm
                    Case 0
                        InterpolatedQ(NumTimes, Qs.CMP_IM, Qs.CTm_IM, Times, Qs.PMi_IM, Qs.PmIndex, Qs.Qi, Qs.Qij)
                    Case 1
                        InterpolatedQ(NumTimes, Qs.CMP_MM, Qs.CTm_MM, Times, Qs.PMi_MM, Qs.PmIndex, Qs.Qi, Qs.Qij)
                    Case 2
                        InterpolatedQ(NumTimes, Qs.CMP_IM, Qs.CTm_IM, Times, Qs.PMi_IM, PMiIM, QiIM, QijIM)
                        InterpolatedQ(NumTimes, Qs.CMP_MM, Qs.CTm_MM, Times, Qs.PMi_MM, PMiMM, QiMM, QijMM)
                        CombineQ(NumTimes, Qs, QiIM, QijIM, QiMM, QijMM)
                End Select

            Case 5, 6
                Select Case Qs.ImMm
                    Case 0
                        ConstantQIM(NumTimes, Qs.NQiIMs, Qs.PMi_IM, Qs.PmIndex, Qs.Qi, Qs.Qij)
                    Case 1
                        ConstantQMM(NumTimes, Qs.NQiMMs, Qs.PMi_MM, Qs.PmIndex, Qs.Qi, Qs.Qij)
                    Case 2
                        ConstantQIM(NumTimes, Qs.NQiIMs, Qs.PMi_IM, PMiIM, QiIM, QijIM)
                        ConstantQMM(NumTimes, Qs.NQiMMs, Qs.PMi_MM, PMiMM, QiMM, QijMM)
                        CombineQ(NumTimes, Qs, QiIM, QijIM, QiMM, QijMM)
                End Select

            ' Here Qij must already be filled and sized to NumTimes; Qi is read from its diagonal
            ' and PmIndex is set to the complement.
            Case 7
                ReDim Qs.Qi(NumTimes)
                ReDim Qs.PmIndex(NumTimes)
                For i = 1 To NumTimes
                    Qs.Qi(i) = Qs.Qij(i, i)
                    Qs.PmIndex(i) = (1.0 - Qs.Qi(i)) * 1.0
                Next i
        End Select

    End Sub

    ''' <summary>
    ''' Overwrites Qs.Qi, Qs.PmIndex and Qs.Qij with Weight·IM + (1 - Weight)·MM, element by
    ''' element. Weight 0.25 with values of 0.8 and 0.6 gives 0.25·0.8 + 0.75·0.6 = 0.65.
    ''' </summary>
    Private Sub CombineQ(ByVal NumTimes As Integer, ByRef Qs As SampleSizeCalc.GeeQType,
        ByRef QiIM() As Double, ByRef QijIM(,) As Double, ByRef QiMM() As Double, ByRef QijMM(,) As Double)

        ' PURPOSE: weight the independent and monotone missing patterns together

        Dim i As Integer
        Dim j As Integer
        Dim W As Double

        ReDim Qs.Qi(NumTimes)
        ReDim Qs.PmIndex(NumTimes)
        W = Qs.Weight / 1.0
        For i = 1 To NumTimes
            Qs.Qi(i) = W * QiIM(i) + (1.0 - W) * QiMM(i)
            Qs.PmIndex(i) = (1.0 - Qs.Qi(i)) * 1.0
        Next i

        ReDim Qs.Qij(NumTimes, NumTimes)
        For i = 1 To NumTimes
            For j = 1 To NumTimes
                Qs.Qij(i, j) = W * QijIM(i, j) + (1.0 - W) * QijMM(i, j)
            Next j
        Next i

    End Sub

    ''' <summary>
    ''' Takes the first NQi missing proportions from the source and repeats the last one for later
    ''' times. NQi = 2 with a source of (0.1, 0.2) and four times gives 0.1, 0.2, 0.2, 0.2. NQi must
    ''' be at least 1 when NumTimes exceeds it. Off-diagonal pairs multiply, so Qi of 0.9 and 0.8
    ''' give 0.72.
    ''' </summary>
    Private Sub ConstantQIM(ByVal NumTimes As Integer, ByRef NQi As Integer, ByRef PMiSource() As Double,
        ByRef PMi() As Double, ByRef Qi() As Double, ByRef Qij(,) As Double)

        ' PURPOSE: missing proportions constant after a given time, independent missingness

        Dim i As Integer
        Dim j As Integer

        ReDim Qi(NumTimes)
        ReDim Qij(NumTimes, NumTimes)
        ReDim PMi(NumTimes)

        For j = 1 To NumTimes
            If j <= NQi Then
                PMi(j) = PMiSource(j)
            Else
                PMi(j) = PMiSource(NQi)
            End If
            Qi(j) = (1.0 - PMi(j)) / 1.0
        Next j

        For i = 1 To NumTimes
            For j = 1 To NumTimes
                If i = j Then
                    Qij(i, j) = Qi(i)
                Else
                    Qij(i, j) = Qi(i) * Qi(j)
                End If
            Next j
        Next i

    End Sub

    ''' <summary>
    ''' Builds the same per-time proportions as ConstantQIM. Each pair instead takes Qi at the later
    ''' of its two indices, so with Qi of 0.9 and 0.8 the pair gets 0.8.
    ''' </summary>
    Private Sub ConstantQMM(ByVal NumTimes As Integer, ByRef NQi As Integer, ByRef PMiSource() As Double,
        ByRef PMi() As Double, ByRef Qi() As Double, ByRef Qij(,) As Double)

        ' PURPOSE: missing proportions constant after a given time, monotone missingness

        Dim i As Integer
        Dim j As Integer
        Dim k As Integer

        ReDim Qi(NumTimes)
        ReDim Qij(NumTimes, NumTimes)
        ReDim PMi(NumTimes)

        For j = 1 To NumTimes
            If j <= NQi Then
                PMi(j) = PMiSource(j)
            Else
                PMi(j) = PMiSource(NQi)
            End If
            Qi(j) = 1.0 - PMi(j)
        Next j

        For i = 1 To NumTimes
            For j = 1 To NumTimes
                k = NumericHelpers.MaxIntValue(i, j)
                Qij(i, j) = Qi(k)
            Next j
        Next i

    End Sub

    ''' <summary>
    ''' For each time, finds the first table interval that contains it and interpolates along that
    ''' segment. Tabled times 0 and 10 with proportions 0.1 and 0.3 give slope 0.02 and a value of
    ''' 0.2 at time 5. A time outside every interval keeps the PMi of 0 left by ReDim, so its Qi is
    ''' 1. PMiTime is reallocated and ends up equal to PMi.
    ''' </summary>
    Private Sub InterpolatedQ(ByVal NumTimes As Integer, ByRef CMP As SampleSizeCalc.GEEColumnOfDataType,
        ByRef CTm As SampleSizeCalc.GEEColumnOfDataType, ByRef Times() As Double, ByRef PMiTime() As Double,
        ByRef PMi() As Double, ByRef Qi() As Double, ByRef Qij(,) As Double)

        ' PURPOSE: missing proportions interpolated linearly between tabled times

        Dim i As Integer
        Dim j As Integer
        Dim r As Integer
        Dim DP As Double
        Dim DT As Double
        Dim Slope As Double
        Dim Intercept As Double

        ReDim PMiTime(NumTimes)
        ReDim Qij(NumTimes, NumTimes)
        ReDim PMi(NumTimes)
        ReDim Qi(NumTimes)

        For i = 1 To NumTimes
            For r = 1 To CTm.NumValues - 1
                If CTm.Values(r) <= Times(i) AndAlso Times(i) <= CTm.Values(r + 1) Then
                    DP = CMP.Values(r + 1) - CMP.Values(r)
                    DT = CTm.Values(r + 1) - CTm.Values(r)
                    ' Two equal adjacent times give slope 0, so the left entry's value is used.
                    If DT <> 0.0 Then
                        Slope = DP / DT
                    Else
                        Slope = 0.0
                    End If
                    Intercept = CMP.Values(r) - Slope * CTm.Values(r)
                    PMi(i) = Intercept + Slope * Times(i)
                    PMiTime(i) = PMi(i)
                    Exit For
                End If
            Next r
        Next i

        For i = 1 To NumTimes
            Qi(i) = 1.0 - PMi(i)
        Next i

        For i = 1 To NumTimes
            For j = 1 To NumTimes
                If i = j Then
                    Qij(i, j) = Qi(i)
                Else
                    Qij(i, j) = Qi(i) * Qi(j)
                End If
            Next j
        Next i

    End Sub

    ''' <summary>
    ''' Fills PMi and the PMiTime copy by step lookup, then builds Qi and the product-style Qij as
    ''' InterpolatedQ does. A table of times 2, 5, 9 with proportions 0.1, 0.2, 0.3 gives 0.1 at
    ''' time 1, 0.2 at time 3 and 0.3 at time 10.
    ''' </summary>
    Private Sub StepQ(ByVal NumTimes As Integer, ByRef CMP As SampleSizeCalc.GEEColumnOfDataType,
        ByRef CTm As SampleSizeCalc.GEEColumnOfDataType, ByRef Times() As Double, ByRef PMiTime() As Double,
        ByRef PMi() As Double, ByRef Qi() As Double, ByRef Qij(,) As Double)

        ' PURPOSE: missing proportions taken from the first tabled time at or after each time

        Dim i As Integer
        Dim j As Integer
        Dim r As Integer

        ReDim PMiTime(NumTimes)
        ReDim Qi(NumTimes)
        ReDim PMi(NumTimes)
        ReDim Qij(NumTimes, NumTimes)

        For i = 1 To NumTimes
            ' Takes the first entry in table order whose time is at or after Times(i); a time past
            ' every entry takes the last entry.
            For r = 1 To CTm.NumValues
                If Times(i) <= CTm.Values(r) OrElse r = CTm.NumValues Then
                    PMi(i) = CMP.Values(r)
                    PMiTime(i) = PMi(i)
                    Exit For
                End If
            Next r
        Next i

        For i = 1 To NumTimes
            Qi(i) = 1.0 - PMi(i)
        Next i

        For i = 1 To NumTimes
            For j = 1 To NumTimes
                If i = j Then
                    Qij(i, j) = Qi(i)
                Else
                    Qij(i, j) = Qi(i) * Qi(j)
                End If
            Next j
        Next i

    End Sub

    ''' <summary>
    ''' The line is anchored at Times(1) and Times(NumTimes), so those must be the first and last
    ''' times. Equal First and Last give a constant proportion. Off-diagonal pairs multiply the
    ''' per-time values.
    ''' </summary>
    Private Sub LinearQIM(ByVal NumTimes As Integer, ByRef Times() As Double, ByRef First As Double,
        ByRef Last As Double, ByRef PMiTime() As Double, ByRef PMi() As Double, ByRef Qi() As Double,
        ByRef Qij(,) As Double)

        ' PURPOSE: missing proportions linear in time, independent missingness

        Dim Slope As Double
        Dim Intercept As Double
        Dim i As Integer
        Dim j As Integer

        ReDim PMiTime(NumTimes)
        ReDim Qi(NumTimes)
        ReDim Qij(NumTimes, NumTimes)
        ReDim PMi(NumTimes)

        If Last = First Then
            For i = 1 To NumTimes
                PMiTime(i) = Last
                PMi(i) = Last
            Next i
        Else
            ' The line runs from First at the first time to Last at the last time. First 0.1 and
            ' Last 0.3 with times 0 and 1 give 0.2 at t = 0.5.
            Slope = 0
            ' If the first and last times are equal, the slope stays 0 and every time takes First.
            If Times(NumTimes) <> Times(1) Then Slope = (Last - First) / (Times(NumTimes) - Times(1))
            Intercept = First - Slope * Times(1)
            For i = 1 To NumTimes
                PMiTime(i) = Intercept + Slope * Times(i)
                PMi(i) = PMiTime(i)
            Next i
        End If

        For i = 1 To NumTimes
            Qi(i) = (1.0 - PMi(i)) / 1.0
        Next i

        For i = 1 To NumTimes
            For j = 1 To NumTimes
                If i = j Then
                    Qij(i, j) = Qi(i)
                Else
                    Qij(i, j) = Qi(i) * Qi(j)
                End If
            Next j
        Next i

    End Sub

    ''' <summary>
    ''' Gives the same per-time proportions as LinearQIM; only Qij differs. With Qi of 0.9 and 0.7,
    ''' the pair takes 0.7 here instead of the product 0.63.
    ''' </summary>
    Private Sub LinearQMM(ByVal NumTimes As Integer, ByRef Times() As Double, ByRef First As Double,
        ByRef Last As Double, ByRef PMiTime() As Double, ByRef PMi() As Double, ByRef Qi() As Double,
        ByRef Qij(,) As Double)

        ' PURPOSE: missing proportions linear in time, monotone missingness

        Dim Slope As Double
        Dim Intercept As Double
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer

        ReDim PMiTime(NumTimes)
        ReDim PMi(NumTimes)
        ReDim Qij(NumTimes, NumTimes)
        ReDim Qi(NumTimes)

        If Last = First Then
            For i = 1 To NumTimes
                PMiTime(i) = Last
                PMi(i) = Last
            Next i
        Else
            Slope = 0
            If Times(NumTimes) <> Times(1) Then Slope = (Last - First) / (Times(NumTimes) - Times(1))
            Intercept = First - Slope * Times(1)
            For i = 1 To NumTimes
                PMiTime(i) = Intercept + Slope * Times(i)
                PMi(i) = PMiTime(i)
            Next i
        End If

        For i = 1 To NumTimes
            Qi(i) = (1.0 - PMi(i)) / 1.0
        Next i

        For i = 1 To NumTimes
            For j = 1 To NumTimes
                k = NumericHelpers.MaxIntValue(i, j)
                Qij(i, j) = Qi(k)
            Next j
        Next i

    End Sub

    ''' <summary>
    ''' Each member's number is set explicitly, so reordering the members does not change the stored
    ''' values.
    ''' </summary>
    Private Enum ModelParameter As Integer
        Unset = 0
        Power = 1
        Alpha = 2
        N = 3
        R = 4
        CoefA = 5
        CoefB = 6
        CoefC = 7
        CoefD = 8
        CoefE = 9
        CoefF = 10
    End Enum

End Module
