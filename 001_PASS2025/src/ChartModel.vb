''' <summary>
''' Chart settings records read and written by the chart code. Field layouts follow the records'
''' uses; where the renderer's record of the same name with a 2 suffix holds a field, its type is kept.
''' </summary>
Module ChartModel

    <Serializable()> Public Structure ActiveLineStructure
        Public Version As Integer
        Public Active As Integer
        Public Line As LineGroupsStructure
        Public LineAddEnds As LineAddEndsType
        Public X1 As String
        Public X2 As String
        Public Y1 As String
        Public Y2 As String
    End Structure

    <Serializable()> Public Structure AxisParmsType
        Public Version As Integer
        Public Active As Integer
        Public Begin As Integer
        Public Color As Integer
        Public CrossesAxis As String
        Public DataBar As Bar0Type
        Public DataTick As DataTickmarkStructure
        Public DataTickLength As Integer
        Public EndPt As Integer
        Public GridMajor As GridParmsType
        Public GridMinor As GridParmsType
        Public Intercept As Double
        Public IsProbPlot As Integer
        Public Label As TextLineStructure
        Public Level1 As Integer
        Public Level2 As Integer
        Public Line As LineGroupsStructure
        Public LineAddEnds As LineAddEndsType
        Public LogBaseId As Integer
        Public LogBaseIdOpposite As Integer
        Public LogFormat As Integer
        Public LogScaleActive As Integer
        Public Maximum As Double
        Public Minimum As Double
        Public PositionLabel As Integer
        Public ProbScale As Integer
        Public ProbDistribution As Integer
        Public ProbShape As Double
        Public ProbLogGamma As Double
        Public Ref As RefStructure
        Public RotationLabel As Integer
        Public Scale As Integer
        Public ScaleOpposite As Integer
        Public Slope As Double
        Public TickInfo As TickInfoStructure2
        Public TickMajor As TickmarkStructure
        Public TickMinor As TickmarkStructure
        Public WhichAxis As Integer
        Public Width As Integer
        Public AX0 As Integer
        Public AX1 As Integer
        Public AY0 As Integer
        Public AY1 As Integer
        Public ADirection As Integer
        Public Orientation As Integer
        Public DisplayIndexes As Boolean
    End Structure

    <Serializable()> Public Structure Bar0Type
        Public Version As Integer
        Public Active As Integer
        Public BarWidth As BarWidthType
        Public Position As Integer
        Public SymbolKind As SymType
        Public Symbol As SymbolStructure
        Public BorderColor As Integer
        Public BorderColor1 As Integer
        Public Fill As FillStructure
        Public Fill1 As FillStructure
        Public Sym As SymType
    End Structure

    <Serializable()> Public Structure BarType
        Public Width As Integer
        Public Fill As FillStructure
        Public FillTransparency As Integer
        Public BorderColor As Integer
        Public BorderColorTransparency As Integer
        Public BorderWidth As Integer
        Public Active As Integer
        Public BorderType As Integer
        Public FillType As Integer
        Public Version As Integer
        Public Grp As Integer
    End Structure

    <Serializable()> Public Structure BarWidthType
        Public Version As Integer
        Public Amount As Integer
        Public Amounthold As Integer
        Public PercentEmpty As Double
        Public Type As Integer
    End Structure

    <Serializable()> Public Structure BorderBoxPlotType
        Public Version As Integer
        Public Active As Integer
        Public BoxWidth As Integer
        Public Fence As LineGroupsStructure
        Public FenceAddEnds As LineAddEndsType
        Public FenceColorSource As Integer
        Public BoxFill As FillStructure
        Public BoxFillColorSource As Integer
        Public BoxFillTransparency As Integer
        Public BoxFrame As LineGroupsStructure
        Public BoxFrameAddEnds As LineAddEndsType
        Public BoxFrameColorSource As Integer
        Public GroupType As Integer
        Public MarginBetween As Integer
        Public MarginInside As Integer
        Public MarginOutside As Integer
        Public Median As LineGroupsStructure
        Public MedianAddEnds As LineAddEndsType
        Public MedianColorSource As Integer
        Public MultInnerFence As Double
        Public MultOuterFence As Double
        Public OutSize As Integer
        Public OutSizeSev As Integer
        Public OutTransparency As Integer
        Public OutTransparencySev As Integer
        Public OutColor As Integer
        Public OutColorSev As Integer
        Public PlotFrame As LineGroupsStructure
        Public PlotFrameAddEnds As LineAddEndsType
        Public PlotFill As FillStructure
        Public PlotFillTransparency As Integer
        Public Position As Integer
        Public ShowFence As Integer
        Public ShowBoxFill As Integer
        Public ShowBoxFrame As Integer
        Public ShowMedian As Integer
        Public ShowOutliers As Integer
        Public ShowOutliersSev As Integer
        Public ShowPlotFrame As Integer
        Public ShowPlotFill As Integer
        Public VertHort As Integer
        Public GroupStart As Integer
        Public PointCount As Integer
        Public NumGroups As Integer
        Public NumGroupsActive As Integer
        Public XMin As Double
        Public XMax As Double
        Public Bound1 As Integer
        Public Bound2 As Integer
        Public WhoOpenedMe As Integer
        Public BottomEdge As Integer
        Public LeftEdge As Integer
        Public RightEdge As Integer
        Public TopEdge As Integer
        Public BoxLeftOrTop As Integer
        Public FrameLeftOrTop As Integer
        Public FrameRightOrBottom As Integer
        Public PercentileType As Integer
        Public FrameWidth As Integer
        Public Space As Integer
        Public N As Integer
    End Structure

    <Serializable()> Public Structure BorderDTraceType
        Public Version As Integer
        Public Active As Integer
        Public DTFrame As LineGroupsStructure
        Public DTFrameAddEnds As LineAddEndsType
        Public DTFill As FillStructure
        Public DTFillTransparency As Integer
        Public DTraceType As Integer
        Public Faces As Integer
        Public FillColorSource As Integer
        Public LeftOrTop As Integer
        Public LineColorSource As Integer
        Public MarginInside As Integer
        Public MarginOutside As Integer
        Public NumCalcs As Integer
        Public PcntData As Integer
        Public PlotFrame As LineGroupsStructure
        Public PlotFrameAddEnds As LineAddEndsType
        Public PlotFill As FillStructure
        Public PlotFillTransparency As Integer
        Public PolygonFillType As Integer
        Public Position As Integer
        Public ShowFrameBaseOnly As Integer
        Public ShowDTFrame As Integer
        Public ShowDTFill As Integer
        Public ShowPlotFrame As Integer
        Public ShowPlotFill As Integer
        Public VertHort As Integer
        Public Width As Integer
        Public N As Integer
        Public NumGroups As Integer
        Public Bound1 As Integer
        Public Bound2 As Integer
        Public XMin As Double
        Public XMax As Double
        Public MaxCount As Integer
        Public MaxCountX As Double
        Public BottomEdge As Integer
        Public LeftEdge As Integer
        Public RightEdge As Integer
        Public TopEdge As Integer
    End Structure

    <Serializable()> Public Structure BorderDotPlotType
        Public Version As Integer
        Public Active As Integer
        Public DotFill As FillStructure
        Public DotColorSource As Integer
        Public DotTransparency As Integer
        Public DotSize As Integer
        Public DotStyle As Integer
        Public Fill As FillStructure
        Public FillTransparency As Integer
        Public Frame As LineGroupsStructure
        Public FrameAddEnds As LineAddEndsType
        Public GroupType As Integer
        Public LeftOrTop As Integer
        Public MarginInside As Integer
        Public MarginOutside As Integer
        Public Position As Integer
        Public Space As Integer
        Public ShowFill As Integer
        Public ShowFrame As Integer
        Public VertHort As Integer
        Public Width As Integer
        Public N As Integer
        Public XMin As Double
        Public XMax As Double
        Public Bound1 As Integer
        Public Bound2 As Integer
        Public WhoOpenedMe As Integer
        Public BottomEdge As Integer
        Public LeftEdge As Integer
        Public RightEdge As Integer
        Public TopEdge As Integer
        Public FrameWidth As Integer
    End Structure

    <Serializable()> Public Structure BorderHistoType
        Public Version As Integer
        Public Active As Integer
        Public Faces As Integer
        Public FillColorSource As Integer
        Public LineColorSource As Integer
        Public HistoType As Integer
        Public HistoFrame As LineGroupsStructure
        Public HistoFrameAddEnds As LineAddEndsType
        Public HistoFill As FillStructure
        Public HistoFillTransparency As Integer
        Public LeftOrTop As Integer
        Public MarginInside As Integer
        Public MarginOutside As Integer
        Public NumBars As String
        Public PlotFrame As LineGroupsStructure
        Public PlotFrameAddEnds As LineAddEndsType
        Public PlotFill As FillStructure
        Public PlotFillTransparency As Integer
        Public Position As Integer
        Public ShowFrameBaseOnly As Integer
        Public ShowHistoFrame As Integer
        Public ShowHistoFill As Integer
        Public ShowPlotFrame As Integer
        Public ShowPlotFill As Integer
        Public VertHort As Integer
        Public Width As Integer
        Public N As Integer
        Public NumGroups As Integer
        Public NumGroupsActive As Integer
        Public Bound1 As Integer
        Public Bound2 As Integer
        Public XMin As Double
        Public XMax As Double
        Public NumBinsStr As String
        Public NumBins As Integer
        Public BinWidth As Double
        Public MaxCount As Integer
        Public MaxCountX As Double
        Public BottomEdge As Integer
        Public LeftEdge As Integer
        Public RightEdge As Integer
        Public TopEdge As Integer
    End Structure

    <Serializable()> Public Structure BrushType
        Public Version As Integer
        Public Brush As Integer
        Public Color As Integer
        Public ColorX As Color
        Public Pattern As Integer
    End Structure

    <Serializable()> Public Structure DataLimitsType
        Public Version As Integer
        Public Custom As Integer
        Public NumGroups As Integer
        Public NumSubGroups As Integer
        Public NumPointsPerGroup As Integer
        Public YMin As Double
        Public YMax As Double
        Public XMin As Double
        Public XMax As Double
        Public YIntsOnly As Integer
        Public XIntsOnly As Integer
    End Structure

    <Serializable()> Public Structure DataTickmarkStructure
        Public Version As Integer
        Public Active As Integer
        Public Tick As TickmarkStructure
    End Structure

    <Serializable()> Public Structure DensityTraceType
        Public Version As Integer
        Public BarWidth As BarWidthType
        Public DensityPercent As Double
        Public DSum As Double
        Public MaxDensity As Double
        Public MaxXDensity As Double
        Public NumDensities As Integer
        Public TraceDone As Integer
        Public Type As Integer
        Public Wide As Double
        Public XMax As Double
        Public XMin As Double
        Public XY As LinearModelTypes.CoordinatePair
    End Structure

    <Serializable()> Public Structure FillStructure
        Public Angle As Single
        Public AngleLast As Single
        Public AbsCenter As PointF
        Public Bounds As RectangleF
        Public BrushType As Integer
        Public Center As PointF
        Public CenterAngle As Single
        Public CenterFlag As Integer
        Public CenterLast As PointF
        Public Gradient As GradientStructure
        Public GradientType As Integer
        Public Initialized As Boolean
        Public IsColorBar As Boolean
        Public LineWidth As Integer
        Public Nodes As Integer
        Public SolidColor As Color
        Public Version As Integer
        Public X() As Single
        Public Y() As Single

        Public Function Clone() As FillStructure
            Dim result As FillStructure = Me
            If X IsNot Nothing Then result.X = CType(X.Clone, Single())
            If Y IsNot Nothing Then result.Y = CType(Y.Clone, Single())
            Return result
        End Function
    End Structure

    <Serializable()> Public Structure FiveNumberSummaryType
        Public Version As Integer
        Public FenceType As Integer
        Public InnerFencePcnt As Double
        Public OuterFencePcnt As Double
        Public OuterFence As Double
        Public InnerFence As Double
        Public Percentile As Integer
        Public UpperAdjacent As Double
        Public UpperSevere As Double
        Public SampleSize As Double
        Public Q95 As Double
        Public Q90 As Double
        Public Q75 As Double
        Public Q50 As Double
        Public Q25 As Double
        Public Q10 As Double
        Public Q5 As Double
        Public LowerAdjacent As Double
        Public LowerSevere As Double
        Public Mean As Double
    End Structure

    <Serializable()> Public Structure FontType
        Public Version As Int32
        Public Angle As Int32
        Public Bold As Int32
        Public FontName As String
        Public ScreenFontNumber As Int32
        Public PrinterFontNumber As Int32
        Public Italics As Int32
        Public Size As Int32
        Public Underline As Int32
    End Structure

    <Serializable()> Public Structure GradientStructure
        Public Version As Integer
        Public PointCount As Integer
        Public Color() As Color
        Public Position() As Single
        Public N() As Integer
    End Structure

    <Serializable()> Public Structure GridParmsType
        Public Version As Integer
        Public Line As LineGroupsStructure
        Public LineAddEnds As LineAddEndsType
        Public Color As Integer
        Public Pattern As Integer
        Public Active As Integer
        Public Width As Integer
    End Structure

    <Serializable()> Public Structure GroupAccumulator
        Public Slope As Double
        Public Count As Integer
        Public Intercept As Double
        Public SumY As Double
        Public SumX As Double
        Public SumXY As Double
        Public SumX2 As Double
        Public SumY2 As Double
        Public FitOption As Integer
    End Structure

    <Serializable()> Public Structure LegendTempType
        Public CumHort() As Single
        Public Orientation As Integer
        Public Id As Integer
        Public MaxColHeight() As Single
        Public MaxHeight As Integer
        Public MaxRows As Integer
        Public MaxSymWidth() As Single
        Public MaxTitleWidth() As Single
        Public MaxTextWidth() As Single
        Public NumColumns As Integer
        Public NumSections As Integer
        Public RowsThisColumn() As Integer
        Public SectionCount() As Integer
    End Structure

    <Serializable()> Public Structure LegendType
        Public Version As Integer
        Public Active As Integer
        Public ActiveOnlyIfMultiGroups As Integer
        Public EntryDirection As Integer
        Public EntryOrder() As Integer
        Public Fill As FillStructure
        Public Frame As LineGroupsStructure
        Public FrameAddEnds As LineAddEndsType
        Public GroupLabels() As LegendGroupType2
        Public GroupOrder() As Integer
        Public GLabColorSource As Integer
        Public GLabWidthSource As Integer
        Public GLabTextSource As Integer
        Public GLabSymDisplayType As Integer
        Public GLabUseActualSymSize As Integer
        Public GLabLineDisplayType As Integer
        Public GLabLineSymSource As Integer
        Public VertSpacingType As Integer
        Public Height As Integer
        Public Inside As Integer
        Public Label As TextLineStructure
        Public Label2 As TextLineStructure
        Public Left As Integer
        Public MarginInsideBetweenColumns As Integer
        Public MarginInsideBetweenSymText As Integer
        Public Margin() As Integer
        Public MarginInside() As Integer
        Public MarginBetweenRowSections As Integer
        Public MaxTHeight As Single
        Public MaxBoxHeight As Single
        Public TWidthTitle As Single
        Public THeightTitle As Single
        Public NumGLab As Integer
        Public NumGroups As Integer
        Public NumSLab As Integer
        Public NumTLab As Integer
        Public NumVLab As Integer
        Public NumColumns As Integer
        Public NumEntryOrder As Integer
        Public Order As Integer
        Public Position As Integer
        Public ShiftH As Integer
        Public ShiftV As Integer
        Public ShowGroups As Integer
        Public ShowFrame As Integer
        Public ShowFill As Integer
        Public SeriesLabels() As LegendGroupType2
        Public SLabColorSource As Integer
        Public SLabDisplayAsSquares As Integer
        Public SLabUseActualSymSize As Integer
        Public SpacingAfter As Integer
        Public SpacingBefore As Integer
        Public TitleLabels() As LegendGroupType2
        Public TLabColorSource As Integer
        Public TLabDisplayAsSquares As Integer
        Public TLabUseActualSymSize As Integer
        Public TLabWidthSource As Integer
        Public Top As Integer
        Public Transparency As Integer
        Public ValueLabels2() As LegendGroupType2
        Public VLabColorSource As Integer
        Public VLabWidthSource As Integer
        Public Width As Integer
        Public NumSections As Integer
        Public SectionCount() As Integer
        Public VertPosition As Integer
        Public HortPosition As Integer
        Public NumEntries As Integer
        Public EntryId As Integer
        Public Entry() As LegendEntryStructure2
        Public Orientation As Integer
        Public ShowLegend As Integer
        Public ShowGroupsInLegend As Boolean
        Public MarginInsideLeft As Integer
        Public MarginInsideRight As Integer
        Public SLab() As LegendGroupType2
        Public MarginInsideBottom As Integer
        Public MarginInsideTop As Integer
        Public GLab() As LegendGroupType2
        Public TLab() As LegendGroupType2
        Public VLab() As LegendGroupType2
        Public MarginLeft As Integer
        Public MarginRight As Integer
        Public MarginBottom As Integer
        Public MarginTop As Integer
        Public GLabDisplayAsSquares As Integer
    End Structure

    <Serializable()> Public Structure Line1Type
        Public Version As Integer
        Public Active As Integer
        Public Line As LineGroupsStructure
        Public LineAddEnds As LineAddEndsType
        Public Txt As String
    End Structure

    <Serializable()> Public Structure LineAddEndsType
        Public Version As Integer
        Public Active As Integer
        Public AddToStart As Integer
        Public AddToEnd As Integer
    End Structure

    <Serializable()> Public Structure LineFormatStructure
        Public Style As Integer
        Public Fill As FillStructure
        Public Transparency As Integer
        Public FillType As Integer
        Public WidthType As Integer
        Public StyleType As Integer
        Public TransparencyType As Integer
        Public Version As Integer
    End Structure

    <Serializable()> Public Structure LineGroupsStructure
        Public Version As Integer
        Public Active As Integer
        Public NumGroups As Integer
        Public GroupIndex As Integer
        Public FormatSource As Integer
        Public Group() As LineStructure
        Public DisplayOrientation As Integer
        Public Grp As Integer

        Public Function Clone() As LineGroupsStructure
            Dim result As LineGroupsStructure = Me
            If Group IsNot Nothing Then result.Group = CType(Group.Clone, LineStructure())
            Return result
        End Function
    End Structure

    <Serializable()> Public Structure LinePointsStructure
        Public X1 As Single
        Public Y1 As Single
        Public X2 As Single
        Public Y2 As Single
        Public BX1 As Single
        Public BY1 As Single
        Public BX2 As Single
        Public BY2 As Single
    End Structure

    <Serializable()> Public Structure LineStyleStructure
        Public Width As Integer
        Public BeginArrow As Integer
        Public EndArrow As Integer
        Public Pattern As PatternStructure2
    End Structure

    <Serializable()> Public Structure LineType
        Public Version As Integer
        Public Active As Integer
        Public Alpha As Double
        Public ID As Integer
        Public Length As Integer
        Public Line As LineGroupsStructure
        Public LineAddEnds As LineAddEndsType
        Public NumCalcs As Integer
        Public Option1 As Integer
        Public Option2 As Integer
        Public Option3 As Integer
        Public Pen2 As PenType
        Public StartX As Integer
        Public EndX As Integer
        Public StartY As Integer
        Public EndY As Integer
        Public PN As PenType
        Public X0 As Integer
        Public X1 As Integer
        Public Y0 As Integer
        Public Y1 As Integer
    End Structure

    <Serializable()> Public Structure MetaRefNumbersType
        Public X() As Double
        Public NumTicks As Integer
        Public InMin As Double
        Public InMax As Double
        Public DecimalsIn As Integer
    End Structure

    <Serializable()> Public Structure MetaType
        Public Version As Integer
        Public AxisLoc() As Integer
        Public iAxisActive() As Integer
        Public AxisLineLoc() As Integer
        Public AxisLabelLoc() As Integer
        Public AxisExactLoc() As Integer
        Public Title1() As Integer
        Public Title2() As Integer
        Public XAxisIndex As Integer
        Public YAxisIndex As Integer
        Public iPlot() As Integer
        Public iExtend() As Integer
        Public iExtendActive() As Integer
        Public Bottom As Integer
        Public Intercept() As Double
        Public LegendTop As Integer
        Public LegendLeft As Integer
        Public LegendLength As Integer
        Public Placement As Integer
        Public RightEdge As Integer
        Public ShowAxis() As Integer
        Public ShowLegend As Integer
        Public Slope() As Double
        Public Max() As Double
        Public Min() As Double
        Public HiHort As Integer
        Public HiVert As Integer
        Public LoHort As Integer
        Public LoVert As Integer
        Public HighGroup As Integer
        Public LowGroup As Integer
        Public HiNum As Integer
        Public LoNum As Integer
        Public Rotated As Boolean
        Public HortDirection As Integer
        Public VertDirection As Integer
        Public TitleTop2 As Integer
        Public TitleBottom1 As Integer
        Public TitleBottom2 As Integer
        Public TitleLeft1 As Integer
        Public TitleLeft2 As Integer
        Public TitleRight1 As Integer
        Public TitleRight2 As Integer
        Public AxisLeft As Integer
        Public AxisRight As Integer
        Public AxisTop As Integer
        Public AxisBottom As Integer
        Public ExtendYBottom As Integer
        Public ExtendXLeft As Integer
        Public ExtendXRight As Integer
        Public ExtendYTop As Integer
        Public ExtendXLeftActive As Integer
        Public ExtendXRightActive As Integer
        Public ExtendYBottomActive As Integer
        Public ExtendYTopActive As Integer
        Public SlopeX As Double
        Public InterceptX As Double
        Public SlopeY As Double
        Public InterceptY As Double
        Public ShowAxisLeft As Integer
        Public ShowAxisRight As Integer
        Public ShowAxisTop As Integer
        Public ShowAxisBottom As Integer
        Public TitleTop1 As Integer
    End Structure

    <Serializable()> Public Structure PenType
        Public Version As Integer
        Public Color As Integer
        Public ColorX As Color
        Public Pattern As Integer
        Public Pen As Integer
        Public Width As Integer
        Public PenX As Integer
    End Structure

    <Serializable()> Public Structure PlotArrayType
        Public Fitted As Double
        Public Weight As Double
        Public XValue As Object
        Public YValue As Object
        Public ZValue As Object
        Public Resid As Double
        Public RStudent As Double
        Public Row As Integer
        Public XScaled As Double
        Public YScaled As Double
        Public ZScaled As Double
        Public Group As Integer
        Public Subject As Integer
        Public Group1 As Integer
        Public Group2 As Integer
        Public Group3 As Integer
        Public Group4 As Integer
        Public Text As String
        Public Censor As Integer
        Public Changed As Integer
        Public ErrX As ErrorDataType
        Public ErrY As ErrorDataType
        Public ErrZ As ErrorDataType
        Public GroupSequences() As GrpSeqDataType
        Public X As Integer
        Public Y() As Integer
        Public Z As Integer
        Public iX As Integer
        Public iZ As Integer
    End Structure

    <Serializable()> Public Structure PlotDataType
        Public Version As Integer
        Public Margin() As Integer
        Public DataHeight As Integer
        Public DataWidth As Integer
        Public PlotType As Integer
        Public Orientation As Integer
        Public Overlay As Integer
        Public Alpha As Double
        Public SampleCount As Integer
        Public ShowBackgroundFill As Integer
        Public ShowInteriorFill As Integer
        Public ShowBackgroundFrame As Integer
        Public BackgroundFrame As LineGroupsStructure
        Public BackgroundFrameAddEnds As LineAddEndsType
        Public BackgroundFill As FillStructure
        Public BackgroundTransparency As Integer
        Public InteriorTransparency As Integer
        Public InteriorFill As FillStructure
        Public NumPolys As Integer
        Public NumConfLimits As Integer
        Public NumSplines As Integer
        Public SmoothSize As Integer
        Public LogScale() As Integer
        Public AxisIndexX As Integer
        Public AxisIndexY As Integer
        Public XMin As Double
        Public XMax As Double
        Public YMin As Double
        Public YMax As Double
        Public ZMin As Double
        Public ZMax As Double
        Public XAxisSet As Integer
        Public YAxisSet As Integer
        Public ZAxisSet As Integer
        Public iGridLine1() As Integer
        Public iGridLine2() As Integer
        Public NumGroups As Integer
        Public NumGroupVars As Integer
        Public MaxGroupVars As Integer
        Public GroupVars() As Integer
        Public DataLabelVar As Integer
        Public RadiusVar As Integer
        Public RadiusPctMin As Integer
        Public RadiusPctMax As Integer
        Public Xadd As Double
        Public Yadd As Double
        Public Xpower As Integer
        Public Ypower As Integer
        Public Xprobscale As Integer
        Public Yprobscale As Integer
        Public YProbshape As Double
        Public XProbShape As Double
        Public BorderBottom As Integer
        Public BorderLeft As Integer
        Public BorderRight As Integer
        Public N As Integer
        Public Xlogscale As Integer
        Public Ylogscale As Integer
        Public Zlogscale As Integer
        Public BorderTop As Integer
        Public GraphSizeHeight As Integer
        Public GraphSizeWidth As Integer
        Public Line1Vert As Integer
        Public Line2Vert As Integer
        Public Line1Hort As Integer
        Public Line2Hort As Integer
    End Structure

    <Serializable()> Public Structure PlotPointSet
        Public NumObservs As Integer
        Public S() As Double
        Public CurrentGroup As Integer
    End Structure

    <Serializable()> Public Structure PointVectorType
        Public PT() As PointF
    End Structure

    <Serializable()> Public Structure RefStructure
        Public Version As Integer
        Public Active As Integer
        Public Characters As Integer
        Public DataMax As Double
        Public DataMin As Double
        Public DataMaxNice As Double
        Public DataMinNice As Double
        Public Decimals As Integer
        Public DecimalsIn As Integer
        Public Format As NumberFormatStructure
        Public ExtendMinorTicks As Integer
        Public Label As TextLineStructure
        Public MaxLine As Double
        Public MaxLineStr As String
        Public MaxHold As String
        Public MaxPlot As Double
        Public Maximum As Double
        Public MaxRefPt As Double
        Public MaxRefPtStr As String
        Public MinLine As Double
        Public MinLineStr As String
        Public MinHold As String
        Public MinorValue() As Double
        Public MinPlot As Double
        Public Minimum As Double
        Public MinRefPt As Double
        Public MinRefPtStr As String
        Public MajorCount As Integer
        Public MajorCountIn As Integer
        Public MajorUnit As Double
        Public MajorUnitIn As Double
        Public MajorUnitType As Integer
        Public MajorType As Integer
        Public MajorList As String
        Public MinorCount As Integer
        Public MinorCountIn As Integer
        Public MinorType As Integer
        Public MinorList As String
        Public NumMinorValues As Double
        Public NumRefs As Integer
        Public Position As Integer
        Public RefLab() As String
        Public RefValue() As Double
        Public LabHeight As Single
        Public LabWidth As Single
        Public Rotation As Single
        Public Type As Integer
        Public NMajor As Integer
        Public NMinor As Integer
        Public XMajor() As Double
        Public XMinor() As Double
    End Structure

    <Serializable()> Public Structure ScatterPlotInType
        Public SPL As SpInParmsType
    End Structure

    <Serializable()> Public Structure ScatterPlotType
        Public AxisLeft As AxisParmsType
        Public AxisTop As AxisParmsType
        Public Meta As MetaType
        Public Legend As LegendType
        Public Symbols As SymbolGroupsStructure
        Public AxisRight As AxisParmsType
        Public AxisBottom As AxisParmsType
        Public PD As PlotDataType
        Public Sun As SunFlowerStructure
        Public Labs As TitlesStructure
        Public RegLine As LineType
        Public ConnLine As LineType
        Public DataTickLeft As DataTickmarkStructure
        Public DataTickRight As DataTickmarkStructure
        Public DataTickTop As DataTickmarkStructure
        Public DataTickBottom As DataTickmarkStructure
        Public ResidLine As LineType
        Public ExtraSymbols As SymbolGroupsStructure
        Public NumLines As Integer
        Public NumOrder As Integer
        Public DataBarLeft As Bar0Type
        Public DataBarRight As Bar0Type
        Public DataBarTop As Bar0Type
        Public DataBarBottom As Bar0Type
        Public DataLineLeft As Line1Type
        Public DataLineRight As Line1Type
        Public DataLineTop As Line1Type
        Public DataLineBottom As Line1Type
        Public BorderOrderHort() As Integer
        Public BorderOrderVert() As Integer
        Public Poly As LineType
        Public MeanLineHort As LineType
        Public MeanLineVert As LineType
        Public Lowess As LineType
        Public MedSmooth As LineType
        Public Spline As LineType
        Public BorderBoxHort As BorderBoxPlotType
        Public BorderBoxVert As BorderBoxPlotType
        Public BorderDotHort As BorderDotPlotType
        Public BorderDotVert As BorderDotPlotType
        Public BorderDTraceHort As BorderDTraceType
        Public BorderDTraceVert As BorderDTraceType
        Public BorderHistoHort As BorderHistoType
        Public BorderHistoVert As BorderHistoType
        Public Order() As Integer
        Public CLInd As LineType
        Public CLMean As LineType
        Public Line() As LineType
        Public Ex As DataLimitsType
        Public Version As Integer
        Public NumItems As Integer
        Public NumSyms As Integer
        Public NumSymRefs As Integer
        Public Line1Hort As Integer
        Public Line1Vert As Integer
        Public Line2Hort As Integer
        Public Line2Vert As Integer
        Public Xfactor As Double
        Public Yfactor As Double
        Public ExtraLines() As LineType
    End Structure

    <Serializable()> Public Structure SpInParmsType
        Public Agr As AgreementType
        Public Alpha As Double
        Public CF As CFitType
        Public CG() As CFGroupType
        Public CurveFitFlag As Integer
        Public DataLabelVar As Integer
        Public Deming As DemingRegType
        Public DontChangeModel As Integer
        Public PPP As ProbPlotParmsType
        Public EditInteractive As Integer
        Public Formtype As Integer
        Public GraphicsInitType As Integer
        Public GroupName() As String
        Public GroupVars() As Integer
        Public Grp1Name() As String
        Public Grp2Name() As String
        Public Grp3Name() As String
        Public Grp4Name() As String
        Public GSParms As SPL_GSType
        Public IndPlots As Integer
        Public Labels As LabelSubstitutesType2
        Public LegendFactorNo As Integer
        Public MaxGroupVars As Integer
        Public MaxRows As Integer
        Public MetaFileName As String
        Public M As MRType2
        Public NoInt As Integer
        Public NumFactors As Integer
        Public NumGroups As Integer
        Public NumGroupVars As Integer
        Public NumRows As Integer
        Public NumGrp1s As Integer
        Public NumGrp2s As Integer
        Public NumGrp3s As Integer
        Public NumGrp4s As Integer
        Public NumLevels() As Integer
        Public Overlay As Integer
        Public OutMsg As String
        Public PlotSubType As Integer
        Public RadiusVar As Integer
        Public ShowAlpha As Integer
        Public ShowNoInt As Integer
        Public ShowRadiusPct As Integer
        Public ValueLabels As Integer
        Public VariableLabels As Integer
        Public XGridValues As String
        Public XUseScale As Integer
        Public XAxisScale As Integer
        Public YAxisScale As Integer
        Public YUseScale As Integer
        Public ZMin As Double
        Public ZMax As Double
        Public ProcDataInputType As Integer
        Public YErrorInputType As Integer
        Public XErrorInputType As Integer
        Public OverrideLinReg As Integer
        Public NumSubGroups As Integer
    End Structure

    <Serializable()> Public Structure SunFlowerStructure
        Public Version As Integer
        Public Active As Integer
        Public Line As LineGroupsStructure
        Public LineAddEnds As LineAddEndsType
        Public MaxPetals As Integer
        Public NumXBins As Integer
        Public NumYBins As Integer
        Public NumZBins As Integer
    End Structure

    <Serializable()> Public Structure SymType
        Public Version As Integer
        Public Brush2 As BrushType
        Public Pen3 As PenType
        Public Fontnum As Integer
        Public Radius As Integer
        Public Text As String
        Public Fill As FillStructure
        Public PN As PenType
        Public Brsh As BrushType
        Public Type As Integer
    End Structure

    <Serializable()> Public Structure SymbolGroupsStructure
        Public Version As Integer
        Public FormatSource As Integer
        Public Group() As SymbolStructure
        Public Grp As Integer
        Public RadiusPctMin As Integer
        Public RadiusPctMax As Integer
        Public NumGroups As Integer
        Public NumRefs As Integer
        Public Ref() As SymbolRefStructure2
        Public ShowSymbols As Integer
        Public ShowRadiusPct As Integer
        Public Value() As String
    End Structure

    <Serializable()> Public Structure SymbolStructure
        Public Version As Integer
        Public BorderColor As Color
        Public BorderColorTransparency As Integer
        Public BorderWidth As Single
        Public Fill As FillStructure
        Public FillTransparency As Integer
        Public FontSize As Decimal
        Public PcntSize As Single
        Public Radius As Single
        Public Shape As ShapeStructure2
        Public Text As String
    End Structure

    <Serializable()> Public Structure TextLineStructure
        Public Version As Integer
        Public Active As Integer
        Public Color As Integer
        Public Font As FontType
        Public LayType As Integer
        Public Text As String
        Public TextTemp As String
        Public Transparency As Integer
        Public HortAlign() As Integer
        Public LocationH() As String
        Public LocationV() As String
        Public MarginAbove() As Integer
        Public MarginBelow() As Integer
        Public Rotation() As Integer
        Public ShiftH() As Integer
        Public ShiftV() As Integer
        Public VertAlign() As Integer
        Public VertPosition() As Integer
        Public AutoFlip As Integer
        Public LayoutType As Integer
        Public TextHold As String
    End Structure

    <Serializable()> Public Structure TextSymbolStructure
        Public Version As Integer
    End Structure

    <Serializable()> Public Structure TickmarkStructure
        Public Version As Integer
        Public Active As Integer
        Public FillSource As Integer
        Public TickFill As FillStructure
        Public Width As Integer
        Public Length As Integer
        Public Position As Integer
        Public Transparency As Integer
        Public AxisFill As Integer
    End Structure

    <Serializable()> Public Structure TitlesStructure
        Public Version As Integer
        Public DataPoint As TextLineStructure
        Public NumComments As Integer
        Public Title1() As TextLineStructure
        Public Title2() As TextLineStructure
        Public Comments() As TextLineStructure
        Public TitleBottom1 As TextLineStructure
        Public TitleBottom2 As TextLineStructure
        Public TitleTop1 As TextLineStructure
        Public TitleTop2 As TextLineStructure
        Public TitleLeft1 As TextLineStructure
        Public TitleLeft2 As TextLineStructure
        Public TitleRight1 As TextLineStructure
        Public TitleRight2 As TextLineStructure
        Public TitleDepth1 As TextLineStructure
        Public TitleDepth2 As TextLineStructure
    End Structure

    <Serializable()> Public Structure ValueBuffer
        Public Version As Integer
    End Structure

    <Serializable()> Public Structure XYMinMaxType
        Public YMin As Double
        Public XMin As Double
        Public XMax As Double
        Public YMax As Double
        Public NotFirst As Boolean
    End Structure
End Module
