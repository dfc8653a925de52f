Partial Module ChartRenderer
    Partial Public Structure DemingRegGroupType
        Implements ICloneable

        ''' <summary>
        ''' The copy gets its own copy of every array, so later changes to either group's results
        ''' never reach the other. An array that is Nothing stays Nothing in the copy.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            ' New on a structure sets every field to its default value, so an array skipped below
            ' because it is Nothing is also Nothing in Rg.
            Dim Rg As New DemingRegGroupType
            Rg.SampleCount = SampleCount
            ' Clone returns Object, so CType casts it back to Double(). A Double array holds
            ' values rather than references, so the cloned array is fully independent of the
            ' source.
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
            ' For a two-dimensional array, Clone keeps both dimensions and their bounds, so the
            ' copy has the same shape as the source.
            If Not (YMatrix Is Nothing) Then Rg.YMatrix = CType(YMatrix.Clone, Double(,))
            If Not (XMatrix Is Nothing) Then Rg.XMatrix = CType(XMatrix.Clone, Double(,))
            ' Scalar results copy by assignment. A field added to the structure must also be added
            ' to this method, or the copy keeps its default value.
            Rg.Corr = Corr
            Rg.S2ey = S2ey : Rg.S2ex = S2ex
            Rg.Iters = Iters : Rg.MaxIters = MaxIters
            Rg.XQ3 = XQ3 : Rg.YQ3 = YQ3
            Rg.DMaximum = DMaximum : Rg.DQ1 = DQ1
            Rg.SYY = SYY : Rg.SumD = SumD
            Rg.ConvergenceZero = ConvergenceZero
            ' Beta is an array placed among the scalar copies, so it takes the same Nothing check
            ' as the arrays above.
            If Not (Beta Is Nothing) Then Rg.Beta = CType(Beta.Clone, Double())
            Rg.XMedian = XMedian : Rg.YMedian = YMedian
            Rg.DMean = DMean : Rg.MaxCusum = MaxCusum
            Rg.S2XY = S2XY : Rg.S2YY = S2YY
            Rg.DQ3 = DQ3 : Rg.S2XX = S2XX
            Rg.TValue_CI = TValue_CI : Rg.BetaError = BetaError
            Rg.XMin = XMin : Rg.YMin = YMin
            Rg.XQ1 = XQ1 : Rg.YQ1 = YQ1
            Rg.CusumPValue = CusumPValue : Rg.CusumZ = CusumZ
            Rg.Alpha = Alpha : Rg.SumY = SumY
            Rg.XMax = XMax : Rg.YMax = YMax
            Rg.SumX = SumX : Rg.SumXX = SumXX
            Rg.SXX = SXX : Rg.SXY = SXY
            Rg.Lambda = Lambda : Rg.DF = DF
            Rg.XMean = XMean : Rg.YMean = YMean
            Rg.DMedian = DMedian : Rg.DMinimum = DMinimum
            If Not (BetaSE Is Nothing) Then Rg.BetaSE = CType(BetaSE.Clone, Double())
            If Not (BetaLCL Is Nothing) Then Rg.BetaLCL = CType(BetaLCL.Clone, Double())
            If Not (BetaUCL Is Nothing) Then Rg.BetaUCL = CType(BetaUCL.Clone, Double())
            ' JackBeta is two-dimensional, so it is cast back to Double(,). A cast to the wrong
            ' array type would throw InvalidCastException at run time.
            If Not (JackBeta Is Nothing) Then Rg.JackBeta = CType(JackBeta.Clone, Double(,))
            If Not (TStat Is Nothing) Then Rg.TStat = CType(TStat.Clone, Double())
            If Not (PValue Is Nothing) Then Rg.PValue = CType(PValue.Clone, Double())
            Rg.SDX = SDX
            Rg.Tau = Tau : Rg.TauUCL = TauUCL : Rg.StdErrD = StdErrD
            Rg.SDD = SDD : Rg.SDY = SDY : Rg.COVX = COVX : Rg.TauPVal = TauPVal
            Rg.COVY = COVY : Rg.TauLCL = TauLCL : Rg.TauZ = TauZ : Rg.StdErrY = StdErrY
            Rg.COVD = COVD : Rg.StdErrX = StdErrX
            ' Returning the structure as Object boxes it. Callers unbox it with DirectCast, as
            ' DemingRegType.Clone does for each group.
            Return Rg
        End Function
    End Structure

    ''' <summary>
    ''' Holds integer and floating-point point arrays that LoadPoints sizes together, plus the X and
    ''' Y limits kept in Range2.
    ''' </summary>
    Friend Structure PointBuffer
        Public PointStride As Integer
        Public Points As Point()
        Public PointsF As PointF()
        Public PointCount As Integer
        Public Range2 As ChartModel.XYMinMaxType

        Public Sub LoadPoints()
            ' LoadPoints resets the whole buffer. The point count is read from the constant table,
            ' and the stride goes back to 0.
            Me.PointCount = ConstantTable2.ConstantHashValue(4)
            Me.PointStride = 0
            ' ReDim takes an upper bound, so each array holds PointCount + 1 elements, indices 0
            ' to PointCount.
            ReDim Me.PointsF(Me.PointCount)
            ' As with PointsF, ReDim without Preserve discards any earlier contents, so every
            ' element of both arrays is (0, 0) after each call.
            ReDim Me.Points(Me.PointCount)
            ' XMin and YMin read one table entry, and XMax and YMax read another, so both axes
            ' start with identical limits until a caller replaces them.
            Me.Range2.XMin = ConstantTable2.ConstantHashValue(3459)
            Me.Range2.XMax = ConstantTable2.ConstantHashValue(3199)
            Me.Range2.YMin = ConstantTable2.ConstantHashValue(3459)
            Me.Range2.YMax = ConstantTable2.ConstantHashValue(3199)
        End Sub
    End Structure

End Module
