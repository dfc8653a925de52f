' Holds parameter and result records for the boundary calculations and statistical tests. Each
' record is a structure implementing ICloneable, so it can be copied and the copy's arrays changed
' without touching the source. Every Clone starts from a default-initialised local structure and
' copies scalar and string fields by assignment. It replaces each non-Nothing array with its own
' Array.Clone copy and leaves Nothing arrays as Nothing. Nested records are copied by calling
' their own Clone and casting the boxed result back, so Ttest2TwoMeansType reaches Ttest1Type,
' which reaches Hypo2Type2. Array.Clone is one level deep, so arrays of structures or objects get
' new outer arrays whose elements still refer to the same inner arrays or objects.
Partial Module BoundaryCalculator

    Partial Public Structure SpendingFnType
        Implements ICloneable


        ''' <summary>
        ''' Returns a boxed copy in which every array field is a fresh array, so writes into the
        ''' copy's boundary, spending, Skipped or ZsEntered arrays do not reach the original. The
        ''' remaining fields are copied by plain assignment, so the copy shares whatever those
        ''' assignments share.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            ' dup starts with every field at its default value, so an array the source leaves as
            ' Nothing is simply not assigned and stays Nothing in the copy.
            Dim dup As SpendingFnType
            dup.Binding = Me.Binding

            dup.BoundarySpec = Me.BoundarySpec
            dup.KeepOverlapped = Me.KeepOverlapped
            dup.ErrorLevel = Me.ErrorLevel
            ' The Nothing test is required because calling Clone on a Nothing array throws
            ' NullReferenceException; every array line below guards the same way.
            If Not Me.NominalLevel Is Nothing Then
                dup.NominalLevel = CType(Me.NominalLevel.Clone, Double())
            End If
            dup.FuncID = Me.FuncID
            dup.BoundaryType = Me.BoundaryType
            dup.Name = Me.Name
            dup.NumSkipped = Me.NumSkipped
            dup.NumStages = Me.NumStages
            dup.FuncParm = Me.FuncParm
            If Not Me.FuncCustom Is Nothing Then
                dup.FuncCustom = CType(Me.FuncCustom.Clone, Double())
            End If
            ' Array.Clone of a Double() copies the values themselves; for example, a three-element
            ' HighBoundZ becomes a new three-element array holding the same three numbers, which
            ' the copy can change freely.
            If Not Me.HighBoundZ Is Nothing Then dup.HighBoundZ = CType(Me.HighBoundZ.Clone, Double())
            If Not Me.HighBoundT Is Nothing Then dup.HighBoundT = CType(Me.HighBoundT.Clone, Double())
            If Not Me.HiSpentCum Is Nothing Then dup.HiSpentCum = CType(Me.HiSpentCum.Clone, Double())
            If Not Me.HiSpentInc Is Nothing Then dup.HiSpentInc = CType(Me.HiSpentInc.Clone, Double())
            If Not Me.HiSpentPctCum Is Nothing Then dup.HiSpentPctCum = CType(Me.HiSpentPctCum.Clone, Double())
            If Not Me.HiSpentPctInc Is Nothing Then dup.HiSpentPctInc = CType(Me.HiSpentPctInc.Clone, Double())
            If Not Me.LowBoundZ Is Nothing Then dup.LowBoundZ = CType(Me.LowBoundZ.Clone, Double())
            If Not Me.LowBoundT Is Nothing Then dup.LowBoundT = CType(Me.LowBoundT.Clone, Double())
            If Not Me.LoSpentCum Is Nothing Then dup.LoSpentCum = CType(Me.LoSpentCum.Clone, Double())
            If Not Me.LoSpentInc Is Nothing Then dup.LoSpentInc = CType(Me.LoSpentInc.Clone, Double())
            If Not Me.LoSpentPctCum Is Nothing Then dup.LoSpentPctCum = CType(Me.LoSpentPctCum.Clone, Double())
            If Not Me.LoSpentPctInc Is Nothing Then dup.LoSpentPctInc = CType(Me.LoSpentPctInc.Clone, Double())
            If Not Me.TotSpentCum Is Nothing Then dup.TotSpentCum = CType(Me.TotSpentCum.Clone, Double())
            If Not Me.TotSpentInc Is Nothing Then dup.TotSpentInc = CType(Me.TotSpentInc.Clone, Double())
            If Not Me.TotSpentPctCum Is Nothing Then dup.TotSpentPctCum = CType(Me.TotSpentPctCum.Clone, Double())
            If Not Me.TotSpentPctInc Is Nothing Then dup.TotSpentPctInc = CType(Me.TotSpentPctInc.Clone, Double())
            ' Skipped is an Integer array, so the cast names Integer() rather than Double(); a
            ' mismatched target type in CType would throw InvalidCastException at run time.
            If Not Me.Skipped Is Nothing Then dup.Skipped = CType(Me.Skipped.Clone, Integer())
            dup.TestDirection = Me.TestDirection
            dup.UpperOrLower = Me.UpperOrLower
            If Not Me.ZsEntered Is Nothing Then dup.ZsEntered = CType(Me.ZsEntered.Clone, Double())

            ' Returning the structure as Object boxes it; callers must CType the result back to
            ' SpendingFnType, the same way the Clone methods below unbox their nested records.
            Return dup
        End Function
    End Structure


    <Serializable>
    Structure PowerSpendType
        Implements ICloneable
        Public Delta As Double
        Public Drift As Double
        Public AlphaNom() As Double
        Public EffectiveBoundLow() As Double
        Public EffectiveBoundUp() As Double
        Public FutureBoundLow() As Double
        Public FutureBoundUp() As Double
        Public PowerSpend() As Double
        Public ProbabilityDensity() As Double
        Public PD_Beta() As Double
        Public QPos() As Double
        Public QNeg() As Double
        Public FirstMoment As Double
        Public SecondMoment As Double
        ''' <summary>
        ''' Friend limits direct calls to this assembly, but because it implements ICloneable.Clone,
        ''' any code holding the value as ICloneable can still invoke it.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim dup As PowerSpendType
            ' All ten array fields are copied here when present, and the four Double scalars are
            ' copied at the end, so the copy shares no storage with the source.
            If Not Me.AlphaNom Is Nothing Then
                dup.AlphaNom = CType(Me.AlphaNom.Clone, Double())
            End If
            If Not Me.EffectiveBoundLow Is Nothing Then dup.EffectiveBoundLow = CType(Me.EffectiveBoundLow.Clone, Double())
            If Not Me.EffectiveBoundUp Is Nothing Then dup.EffectiveBoundUp = CType(Me.EffectiveBoundUp.Clone, Double())
            If Not Me.FutureBoundLow Is Nothing Then dup.FutureBoundLow = CType(Me.FutureBoundLow.Clone, Double())
            If Not Me.FutureBoundUp Is Nothing Then dup.FutureBoundUp = CType(Me.FutureBoundUp.Clone, Double())
            If Not Me.ProbabilityDensity Is Nothing Then dup.ProbabilityDensity = CType(Me.ProbabilityDensity.Clone, Double())
            If Not Me.PD_Beta Is Nothing Then dup.PD_Beta = CType(Me.PD_Beta.Clone, Double())
            If Not Me.PowerSpend Is Nothing Then dup.PowerSpend = CType(Me.PowerSpend.Clone, Double())
            If Not Me.QPos Is Nothing Then dup.QPos = CType(Me.QPos.Clone, Double())
            If Not Me.QNeg Is Nothing Then dup.QNeg = CType(Me.QNeg.Clone, Double())
            dup.Delta = Me.Delta
            dup.Drift = Me.Drift
            dup.FirstMoment = Me.FirstMoment
            dup.SecondMoment = Me.SecondMoment

            Return dup
        End Function
    End Structure

    <Serializable>
    Structure Ttest2TwoMeansType
        Implements ICloneable
        Public Equal As Ttest1Type
        Public Unequal As Ttest1Type
        Public Z As Ttest1Type
        Public FRatio As Double
        Public FProb As Double
        Public Faccept As Integer
        ''' <summary>
        ''' Produces an independent copy by cloning each of the three Ttest1Type records and copying
        ''' the F values by assignment.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim dup As Ttest2TwoMeansType

            ' Ttest1Type.Clone returns Object, so the cast back is required; since Ttest1Type
            ' holds only Double and Hypo2Type2 fields, the result equals what plain assignment
            ' would give.
            dup.Equal = CType(Me.Equal.Clone, Ttest1Type)
            dup.Unequal = CType(Me.Unequal.Clone, Ttest1Type)
            dup.Z = CType(Me.Z.Clone, Ttest1Type)
            dup.FRatio = Me.FRatio
            dup.FProb = Me.FProb
            dup.Faccept = Me.Faccept
            Return dup
        End Function
    End Structure


    <Serializable>
    Structure Ttest1Type
        Implements ICloneable
        Public HypoValue As Double
        Public Alpha As Double
        Public Diff As Double
        Public DegreesOfFreedom As Double
        Public StandardError As Double
        Public StdDev As Double
        Public TValue As Double
        Public TprobBoth As Double ' T probability
        Public TprobLower As Double
        Public TprobUpper As Double
        Public Power05 As Hypo2Type2
        Public Power01 As Hypo2Type2
        Public LCL As Double
        Public UCL As Double
        Public TAlpha As Double
        ''' <summary>
        ''' Copies every Double by assignment and the two Hypo2Type2 records through their Clone; no
        ''' field is a reference type, so the copy shares nothing with the source.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim dup As Ttest1Type

            dup.HypoValue = Me.HypoValue
            dup.Alpha = Me.Alpha
            dup.Diff = Me.Diff
            dup.DegreesOfFreedom = Me.DegreesOfFreedom
            dup.StandardError = Me.StandardError
            dup.StdDev = Me.StdDev
            dup.TValue = Me.TValue
            dup.TprobBoth = Me.TprobBoth
            dup.TprobLower = Me.TprobLower
            dup.TprobUpper = Me.TprobUpper
            dup.Power05 = CType(Me.Power05.Clone, Hypo2Type2)
            dup.Power01 = CType(Me.Power01.Clone, Hypo2Type2)
            dup.LCL = Me.LCL
            dup.UCL = Me.UCL
            dup.TAlpha = Me.TAlpha

            Return dup
        End Function
    End Structure

    <Serializable>
    Structure Hypo2Type2
        Implements ICloneable
        Public Upper As Double
        Public Lower As Double
        Public Both As Double
        ''' <summary>
        ''' All three fields are Doubles, so the copy is complete and independent; the value is
        ''' boxed on return, and callers unbox it with CType.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim dup As Hypo2Type2

            dup.Upper = Me.Upper
            dup.Lower = Me.Lower
            dup.Both = Me.Both

            Return dup
        End Function

    End Structure

    <Serializable>
    Structure MannWhitneytype2
        Implements ICloneable
        Public Group1Size As Integer
        Public Group2Size As Integer
        Public Diff0 As Double
        Public SampleSizes() As Double
        Public VarName() As String
        Public UStatistics() As Double
        Public Wnmean() As Double
        Public SumRanks() As Double
        Public Multiplicity As Double
        Public NumTieSets As Double
        Public wnsigma As Double
        Public ZScore As Double
        Public ZProb As Hypo2Type2
        Public zProbcc As Hypo2Type2
        Public ExactProb As Hypo2Type2
        Public ZContinuityCorrected As Hypo2Type2
        Public KSMaxDiff12 As Double
        Public KSMaxDiff21 As Double
        Public KSMaxdiffAbs As Double
        Public KSProb95 As Double
        Public ksprobExact As Double
        Public ksprobExactLessThan As Double
        Public ksprobExactGreaterThan As Double
        ''' <summary>
        ''' Copies the group sizes and the rank and Kolmogorov–Smirnov figures by assignment, clones
        ''' the array fields when present, and clones the four Hypo2Type2 probability records.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim dup As MannWhitneytype2

            dup.Group1Size = Me.Group1Size
            dup.Group2Size = Me.Group2Size
            dup.Diff0 = Me.Diff0
            If Not Me.SampleSizes Is Nothing Then dup.SampleSizes = CType(Me.SampleSizes.Clone, Double())
            ' VarName is cloned as a String array; the new array holds the same string references,
            ' which is enough for independence because strings cannot be changed in place.
            If Not Me.VarName Is Nothing Then dup.VarName = CType(Me.VarName.Clone, String())
            If Not Me.UStatistics Is Nothing Then dup.UStatistics = CType(Me.UStatistics.Clone, Double())
            If Not Me.Wnmean Is Nothing Then dup.Wnmean = CType(Me.Wnmean.Clone, Double())
            If Not Me.SumRanks Is Nothing Then dup.SumRanks = CType(Me.SumRanks.Clone, Double())
            If Not Me.SampleSizes Is Nothing Then dup.SampleSizes = CType(Me.SampleSizes.Clone, Double())
            dup.Multiplicity = Me.Multiplicity
            dup.wnsigma = Me.wnsigma
            dup.NumTieSets = Me.NumTieSets
            dup.ZScore = Me.ZScore
            ' These four probability records hold only Doubles, so cloning and unboxing them gives
            ' values with no link to the source.
            dup.ZProb = CType(Me.ZProb.Clone, Hypo2Type2)
            dup.zProbcc = CType(Me.zProbcc.Clone, Hypo2Type2)
            dup.ExactProb = CType(Me.ExactProb.Clone, Hypo2Type2)
            dup.ZContinuityCorrected = CType(Me.ZContinuityCorrected.Clone, Hypo2Type2)
            dup.KSMaxDiff12 = Me.KSMaxDiff12
            dup.KSProb95 = Me.KSProb95
            dup.ksprobExact = Me.ksprobExact
            dup.ksprobExactGreaterThan = Me.ksprobExactGreaterThan
            dup.ksprobExactLessThan = Me.ksprobExactLessThan
            dup.KSMaxDiff21 = Me.KSMaxDiff21
            dup.KSMaxdiffAbs = Me.KSMaxdiffAbs

            Return dup

        End Function

    End Structure

    <Serializable>
    Structure T2Type2
        Implements ICloneable
        Public Alpha As Double
        Public AlphaCL As String
        Public ErrFlag As Integer
        Public FmtEigen As String
        Public FmtCorr As String
        Public FmtDet As String
        Public FmtMean As String
        Public FmtProb As String
        Public FmtT2 As String
        Public FmtVC As String
        Public Groups() As T2GroupType2
        Public Group(,) As Object
        Public MCSamples As Integer
        Public GroupCount2 As Integer
        Public NGroup As Integer
        Public Nobs As Integer
        Public NumPs As Integer
        Public NumRows As Integer
        Public NumXs As Integer
        Public NumVars As Integer
        Public RowIndices() As Integer
        Public RowDeltas() As Double
        Public ShowBart As Integer
        Public ShowCI As Integer
        Public ShowCorrEigen As Integer
        Public ShowMean As Integer
        Public ShowT2 As Integer
        Public ShowT2O As Integer
        Public ShowVCEigen As Integer
        Public ShowWCorr As Integer
        Public T2Result As T2ResultsType2
        Public T2Others() As T2ResultsType2
        Public Variables() As T2VarType2
        ''' <summary>
        ''' Copies options, counts and format strings by assignment, and clones each array and the
        ''' T2Result record. The depth of each copy depends on the element type, as noted on the
        ''' lines below.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim dup As T2Type2

            dup.Alpha = Me.Alpha
            ' Array.Clone copies each T2GroupType2 element as a value, so its scalar fields become
            ' independent, while its arrays such as Mean and VarCovariance still refer to the same
            ' arrays as the source's elements.
            If Not Me.Groups Is Nothing Then dup.Groups = CType(Me.Groups.Clone, T2GroupType2())
            ' Group is a two-dimensional Object array, and Clone copies only the cell references,
            ' so objects stored in its cells are shared between the original and the copy.
            If Not Me.Group Is Nothing Then dup.Group = CType(Me.Group.Clone, Object(,))
            dup.MCSamples = Me.MCSamples
            dup.FmtProb = Me.FmtProb
            dup.FmtVC = Me.FmtVC
            dup.FmtCorr = Me.FmtCorr
            dup.FmtMean = Me.FmtMean
            dup.FmtDet = Me.FmtDet
            dup.AlphaCL = Me.AlphaCL
            dup.ErrFlag = Me.ErrFlag
            dup.FmtEigen = Me.FmtEigen
            dup.FmtT2 = Me.FmtT2
            dup.NumVars = Me.NumVars
            If Not Me.RowIndices Is Nothing Then dup.RowIndices = CType(Me.RowIndices.Clone, Integer())
            dup.NumPs = Me.NumPs
            dup.NumRows = Me.NumRows
            dup.GroupCount2 = Me.GroupCount2
            dup.Nobs = Me.Nobs
            dup.NGroup = Me.NGroup
            dup.NumXs = Me.NumXs
            If Not Me.RowDeltas Is Nothing Then dup.RowDeltas = CType(Me.RowDeltas.Clone, Double())
            dup.ShowBart = Me.ShowBart
            dup.ShowT2 = Me.ShowT2
            dup.ShowCorrEigen = Me.ShowCorrEigen
            dup.ShowT2O = Me.ShowT2O
            dup.ShowMean = Me.ShowMean
            dup.ShowWCorr = Me.ShowWCorr
            dup.ShowCI = Me.ShowCI
            dup.ShowVCEigen = Me.ShowVCEigen
            ' T2Result is copied through its own Clone and cast back. T2Others below is cloned as
            ' an array, so its elements keep sharing their Diff, T2MCCnt, T2MCProb and Variables
            ' arrays with the source.
            dup.T2Result = CType(Me.T2Result.Clone, T2ResultsType2)
            If Not Me.T2Others Is Nothing Then dup.T2Others = CType(Me.T2Others.Clone, T2ResultsType2())
            If Not Me.Variables Is Nothing Then dup.Variables = CType(Me.Variables.Clone, T2VarType2())


            Return dup
        End Function
    End Structure

    <Serializable>
    Structure T2GroupType2
        Implements ICloneable
        Public Bart As BartlettType2
        Public ECorr() As Double
        Public EigenVarCov() As Double
        Public GroupNum As Integer
        Public Label As String
        Public LDetCorr As Double
        Public LogDetVarCov As Double
        Public Value As Object
        Public SampleCount As Integer
        Public Mean() As Double
        Public SumOfSquares(,) As Double
        Public VarCovariance(,) As Double

        ''' <summary>
        ''' Clones Bart through BartlettType2's Clone, gives each present array its own copy, then
        ''' assigns the scalar, label and Value fields.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim dup As T2GroupType2

            dup.Bart = CType(Me.Bart.Clone, BartlettType2)
            If Not Me.ECorr Is Nothing Then
                dup.ECorr = CType(Me.ECorr.Clone, Double())

            End If
            If Not Me.EigenVarCov Is Nothing Then
                dup.EigenVarCov = CType(Me.EigenVarCov.Clone, Double())

            End If
            If Not Me.Mean Is Nothing Then dup.Mean = CType(Me.Mean.Clone, Double())
            ' SumOfSquares and VarCovariance are two-dimensional; Array.Clone keeps their shape,
            ' so a 3 by 3 VarCovariance becomes a new 3 by 3 array with the same nine values, and
            ' the cast must name Double(,) to match.
            If Not Me.SumOfSquares Is Nothing Then dup.SumOfSquares = CType(Me.SumOfSquares.Clone, Double(,))
            If Not Me.VarCovariance Is Nothing Then dup.VarCovariance = CType(Me.VarCovariance.Clone, Double(,))

            dup.GroupNum = Me.GroupNum
            dup.Label = Me.Label
            dup.LDetCorr = Me.LDetCorr
            dup.LogDetVarCov = Me.LogDetVarCov
            ' Value is typed Object, so the copy refers to the same object as the source rather
            ' than to a duplicate.
            dup.Value = Me.Value
            dup.SampleCount = Me.SampleCount


            Return dup
        End Function
    End Structure

    <Serializable>
    Partial Structure T2ResultsType2
        Implements ICloneable
        ''' <summary>
        ''' Diff, T2MCCnt, T2MCProb and Variables are the array fields of this record. They are the
        ''' storage that two copies share whenever the record is copied by plain assignment or by
        ''' cloning an array of these records, as T2Type2 does with T2Others.
        ''' </summary>
        Public Diff() As Double
        Public DegreesOfFreedom1 As Double
        Public DegreesOfFreedom2 As Double
        Public FStatistic As Double
        Public TStatistic As Double
        Public T2Value As Double
        Public T2Alone As Double
        Public T2AloneProb As Double
        Public T2Con As Double
        Public T2ConDF As Double
        Public T2ConProb As Double
        Public T2Omit As Double
        Public T2OmitProb As Double
        Public T2Prob As Double
        Public T2MCCnt() As Double
        Public T2MCSCnt As Double
        Public T2MCCCnt As Double
        Public T2MCProb() As Double
        Public T2MCSProb As Double
        Public T2MCCProb As Double
        Public T2Star As Double
        Public T2StarDF As Double
        Public T2StarProb As Double
        Public Variables() As T2VarType2
    End Structure


End Module
