' Gives the charting module's plot, fit and data structures copy methods through ICloneable, so
' one set of settings or results can be duplicated and then changed without altering the source.
' Each Clone builds a new structure, assigns number, flag and string fields directly, copies
' arrays with Array.Clone and copies nested structures by calling their own Clone and casting the
' Object result back. Arrays are copied only when they are not Nothing, so a missing array stays
' Nothing in the copy instead of becoming an empty one. CFUserType depends on CFParmType.Clone for
' every element of its Post array, while DemingRegGroupType here holds only field declarations for
' Deming regression data, descriptive statistics and results.
Option Explicit On

Partial Module ChartRenderer

#Region "Structures"

    '----------------------------------------------------------------------------------------------------------------------------------------
    Partial Public Structure FnPlotParmsType
        Implements ICloneable

        ''' <summary>
        ''' Builds the copy field by field: value fields and strings are assigned, arrays get new
        ''' instances holding the same elements, and pens, scatter input, label substitutes and
        ''' format settings go through their own Clone, so editing an array in the copy does not
        ''' reach the original's array.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim OutStruct As New FnPlotParmsType

            ' The Nothing test keeps Add.Clone from being called on an unset array; without it an
            ' unset Add would raise an exception, and skipping it leaves OutStruct.Add at its
            ' default of Nothing.
            If Not (Add Is Nothing) Then
                ' Array.Clone returns Object, so CType restores Double(); the result has the same
                ' length and values but is a separate array, so setting OutStruct.Add(0) = 5
                ' leaves Add(0) as it was.
                OutStruct.Add = CType(Add.Clone, Double())
            End If
            OutStruct.Alpha = Alpha
            OutStruct.AlphaL = AlphaL
            OutStruct.AlphaU = AlphaU
            OutStruct.Azero = Azero
            ' PenType is copied through its own Clone and the Object result is cast back to
            ' PenType; ControlLimitPen, EllipsePen, FunctionPen, LoessPn, PredictionLimitPen,
            ' XYPen and YXPen below follow the same pattern.
            OutStruct.BandPn = CType(BandPn.Clone, PenType)
            If Not (Beta Is Nothing) Then
                OutStruct.Beta = CType(Beta.Clone, Double())
            End If
            OutStruct.CantCompute = CantCompute
            OutStruct.ControlLimitPen = CType(ControlLimitPen.Clone, PenType)
            OutStruct.CtotalSS = CtotalSS
            If Not (CorrInv Is Nothing) Then
                ' Clone on a two-dimensional array keeps both dimensions and their bounds, so a 3
                ' by 3 CorrInv gives another 3 by 3 array with the same nine values, and CType
                ' casts it back to Double(,).
                OutStruct.CorrInv = CType(CorrInv.Clone, Double(,))
            End If
            OutStruct.DataFillClr = DataFillClr
            OutStruct.DataOutlineClr = DataOutlineClr
            OutStruct.DataOutlineLnWd = DataOutlineLnWd
            OutStruct.DataType = DataType
            OutStruct.DerivStep = DerivStep
            OutStruct.EllipsePen = CType(EllipsePen.Clone, PenType)
            OutStruct.EditInteractive = EditInteractive
            OutStruct.FunctionPen = CType(FunctionPen.Clone, PenType)
            OutStruct.FormError = FormError
            OutStruct.FuncType = FuncType
            If Not (FixedBound Is Nothing) Then
                OutStruct.FixedBound = CType(FixedBound.Clone, Double())
            End If
            OutStruct.GName = GName
            ' Single-line If form of the same rule: the array is cloned only when set, otherwise
            ' the copy keeps Nothing.
            If Not (Gradient Is Nothing) Then OutStruct.Gradient = CType(Gradient.Clone, Double())
            ' For a String array Clone copies the element references; since .NET strings cannot be
            ' changed in place, assigning a new label to an element of the copy leaves GrpLabel
            ' unchanged.
            If Not (GrpLabel Is Nothing) Then OutStruct.GrpLabel = CType(GrpLabel.Clone, String())
            OutStruct.Indefault = Indefault
            OutStruct.InFunctionLine = InFunctionLine
            OutStruct.InHlDec = InHlDec
            OutStruct.InHalfLineLabel = InHalfLineLabel
            If Not (InnerIndexes Is Nothing) Then OutStruct.InnerIndexes = CType(InnerIndexes.Clone, Integer())
            OutStruct.InnLimit = InnLimit
            OutStruct.InnNumerLimit = InnNumerLimit
            ' ScatterInput is copied through its own Clone and cast to ScatPlotInType2, so
            ' whatever copying that type does decides how far its contents are separated from the
            ' source.
            OutStruct.ScatterInput = CType(ScatterInput.Clone, ScatPlotInType2)
            OutStruct.IntitleBottom1 = IntitleBottom1
            OutStruct.IntitleBottom2 = IntitleBottom2
            OutStruct.IntitleTop1 = IntitleTop1
            OutStruct.IntitleTop2 = IntitleTop2
            OutStruct.InVlDec = InVlDec
            OutStruct.InValueLineLabel = InValueLineLabel
            ' Labels and, further down, MdPlotFormatSettings are copied the same way, through
            ' their own Clone cast back to LabelSubstitutesType2 and MDPlotFtype2.
            OutStruct.Labels = CType(Labels.Clone, LabelSubstitutesType2)
            OutStruct.labelfmt = labelfmt
            OutStruct.labellines = labellines
            OutStruct.LabTranX = LabTranX
            If Not (LabTranXs Is Nothing) Then OutStruct.LabTranXs = CType(LabTranXs.Clone, String())
            OutStruct.LabTranY = LabTranY
            OutStruct.LabX = LabX
            If Not (LabXs Is Nothing) Then OutStruct.LabXs = CType(LabXs.Clone, String())
            OutStruct.LabY = LabY
            OutStruct.Loess = Loess
            OutStruct.LoessPn = CType(LoessPn.Clone, PenType)
            OutStruct.LogSgm2 = LogSgm2
            OutStruct.MaxDpwr = MaxDpwr
            OutStruct.MaxNpwr = MaxNpwr
            OutStruct.MaxPower = MaxPower
            OutStruct.ModelLabel = ModelLabel
            OutStruct.ModelLabelOriginal = ModelLabelOriginal
            OutStruct.MdPlotFormatSettings = CType(MdPlotFormatSettings.Clone, MDPlotFtype2)
            OutStruct.Model = Model
            OutStruct.Model0 = Model0
            OutStruct.ModelType = ModelType
            OutStruct.ModelClass = ModelClass
            OutStruct.MSError = MSError
            If Not (Mult Is Nothing) Then OutStruct.Mult = CType(Mult.Clone, Double())
            ' Model1 is an Integer array; Clone copies its integers into a new array, so index
            ' lists in the copy can be changed on their own.
            If Not (Model1 Is Nothing) Then OutStruct.Model1 = CType(Model1.Clone, Integer())
            OutStruct.NoMaskCount = NoMaskCount
            OutStruct.NumBestPlotted = NumBestPlotted
            OutStruct.NumBestReported = NumBestReported
            OutStruct.NoCI = NoCI
            OutStruct.NumDataPts = NumDataPts
            OutStruct.NumFpts = NumFpts
            OutStruct.NGrps = NGrps
            OutStruct.NumNmObs = NumNmObs
            OutStruct.NumObs = NumObs
            OutStruct.NumParms = NumParms
            OutStruct.NumParmsNotMasked = NumParmsNotMasked
            OutStruct.NumPlots = NumPlots
            OutStruct.NumRows = NumRows
            OutStruct.PredictionLimitPen = CType(PredictionLimitPen.Clone, PenType)
            OutStruct.PlotModel = PlotModel
            OutStruct.PlotSubType = PlotSubType
            If Not (PPlotIndx Is Nothing) Then OutStruct.PPlotIndx = CType(PPlotIndx.Clone, Integer())
            OutStruct.R2 = R2
            OutStruct.RoutineSet = RoutineSet
            If Not (Rplotindx Is Nothing) Then OutStruct.Rplotindx = CType(Rplotindx.Clone, Integer())
            OutStruct.RegressionTypeOne = RegressionTypeOne
            OutStruct.SdErr = SdErr
            OutStruct.SigmaSquared = SigmaSquared
            OutStruct.ShowBand = ShowBand
            OutStruct.ShowCL = ShowCL
            OutStruct.ShowEllipse = ShowEllipse
            OutStruct.ShowPL = ShowPL
            OutStruct.ShowLoess = ShowLoess
            OutStruct.ShowYX = ShowYX
            OutStruct.ShowXY = ShowXY
            OutStruct.ShowYandX = ShowYandX
            OutStruct.Sigma2 = Sigma2
            OutStruct.SSError = SSError
            OutStruct.SSReg = SSReg
            OutStruct.SumSquares = SumSquares
            If Not (SingularValues Is Nothing) Then OutStruct.SingularValues = CType(SingularValues.Clone, String())
            OutStruct.SymbolRadius = SymbolRadius
            OutStruct.SymType_Renamed = SymType_Renamed
            OutStruct.TValue = TValue
            OutStruct.Warning1 = Warning1
            OutStruct.XLab = XLab
            OutStruct.Xmaxflag = Xmaxflag
            OutStruct.XMaxIn = XMaxIn
            OutStruct.Xminflag = Xminflag
            OutStruct.XminIn = XminIn
            OutStruct.Xplotmax = Xplotmax
            OutStruct.Xplotmin = Xplotmin
            OutStruct.XRawMax = XRawMax
            OutStruct.XRawMin = XRawMin
            OutStruct.XTranMax = XTranMax
            OutStruct.XTranMin = XTranMin
            If Not (Xtrans Is Nothing) Then OutStruct.Xtrans = CType(Xtrans.Clone, Integer())
            OutStruct.XTransNo = XTransNo
            If Not (Xtransnos Is Nothing) Then OutStruct.Xtransnos = CType(Xtransnos.Clone, Integer())
            OutStruct.XVar = XVar
            OutStruct.XYPen = CType(XYPen.Clone, PenType)
            OutStruct.YLab = YLab
            OutStruct.Ymaxflag = Ymaxflag
            OutStruct.YMaxIn = YMaxIn
            OutStruct.Yminflag = Yminflag
            OutStruct.YminIn = YminIn
            OutStruct.YPlotMax = YPlotMax
            OutStruct.Yplotmin = Yplotmin
            OutStruct.YRawMax = YRawMax
            OutStruct.YRawMin = YRawMin
            OutStruct.YTranMax = YTranMax
            OutStruct.YTranMin = YTranMin
            If Not (Ytrans Is Nothing) Then OutStruct.Ytrans = CType(Ytrans.Clone, Integer())
            OutStruct.YTransNo = YTransNo
            OutStruct.YVar = YVar
            OutStruct.YXPen = CType(YXPen.Clone, PenType)
            If Not (ZValues Is Nothing) Then OutStruct.ZValues = CType(ZValues.Clone, Double())
            OutStruct.ZLower = ZLower
            OutStruct.ZUpper = ZUpper
            ' The structure is returned boxed as Object, as ICloneable requires; callers cast it
            ' back with CType, as this method does for the nested types above.
            Return OutStruct
        End Function
    End Structure

    '----------------------------------------------------------------------------------------------------------------------------------------
    <Serializable> Public Structure CFPeriodType : Implements ICloneable
        Public NumWaves As Integer                      'number of waves
        Public Trend As Integer                         'order of the trend
        Public Wave() As Double                         'vector for the wave
        ''' <summary>
        ''' Copies the trend order and wave count and gives the copy its own Wave array; a Nothing
        ''' Wave stays Nothing, and NumWaves is copied as it stands, not recounted from Wave.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim OutStruct As New CFPeriodType
            OutStruct.Trend = Trend
            OutStruct.NumWaves = NumWaves
            If Not (Wave Is Nothing) Then OutStruct.Wave = CType(Wave.Clone, Double())
            Return OutStruct
        End Function
    End Structure

    '----------------------------------------------------------------------------------------------------------------------------------------
    <Serializable> Public Structure CFUserType : Implements ICloneable

        Public FormError As String
        Public FormStr As String
        Public MatrixOrder As Integer
        Public NumFormVars As Integer
        Public NumPost As Integer
        Public Post() As CFParmType
        Public Value() As Double

        ''' <summary>
        ''' Copies the formula strings and counts by assignment, then rebuilds Post one element at a
        ''' time and clones Value with Array.Clone.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim OutStruct As New CFUserType
            Dim Nxb As Integer, l As Integer

            OutStruct.FormError = FormError
            OutStruct.FormStr = FormStr
            OutStruct.MatrixOrder = MatrixOrder
            OutStruct.NumFormVars = NumFormVars
            OutStruct.NumPost = NumPost
            ' Without this test GetUpperBound would be called on a Nothing array and raise an
            ' exception; when Post is Nothing the copy's Post also stays Nothing.
            If Not (Post Is Nothing) Then
                ' GetUpperBound(0) gives the last index, e.g. 2 for three parameters, so ReDim
                ' makes slots 0 to 2 and the loop fills all three; an empty Post has upper bound
                ' -1, which gives an empty copy and no loop passes.
                Nxb = Post.GetUpperBound(0)
                ReDim OutStruct.Post(Nxb)
                For l = 0 To Nxb
                    ' Each element goes through CFParmType.Clone and is cast back, so the copy's
                    ' parameter entries are separate values from the source's.
                    OutStruct.Post(l) = CType(Post(l).Clone, CFParmType)
                Next l
            End If
            ' NumPost and NumFormVars are copied as stored, not recounted from Post or Value, so
            ' they match the copy only as far as they matched the source.
            If Not (Value Is Nothing) Then OutStruct.Value = CType(Value.Clone, Double())
            Return OutStruct
        End Function
    End Structure

    '----------------------------------------------------------------------------------------------------------------------------------------
    <Serializable> Public Structure CFParmType : Implements ICloneable
        Public Type As Integer
        Public Value As Double

        ''' <summary>
        ''' Both fields are value types, so plain assignment gives a full copy.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim OutStruct As New CFParmType
            OutStruct.Type = Type
            OutStruct.Value = Value
            Return OutStruct
        End Function
    End Structure

    '----------------------------------------------------------------------------------------------------------------------------------------
    <Serializable> Public Structure CFDataType : Implements ICloneable
        Public Cnt As Double
        Public Group As Object
        Public GroupId As Integer
        Public PredVal As Double
        Public ResidRaw As Double
        Public ResidTran As Double
        Public Row As Integer
        Public Status As Integer
        Public XPwr() As Double
        Public XRaw2 As Double
        Public Yhat As Double
        Public YHatTran As Double
        Public XTran As Double
        Public YRaw2 As Double
        Public YTran As Double

        ''' <summary>
        ''' Copies every numeric field by assignment and XPwr with Array.Clone; Group is the only
        ''' field assigned without any copying step.
        ''' </summary>
        Friend Function Clone() As Object _
        Implements ICloneable.Clone
            Dim OutStruct As New CFDataType
            OutStruct.Cnt = Cnt
            ' Group is declared As Object and is assigned, not cloned, so when it holds a
            ' reference-type object the original and the copy point to the same object and changes
            ' to it show through both.
            OutStruct.Group = Group
            OutStruct.GroupId = GroupId
            OutStruct.PredVal = PredVal
            OutStruct.ResidRaw = ResidRaw
            OutStruct.ResidTran = ResidTran
            OutStruct.Row = Row
            OutStruct.Status = Status
            ' XPwr gets its own array, so changing a power value in the copy does not change the
            ' source row's XPwr.
            If Not (XPwr Is Nothing) Then OutStruct.XPwr = CType(XPwr.Clone, Double())
            OutStruct.XRaw2 = XRaw2
            OutStruct.Yhat = Yhat
            OutStruct.YHatTran = YHatTran
            OutStruct.XTran = XTran
            OutStruct.YRaw2 = YRaw2
            OutStruct.YTran = YTran
            Return OutStruct
        End Function
    End Structure

    '----------------------------------------------------------------------------------------------------------------------------------------
    <Serializable> Public Structure CFIterType : Implements ICloneable
        Public Beta() As Double
        Public SumObs As Double
        Public SSError As Double

        ''' <summary>
        ''' Copies the iteration's totals by assignment and gives the copy its own Beta array, so
        ''' later changes to the copy's coefficients leave the recorded iteration unchanged.
        ''' </summary>
        Friend Function Clone() As Object _
        Implements ICloneable.Clone
            Dim OutStruct As New CFIterType
            If Not (Beta Is Nothing) Then
                OutStruct.Beta = CType(Beta.Clone, Double())
            End If
            OutStruct.SumObs = SumObs
            OutStruct.SSError = SSError
            Return OutStruct
        End Function
    End Structure

    '----------------------------------------------------------------------------------------------------------------------------------------
    <Serializable> Partial Public Structure DemingRegGroupType : Implements ICloneable
        'Data
        Public SampleCount As Double
        ''' <summary>
        ''' The single As Double clause applies to all three names, so YData, XData and Row are each
        ''' Double arrays.
        ''' </summary>
        Public YData(), XData(), Row() As Double

        'Regression Viewer (X)
        Public YPred_Data() As Double    'Y-Predicted values
        Public YPredSE_Data() As Double    'Std. Errors of Y-Predicted values
        Public YPredLCL_Data() As Double    'LCL of Y-Predicted values
        Public YPredUCL_Data() As Double    'UCL of Y-Predicted values

        'Regression Viewer (Y)
        Public YPred_X() As Double    'Y-Predicted values
        Public YPredSE_X() As Double    'Std. Errors of Y-Predicted values
        Public YPredLCL_X() As Double    'LCL of Y-Predicted values
        Public YPredUCL_X() As Double    'UCL of Y-Predicted values

        'Residual reports
        Public RawYResid() As Double    'Raw residuals for Y
        Public XResid() As Double    'Residuals for X
        Public YResid() As Double    'Residuals for Y
        Public WeightedResid() As Double    'Weighted residuals

        'Deming Data
        Public Xhat() As Double    'The estimated X values on the regression line
        Public Yhat() As Double    'The estimated Y values on the regression line
        Public Diff() As Double
        ''' <summary>
        ''' XMatrix and YMatrix are two-dimensional arrays, unlike the one-dimensional XData and
        ''' YData above.
        ''' </summary>
        Public XMatrix(,) As Double  'X As 2D array
        Public YMatrix(,) As Double  'Y As 2D array

        'Descriptive Stats
        Public SumY As Double               'Computed sum of y
        Public SumX As Double               'Computed sum of x
        Public SumXX As Double              'Computed sum of XX
        Public YMean As Double              'Mean of Y
        Public XMean As Double              'Mean of X
        Public XMin As Double               'Min of X
        Public XMax As Double               'Max of X
        Public XMedian As Double            'Median of X
        Public YMedian As Double            'Median of Y
        Public XQ1 As Double                'First Quartile of X
        Public YQ1 As Double                'First Quartile of Y
        Public XQ3 As Double                'Third Quartile of X
        Public YQ3 As Double                'Third Quartile of Y
        Public YMin As Double               'Min of Y
        Public YMax As Double               'Max of Y
        Public SXX As Double
        Public SXY As Double
        Public SYY As Double
        Public S2XX As Double
        Public S2XY As Double
        Public S2YY As Double

        'Deming Regression
        Public Beta() As Double     'Beta Coefficients
        Public BetaSE() As Double    'Standard errors of Beta
        Public BetaLCL() As Double    'LCL of Beta
        Public BetaUCL() As Double    'UCL of Beta
        ''' <summary>
        ''' JackBeta is the only two-dimensional array among the coefficient results; Beta, BetaSE,
        ''' BetaLCL and BetaUCL are one-dimensional.
        ''' </summary>
        Public JackBeta(,) As Double  'Jackknife Beta values
        Public SumD As Double
        Public DMean As Double           'Mean(D)
        Public DMedian As Double           'Median(D)
        Public DMinimum As Double           'min(D)
        Public DMaximum As Double           'max(D)
        Public DQ1 As Double           'Q1(D)
        Public DQ3 As Double           'Q3(D)
        Public TStat() As Double     'T statistics for each parameter
        Public PValue() As Double     'P-values for each parameter
        Public SDX As Double        'Standard deviation of X series
        Public SDY As Double        'Standard deviation of Y series
        Public SDD As Double
        Public StdErrX As Double        'Standard Error of X series
        Public StdErrY As Double        'Standard Error of Y series
        Public StdErrD As Double
        Public COVX As Double        'Coefficient of Variation of X series
        Public COVY As Double        'Coefficient of Variation of Y series
        Public COVD As Double
        Public S2ey As Double        'Variance of epsilon Y
        Public S2ex As Double        'Variance of epsilon X
        Public Lambda As Double
        Public Corr As Double        'Correlation between X and Y
        Public Alpha As Double
        Public DF As Double
        Public Tau As Double
        Public TauZ As Double
        Public TauLCL As Double
        Public TauUCL As Double
        Public TauPVal As Double
        Public MaxCusum As Double
        Public CusumPValue As Double        'Pvalue for Cusum Test
        Public CusumZ As Double        'Z Test Statistic for Cusum Test
        Public TValue_CI As Double

#Region "State Variables"
        Public BetaError As Boolean
        Public Iters As Double
        Public MaxIters As Double
        Public ConvergenceZero As Double
        ''' <summary>
        ''' Weights is an array, while SumWeights is held as a separate Double beside it.
        ''' </summary>
        Public Weights() As Double
        Public SumWeights As Double
#End Region

    End Structure

#End Region

End Module
