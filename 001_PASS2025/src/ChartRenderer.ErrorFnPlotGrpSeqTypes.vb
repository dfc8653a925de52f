Partial Module ChartRenderer

    <Serializable()> _
    Partial Public Structure ErrorDataType
        Implements ICloneable

        ''' <summary>
        ''' Every field but Vals is a Double held by value, so assigning this structure already
        ''' copies them. Only the Vals array is shared by a plain assignment, and that is why Clone
        ''' exists.
        ''' </summary>
        Public Count3 As Double
        ''' <summary>
        ''' Vals may be Nothing. Clone then leaves the copy's Vals as Nothing rather than creating
        ''' an empty array.
        ''' </summary>
        Public Vals() As Double
        Public BarLow As Double
        Public BarHigh As Double
        Public Mean As Double
        Public Median As Double
        Public Min As Double
        Public Max As Double
        Public Range As Double
        Public Variance As Double
        Public SD As Double
        Public SE As Double
        Public UserDelta As Double
        Public UserLowerBound As Double
        Public UserUpperBound As Double

#Region "Cloning"
        ''' <summary>
        ''' Friend limits a direct call to this assembly, so other code reaches it only through an
        ''' ICloneable reference. The copy comes back boxed as Object and must be cast back with
        ''' DirectCast to ErrorDataType.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            ' A structure local starts with every field zeroed or Nothing. Any field not assigned
            ' below keeps that default in the copy, so a field added to the structure needs its
            ' own line here.
            Dim Result As ErrorDataType

            Result.Count3 = Count3
            ' Array.Clone makes a new array of the same length, and Double elements are values, so
            ' the copy's Vals is fully independent of this one.
            If (Vals IsNot Nothing) Then Result.Vals = DirectCast(Vals.Clone, Double())
            Result.BarLow = BarLow
            Result.BarHigh = BarHigh
            Result.Mean = Mean
            Result.Median = Median
            Result.Min = Min
            Result.Max = Max
            Result.Range = Range
            Result.Variance = Variance
            Result.SD = SD
            Result.SE = SE
            Result.UserDelta = UserDelta
            Result.UserLowerBound = UserLowerBound
            Result.UserUpperBound = UserUpperBound

            Return Result
        End Function
#End Region
    End Structure

    <Serializable()> _
    Partial Public Structure FnPlotParmsType
        Implements ICloneable

        ''' <summary>
        ''' The arrays in this structure, such as Add, Beta, CorrInv, Gradient and Xtrans, are
        ''' references. Assigning one FnPlotParmsType to another shares them, so writing an element
        ''' through either copy changes both.
        ''' </summary>
        Public Add() As Double
        Public Alpha As Double
        Public AlphaL As Double
        Public AlphaU As Double
        Public Azero As Double
        Public BandPn As PenType
        Public Beta() As Double
        Public CantCompute As Integer
        Public ControlLimitPen As PenType
        Public CtotalSS As Double
        Public CorrInv(,) As Double
        Public DataFillClr As Integer
        Public DataOutlineClr As Integer
        Public DataOutlineLnWd As Integer
        Public DataType As Integer
        Public DerivStep As Double
        Public EllipsePen As PenType
        Public EditInteractive As Integer
        Public FunctionPen As PenType
        ''' <summary>
        ''' String fields need no copying, since a .NET String cannot be changed in place.
        ''' </summary>
        Public FormError As String
        Public FuncType As Integer
        Public FixedBound() As Double
        Public GName As String
        Public Gradient() As Double
        Public GrpLabel() As String
        Public Indefault As Integer ' 0) No, Data has not been read in
        ' 1) Yes, Data has already been read in
        Public InFunctionLine As Integer ' Indicates if plot in FUNCTION line type.
        ' If InFunctionLine=1, do plot in function line type, otherwise
        ' do not plot in function line type.
        Public InHlDec As Integer ' Tells if digit specification for horizontal axis limits was chosen
        ' If Horizontal Low is Read in as something other than 9999999
        ' and Horizonal High is read in as 9999999 then InHlDec = 1.
        ' If both are read in as something other than 9999999,
        ' then InHlDec = 3.
        ' InHlDec is used to tell the program what to put in the Horizonal Low
        ' and Horizonal High window if the menus are recalled.
        Public InHalfLineLabel As Integer ' Indicates if a character type axis variable has been read in and
        ' gives the number associated with the label.
        Public InnerIndexes() As Integer ' Tells if the VarZ types were initialized in function designate
        ' If = 1, they have, otherwise first time through (from mdi1.nst)
        ' and they have not been initialized yet.
        Public InnLimit As Integer ' Tell which index of RVM to read for graphical display
        Public InnNumerLimit As Integer ' Tell which index of RVM to read for graphical display
        Public ScatterInput As ScatPlotInType2
        Public IntitleBottom1 As Integer
        Public IntitleBottom2 As Integer
        Public IntitleTop1 As Integer
        Public IntitleTop2 As Integer
        Public InVlDec As Integer ' Tells if digit specification for vertical axis limits was chosen
        ' If Vertical Low is Read in as something other than 9999999
        ' and Vertical High is read in as 9999999 then InVlDec = 1.
        ' If both are read in as something other than 9999999,
        ' then InVlDec = 3.
        ' InVlDec is used to tell the program what to put in the Vertical Low
        ' and Vertical High window if the menus are recalled.
        Public InValueLineLabel As Integer ' Indicates if a character type axis variable has been read in and
        ' gives the number associated with the label.
        Public Labels As LabelSubstitutesType2
        Public labelfmt As String
        Public labellines As Integer
        Public LabTranX As String
        Public LabTranXs() As String
        Public LabTranY As String
        Public LabX As String
        Public LabXs() As String
        Public LabY As String
        Public Loess As Double
        Public LoessPn As PenType
        Public LogSgm2 As Double
        Public MaxDpwr As Integer ' Maximum power of denominator allowed
        Public MaxNpwr As Integer ' Maximum power of numerator allowed
        Public MaxPower As Integer ' Maximum power allowed if single variable ratio
        Public ModelLabel As String  ' The substituted model string is in ModelLabel when
        ' ModelLabel is passed to COMPUTE
        Public ModelLabelOriginal As String  ' ModelLabelOriginal contains the unsubstituted model string
        Public MdPlotFormatSettings As MDPlotFtype2
        Public Model As String
        Public Model0 As String
        Public ModelType As Integer
        Public ModelClass As Integer  ' This variable is used only for Reliabilitiy Block designs
        ' It contains the number of classes.  These might be systems
        ' or components.
        Public MSError As Double ' Mean Square Error == value in Anova table
        Public Mult() As Double
        Public Model1() As Integer
        Public NoMaskCount As Integer ' Indicates if function has been read in for minimization
        ' If NoMaskCount=0, function not read in, otherwise function read in
        Public NoCI As Integer
        Public NumBestPlotted As Integer ' Number of Best Subset plots calculated
        Public NumBestReported As Integer ' The program is called options at a time by Best Subsets.
        ' For each call, NumBestReported will change and
        ' NumBestPlotted is incremented.
        Public NumDataPts As Integer ' Indicates if data values were read in
        ' If NumDataPts=0, no data values, otherwise contains number of values
        Public NumFpts As Integer ' Number of fixed bounds read
        Public NGrps As Integer
        Public NumNmObs As Integer ' Total number of observations read in
        Public NumObs As Integer ' Number of observations
        ' For Anova Type menu, NumObs is the number of observations
        ' used from a data file.
        ' For any other type menu, NumObs is the sample size
        Public NumParms As Integer
        Public NumParmsNotMasked As Integer
        Public NumPlots As Integer
        Public NumRows As Integer
        Public PredictionLimitPen As PenType
        Public PlotModel As String
        Public PlotSubtitle As String
        Public PlotSubType As Integer
        Public PPlotIndx() As Integer
        Public R2 As Double
        Public RoutineSet As Integer
        Public Rplotindx() As Integer
        Public RegressionTypeOne As Integer
        Public SdErr As Double
        Public SigmaSquared As Double
        Public ShowBand As Integer
        Public ShowCL As Integer
        Public ShowEllipse As Integer
        Public ShowPL As Integer
        Public ShowLoess As Integer
        Public ShowYX As Integer
        Public ShowXY As Integer
        Public ShowYandX As Integer
        Public Sigma2 As Double
        Public SSError As Double
        Public SSReg As Double
        Public SumSquares As Double
        Public SingularValues() As String
        Public SymbolRadius As Integer
        Public SymType_Renamed As Integer   ' 0) Do not plot point, 1) Plot point
        Public TValue As Double
        Public Warning1 As String
        Public XLab As String
        Public Xmaxflag As Integer
        Public XMaxIn As String
        Public Xminflag As Integer
        Public XminIn As String
        Public Xplotmax As Double
        Public Xplotmin As Double
        Public XRawMax As Double
        Public XRawMin As Double
        Public XTranMax As Double
        Public XTranMin As Double
        Public Xtrans() As Integer  ' This variable indicates how to transform each variable.
        ' If Xtrans(I)=wx, then transform variable I in formula wx.
        Public XTransNo As Integer ' Ranges from 1,4   If XTransNo=1, plot data differently
        ' Note XTransNo may have logic considered backwards
        Public Xtransnos() As Integer
        Public XVar As Integer
        Public XYPen As PenType
        Public YLab As String
        Public Ymaxflag As Integer
        Public YMaxIn As String
        Public Yminflag As Integer
        Public YminIn As String
        Public YPlotMax As Double
        Public Yplotmin As Double
        Public YRawMax As Double
        Public YRawMin As Double
        Public YTranMax As Double
        Public YTranMin As Double
        Public Ytrans() As Integer
        Public YTransNo As Integer ' Ranges from 1,4   If YTransNo=1, plot data differently
        ' Note YTransNo may have logic considered backwards
        Public YVar As Integer
        Public YXPen As PenType
        Public ZValues() As Double
        Public ZLower As Double
        Public ZUpper As Double

    End Structure

    <Serializable()> _
    Partial Public Structure GrpSeqDataType
        Implements ICloneable

        ''' <summary>
        ''' All fields here are values, so a plain assignment already gives an independent copy.
        ''' Clone matters only to code that works through ICloneable.
        ''' </summary>
        Public AlphaSpending As Double   ' Incremental overall Type I error comsumed at this decision stage
        Public BetaSpending As Double
        Public EfficacyOne As Double
        Public EfficacyTwo As Double
        Public FutilityOne As Double
        Public FutilityTwo As Double
        Public BndBE As Double
        Public BndBH As Double
        Public BndBFE As Double
        Public BndBFH As Double
        Public Info As Double
        Public Look As Double
        Public SampleCount As Double
        Public SampleCountOne As Double
        Public SampleCountTwo As Double
        Public Time As Double
        Public ZType As Integer

#Region "Cloning"
        ''' <summary>
        ''' Returns a boxed copy as Object, to be cast back with DirectCast. Fields are copied one
        ''' by one, so a field added to the structure must also be added here or the copy will hold
        ''' 0 for it.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim Result As GrpSeqDataType

            Result.AlphaSpending = AlphaSpending
            Result.BetaSpending = BetaSpending
            Result.EfficacyOne = EfficacyOne
            Result.EfficacyTwo = EfficacyTwo
            Result.FutilityOne = FutilityOne
            Result.FutilityTwo = FutilityTwo
            Result.BndBE = BndBE
            Result.BndBH = BndBH
            Result.BndBFE = BndBFE
            Result.BndBFH = BndBFH
            Result.Info = Info
            Result.Look = Look
            Result.SampleCount = SampleCount
            Result.SampleCountOne = SampleCountOne
            Result.SampleCountTwo = SampleCountTwo
            Result.Time = Time
            Result.ZType = ZType

            Return Result

        End Function
#End Region

    End Structure

    <Serializable()> _
    Partial Public Structure ProbPlotParmsType
        Implements ICloneable

        ''' <summary>
        ''' The string fields are shared by reference, but a .NET String cannot be changed in place,
        ''' so the copy still stays independent of the source.
        ''' </summary>
        Public Version As Integer
        Public AxisScale As Integer
        Public Distribution As Integer
        Public ShapeParm As String
        Public LogGammaShape As Double
        Public Shape As Double
        Public PercentileText As String

#Region "Cloning"
        ''' <summary>
        ''' Field-by-field copy into a zeroed local. A new field left out here reads as 0 or Nothing
        ''' in the copy.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim Result As ProbPlotParmsType

            Result.Version = Version
            Result.AxisScale = AxisScale
            Result.Distribution = Distribution
            Result.ShapeParm = ShapeParm
            Result.LogGammaShape = LogGammaShape
            Result.Shape = Shape
            Result.PercentileText = PercentileText

            Return Result

        End Function
#End Region

    End Structure

    <Serializable()> _
    Partial Public Structure NLBoundType
        Implements ICloneable
        ''' <summary>
        ''' Holds only numbers and strings, so a plain assignment already yields an independent
        ''' copy.
        ''' </summary>
        Public Lower As Double
        Public Parm As String
        Public Parm0 As String
        Public Start As Double
        Public StartFlag As Integer
        Public Upper As Double

#Region "Cloning"
        ''' <summary>
        ''' Any field added to NLBoundType needs its own line here, since unassigned fields of
        ''' Result default to 0 or Nothing.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim Result As NLBoundType

            Result.Lower = Lower
            Result.Parm = Parm
            Result.Parm0 = Parm0
            Result.Start = Start
            Result.StartFlag = StartFlag
            Result.Upper = Upper

            Return Result
        End Function

#End Region

    End Structure

End Module
