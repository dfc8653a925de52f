''' <summary>
''' Computes one-way power from group means and sizes, and prepares per-factor mean vectors for a
''' multi-factor state. It also carries the same label helper as the other calculators.
''' ComputeOneWayPower weights each group's mean by its share of the total count. It rebuilds SigmaM
''' from those weights unless MuInType equals ConstantHashValue(12), then turns SigmaM over Sigma
''' into the effect F1 that feeds NoncentralFQuantile and NoncentralFCdf. InitializeMultiFactor
''' depends on state.G being set first, because each MuVector is sized from it.
''' </summary>
Module PanelPowerCalc

    ''' <summary>
    ''' Returns text as given unless the first delimiter is present and both splits give
    ''' ConstantHashValue(2) pieces. In that case mode 0 rebuilds the label from two pieces of
    ''' lines, a separator and a piece of parts, while other modes keep only the first piece.
    ''' </summary>
    Private Function FormatLabel(ByVal mode As Integer, ByVal text As String) As String
        Dim lines As String() = Nothing
        Dim parts As String() = Nothing
        Dim selector As Integer
        Dim result As String = text
        If InStr(text, StringTable.GetString(1507276), CType(ConstantTable2.ConstantHashValue(0), CompareMethod)) <= ConstantTable2.ConstantHashValue(0) Then
            Return result
        End If
        lines = New String(ConstantTable2.ConstantHashValue(1) - 1) {}
        If DelimitedTextParser.parse(text, StringTable.GetString(1507276), lines) <> ConstantTable2.ConstantHashValue(2) Then
            Return result
        End If
        parts = New String(ConstantTable2.ConstantHashValue(1) - 1) {}
        If DelimitedTextParser.parse(text, StringTable.GetString(1505384), parts) <> ConstantTable2.ConstantHashValue(2) Then
            Return result
        End If
        selector = mode
        If selector = 0 Then
            result = lines(ConstantTable2.ConstantHashValue(1)) & StringTable.GetString(1518941) & lines(ConstantTable2.ConstantHashValue(2)) & parts(ConstantTable2.ConstantHashValue(1))
        Else
            result = lines(ConstantTable2.ConstantHashValue(1))
        End If
        Return result
    End Function

    ''' <summary>
    ''' Sizes state.MuiGroup from state.Groups and gives each factor record its own MuVector, sized to
    ''' state.G with the same offset as the group arrays.
    ''' </summary>
    Private Sub InitializeMultiFactor(ByRef panelObjects() As PassStructures.PanelObjType, ByRef state As SampleSizeCalc.MultiFactorState, ByRef form As PASS_2025.PanelFrm)
        Dim inType As Integer
        Dim factorCount As Integer
        Dim lastIndex As Integer
        Dim index As Integer
        state.GrpIn = ConstantTable2.ConstantHashValue(12)
        inType = state.GrpIn
        If inType <> ConstantTable2.ConstantHashValue(12) Then
            Return
        End If
        Dim scratch As Double() = New Double(ConstantTable2.ConstantHashValue(1) - 1) {}
        ' Groups is set from a table constant rather than from any input, so the number of
        ' MuiGroup records filled does not depend on the caller.
        factorCount = ConstantTable2.ConstantHashValue(1)
        state.Groups = factorCount
        ' The upper bound adds the same offset used by the loop start, so indices up to Groups are
        ' valid.
        ReDim state.MuiGroup(state.Groups + ConstantTable2.ConstantHashValue(1) - 1)
        lastIndex = state.Groups
        For index = ConstantTable2.ConstantHashValue(1) To lastIndex
            With state.MuiGroup(index)
                .InType = ConstantTable2.ConstantHashValue(12)
                ' state.G is read here, so it has to hold the group count before this method runs.
                ' A later change to state.G does not resize a MuVector already allocated.
                .G = state.G
                .MuVector = New Double(.G + ConstantTable2.ConstantHashValue(1) - 1) {}
                .Constant = ConstantTable2.ConstantKeyValue(0)
            End With
        Next
    End Sub

    ''' <summary>
    ''' Reads G, Ni, Mu, MuInType, Sigma and Alpha from detail, and writes SigmaM, SigmaE, F0, F1
    ''' and ActualPower. Sigma must be nonzero because F1 divides by it.
    ''' </summary>
    Private Sub ComputeOneWayPower(ByRef detail As SampleSizeCalc.OneWayDetailType)
        Dim weights As Double() = Nothing
        Dim counts As Double() = Nothing
        Dim deviations As Double()
        Dim totalN As Double
        Dim effectSquared As Double
        Dim numeratorDf As Double
        Dim denominatorDf As Double
        Dim nullLambda As Double
        Dim altLambda As Double
        Dim criticalValue As Double
        Dim power As Double
        Dim lastGroup As Integer
        Dim index As Integer
        Dim groupIndex As Integer
        Dim muInType As Integer
        Dim groupCount As Integer
        Dim sigmaIndex As Integer
        Dim confidence As Double
        Dim weightedMean As Double = ConstantTable2.ConstantKeyValue(5)

        weights = New Double(detail.G + ConstantTable2.ConstantHashValue(1) - 1) {}
        counts = New Double(detail.G + ConstantTable2.ConstantHashValue(1) - 1) {}
        lastGroup = detail.G
        For index = ConstantTable2.ConstantHashValue(0) To lastGroup
            counts(index) = detail.Ni(index)
        Next
        ' A zero from the group-size scan ends the method with ActualPower reset, before any
        ' weight, SigmaM or F value is written.
        If ThresholdScan.FindBelowThreshold(detail.G, detail.Ni) = 0 Then
            detail.ActualPower = ConstantTable2.ConstantKeyValue(5)
            Return
        End If
        Dim averageN As Double = counts(ConstantTable2.ConstantHashValue(0)) / detail.G
        For groupIndex = ConstantTable2.ConstantHashValue(1) To detail.G
            ' Each weight is the group's share of the total slot; for example, 10 of 40 gives
            ' 0.25. When the total is not above ConstantKeyValue(5), the division is skipped and
            ' the weight takes that constant.
            If counts(ConstantTable2.ConstantHashValue(0)) > ConstantTable2.ConstantKeyValue(5) Then
                weights(groupIndex) = counts(groupIndex) / counts(ConstantTable2.ConstantHashValue(0))
            Else
                weights(groupIndex) = ConstantTable2.ConstantKeyValue(5)
            End If
            ' weightedMean builds up inside the same loop, so it is only complete after the last
            ' group. The deviations below use that finished value.
            weightedMean += weights(groupIndex) * detail.Mu(groupIndex)
        Next
        deviations = New Double(detail.G + ConstantTable2.ConstantHashValue(1) - 1) {}

        totalN = counts(ConstantTable2.ConstantHashValue(0))
        muInType = detail.MuInType
        ' For this input type the SigmaM already in detail is used as given; for the others it is
        ' rebuilt from the means (as OneWayStatsPartA).
        If muInType <> ConstantTable2.ConstantHashValue(12) Then
            detail.SigmaM = ConstantTable2.ConstantKeyValue(5)
            groupCount = detail.G
            ' SigmaM becomes the weighted sum of squared deviations from weightedMean. For
            ' example, a group at Mu 10, with weightedMean 12 and weight 0.25, adds 4 × 0.25 = 1.
            For sigmaIndex = ConstantTable2.ConstantHashValue(1) To groupCount
                deviations(sigmaIndex) = detail.Mu(sigmaIndex) - weightedMean
                detail.SigmaM += deviations(sigmaIndex) * deviations(sigmaIndex) * weights(sigmaIndex)
            Next
            ' The square root is taken only when totalN passes the guard. Otherwise SigmaM is left
            ' as the unrooted sum.
            If totalN > ConstantTable2.ConstantKeyValue(5) Then
                detail.SigmaM = Math.Sqrt(Math.Abs(detail.SigmaM))
            End If
        End If
        detail.SigmaE = ConstantTable2.ConstantKeyValue(5)

        detail.F0 = ConstantTable2.ConstantKeyValue(5)
        ' F1 is the spread of means relative to Sigma. For example, SigmaM 2 over Sigma 4 gives
        ' 0.5, which squares to 0.25, and with totalN 40 altLambda becomes 10.
        detail.F1 = detail.SigmaM / detail.Sigma
        effectSquared = detail.F1 * detail.F1
        numeratorDf = detail.G - ConstantTable2.ConstantHashValue(1)
        denominatorDf = counts(ConstantTable2.ConstantHashValue(0)) - detail.G
        Dim sampleTotal As Double = counts(ConstantTable2.ConstantHashValue(0))
        ' F0 was just set to ConstantKeyValue(5), so nullLambda is totalN times that constant
        ' squared. The cut-off below is drawn under this null value.
        nullLambda = totalN * detail.F0 * detail.F0
        altLambda = totalN * effectSquared
        confidence = ConstantTable2.ConstantKeyValue(0) - detail.Alpha
        ' The order of steps matches the effect-size path. First the quantile at confidence under
        ' nullLambda is taken, then ActualPower is ConstantKeyValue(0) minus the CDF at that point
        ' under altLambda.
        criticalValue = CDbl(ApproximationMath.NoncentralFQuantile(confidence, numeratorDf, denominatorDf, nullLambda))
        power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.NoncentralFCdf(criticalValue, numeratorDf, denominatorDf, altLambda)
        detail.ActualPower = power
    End Sub

#Region "NCSSTYPES"
    Private Enum PanelMode As Integer
        Primary
        Null
        Exact
    End Enum
    Private Enum ColumnKind As Integer
        Manual
        Keyed
        Custom
        Sorted
    End Enum
    Private Enum StatusKind As Integer
        Empty
        Multi
        Linked
        Complete
    End Enum
    Private Enum OutputKind As Integer
        Empty
        Left
        Center
    End Enum
#End Region
End Module
