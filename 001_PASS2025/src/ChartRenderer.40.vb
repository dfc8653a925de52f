Partial Module ChartRenderer
    Partial Public Structure DemingRegGroupType
        Implements ICloneable

        ''' <summary>
        ''' The copy gets its own copy of every array, so later changes to either group's results
        ''' never reach the other. An array that is Nothing stays Nothing in the copy.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim Rg As New DemingRegGroupType
            Rg.SampleCount = SampleCount
            If Not (Weights Is Nothing) Then Rg.Weights = CType(Weights.Clone, Double())
            Rg.SumWeights = SumWeights
            If Not (Diff Is Nothing) Then Rg.Diff = CType(Diff.Clone, Double())
            If Not (YData Is Nothing) Then Rg.YData = CType(YData.Clone, Double())
            If Not (XData Is Nothing) Then Rg.XData = CType(XData.Clone, Double())
            If Not (YPred_Data Is Nothing) Then Rg.YPred_Data = CType(YPred_Data.Clone, Double())
            If Not (YPredSE_Data Is Nothing) Then Rg.YPredSE_Data = CType(YPredSE_Data.Clone, Double())
            If Not (YPredLCL_Data Is Nothing) Then Rg.YPredLCL_Data = CType(YPredLCL_Data.Clone, Double())
            If Not (YPredUCL_Data Is Nothing) Then Rg.YPredUCL_Data = CType(YPredUCL_Data.Clone, Double())
            If Not (YPred_X Is Nothing) Then Rg.YPred_X = CType(YPred_X.Clone, Double())
            If Not (YPredSE_X Is Nothing) Then Rg.YPredSE_X = CType(YPredSE_X.Clone, Double())
            If Not (YPredLCL_X Is Nothing) Then Rg.YPredLCL_X = CType(YPredLCL_X.Clone, Double())
            If Not (YPredUCL_X Is Nothing) Then Rg.YPredUCL_X = CType(YPredUCL_X.Clone, Double())
            If Not (RawYResid Is Nothing) Then Rg.RawYResid = CType(RawYResid.Clone, Double())
            If Not (XResid Is Nothing) Then Rg.XResid = CType(XResid.Clone, Double())
            If Not (YResid Is Nothing) Then Rg.YResid = CType(YResid.Clone, Double())
            If Not (WeightedResid Is Nothing) Then Rg.WeightedResid = CType(WeightedResid.Clone, Double())
            If Not (Xhat Is Nothing) Then Rg.Xhat = CType(Xhat.Clone, Double())
            If Not (Yhat Is Nothing) Then Rg.Yhat = CType(Yhat.Clone, Double())
            If Not (Row Is Nothing) Then Rg.Row = CType(Row.Clone, Double())
            If Not (YMatrix Is Nothing) Then Rg.YMatrix = CType(YMatrix.Clone, Double(,))
            If Not (XMatrix Is Nothing) Then Rg.XMatrix = CType(XMatrix.Clone, Double(,))
            ' Scalar results copy by assignment. A field added to the structure must also be added
            ' to this method, or the copy keeps its default value.
            Rg.Corr = Corr
            Rg.VarianceEY = VarianceEY : Rg.VarianceEX = VarianceEX
            Rg.Iters = Iters : Rg.MaxIters = MaxIters
            Rg.XQuartile3 = XQuartile3 : Rg.YQuartile3 = YQuartile3
            Rg.DMaximum = DMaximum : Rg.DiffQuartile1 = DiffQuartile1
            Rg.SumYY = SumYY : Rg.SumD = SumD
            Rg.ConvergenceZero = ConvergenceZero
            If Not (Beta Is Nothing) Then Rg.Beta = CType(Beta.Clone, Double())
            Rg.XMedian = XMedian : Rg.YMedian = YMedian
            Rg.DMean = DMean : Rg.MaxCusum = MaxCusum
            Rg.SumSquaresXY = SumSquaresXY : Rg.SumSquaresYY = SumSquaresYY
            Rg.DiffQuartile3 = DiffQuartile3 : Rg.SumSquaresXX = SumSquaresXX
            Rg.TValue_CI = TValue_CI : Rg.BetaError = BetaError
            Rg.XMin = XMin : Rg.YMin = YMin
            Rg.XQuartile1 = XQuartile1 : Rg.YQuartile1 = YQuartile1
            Rg.CusumPValue = CusumPValue : Rg.CusumZ = CusumZ
            Rg.Alpha = Alpha : Rg.SumY = SumY
            Rg.XMax = XMax : Rg.YMax = YMax
            Rg.SumX = SumX : Rg.SumXX = SumXX
            Rg.CenteredSumXX = CenteredSumXX : Rg.CenteredSumXY = CenteredSumXY
            Rg.Lambda = Lambda : Rg.DegreesOfFreedom = DegreesOfFreedom
            Rg.XMean = XMean : Rg.YMean = YMean
            Rg.DMedian = DMedian : Rg.DMinimum = DMinimum
            If Not (BetaSE Is Nothing) Then Rg.BetaSE = CType(BetaSE.Clone, Double())
            If Not (BetaLCL Is Nothing) Then Rg.BetaLCL = CType(BetaLCL.Clone, Double())
            If Not (BetaUCL Is Nothing) Then Rg.BetaUCL = CType(BetaUCL.Clone, Double())
            If Not (JackBeta Is Nothing) Then Rg.JackBeta = CType(JackBeta.Clone, Double(,))
            If Not (TStat Is Nothing) Then Rg.TStat = CType(TStat.Clone, Double())
            If Not (PValue Is Nothing) Then Rg.PValue = CType(PValue.Clone, Double())
            Rg.StdDevX = StdDevX
            Rg.Tau = Tau : Rg.TauUpperLimit = TauUpperLimit : Rg.StdErrD = StdErrD
            Rg.StdDevDiff = StdDevDiff : Rg.StdDevY = StdDevY : Rg.COVX = COVX : Rg.TauPVal = TauPVal
            Rg.COVY = COVY : Rg.TauLowerLimit = TauLowerLimit : Rg.TauZ = TauZ : Rg.StdErrY = StdErrY
            Rg.COVD = COVD : Rg.StdErrX = StdErrX
            Return Rg
        End Function
    End Structure

    Friend Structure PointBuffer
        Public PointStride As Integer
        Public Points As Point()
        Public PointsF As PointF()
        Public PointCount As Integer
        Public Range2 As ChartModel.XYMinMaxType

        Public Sub LoadPoints()
            Me.PointCount = ConstantTable2.ConstantHashValue(4)
            Me.PointStride = 0
            ' ReDim takes an upper bound, so each array holds PointCount + 1 elements, indices 0
            ' to PointCount.
            ReDim Me.PointsF(Me.PointCount)
            ReDim Me.Points(Me.PointCount)
            Me.Range2.XMin = ConstantTable2.ConstantHashValue(3459)
            Me.Range2.XMax = ConstantTable2.ConstantHashValue(3199)
            Me.Range2.YMin = ConstantTable2.ConstantHashValue(3459)
            Me.Range2.XMax = ConstantTable2.ConstantHashValue(3199)
        End Sub
    End Structure

    <Serializable()> Public Structure DataTickmarkStructure2
        Implements ICloneable
        Public Version As Integer
        Public Active As Integer
        Public Tick As TickmarkStructure2
#Region "CODE SECTION 8"

        ''' <summary>
        ''' Tick is copied through its own Clone, so the copy does not depend on the original's
        ''' tickmark.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim Dt As New DataTickmarkStructure2
            Dt.Version = Version : Dt.Active = Active
            Dt.Tick = CType(Tick.Clone, TickmarkStructure2)
            Return Dt
        End Function

        ''' <summary>
        ''' Parse changes the structure in place. Call it on a variable or field, because on a value
        ''' returned from a property or function it would only change a temporary copy.
        ''' </summary>
        Friend Sub Parse(ByVal s As String)
            Dim separator As String = GlobalState.ajxt
            Dim defaults(0) As String : defaults(0) = StringTable.atpd(1348973)
            Dim parts() As String = defaults
            Dim index As Integer

            ' Fields are read only when the split yields more parts than this threshold. With
            ' fewer parts, every field is reset, so no value from an earlier state survives.
            If DelimitedTextParser.anvm(s, separator, parts) > ConstantTable2.ConstantHashValue(2) Then
                index = 0
                ' The index is raised before each read, so the first field comes from parts(1) and
                ' parts(0) is never read.
                index += 1
                ' The read order here must match the order Serialize writes: Version, Active,
                ' Tick.
                Version = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                index += 1
                Active = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                index += 1
                Tick.LoadFromString(parts(index))
            Else
                Version = 0
                Active = 0
                Tick.LoadFromString(StringTable.atpd(1349055))
            End If
        End Sub

        Friend Function Serialize() As String
            Dim separator As String = GlobalState.ajxt
            ' Tick's text goes into a single field, so its own separator must differ from this
            ' one, or Parse would split it into extra parts.
            Return Version.ToString & separator & Active.ToString & separator & Tick.ToSerializedString
        End Function
#End Region

    End Structure

    <Serializable()> Public Structure Bar0Type2
        Implements ICloneable
        Public Version As Integer
        Public Active As Integer
        Public BarWidth As BarWidthType2
        Public BorderColor As Integer, BorderColor1 As Integer
        Public Fill As FillStructure2, Fill1 As FillStructure2
        Public Position As Integer
        Public SymbolKind As SymType2
        Public Symbol As SymbolStructure2
#Region "CODE SECTION 8"

        ''' <summary>
        ''' Nested structures are copied through their own Clone, and CType unboxes the Object
        ''' result back to the structure type.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim B As New Bar0Type2

            B.Version = Version : B.Active = Active
            B.BarWidth = CType(BarWidth.Clone, BarWidthType2)
            B.BorderColor = BorderColor : B.BorderColor1 = BorderColor1
            B.Fill = CType(Fill.Clone, FillStructure2) : B.Fill1 = CType(Fill1.Clone, FillStructure2)
            B.Position = Position
            B.SymbolKind = CType(SymbolKind.Clone, SymType2)
            B.Symbol = CType(Symbol.Clone, SymbolStructure2)
            Return B
        End Function

        Friend Sub Parse(ByVal s As String)
            Dim separator As String = GlobalState.ajyp
            Dim defaults(0) As String : defaults(0) = StringTable.atpd(1349012)
            Dim parts() As String = defaults
            Dim index As Integer

            ' Ten fields are read from parts(1) onward. If the count check passes with fewer parts
            ' than that, a read past the end throws.
            If DelimitedTextParser.anvm(s, separator, parts) > ConstantTable2.ConstantHashValue(24) Then
                index = 0
                ' The read order must match Serialize: Version, Active, BarWidth, BorderColor,
                ' BorderColor1, Fill, Fill1, Position, SymbolKind, Symbol.
                index += 1
                Version = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                index += 1
                Active = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                index += 1
                BarWidth.Parse(parts(index))
                index += 1
                BorderColor = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                index += 1
                BorderColor1 = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                index += 1
                Fill.rbu(parts(index))
                index += 1
                Fill1.rbu(parts(index))
                index += 1
                Position = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                index += 1
                SymbolKind.Parse(parts(index))
                index += 1
                Symbol.ParseSymbol(parts(index))
            Else
                ' Every field is reset, and the nested structures reload from the same default
                ' text, so a short string never leaves older settings in place.
                Version = 0
                Active = 0
                BarWidth.Parse(StringTable.atpd(1349056))
                BorderColor = 0
                BorderColor1 = 0
                Fill.rbu(StringTable.atpd(1349056))
                Fill1.rbu(StringTable.atpd(1349056))
                Position = 0
                SymbolKind.Parse(StringTable.atpd(1349056))
                Symbol.ParseSymbol(StringTable.atpd(1349056))
            End If
        End Sub

        Friend Function Serialize() As String
            Dim separator As String = GlobalState.ajyp
            ' BarWidth, Fill, SymbolKind and Symbol are each embedded as one field. Their
            ' separators must differ from this one for Parse to read them back as single parts.
            Return Version.ToString & separator & Active.ToString & separator & BarWidth.Serialize & separator & BorderColor.ToString & separator & BorderColor1.ToString & separator & Fill.Serialize & separator & Fill1.Serialize & separator & Position.ToString & separator & SymbolKind.Serialize & separator & Symbol.SerializeSymbol
        End Function
#End Region

    End Structure

    <Serializable()> Public Structure BarWidthType2
        Implements ICloneable
        Public Version As Integer
        Public [Type] As Integer
        Public Amount As Integer
        Public Amounthold As Integer
        Public PercentEmpty As Double
#Region "CODE SECTION 8"

        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim B As New BarWidthType2

            B.Version = Version
            B.PercentEmpty = PercentEmpty : B.Amount = Amount
            B.Type = [Type] : B.Amounthold = Amounthold
            Return B
        End Function

        Friend Sub Parse(ByVal s As String)
            Dim separator As String = GlobalState.ajyf
            Dim defaults(0) As String : defaults(0) = StringTable.atpd(1349627)
            Dim parts() As String = defaults
            Dim index As Integer

            ' Five fields are read from parts(1) onward, in the same order Serialize writes them.
            If DelimitedTextParser.anvm(s, separator, parts) > ConstantTable2.ConstantHashValue(7) Then
                index = 0
                index += 1
                Version = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                index += 1
                [Type] = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                index += 1
                Amount = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                index += 1
                Amounthold = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                index += 1
                PercentEmpty = CDbl(ShapeDataIo.ParseNumericOrDefault(parts(index)))
            Else
                Version = 0
                [Type] = 0
                Amount = 0
                Amounthold = 0
                ' Unlike the other fields, PercentEmpty does not default to zero; it is taken from
                ' the constant table.
                PercentEmpty = ConstantTable2.ConstantKeyValue(5)
            End If
        End Sub

        Friend Function Serialize() As String
            Dim separator As String = GlobalState.ajyf
            ' This output is read back by Parse through ParseNumericOrDefault, so each number must
            ' stay readable by it.
            Return Version.ToString & separator & [Type].ToString & separator & Amount.ToString & separator & Amounthold.ToString & separator & PercentEmpty.ToString

        End Function
#End Region

    End Structure

    <Serializable()> Public Structure SymType2
        Implements ICloneable
        Public Version As Integer
        Public Brush2 As BrushType2
        Public Pen3 As PenType2
        Public Fontnum As Integer
        Public Radius As Integer
        Public Text As String
        Public [Type] As Integer
        Public Fill As FillStructure2
#Region "CODE SECTION 8"

        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim Sy As New SymType2

            Sy.Version = Version
            Sy.Brush2 = CType(Brush2.Clone, BrushType2)
            Sy.Pen3 = CType(Pen3.Clone, PenType2)
            Sy.Type = [Type]
            Sy.Text = Text
            Sy.Radius = Radius
            Sy.Fontnum = Fontnum
            Sy.Fill = CType(Fill.Clone, FillStructure2)
            Return Sy
        End Function

        Friend Sub Parse(ByVal s As String)
            Dim separator As String = GlobalState.ajxg
            Dim defaults(0) As String : defaults(0) = StringTable.atpd(1349516)
            Dim parts() As String = defaults
            Dim index As Integer

            ' Eight fields are read from parts(1) onward, in the order Serialize writes them.
            If DelimitedTextParser.anvm(s, separator, parts) > ConstantTable2.ConstantHashValue(6) Then
                index = 0
                index += 1
                Version = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                index += 1
                Brush2.Parse(parts(index))
                index += 1
                Pen3.ParseSettings(parts(index))
                index += 1
                Fontnum = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                index += 1
                Radius = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                index += 1
                ' Text is taken as is, without numeric parsing, so it keeps its exact characters.
                Text = parts(index)
                index += 1
                [Type] = CInt(ShapeDataIo.ParseNumericOrDefault(parts(index)))
                index += 1
                Fill.rbu(parts(index))
            Else
                Version = 0
                Brush2.Parse(StringTable.atpd(1349625))
                Pen3.ParseSettings(StringTable.atpd(1349625))
                Fontnum = 0
                Radius = 0
                ' The default Text is the same string used to reset the nested brush, pen and
                ' fill.
                Text = StringTable.atpd(1349625)
                [Type] = 0
                Fill.rbu(StringTable.atpd(1349625))
            End If
        End Sub

        Friend Function Serialize() As String
            Dim separator As String = GlobalState.ajxg
            ' Text is written without escaping, so it must not contain this separator. Otherwise
            ' Type and Fill would be read from the wrong parts.
            Return Version.ToString & separator & Brush2.Serialize & separator & Pen3.ToSerializedString & separator & Fontnum.ToString & separator & Radius.ToString & separator & Text & separator & [Type].ToString & separator & Fill.Serialize
        End Function
#End Region

    End Structure

End Module
