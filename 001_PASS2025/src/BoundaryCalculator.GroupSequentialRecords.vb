' Declares serializable value structures for subject records, summary results, per-stage arrays
' and look settings. GSPlotInType, GSSubjectType, GroupSequentialType and GSMeanType each get a
' Clone that copies value fields directly, copies each array that is not Nothing, and calls Clone
' on nested structures, so the copy shares no arrays with the source. Because these are
' Structures, plain assignment already copies value fields but leaves array fields pointing at the
' same arrays, and Clone is what separates them. GSMeanType.AllocateArrays sizes its stage arrays
' from NumStages, so NumStages must be set first. Clone returns a boxed Object, so callers
' DirectCast the result back to the structure type, as the nested calls here do.
Option Strict Off
Option Explicit On

Partial Module BoundaryCalculator

    Partial Public Structure GSPlotInType
        Implements ICloneable
        ''' <summary>
        ''' Builds the copy field by field in a fresh local structure, so any field not assigned
        ''' here keeps its default (zero or Nothing) in the clone. The result comes back boxed as
        ''' Object, and callers cast it to GSPlotInType. Being Friend, it can be called directly
        ''' only inside this assembly, though an ICloneable reference reaches it from anywhere.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim MyClone As GSPlotInType
            With Me
                MyClone.Version = .Version
                MyClone.InString = .InString
                MyClone.XaxisType = .XaxisType
                ' SplineParameters is cloned through its own Clone rather than assigned, so the
                ' copy does not share its nested data, and the result is converted back with
                ' CType.
                MyClone.SplineParameters = CType(.SplineParameters.Clone, ChartModel.SpInParmsType)
                ' A Nothing XYData stays Nothing in the clone instead of becoming an empty array,
                ' so code that tests for Nothing sees the same state in both.
                If .XYData Is Nothing = False Then
                    Dim i, i1 As Integer
                    ' The clone is sized to the source's upper bound. For example, a source of 3
                    ' plots (bound 2) gives ReDim MyClone.XYData(2), which has three slots indexed
                    ' 0 to 2. Each slot is then filled by cloning the matching source element, so
                    ' no PlotArrayType is shared.
                    i1 = .XYData.GetUpperBound(0)
                    ReDim MyClone.XYData(i1)
                    For i = 0 To i1
                        MyClone.XYData(i) = CType(.XYData(i).Clone, ChartModel.PlotArrayType)
                    Next i
                End If
            End With
            Return MyClone
        End Function
    End Structure
    ''' <summary>
    ''' Serializable lets the .NET serializers write the whole record, and every field type,
    ''' including GSMeasurementType, must also be serializable for that to work.
    ''' </summary>
    <Serializable()>
    Public Structure GSSubjectType
        Implements ICloneable
        Dim Group5 As Integer
        Dim Row As Integer
        Dim SubjectNo As Integer
        Dim Subject As String
        Dim Measurement As GSMeasurementType
        Dim XMeasurement As GSMeasurementType
        Dim YMeasurement As GSMeasurementType
        Dim X1() As Double
        Dim X2() As Double
        Dim Diff() As Double
        ''' <summary>
        ''' Copies all ten fields. Array.Clone gives a new Double array with the same values, which
        ''' is a full copy because Double is a value type. Arrays that are Nothing are left Nothing.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim MyClone As GSSubjectType
            With Me
                MyClone.SubjectNo = .SubjectNo
                MyClone.Group5 = .Group5
                If .Diff Is Nothing = False Then MyClone.Diff = CType(.Diff.Clone, Double())
                MyClone.Subject = .Subject
                MyClone.Row = .Row
                If .X1 Is Nothing = False Then MyClone.X1 = CType(.X1.Clone, Double())
                If .X2 Is Nothing = False Then MyClone.X2 = CType(.X2.Clone, Double())
                ' The three measurement fields are cloned, not assigned, so the copy shares no
                ' nested data with the original. Each boxed result is unboxed with DirectCast.
                MyClone.Measurement = DirectCast(.Measurement.Clone(), GSMeasurementType)
                MyClone.XMeasurement = DirectCast(.XMeasurement.Clone(), GSMeasurementType)
                MyClone.YMeasurement = DirectCast(.YMeasurement.Clone(), GSMeasurementType)
            End With
            Return MyClone
        End Function
    End Structure

    <Serializable()>
    Public Structure GroupSequentialType
        Implements ICloneable
        Dim Alpha As Double
        Dim AlphaAssumptions As Double
        Dim AlphaStr As String
        Dim CIAlpha As Double
        Dim CILevel As Double
        Dim CLAlphaStr As String
        ''' <summary>
        ''' Corr is declared As Object, so the type of its content is not fixed here, and member
        ''' access on it is late-bound under Option Strict Off.
        ''' </summary>
        Dim Corr As Object
        Dim DecisionStr As String
        Dim Diff As MeanType2 ' Paired mean difference output
        Dim SummaryStats As GSSummaryType
        Dim Eq As EquivalenceType
        Dim GSParms As ChartRenderer.SPL_GSType
        Dim Layout As Integer
        Dim LCL As Double
        Dim LoaCiType As Integer
        Dim Mean1 As MeanType2
        Dim Mean2 As MeanType2
        Dim MeanDiffType As Integer
        Dim NumPlots As Integer
        Dim NumPlots1 As Integer
        Dim NumRows As Integer
        Dim NumMeasurements As Integer
        Dim NumSubjects As Integer
        Dim NumVars1 As Integer
        Dim NumVars2 As Integer
        Dim SWilkValue As Double
        Dim SWilkProb As Double
        Dim VarName1 As String
        Dim VarName2 As String
        Dim WmfName() As String
        Dim WmfName1() As String
        Dim XSummary As GSSummaryType
        Dim YSummary As GSSummaryType
        ''' <summary>
        ''' Copies all 33 fields. Numbers and strings are assigned directly, since strings are
        ''' immutable and sharing them cannot leak changes. Nested structures are copied through
        ''' their own Clone, and the two String arrays are cloned only when present.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim MyClone As GroupSequentialType
            With Me
                MyClone.Alpha = .Alpha
                MyClone.CLAlphaStr = .CLAlphaStr
                ' Corr is assigned, not cloned, so if it holds a reference-type object both
                ' structures point at the same instance, and a change made through one shows in
                ' the other.
                MyClone.Corr = .Corr
                MyClone.CIAlpha = .CIAlpha
                MyClone.AlphaStr = .AlphaStr
                MyClone.CILevel = .CILevel
                MyClone.AlphaAssumptions = .AlphaAssumptions
                MyClone.SummaryStats = DirectCast(.SummaryStats.Clone(), GSSummaryType)
                MyClone.DecisionStr = .DecisionStr
                MyClone.Diff = DirectCast(.Diff.Clone(), MeanType2)
                MyClone.Eq = DirectCast(.Eq.Clone(), EquivalenceType)
                MyClone.GSParms = DirectCast(.GSParms.Clone(), ChartRenderer.SPL_GSType)
                MyClone.LoaCiType = .LoaCiType
                MyClone.Layout = .Layout
                MyClone.LCL = .LCL
                MyClone.Mean1 = DirectCast(.Mean1.Clone(), MeanType2)
                MyClone.Mean2 = DirectCast(.Mean2.Clone(), MeanType2)
                MyClone.VarName1 = .VarName1
                MyClone.NumMeasurements = .NumMeasurements
                MyClone.NumRows = .NumRows
                MyClone.SWilkProb = .SWilkProb
                MyClone.NumSubjects = .NumSubjects
                MyClone.NumPlots1 = .NumPlots1
                MyClone.NumPlots = .NumPlots
                MyClone.SWilkValue = .SWilkValue
                MyClone.NumVars1 = .NumVars1
                MyClone.VarName2 = .VarName2
                MyClone.NumVars2 = .NumVars2
                MyClone.MeanDiffType = .MeanDiffType
                ' Array.Clone copies the String array itself while the strings are shared, which
                ' is enough because strings cannot be changed in place.
                If .WmfName Is Nothing = False Then MyClone.WmfName = DirectCast(.WmfName.Clone, String())
                If .WmfName1 Is Nothing = False Then MyClone.WmfName1 = DirectCast(.WmfName1.Clone, String())
                MyClone.XSummary = DirectCast(.XSummary.Clone(), GSSummaryType)
                MyClone.YSummary = DirectCast(.YSummary.Clone(), GSSummaryType)
            End With
            Return MyClone
        End Function
    End Structure

    <Serializable()>
    Public Structure GSMeanType
        Implements ICloneable


        ''' <summary>
        ''' These ten arrays are per-stage and are sized together by AllocateArrays to indices 0 to
        ''' NumStages, with stage values at 1 to NumStages.
        ''' </summary>
        Dim BndEffUp() As Double
        Dim BndEffLw() As Double
        Dim BndFutUp() As Double
        Dim BndFutLw() As Double
        Dim CPwr() As Double
        Dim Diff() As Double
        Dim Info() As Double
        ''' <summary>
        ''' NumStages drives the size of every array in AllocateArrays and must be set before it is
        ''' called.
        ''' </summary>
        Dim NumStages As Integer
        Dim PctN() As Double
        Dim RemainLookProps As Integer
        Dim tType As Integer
        Dim VarEstType As Integer
        Dim CCType As Integer
        Dim ZeroMethod As Integer
        Dim ZeroValue As Double
        Dim AltHypoBasic As Integer
        Dim Sigma1() As Double
        Dim Sigma2() As Double

        ''' <summary>
        ''' Copies every field, and each of the ten arrays is cloned only when it exists, so an
        ''' unallocated instance clones to an unallocated copy. The Return sits inside the With
        ''' block and ends the function there.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim MyClone As GSMeanType
            With Me
                If .BndEffUp Is Nothing = False Then MyClone.BndEffUp = CType(.BndEffUp.Clone, Double())
                If .BndEffLw Is Nothing = False Then MyClone.BndEffLw = CType(.BndEffLw.Clone, Double())
                If .BndFutUp Is Nothing = False Then MyClone.BndFutUp = CType(.BndFutUp.Clone, Double())
                If .BndFutLw Is Nothing = False Then MyClone.BndFutLw = CType(.BndFutLw.Clone, Double())
                If .CPwr Is Nothing = False Then MyClone.CPwr = CType(.CPwr.Clone, Double())
                If .Diff Is Nothing = False Then MyClone.Diff = CType(.Diff.Clone, Double())
                If .Info Is Nothing = False Then MyClone.Info = CType(.Info.Clone, Double())
                MyClone.NumStages = .NumStages
                If .PctN Is Nothing = False Then MyClone.PctN = CType(.PctN.Clone, Double())
                MyClone.RemainLookProps = .RemainLookProps
                MyClone.tType = .tType
                MyClone.VarEstType = .VarEstType
                MyClone.CCType = .CCType
                MyClone.ZeroMethod = .ZeroMethod
                MyClone.ZeroValue = .ZeroValue
                MyClone.AltHypoBasic = .AltHypoBasic
                If .Sigma1 Is Nothing = False Then MyClone.Sigma1 = CType(.Sigma1.Clone, Double())
                If .Sigma2 Is Nothing = False Then MyClone.Sigma2 = CType(.Sigma2.Clone, Double())
                Return MyClone
            End With
        End Function


        ''' <summary>
        ''' Reallocates all ten stage arrays to NumStages + 1 elements and fills stages 1 to
        ''' NumStages with the value from ConstantTable2.ConstantKeyValue(9). ReDim without Preserve
        ''' discards earlier contents, so computed values are lost on a second call. For example,
        ''' NumStages = 3 gives four-element arrays where index 0 is 0.0 and indices 1 to 3 hold
        ''' that value, while NumStages = 0 gives one-element arrays and the loop does not run. As a
        ''' Structure method it changes only the instance it is called on, so calling it on a copy
        ''' leaves the original untouched.
        ''' </summary>
        Friend Function AllocateArrays() As Object
            ReDim BndEffUp(NumStages)
            ReDim Info(NumStages)
            ReDim BndFutUp(NumStages)
            ReDim Diff(NumStages)
            ReDim CPwr(NumStages)
            ReDim BndEffLw(NumStages)
            ReDim PctN(NumStages)
            ReDim BndFutLw(NumStages)
            ReDim Sigma2(NumStages)
            ReDim Sigma1(NumStages)

            ' Index 0 is skipped because stages are counted from 1, so it keeps the 0.0 that ReDim
            ' put there.
            Dim i, i1 As Integer
            i1 = NumStages
            For i = 1 To i1
                BndEffUp(i) = ConstantTable2.ConstantKeyValue(9)
                CPwr(i) = ConstantTable2.ConstantKeyValue(9)
                Info(i) = ConstantTable2.ConstantKeyValue(9)
                Sigma1(i) = ConstantTable2.ConstantKeyValue(9)
                BndFutUp(i) = ConstantTable2.ConstantKeyValue(9)
                PctN(i) = ConstantTable2.ConstantKeyValue(9)
                Sigma2(i) = ConstantTable2.ConstantKeyValue(9)
                BndEffLw(i) = ConstantTable2.ConstantKeyValue(9)
                BndFutLw(i) = ConstantTable2.ConstantKeyValue(9)
                Diff(i) = ConstantTable2.ConstantKeyValue(9)
            Next i
        End Function
    End Structure

    <Serializable()>
    Partial Public Structure LookType
        Implements ICloneable
        ''' <summary>
        ''' Flat value record of scalars, strings, arrays and nested structures. None of its arrays
        ''' are allocated here, so each starts as Nothing until other code sizes it. Because it is a
        ''' Structure, assigning one LookType to another copies the scalar fields but leaves both
        ''' sharing the same arrays.
        ''' </summary>
        Dim Action As Integer
        Dim AlternativeHypo As Integer
        Dim AlternativeHypoHold As Integer
        Dim AltHypoStr As String
        Dim BoundaryEfficacySpending As SpendingFnType
        Dim BoundaryHarmSpending As SpendingFnType
        Dim BoundaryFutilityEfficacySpending As SpendingFnType
        Dim BoundaryFutilityHarmSpending As SpendingFnType
        Dim CILimitType As Integer
        Dim CIAlpha As Double
        Dim CPwr() As Double                                    ' Conditional power
        Dim Delta As Double                                     ' Standardized mean difference
        Dim NumDels As Integer
        ''' <summary>
        ''' Del is an array of PowerSpendType whose count is held separately in NumDels, and nothing
        ''' in the structure ties NumDels to the array's length.
        ''' </summary>
        Dim Del() As PowerSpendType
        Dim DeltaDesign As Double
        Dim DeltaData As Double
        Dim DelDesignFlag As Integer                            ' Delta Design Flag, 1 if we want the report.
        Dim DelDataFlag As Integer                              ' Delta Data Flag, 1 if we want the report.
        Dim DelCustomFlag As Integer                              ' Delta Data on Custom, 1 if we want the report.
        Dim DfValues() As Double
        Dim dfData As Double                                    ' Degree of freedom for data summary report
        Dim iDelRptId As Integer
        Dim Diff As Double                                      ' Mean difference
        Dim MeanDifference As MeanType2                                    ' Mean difference
        Dim Drift As Double                                     ' The drift parameter in the Information equation one or two.
        Dim DeltaCI() As Double                                 ' CI for Delta
        Dim DeltaCI2() As Double                                 ' CI for Delta
        Dim Delta0 As Double                                    ' delta for observed beta
        Dim Delta02 As Double                                    ' delta for observed beta
        Dim DeltaOneStar As String
        Dim DeltaTwoStar As String                              ' Marker for Delta
        Dim DeltaThreeStar As String                              ' Marker for Delta
        Dim FinalN1() As Double                                 ' Final sample size
        Dim FinalN2() As Double                                 ' Final sample size
        Dim GSDesign As Integer
        Dim InfoPropsAct() As Double                            ' Information proportions achieved for unequal lookpoints
        Dim InfoPropsActTime() As Double                        ' Information proportions achieved for unequal lookpoints
        Dim InfoTitle As String : Dim InfoVal() As Double : Dim InfoMaxVal() As Double
        Dim InfoValMax As Double
        Dim InitialK As Integer
        Dim EqualVariance As EqualVarianceType                             ' Parameter structure
        Dim Look1() As Integer
        Dim Look2() As Integer
        Dim Mean1Stats As MeanType2
        Dim Mean2Stats As MeanType2
        Dim Mean1Design As Double                                      ' Treatment one mean
        Dim Mean2Design As Double                                      ' Treatment two mean
        Dim MannWhitney As MannWhitneytype2
        Dim NoninferiorityMargin As Double
        Dim Nobs() As Integer
        Dim Sample1Size() As Double
        Dim Sample2Size() As Double
        Dim N1In() As Double
        Dim N2In() As Double
        Dim NormTest1 As ChartRenderer.NormTestType2
        Dim NormTest2 As ChartRenderer.NormTestType2
        Dim NumStages As Integer                                ' Total # of stages
        Dim NumStagesData As Integer                            ' Total # of data stages
        Dim NumStagesFinal As Integer                           ' Total # of stages
        Dim NumPlots As Integer
        Dim PPwr As Double
        Dim PValueL As Double
        Dim PValueU As Double
        Dim PValueB As Double
        Dim CILevelL As Double
        Dim CILevelU As Double
        Dim CILevelB As Double
        Dim CILevelB2 As Double
        Dim PValueLowerOrUpper As Integer
        Dim PValueLowerOrUpper2 As Integer
        Dim RTest As T2Type2
        Dim Sides As Double
        Dim SigKType As Integer
        Dim SigStgType As Integer
        Dim Sig1K() As Double
        Dim Sig2K() As Double
        Dim Sig1Stg() As Double
        Dim Sig2Stg() As Double
        Dim Sig1KIn() As String
        Dim Sig2KIn() As String
        Dim Sig1StgIn() As String
        Dim Sig2StgIn() As String
        Dim Sigma1 As Double
        Dim Sigma2 As Double
        Dim SDdiff As Double
        Dim StandardizedMean As Double
        Dim TTest As Ttest2TwoMeansType                                   ' Parameter structure
        Dim TestResults() As MeanComparison
        Dim TestAlpha As Double
        Dim TestAlphaHold As Double
        Dim TestBeta As Double
        Dim TestBetaHold As Double
        Dim TimeVal() As Double
        Dim Values1() As Double
        Dim Values2() As Double
        Dim X1Surv() As PowerTypes.SurvivalHazardType
        Dim X2Surv() As PowerTypes.SurvivalHazardType
        Dim ZStatistic As Double                                           ' The Z score
        Dim ZPvalue As Double
    End Structure

End Module
