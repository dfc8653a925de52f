' Defines value-type records for curve-fitting runs and per-group fits, plus a serializable record
' of Deming regression settings and per-group data, all nested in the ChartRenderer module. The
' two Clone methods build a copy field by field into a fresh default structure. Plain values are
' assigned directly, and reference members are duplicated with their own Clone when they are not
' Nothing. Arrays whose elements are structured types are rebuilt element by element, with a
' default instance substituted whenever an element's Clone yields Nothing. Each type exposes that
' copy through a private ICloneable.Clone that forwards to the Friend Clone, so interface callers
' and module callers get the same result.
Partial Module ChartRenderer

#Region " Module Specific Types "

  Partial Public Structure CFitType
    Implements ICloneable

    ''' <summary>
    ''' Result starts as a local structure whose fields all hold their defaults, so any member that
    ''' is Nothing in the source stays Nothing in the copy. Every reference member is guarded by a
    ''' Nothing check or a fallback, because calling Clone on Nothing would throw. The copy is
    ''' returned boxed as Object and has to be cast back to CFitType.
    ''' </summary>
    Friend Function Clone() As Object
      ' Cloned is a scratch holder reused for every nested and element-wise copy below. It is
      ' overwritten right before each read, so an earlier value never reaches a later field.
      Dim Cloned As Object = Nothing
      Dim Result As CFitType
      With Result

        .Version = Version
        .Alpha = Alpha
        If Not (BetaName Is Nothing) Then .BetaName = BetaName.Clone
        If Not (TermName Is Nothing) Then .TermName = TermName.Clone
        If Not (TermName Is Nothing) Then .TermName = TermName.Clone
        If Not (TermName Is Nothing) Then .TermName = TermName.Clone

        .Bias = Bias
        ' The array is rebuilt element by element so the copy shares no NLBoundType elements with
        ' the source. For a source with upper bound 2, ReDim creates slots 0 to 2 and the loop
        ' fills all three. An element whose Clone returns Nothing becomes a default NLBoundType
        ' rather than an empty slot.
        If Not (Bound Is Nothing) Then
          Dim M As Integer = Bound.GetUpperBound(0)
          ReDim .Bound(M)
          For I As Integer = 0 To M
            Cloned = Bound(I).Clone : .Bound(I) = If(Cloned Is Nothing, New NLBoundType, CType(Cloned, NLBoundType))
          Next
        End If

        ' BT is cloned without a Nothing check on the source. If its Clone returns Nothing, a new
        ' default BootType2 is stored, so the copy's BT is never left unset by this step.
        Cloned = BT.Clone : .BT = If(Cloned Is Nothing, New BootType2, CType(Cloned, BootType2))
        .CLAlpha = CLAlpha
        If Not (Corr Is Nothing) Then .Corr = Corr.Clone
        .Dbl = Dbl

        .FmtX = FmtX
        .FmtR2 = FmtR2
        .FormError = FormError

        .FmtSS = FmtSS
        .FmtLm = FmtLm
        .FmtB = FmtB
        .FmtSb = FmtSb
        .FmtPct = FmtPct
        .FmtPr = FmtPr
        .FmtTS = FmtTS
        .FmtCI = FmtCI
        .FmtY = FmtY
        .FormStr = FormStr
        ' FPT and FPTs are copied independently with the same fallback as BT. Changing either one
        ' on the copy therefore leaves the original's plot parameters as they were.
        Cloned = FPT.Clone : .FPT = If(Cloned Is Nothing, New FnPlotParmsType, CType(Cloned, FnPlotParmsType))
        Cloned = FPTs.Clone : .FPTs = If(Cloned Is Nothing, New FnPlotParmsType, CType(Cloned, FnPlotParmsType))
        .FVar = FVar
        .FVarName = FVarName
        .FVarP = FVarP

        If Not (FuncName Is Nothing) Then .FuncName = FuncName.Clone
        If Not (FuncSym Is Nothing) Then .FuncSym = FuncSym.Clone
        If Not (FuncSym0 Is Nothing) Then .FuncSym0 = FuncSym0.Clone

        If Not (FBeta Is Nothing) Then .FBeta = FBeta.Clone
        .GroupType = GroupType
        If Not (GrpRows Is Nothing) Then .GrpRows = GrpRows.Clone
        If Not (GrpCnt Is Nothing) Then .GrpCnt = GrpCnt.Clone
        If Not (Grps Is Nothing) Then .Grps = Grps.Clone
        If Not (GrpLabel Is Nothing) Then .GrpLabel = GrpLabel.Clone
        .GVar = GVar
        .GVarName = GVarName
        .GVarP = GVarP

        If Not (Iter Is Nothing) Then .Iter = Iter.Clone
        .Id = Id
        .Iteration = Iteration
        .iP1 = iP1
        .iP2 = iP2
        If Not (Jacobian Is Nothing) Then .Jacobian = Jacobian.Clone
        If Not (LowerBound Is Nothing) Then .LowerBound = LowerBound.Clone
        .LCL = LCL
        .Lambda = Lambda
        .LambdaDecrease = LambdaDecrease
        .LambdaIncrease = LambdaIncrease

        .MaxBetas = MaxBetas
        .MaxIters = MaxIters
        .MaxIterLines = MaxIterLines
        .NumIterLines = NumIterLines
        .MCIters = MCIters
        .MCActive = MCActive
        If Not (MCBB Is Nothing) Then .MCBB = MCBB.Clone
        If Not (MCBBC Is Nothing) Then .MCBBC = MCBBC.Clone
        .MCCount = MCCount
        .MCTrouble = MCTrouble
        .MCNXVals = MCNXVals
        .Mdl = Mdl
        .MdlHP = MdlHP
        .MeanSS = MeanSS
        .ModelNo = ModelNo
        .ModelSS = ModelSS
        If Not (MCXVals Is Nothing) Then .MCXVals = MCXVals.Clone
        If Not (MCXX Is Nothing) Then .MCXX = MCXX.Clone
        If Not (MCXXC Is Nothing) Then .MCXXC = MCXXC.Clone
        ' Mt uses the same clone-or-default pattern, so a Nothing result from MatPrintType.Clone
        ' gives the copy a default print setup.
        Cloned = Mt.Clone : .Mt = If(Cloned Is Nothing, New MatrixOps.MatPrintType, CType(Cloned, MatrixOps.MatPrintType))
        .NashPhi = NashPhi
        .NGrps = NGrps
        .NumVars = NumVars
        .NumObs = NumObs
        .NumPercentiles = NumPercentiles
        .NumTimes = NumTimes
        .NXVals = NXVals
        .N = N
        .NumEqTests = NumEqTests
        .NumXs = NumXs
        .numXys = numXys
        .PrecDbl = PrecDbl
        If Not (PredVal Is Nothing) Then .PredVal = PredVal.Clone
        If Not (Percentile Is Nothing) Then .Percentile = Percentile.Clone
        .R2 = R2
        .ReportType = ReportType
        .ResidSng = ResidSng
        .ResidVal = ResidVal
        .Row = Row
        .Row1 = Row1
        If Not (ResidRaw Is Nothing) Then .ResidRaw = ResidRaw.Clone
        If Not (ResidTran Is Nothing) Then .ResidTran = ResidTran.Clone
        .S = S
        .ScaleFactor = ScaleFactor
        .SdErrYhat = SdErrYhat
        .StepSize = StepSize
        .StoreCheck = StoreCheck
        .SWilkProb = SWilkProb
        If Not (SSCP Is Nothing) Then .SSCP = SSCP.Clone
        If Not (StdErr Is Nothing) Then .StdErr = StdErr.Clone

        .SectionCount = SectionCount
        ' SectionCount above is copied as a plain value and is not recomputed from the array. The
        ' array itself is rebuilt element by element, as Bound is.
        If Not (SectionList Is Nothing) Then
          Dim M As Integer = SectionList.GetUpperBound(0)
          ReDim .SectionList(M)
          For I As Integer = 0 To M
            Cloned = SectionList(I).Clone : .SectionList(I) = If(Cloned Is Nothing, New SectionListType2, CType(Cloned, SectionListType2))
          Next
        End If
        .Seed = Seed

        .StoreResid = StoreResid
        .StoreLCL = StoreLCL
        .ShowME = ShowME
        .ShowMLE = ShowMLE
        .ShowProbPlotRaw = ShowProbPlotRaw
        .ShowProbPlotTrans = ShowProbPlotTrans
        .SkipLineAfter = SkipLineAfter
        .StorePred = StorePred
        .ShowRS = ShowRS
        .ShowResidPlotRaw = ShowResidPlotRaw
        .ShowCumFuncPlotTrans = ShowCumFuncPlotTrans
        .ShowFuncPlotRaw = ShowFuncPlotRaw
        .ShowResidPlotTrans = ShowResidPlotTrans
        .ShowCumFuncPlotRaw = ShowCumFuncPlotRaw
        .ShowPercentiles = ShowPercentiles
        .ShowNormalityTest = ShowNormalityTest
        .ShowAOV = ShowAOV
        .ShowIters = ShowIters
        .ShowEstimation = ShowEstimation
        .ShowHighPrecision = ShowHighPrecision
        .StoreFlag = StoreFlag
        .StoreYhat = StoreYhat
        .ShowFuncPlotTrans = ShowFuncPlotTrans
        .ShowPV = ShowPV
        .ShowCorrs = ShowCorrs
        .ShowFTest = ShowFTest
        .ShowIters = ShowIters
        .ShowIterSum = ShowIterSum
        .ShowResid = ShowResid
        .ShowSearch = ShowSearch
        .StoreUCL = StoreUCL

        ' T and U follow the clone-or-default pattern, so neither ends up Nothing in the copy
        ' because its Clone returned Nothing.
        Cloned = T.Clone : .T = If(Cloned Is Nothing, New CFPeriodType, CType(Cloned, CFPeriodType))
        If Not (Time Is Nothing) Then .Time = Time.Clone
        If Not (T0 Is Nothing) Then .T0 = T0.Clone
        .TotalSS = TotalSS
        Cloned = U.Clone : .U = If(Cloned Is Nothing, New CFUserType, CType(Cloned, CFUserType))
        .UCL = UCL
        If Not (UpperBound Is Nothing) Then .UpperBound = UpperBound.Clone
        ' These two members are assigned rather than cloned. If they are reference types, the copy
        ' and the original refer to the same object.
        .ValueLabels = ValueLabels
        .VariableNames = VariableNames

        ' Vt is rebuilt element by element, and each slot falls back to a default
        ' SpreadFormats.ValueType when that element's Clone returns Nothing.
        If Not (Vt Is Nothing) Then
          Dim M As Integer = Vt.GetUpperBound(0)
          ReDim .Vt(M)
          For I As Integer = 0 To M
            Cloned = Vt(I).Clone : .Vt(I) = If(Cloned Is Nothing, New SpreadFormats.ValueType, CType(Cloned, SpreadFormats.ValueType))
          Next
        End If

        If Not (WmfName Is Nothing) Then .WmfName = WmfName.Clone
        If Not (XVals Is Nothing) Then .XVals = XVals.Clone
        .XVar = XVar
        .YVar = YVar
        .Yhat0 = Yhat0
        .YYHat = YYHat
        If Not (XPwr Is Nothing) Then .XPwr = XPwr.Clone
        If Not (XRaw Is Nothing) Then .XRaw = XRaw.Clone
        If Not (XTran Is Nothing) Then .XTran = XTran.Clone
        If Not (YRaw Is Nothing) Then .YRaw = YRaw.Clone
        If Not (YTran Is Nothing) Then .YTran = YTran.Clone

      End With
      Return Result
    End Function

    ''' <summary>
    ''' This explicit interface implementation is Private, so the name Clone resolves to the Friend
    ''' method while ICloneable callers still reach the same code.
    ''' </summary>
    Private Function ICloneable_Clone() As Object Implements ICloneable.Clone
      Return Clone()
    End Function

  End Structure


  ''' <summary>
  ''' Serializable lets the runtime serialize every field declared below. Clone copies each one of
  ''' these fields, so a field added here must also be added to Clone, or copies will carry that
  ''' field's default instead.
  ''' </summary>
  <System.Serializable()> _
  Public Structure CFGroupType
    Implements ICloneable

    Dim Alpha As Double
    Dim Azero As Double
    Dim Beta() As Double
    Dim BName() As String
    Dim BName0() As String
    Dim Bound() As NLBoundType
    Dim BT As BootType2
    Dim CantCompute As Integer
    Dim CurveIterations() As CFIterType
    Dim Corr(,) As Double
    Dim CorrInv(,) As Double
    Dim DataPoints() As CFDataType
    Dim DerivStep As Double
    Dim FBeta() As Double
    Dim FunctionBounds() As Double
    Dim FMessage As String
    Dim FormError As String
    Dim Grad() As Double
    Dim Group As String
    Dim GroupId As Integer
    Dim GroupLabel As String
    Dim iter As Integer
    Dim Jacobian2() As Double
    Dim Lambda As Double
    Dim LambdaDecrease As Double
    Dim LambdaIncrease As Double
    Dim LowerBounds() As Double
    Dim LogSgm2 As Double
    Dim ModelText As String
    Dim Model As String
    Dim Model0 As String
    Dim MSError As Double
    Dim NashPhi As Double
    Dim NelderMeadIterations As Integer
    Dim NumNmObs As Integer
    Dim NumObs As Integer
    Dim NumParms As Integer
    Dim NumParmsNM As Integer
    Dim R2 As Double
    Dim SdErr As Double
    Dim Sgm2 As Double
    Dim Sigma2 As Double
    Dim SumCrossProducts() As Double
    Dim SSCTotal As Double
    Dim SSError As Double
    Dim SSMean As Double
    Dim SSModel As Double
    Dim SSReg As Double
    Dim SSTotal As Double
    Dim StdErr() As Double
    Dim SumCnt As Double
    Dim SumSquares As Double
    Dim SingularValues() As Double
    Dim SVFlag() As Integer
    Dim TimeValues() As Double
    Dim TestValue As Double
    Dim UserInfo As CFUserType
    Dim UpperBounds() As Double
    Dim Warning1 As String
    Dim YTotal As Double
    Dim Vmax As Double
    Dim HalfSaturation As Double
    Dim VarKm As Double
    Dim VarVmax As Double
    Dim MMCnt As Double

    ''' <summary>
    ''' Fields are copied in an order that differs from their declarations, which has no effect
    ''' because each assignment is independent. Array.Clone gives a fully independent copy for the
    ''' Double and Integer arrays, whose elements are values, and for the String arrays, whose
    ''' elements cannot be changed in place. Corr and CorrInv keep their two-dimensional shape
    ''' through Array.Clone.
    ''' </summary>
    Friend Function Clone() As Object
      Dim Result As CFGroupType
      With Result
        .Alpha = Alpha
        .Azero = Azero

        If Not (Beta Is Nothing) Then .Beta = Beta.Clone
        If Not (BName Is Nothing) Then .BName = BName.Clone
        If Not (BName0 Is Nothing) Then .BName0 = BName0.Clone
        If Not (Bound Is Nothing) Then
          Dim M As Integer = Bound.GetUpperBound(0)
          ReDim .Bound(M)
          For I As Integer = 0 To M
            Dim n As Object = Bound(I).Clone : .Bound(I) = If(n Is Nothing, New NLBoundType, CType(n, NLBoundType))
          Next
        End If

        ' BT and UserInfo are cloned without a Nothing check on the source and take a default
        ' instance when their Clone returns Nothing. The locals n2 and n3 are distinct names
        ' because n is already declared inside the loops.
        Dim n2 As Object = BT.Clone : .BT = If(n2 Is Nothing, New BootType2, CType(n2, BootType2))
        .CantCompute = CantCompute

        ' CurveIterations and DataPoints follow the Bound pattern. A same-size array is allocated
        ' and filled by each element's own Clone, so iteration records and data points are not
        ' shared with the source.
        If Not (CurveIterations Is Nothing) Then
          Dim M As Integer = CurveIterations.GetUpperBound(0)
          ReDim .CurveIterations(M)
          For I As Integer = 0 To M
            Dim n As Object = CurveIterations(I).Clone : .CurveIterations(I) = If(n Is Nothing, New CFIterType, CType(n, CFIterType))
          Next
        End If

        If Not (Corr Is Nothing) Then .Corr = Corr.Clone
        If Not (CorrInv Is Nothing) Then .CorrInv = CorrInv.Clone

        If Not (DataPoints Is Nothing) Then
          Dim M As Integer = DataPoints.GetUpperBound(0)
          ReDim .DataPoints(M)
          For I As Integer = 0 To M
            Dim n As Object = DataPoints(I).Clone : .DataPoints(I) = If(n Is Nothing, New CFDataType, CType(n, CFDataType))
          Next
        End If

        .DerivStep = DerivStep
        If Not (FBeta Is Nothing) Then .FBeta = FBeta.Clone
        If Not (FunctionBounds Is Nothing) Then .FunctionBounds = FunctionBounds.Clone
        .FMessage = FMessage
        .FormError = FormError
        If Not (Grad Is Nothing) Then .Grad = Grad.Clone
        .Group = Group
        .GroupId = GroupId
        .GroupLabel = GroupLabel
        .iter = iter
        If Not (Jacobian2 Is Nothing) Then .Jacobian2 = Jacobian2.Clone
        .Lambda = Lambda
        .LambdaDecrease = LambdaDecrease
        .LambdaIncrease = LambdaIncrease
        If Not (LowerBounds Is Nothing) Then .LowerBounds = LowerBounds.Clone
        .LogSgm2 = LogSgm2

        .R2 = R2
        .MSError = MSError
        .NumParmsNM = NumParmsNM
        .Sgm2 = Sgm2
        .Model = Model
        .NumNmObs = NumNmObs
        .NumParms = NumParms
        .Model0 = Model0
        .NashPhi = NashPhi
        .NumObs = NumObs
        .ModelText = ModelText
        .Sigma2 = Sigma2

        ' SumCrossProducts, StdErr, SingularValues, SVFlag and TimeValues stay Nothing in the copy
        ' whenever they are Nothing in the source, because Result starts with default fields.
        If Not (SumCrossProducts Is Nothing) Then .SumCrossProducts = SumCrossProducts.Clone

        .NelderMeadIterations = NelderMeadIterations
        .SdErr = SdErr
        .SSCTotal = SSCTotal
        .SSError = SSError
        .SSMean = SSMean
        .SSModel = SSModel
        .SSReg = SSReg
        .SSTotal = SSTotal

        If Not (StdErr Is Nothing) Then .StdErr = StdErr.Clone

        .SumCnt = SumCnt
        .SumSquares = SumSquares
        If Not (SingularValues Is Nothing) Then .SingularValues = SingularValues.Clone
        If Not (SVFlag Is Nothing) Then .SVFlag = SVFlag.Clone

        If Not (TimeValues Is Nothing) Then .TimeValues = TimeValues.Clone
        .TestValue = TestValue

        Dim n3 As Object = UserInfo.Clone : .UserInfo = If(n3 Is Nothing, New CFUserType, CType(n3, CFUserType))
        If Not (UpperBounds Is Nothing) Then .UpperBounds = UpperBounds.Clone

        .Warning1 = Warning1

        .Vmax = Vmax
        .VarVmax = VarVmax
        .MMCnt = MMCnt
        .HalfSaturation = HalfSaturation
        .VarKm = VarKm
        .YTotal = YTotal
      End With
      Return Result
    End Function

    Private Function ICloneable_Clone() As Object Implements ICloneable.Clone
      Return Clone()
    End Function

  End Structure


  ' THE DemingRegType STRUCTURE CONTAINS ALL THE ITEMS USED FOR DEMING REGRESSION
  <Serializable()> _
  Partial Public Structure DemingRegType
    ''' <summary>
    ''' Assigning a DemingRegType copies its scalar fields, but its array fields, such as YVars,
    ''' Group and XPredVals, are references. Two copies made by plain assignment therefore share
    ''' those arrays.
    ''' </summary>
    Dim Y_InputType As Integer
    Dim X_InputType As Integer

    Dim Y_MeasErrorInputType As Integer
    Dim X_MeasErrorInputType As Integer

    Dim Y_MeasError As Double
    Dim X_MeasError As Double

    ''' <summary>
    ''' These counts are stored separately from the YVars, XVars and GroupingVars arrays, and
    ''' nothing in the structure keeps them in step with the array lengths.
    ''' </summary>
    Dim NumYVars As Integer
    Dim NumXVars As Integer
    Dim NumGroupingVars As Integer

    ' THESE ARE THE VARIABLES THAT WERE SELECTED IN THE DIALOG
    Dim YVars() As PassStructures.FactorType
    Dim XVars() As PassStructures.FactorType
    Dim GroupingVars() As PassStructures.FactorType

    ''' <summary>
    ''' Levels and labels are held in two separate Object arrays that can contain values of any
    ''' type. NumGroupingLevels is a separate count that the type does not tie to either array's
    ''' length.
    ''' </summary>
    Dim NumGroupingLevels As Integer
    Dim GroupingLevels() As Object
    Dim GroupingLabels() As Object
    Dim NumRowsProcessed As Integer
    Dim MissingCount As Integer

    ' THESE FIELDS ARE CONSTANT FOR ALL GROUPS
    Dim Reg_Type As Integer
    Dim SE_Type As Integer
    Dim Deming_DF_Type As Integer
    Dim Group() As DemingRegGroupType
    ''' <summary>
    ''' The numeric levels and the strings AlphaTStr and AlphaCIStr are independent fields, so
    ''' setting one does not change the other.
    ''' </summary>
    Dim Alpha_Test As Double
    Dim Alpha_CI As Double
    Dim AlphaTStr As String
    Dim AlphaCIStr As String
    Dim MaxIters As Double
    Dim ConvergenceZero As Double

    ' 20230104
    Dim XPredVals() As Double
    Dim NumXPredVals As Integer

  End Structure

#End Region

End Module
