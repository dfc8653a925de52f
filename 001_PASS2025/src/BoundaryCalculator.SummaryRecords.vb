' Builds independent copies of a family of value-type records holding numeric results, with each
' record offering an ICloneable.Clone that fills a fresh instance member by member. Because these
' are structures, plain assignment already copies scalar and string members. The real work of each
' Clone is therefore in arrays and in nested records that may own arrays. Arrays that are not
' Nothing are duplicated with Array.Clone, and nested records are copied through their own Clone
' and cast back with CType. Clone returns Object, so callers unbox the result with CType to get
' the structure back.
Option Strict Off
Option Explicit On

Partial Module BoundaryCalculator

    Partial Public Structure LookType
        Implements ICloneable

        ''' <summary>
        ''' Starts from a default LookType and assigns members one at a time, so any member without
        ''' a line here comes back at its default value in the copy. A member added to the partial
        ''' structure is lost on cloning unless a line for it is also added to this method.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone ' Not very helpful for handling arrays within Structures
            Dim tempLook As LookType
            tempLook.Action = Action
            tempLook.AlternativeHypo = AlternativeHypo
            tempLook.AlternativeHypoHold = AlternativeHypoHold
            tempLook.AltHypoStr = AltHypoStr
            ' Spending functions are copied through their own ICloneable.Clone. A plain assignment
            ' would copy the structure but leave its array members (FuncCustom, HighBoundZ and the
            ' rest) shared between original and copy.
            tempLook.BoundaryEfficacySpending = CType(BoundaryEfficacySpending.Clone(), SpendingFnType)
            tempLook.BoundaryHarmSpending = CType(BoundaryHarmSpending.Clone(), SpendingFnType)
            tempLook.BoundaryFutilityEfficacySpending = CType(BoundaryFutilityEfficacySpending.Clone(), SpendingFnType)
            tempLook.BoundaryFutilityHarmSpending = CType(BoundaryFutilityHarmSpending.Clone(), SpendingFnType)
            tempLook.CILimitType = CILimitType
            tempLook.CIAlpha = CIAlpha
            ' The guard leaves a Nothing array as Nothing in the copy; calling Clone on a Nothing
            ' array would raise a NullReferenceException. The same guard wraps every array member
            ' below.
            If CPwr IsNot Nothing Then
                tempLook.CPwr = CType(CPwr.Clone(), Double())
            End If
            ' Scalars and strings are assigned directly: value types copy on assignment and
            ' strings cannot be changed in place, so sharing them is harmless.
            tempLook.Delta = Delta
            If Del IsNot Nothing Then
                ' Array.Clone gives a new array, but it copies elements shallowly. Anything an
                ' element refers to is still shared with the original.
                tempLook.Del = CType(Del.Clone(), PowerSpendType())
            End If
            tempLook.DeltaDesign = DeltaDesign
            tempLook.DeltaData = DeltaData
            tempLook.DelDesignFlag = DelDesignFlag
            tempLook.DelDataFlag = DelDataFlag
            tempLook.DelCustomFlag = DelCustomFlag
            If DfValues IsNot Nothing Then
                tempLook.DfValues = CType(DfValues.Clone(), Double())
            End If
            tempLook.dfData = dfData
            tempLook.iDelRptId = iDelRptId
            If Del IsNot Nothing Then
                tempLook.Del = CType(Del.Clone(), PowerSpendType())
            End If
            If DeltaCI IsNot Nothing Then
                tempLook.DeltaCI = CType(DeltaCI.Clone(), Double())
            End If
            tempLook.Delta0 = Delta0
            tempLook.NumDels = NumDels
            tempLook.Diff = Diff
            tempLook.Drift = Drift
            ' MeanType2 holds only Double members, so this copy is complete and shares nothing
            ' with the source.
            tempLook.MeanDifference = CType(MeanDifference.Clone(), MeanType2)
            tempLook.GSDesign = GSDesign
            If InfoPropsAct IsNot Nothing Then
                tempLook.InfoPropsAct = CType(InfoPropsAct.Clone(), Double())
            End If
            If InfoPropsActTime IsNot Nothing Then
                tempLook.InfoPropsActTime = CType(InfoPropsActTime.Clone(), Double())
            End If
            If InfoVal IsNot Nothing Then
                tempLook.InfoVal = CType(InfoVal.Clone(), Double())
            End If
            If InfoMaxVal IsNot Nothing Then
                tempLook.InfoMaxVal = CType(InfoMaxVal.Clone(), Double())
            End If
            tempLook.InfoTitle = InfoTitle
            tempLook.InfoValMax = InfoValMax
            tempLook.InfoValMax = InfoValMax
            tempLook.InitialK = InitialK
            ' EqualVarianceType has only scalar members, so its Clone gives the same result as
            ' assignment; going through Clone keeps the pattern uniform.
            tempLook.EqualVariance = CType(EqualVariance.Clone(), EqualVarianceType)
            If Look1 IsNot Nothing Then
                tempLook.Look1 = CType(Look1.Clone(), Integer())
            End If
            If Look2 IsNot Nothing Then
                tempLook.Look2 = CType(Look2.Clone(), Integer())
            End If
            tempLook.Mean1Stats = CType(Mean1Stats.Clone(), MeanType2)
            tempLook.Mean2Stats = CType(Mean2Stats.Clone(), MeanType2)
            tempLook.Mean1Design = Mean1Design
            tempLook.Mean2Design = Mean2Design
            tempLook.MannWhitney = CType(MannWhitney.Clone(), MannWhitneytype2)
            tempLook.NoninferiorityMargin = NoninferiorityMargin
            If Nobs IsNot Nothing Then
                tempLook.Nobs = CType(Nobs.Clone(), Integer())
            End If
            If Sample1Size IsNot Nothing Then
                tempLook.Sample1Size = CType(Sample1Size.Clone(), Double())
            End If
            If Sample2Size IsNot Nothing Then
                tempLook.Sample2Size = CType(Sample2Size.Clone(), Double())
            End If
            If N1In IsNot Nothing Then
                tempLook.N1In = CType(N1In.Clone(), Double())
            End If
            If N2In IsNot Nothing Then
                tempLook.N2In = CType(N2In.Clone(), Double())
            End If
            tempLook.NumStages = NumStages
            tempLook.NumStagesData = NumStagesData
            tempLook.NumStagesFinal = NumStagesFinal
            ' The normality-test records are copied with their own type's Clone and unboxed back
            ' to ChartRenderer.NormTestType2.
            tempLook.NormTest1 = CType(NormTest1.Clone(), ChartRenderer.NormTestType2)
            tempLook.NormTest2 = CType(NormTest2.Clone(), ChartRenderer.NormTestType2)
            tempLook.NumPlots = NumPlots
            tempLook.PValueL = PValueL
            tempLook.PValueU = PValueU
            tempLook.PValueB = PValueB
            tempLook.CILevelL = CILevelL
            tempLook.CILevelU = CILevelU
            tempLook.CILevelB = CILevelB
            tempLook.RTest = CType(RTest.Clone(), T2Type2)
            tempLook.Sides = Sides
            tempLook.TTest = CType(TTest.Clone(), Ttest2TwoMeansType)
            If TestResults IsNot Nothing Then
                ' Like Del, this is a shallow array copy: the copy gets a new MeanComparison
                ' array, but references inside its elements stay shared.
                tempLook.TestResults = CType(TestResults.Clone(), MeanComparison())
            End If
            If Sig1Stg IsNot Nothing Then
                tempLook.Sig1Stg = CType(Sig1Stg.Clone(), Double())
            End If
            If Sig2Stg IsNot Nothing Then
                tempLook.Sig2Stg = CType(Sig2Stg.Clone(), Double())
            End If
            If Sig1K IsNot Nothing Then
                tempLook.Sig1K = CType(Sig1K.Clone(), Double())
            End If
            If Sig2K IsNot Nothing Then
                tempLook.Sig2K = CType(Sig2K.Clone(), Double())
            End If
            If Sig1KIn IsNot Nothing Then
                ' Cloning a String array yields a fully separate copy, because the strings it
                ' shares cannot be modified.
                tempLook.Sig1KIn = CType(Sig1KIn.Clone(), String())
            End If
            If Sig2KIn IsNot Nothing Then
                tempLook.Sig2KIn = CType(Sig2KIn.Clone(), String())
            End If
            If Sig1StgIn IsNot Nothing Then
                tempLook.Sig1StgIn = CType(Sig1StgIn.Clone(), String())
            End If
            If Sig2StgIn IsNot Nothing Then
                tempLook.Sig2StgIn = CType(Sig2StgIn.Clone(), String())
            End If
            tempLook.SigKType = SigKType
            tempLook.SigStgType = SigStgType
            tempLook.Sigma1 = Sigma1
            tempLook.Sigma2 = Sigma2
            tempLook.SDdiff = SDdiff
            tempLook.StandardizedMean = StandardizedMean
            tempLook.TestAlpha = TestAlpha
            tempLook.TestAlphaHold = TestAlphaHold
            tempLook.TestBeta = TestBeta
            tempLook.TestBetaHold = TestBetaHold
            If TimeVal IsNot Nothing Then
                tempLook.TimeVal = CType(TimeVal.Clone(), Double())
            End If
            If Values1 IsNot Nothing Then
                tempLook.Values1 = CType(Values1.Clone(), Double())
            End If
            If Values2 IsNot Nothing Then
                tempLook.Values2 = CType(Values2.Clone(), Double())
            End If
            If X1Surv IsNot Nothing Then
                ' The hazard arrays are copied shallowly, so anything inside each
                ' SurvivalHazardType element that is a reference stays shared.
                tempLook.X1Surv = CType(X1Surv.Clone(), PowerTypes.SurvivalHazardType())
            End If
            If X2Surv IsNot Nothing Then
                tempLook.X2Surv = CType(X2Surv.Clone(), PowerTypes.SurvivalHazardType())
            End If
            tempLook.ZStatistic = ZStatistic
            tempLook.ZPvalue = ZPvalue
            ' Returning the structure as Object boxes it. A caller's CType back to LookType
            ' unboxes a further copy, so changes to the result never reach the source.
            Return tempLook
        End Function

    End Structure

    ''' <summary>
    ''' Serializable lets the runtime serializers write the structure; all four members are
    ''' primitives, so nothing else is needed.
    ''' </summary>
    <Serializable()> Public Structure EqualVarianceType
        Implements ICloneable

        Dim FProb As Double
        Dim FRatio As Double
        Dim Faccept As Integer
        Dim Alpha As Double

        ''' <summary>
        ''' With no reference members, this Clone produces exactly what an assignment would.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim tempEV As EqualVarianceType
            tempEV.FProb = FProb
            tempEV.FRatio = FRatio
            tempEV.Faccept = Faccept
            tempEV.Alpha = Alpha
            Return tempEV
        End Function
    End Structure

    ''' <summary>
    ''' Serializable like the other records; every member is a scalar Double or Integer, so
    ''' serializing and cloning both copy it completely.
    ''' </summary>
    <Serializable()> Public Structure EquivalenceType
        Implements ICloneable

        Dim Alpha As Double
        Dim DF As Double
        Dim Diff As Double
        Dim MarginType As Integer
        Dim MarginUpper As Double
        Dim MarginLower As Double
        Dim SE As Double
        Dim StdDev As Double
        ''' <summary>
        ''' A single Dim listing several names with one As clause gives all five names the type
        ''' Double.
        ''' </summary>
        Dim TValueLower, TValueUpper, TProbLower, TProbUpper, TProbMax As Double

        ''' <summary>
        ''' Copies all thirteen scalar members; because none is a reference, the result is fully
        ''' independent of the source.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim tempEq As EquivalenceType
            tempEq.Alpha = Alpha
            tempEq.DF = DF
            tempEq.Diff = Diff
            tempEq.MarginType = MarginType
            tempEq.MarginUpper = MarginUpper
            tempEq.MarginLower = MarginLower
            tempEq.SE = SE
            tempEq.StdDev = StdDev
            tempEq.TValueLower = TValueLower
            tempEq.TValueUpper = TValueUpper
            tempEq.TProbLower = TProbLower
            tempEq.TProbUpper = TProbUpper
            tempEq.TProbMax = TProbMax
            Return tempEq
        End Function
    End Structure

    ''' <summary>
    ''' With no access modifier, a structure declared inside a module is Friend; members declared
    ''' with Dim in a structure are Public.
    ''' </summary>
    <Serializable()> Structure GSMeasurementType
        Implements ICloneable

        Dim SampleWeight As Integer
        Dim Mean, Sum, SSE As Double
        Dim SD As Double

        ''' <summary>
        ''' Unlike the Friend Clone methods elsewhere in this file, this one has no modifier and is
        ''' therefore Public. It copies five scalars, so the result equals a plain assignment.
        ''' </summary>
        Function Clone() As Object Implements ICloneable.Clone
            Dim tempGSMeas As GSMeasurementType
            tempGSMeas.SampleWeight = SampleWeight
            tempGSMeas.Mean = Mean
            tempGSMeas.Sum = Sum
            tempGSMeas.SSE = SSE
            tempGSMeas.SD = SD
            Return tempGSMeas
        End Function
    End Structure

    ''' <summary>
    ''' Mixes many Double members with nested GSStatType and GSCIType records. Only the nested
    ''' records need their own cloning, since every other member is a scalar.
    ''' </summary>
    <Serializable()> Structure GSSummaryType
        Implements ICloneable

        ''' <summary>
        ''' These nested records are copied through their own Clone in GSSummaryType.Clone, so
        ''' whatever arrays they hold are handled by those methods rather than shared by assignment.
        ''' </summary>
        Dim B, Ba As GSStatType
        Dim BC, BCa As GSCIType
        Dim Count As Integer
        Dim DFE As Double
        Dim GrandCount, GrandMean, H1, Lambda, Lambdaa As Double
        ''' <summary>
        ''' All four limit members are GSCIType records, cloned in the same way as BC and BCa.
        ''' </summary>
        Dim LoA_Lower, LoA_Upper, LoAa_Lower, LoAa_Upper As GSCIType
        Dim MeanOfMeans, MSSI, MSSIa, MSSR, Mh, Nobs As Double
        Dim SD, Sigma2_d, Sigma2_da, Sigma2_dI, Sigma2_dIa, Sigma2_dw, Sigma2_dwa, Sigma_d, Sigma_da, Sigma_dI, Sigma_dIa, Sigma_dw, Sigma_dwa As Double
        Dim SSI, SSIa, SSR, Sum, Sum_mi, Sum_mi2, Sum_miInv As Double
        Dim TVar, Var, VarB, VarBa, Var_LoA, Var_LoAa As Double
        Dim Var_Sigma2_d, Var_Sigma2_da, Var_Sigma_d, Var_Sigma_da As Double
        Dim ZCIAlpha As Double
        Dim ZMult As Double

        ''' <summary>
        ''' Clones the nested records first through their Clone methods, then assigns each Double
        ''' and Integer. A member missing from this list would come back at its default in the copy.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim tempGSC As GSSummaryType
            ' CType unboxes the Object returned by Clone back to the nested structure type; if
            ' that Clone returned a different type, the cast would fail at run time.
            tempGSC.B = CType(B.Clone(), GSStatType)
            tempGSC.Ba = CType(Ba.Clone(), GSStatType)
            tempGSC.BC = CType(BC.Clone(), GSCIType)
            tempGSC.BCa = CType(BCa.Clone(), GSCIType)
            tempGSC.Count = Count
            tempGSC.DFE = DFE
            tempGSC.GrandCount = GrandCount
            tempGSC.GrandMean = GrandMean
            tempGSC.H1 = H1
            tempGSC.Lambda = Lambda
            tempGSC.Lambdaa = Lambdaa
            tempGSC.LoA_Lower = CType(LoA_Lower.Clone(), GSCIType)
            tempGSC.LoA_Upper = CType(LoA_Upper.Clone(), GSCIType)
            tempGSC.LoAa_Lower = CType(LoAa_Lower.Clone(), GSCIType)
            tempGSC.LoAa_Upper = CType(LoAa_Upper.Clone(), GSCIType)
            tempGSC.MeanOfMeans = MeanOfMeans
            tempGSC.MSSI = MSSI
            tempGSC.MSSIa = MSSIa
            tempGSC.MSSR = MSSR
            tempGSC.Mh = Mh
            tempGSC.Nobs = Nobs
            tempGSC.SD = SD
            tempGSC.Sigma2_d = Sigma2_d
            tempGSC.Sigma2_da = Sigma2_da
            tempGSC.Sigma2_dI = Sigma2_dI
            tempGSC.Sigma2_dIa = Sigma2_dIa
            tempGSC.Sigma2_dw = Sigma2_dw
            tempGSC.Sigma2_dwa = Sigma2_dwa
            tempGSC.Sigma_d = Sigma_d
            tempGSC.Sigma_da = Sigma_da
            tempGSC.Sigma_dI = Sigma_dI
            tempGSC.Sigma_dIa = Sigma_dIa
            tempGSC.Sigma_dw = Sigma_dw
            tempGSC.Sigma_dwa = Sigma_dwa
            tempGSC.SSI = SSI
            tempGSC.SSIa = SSIa
            tempGSC.SSR = SSR
            tempGSC.Sum = Sum
            tempGSC.Sum_mi = Sum_mi
            tempGSC.Sum_mi2 = Sum_mi2
            tempGSC.Sum_miInv = Sum_miInv
            tempGSC.TVar = TVar
            tempGSC.Var = Var
            tempGSC.VarB = VarB
            tempGSC.VarBa = VarBa
            tempGSC.Var_LoA = Var_LoA
            tempGSC.Var_LoAa = Var_LoAa
            tempGSC.Var_Sigma2_d = Var_Sigma2_d
            tempGSC.Var_Sigma2_da = Var_Sigma2_da
            tempGSC.Var_Sigma_d = Var_Sigma_d
            tempGSC.Var_Sigma_da = Var_Sigma_da
            tempGSC.ZCIAlpha = ZCIAlpha
            tempGSC.ZMult = ZMult
            Return tempGSC
        End Function
    End Structure

    ''' <summary>
    ''' Sixteen scalar members, so a copy made by assignment or by Clone is already independent.
    ''' </summary>
    <Serializable()> Public Structure MeanType2
        Implements ICloneable

        Dim Alpha As Double
        Dim LCL As Double
        Dim LCLMedian As Double
        Dim Mean As Double
        Dim Median As Double
        Dim N As Double
        Dim SE As Double
        Dim StdDev As Double
        Dim SumSquares As Double
        Dim SWilkValue, SWilkProb As Double
        Dim TAlpha As Double
        Dim UCL As Double
        Dim UCLMedian As Double
        Dim Var As Double
        Dim ZTest As Double

        ''' <summary>
        ''' Lists every member explicitly, keeping the same shape as the other Clone methods; a new
        ''' member must be added here as well.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim tempM2 As MeanType2
            tempM2.Alpha = Alpha
            tempM2.LCL = LCL
            tempM2.LCLMedian = LCLMedian
            tempM2.Mean = Mean
            tempM2.Median = Median
            tempM2.N = N
            tempM2.SE = SE
            tempM2.StdDev = StdDev
            tempM2.SumSquares = SumSquares
            tempM2.SWilkValue = SWilkValue
            tempM2.SWilkProb = SWilkProb
            tempM2.TAlpha = TAlpha
            tempM2.UCL = UCL
            tempM2.UCLMedian = UCLMedian
            tempM2.Var = Var
            tempM2.ZTest = ZTest
            Return tempM2
        End Function
    End Structure

    <Serializable()> Partial Public Structure SpendingFnType
        Implements ICloneable
        ''' <summary>
        ''' The array members of this structure are reference fields, so assigning one
        ''' SpendingFnType to another leaves both sharing FuncCustom, the bound arrays, the spent
        ''' arrays, NominalLevel, Skipped and ZsEntered. This is why LookType.Clone copies spending
        ''' functions through ICloneable.Clone instead of assignment.
        ''' </summary>
        Dim Binding As Integer
        Dim BoundaryType As Double
        Dim BoundarySpec As Integer
        Dim KeepOverlapped As Integer
        Dim ErrorLevel As Double
        Dim FuncID As Integer
        Dim FuncParm As Double
        ''' <summary>
        ''' Arrays declared without bounds are Nothing in a new instance until an array is assigned,
        ''' so code that reads them must expect Nothing.
        ''' </summary>
        Dim FuncCustom() As Double
        Dim HighBoundZ() As Double
        Dim HighBoundT() As Double
        Dim HiSpentCum() As Double
        Dim HiSpentInc() As Double
        Dim HiSpentPctCum() As Double
        Dim HiSpentPctInc() As Double
        Dim LowBoundZ() As Double
        Dim LowBoundT() As Double
        Dim LoSpentCum() As Double
        Dim LoSpentInc() As Double
        Dim LoSpentPctCum() As Double
        Dim LoSpentPctInc() As Double
        Dim Name As String
        Dim NominalLevel() As Double
        Dim NumStages As Integer
        Dim NumSkipped As Integer
        Dim Skipped() As Integer
        Dim TestDirection As Integer
        Dim TotSpentCum() As Double
        Dim TotSpentInc() As Double
        Dim TotSpentPctCum() As Double
        Dim TotSpentPctInc() As Double
        Dim UpperOrLower As Integer
        Dim ZsEntered() As Double
    End Structure

End Module
