''' <summary>
''' Derives a power value for a one-way detail record from an effect size given in one of two forms,
''' and supplies a label helper that rebuilds a delimited string. ComputeEffectSizePower reads G,
''' Ni, EsType, ES and Alpha from the record, fills FactorF and NSquaredOneWay, and then writes
''' ActualPower using NoncentralFQuantile followed by NoncentralFCdf. FormatLabel uses only its text
''' argument and hands that text back unchanged whenever a delimiter is missing or a split gives an
''' unexpected count.
''' </summary>
Module DetailPowerCalc

    Private Function FormatLabel(ByVal mode As Integer, ByVal text As String) As String
        Dim lines As String() = Nothing
        Dim parts As String() = Nothing
        Dim selector As Integer
        Dim result As String = text
        ' InStr gives the delimiter's position, so a result at or below ConstantHashValue(0) means
        ' the delimiter is absent and the text comes back untouched. The compare mode is cast from
        ' that same constant.
        If InStr(text, StringTable.GetString(763264), CType(ConstantTable2.ConstantHashValue(0), CompareMethod)) <= ConstantTable2.ConstantHashValue(0) Then
            Return result
        End If
        lines = New String(ConstantTable2.ConstantHashValue(1) - 1) {}
        ' Both splits must report exactly ConstantHashValue(2) pieces. Any other count returns the
        ' original text, so a partly built label is never returned.
        If DelimitedTextParser.parse(text, StringTable.GetString(763264), lines) <> ConstantTable2.ConstantHashValue(2) Then
            Return result
        End If
        parts = New String(ConstantTable2.ConstantHashValue(1) - 1) {}
        ' parts is split from the whole text with a second delimiter, not from an element of
        ' lines, and only its element at ConstantHashValue(1) is used.
        If DelimitedTextParser.parse(text, StringTable.GetString(763270), parts) <> ConstantTable2.ConstantHashValue(2) Then
            Return result
        End If
        selector = mode
        ' Mode 0 joins the first two pieces of lines around a separator string and appends the
        ' chosen piece of parts. Every other mode returns the first piece of lines alone.
        If selector = 0 Then
            result = lines(ConstantTable2.ConstantHashValue(1)) & StringTable.GetString(762871) & lines(ConstantTable2.ConstantHashValue(2)) & parts(ConstantTable2.ConstantHashValue(1))
            Return result
        End If
        result = lines(ConstantTable2.ConstantHashValue(1))
        Return result
    End Function

    ''' <summary>
    ''' Expects Ni to hold G group sizes from index ConstantHashValue(1) onward, plus the slot at
    ''' ConstantHashValue(0), which the code treats as the total sample size.
    ''' </summary>
    Private Sub ComputeEffectSizePower(ByRef detail As SampleSizeCalc.OneWayDetailType)
        Dim counts As Double() = Nothing
        Dim criticalValue As Double
        Dim power As Double
        Dim lastGroup As Integer
        Dim index As Integer
        Dim groupIndex As Integer
        Dim effectSquared As Double
        Dim confidence As Double
        Dim weights As Double() = New Double(detail.G + ConstantTable2.ConstantHashValue(1) - 1) {}
        Dim factorSquared As Double
        Dim numeratorDf As Double
        Dim denominatorDf As Double
        Dim nullLambda As Double
        Dim altLambda As Double
        Dim remaining As Double

        counts = New Double(detail.G + ConstantTable2.ConstantHashValue(1) - 1) {}
        lastGroup = detail.G
        For index = ConstantTable2.ConstantHashValue(0) To lastGroup
            counts(index) = detail.Ni(index)
        Next
        ' A zero from the group-size scan resets ActualPower and leaves before FactorF or
        ' NSquaredOneWay are written, so those keep whatever they held before.
        If ThresholdScan.FindBelowThreshold(detail.G, detail.Ni) = 0 Then
            detail.ActualPower = ConstantTable2.ConstantKeyValue(5)
            Return
        End If
        ' EsType 0 reads ES as FactorF and derives NSquaredOneWay from its square. Any other
        ' EsType reads ES as NSquaredOneWay and derives FactorF back from it.
        If detail.EsType = 0 Then
            detail.FactorF = detail.ES
            effectSquared = detail.FactorF * detail.FactorF
            detail.NSquaredOneWay = effectSquared / (ConstantTable2.ConstantKeyValue(0) + effectSquared)
        Else
            detail.NSquaredOneWay = detail.ES
            remaining = ConstantTable2.ConstantKeyValue(0) - detail.NSquaredOneWay
            ' The guard keeps the square root away from a zero or negative divisor. Once ES
            ' reaches ConstantKeyValue(0), FactorF falls back to ConstantKeyValue(5).
            If remaining > ConstantTable2.ConstantKeyValue(5) Then
                detail.FactorF = Math.Sqrt(Math.Abs(detail.NSquaredOneWay / remaining))
            Else
                detail.FactorF = ConstantTable2.ConstantKeyValue(5)
            End If
        End If
        Dim averageN As Double = counts(ConstantTable2.ConstantHashValue(0)) / detail.G
        For groupIndex = ConstantTable2.ConstantHashValue(1) To detail.G
            If counts(ConstantTable2.ConstantHashValue(0)) > ConstantTable2.ConstantKeyValue(5) Then
                weights(groupIndex) = counts(groupIndex) / counts(ConstantTable2.ConstantHashValue(0))
            Else
                weights(groupIndex) = ConstantTable2.ConstantKeyValue(5)
            End If
        Next
        Dim totalN As Double = counts(ConstantTable2.ConstantHashValue(0))
        factorSquared = detail.FactorF * detail.FactorF
        ' The numerator degrees of freedom come from the group count. The denominator comes from
        ' the total slot minus G.
        numeratorDf = detail.G - ConstantTable2.ConstantHashValue(1)
        denominatorDf = counts(ConstantTable2.ConstantHashValue(0)) - detail.G
        Dim sampleTotal As Double = counts(ConstantTable2.ConstantHashValue(0))
        nullLambda = ConstantTable2.ConstantKeyValue(5)
        ' The alternative noncentrality grows with the total size and the squared effect. For
        ' example, totalN 40 with FactorF 0.25 gives 40 × 0.0625 = 2.5.
        altLambda = totalN * factorSquared

        confidence = ConstantTable2.ConstantKeyValue(0) - detail.Alpha
        ' The cut-off is the quantile at confidence under the null noncentrality. ActualPower is
        ' then ConstantKeyValue(0) minus the CDF at that cut-off under altLambda.
        criticalValue = CDbl(ApproximationMath.NoncentralFQuantile(confidence, numeratorDf, denominatorDf, nullLambda))
        power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.NoncentralFCdf(criticalValue, numeratorDf, denominatorDf, altLambda)
        detail.ActualPower = power
    End Sub

#Region "NCSSTYPES"
    Private Enum PanelState As Integer
        Pending
        None
        Empty
    End Enum
    Private Enum ValueKind As Integer
        Empty
        Mean
        Lower
        Count
    End Enum
    Private Enum SignKind As Integer
        Empty
        Left
        Center
    End Enum
    Private Enum LayoutKind As Integer
        Fixed
        Floating
    End Enum
#End Region
End Module
