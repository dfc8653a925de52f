Option Strict Off
Option Explicit On

Imports System.Math
Imports VB = Microsoft.VisualBasic

Partial Module ChartRenderer
    Partial Public Structure CochraneOrcuttType2
        Implements System.ICloneable 'Pub 2-7

        ''' <summary>
        ''' Builds a new structure and copies it field by field. Each guarded array field is
        ''' replaced by its own Array.Clone, so the copy gets a separate array. Array.Clone is
        ''' shallow: for arrays of value types the elements are independent, but for arrays of
        ''' references only the references are copied. Being Friend, the method can be called by
        ''' name only inside the assembly, but any caller can still reach it through an ICloneable
        ''' reference.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone 'Pub 2-7
            Dim ch As New CochraneOrcuttType2

            ch.Active = Active
            ' The Nothing checks matter because calling Clone on a Nothing array throws, and an
            ' unallocated array stays Nothing in the copy. Assigning the Object returned by Clone
            ' straight to a typed field relies on Option Strict Off allowing the implicit
            ' narrowing conversion.
            If Beta IsNot Nothing Then ch.Beta = Beta.Clone
            ch.DurbinWatson = DurbinWatson.Clone
            ch.iter = iter
            If LastBeta IsNot Nothing Then ch.LastBeta = LastBeta.Clone
            ' LastResid, LastRow, iter, Rho and the other unguarded scalar fields are copied by
            ' plain assignment, which yields an independent value only when the field's type is a
            ' value type.
            ch.LastResid = LastResid
            ch.LastRow = LastRow
            If LikelihoodRatio IsNot Nothing Then ch.LikelihoodRatio = LikelihoodRatio.Clone
            If Max IsNot Nothing Then ch.Max = Max.Clone
            If Min IsNot Nothing Then ch.Min = Min.Clone
            If MaxChange IsNot Nothing Then ch.MaxChange = MaxChange.Clone
            ch.MaxWeight = MaxWeight
            If Mean IsNot Nothing Then ch.Mean = Mean.Clone
            ch.MinBetaChange = MinBetaChange
            ch.NumRowsSecond = NumRowsSecond
            If Resid0 IsNot Nothing Then ch.Resid0 = Resid0.Clone
            ch.NumRowsFirst = NumRowsFirst
            ch.MaxIters = MaxIters
            If Resid1 IsNot Nothing Then ch.Resid1 = Resid1.Clone
            ch.Rho = Rho
            If StandardDeviations IsNot Nothing Then ch.StandardDeviations = StandardDeviations.Clone
            If SerialCorr IsNot Nothing Then ch.SerialCorr = SerialCorr.Clone

            Return ch
        End Function

    End Structure

    ''' <summary>
    ''' Serializable lets the structure's public fields take part in formatter serialization,
    ''' including when it is nested inside another serialized type.
    ''' </summary>
    <Serializable()> Public Structure DWType2
        Implements System.ICloneable

        ''' <summary>
        ''' Every field is a Double or an Integer, so field-by-field assignment gives a fully
        ''' independent copy, which the return then boxes into Object.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim dwCopy As New DWType2

            dwCopy.DW = DW
            dwCopy.Edge = Edge
            dwCopy.MaxN = MaxN
            dwCopy.NegProb = NegProb
            dwCopy.PValue2 = PValue2
            dwCopy.PosProb = PosProb
            dwCopy.QValue = QValue
            dwCopy.VarianceDiff = VarianceDiff
            dwCopy.XType = XType

            Return dwCopy
        End Function

        Public DW As Double
        Public Edge As Double
        Public MaxN As Double
        Public NegProb As Double
        Public PValue2 As Double 'probability of slope problem
        Public PosProb As Double
        Public QValue As Double 'probability of error term
        Public VarianceDiff As Double
        Public XType As Integer 'dw test exact - 0=slope 1=error
    End Structure

    ''' <summary>
    ''' Holds one variable's category lists, contrast matrices, interval settings and value buffers.
    ''' Counts such as NumLevels, NumContrasts and NumIntervals are stored as separate fields beside
    ''' the arrays they describe.
    ''' </summary>
    <Serializable()> Public Structure FactorType2
        Implements System.ICloneable

        Public CatVarIdUsed As Integer
        ''' <summary>
        ''' Two-dimensional Double arrays such as this one and MixedContrast are cloned whole. For
        ''' example, a 3 by 2 contrast gives a new 3 by 2 array holding the same six values.
        ''' </summary>
        Public Contrast(,) As Double
        Public C_Type As Integer
        Public CTypeDef As Integer
        Public DecimalPlaces As Integer
        Public Fixed As Integer
        ''' <summary>
        ''' An Object array, so its Clone copies only the element references, and a cloned factor
        ''' shares any reference-type category objects with the original.
        ''' </summary>
        Public Categories() As Object
        Public CategoryIndices() As Integer
        Public CategoryIndexSet() As Integer
        Public MxMInput As MxM_InVarType
        Public HasMissing As Integer
        Public inputtype As Integer
        Public IntervalIndex As Integer
        Public IntervalMin As Double
        Public IntervalWidth As Double
        Public Levels() As Integer
        Public MixedContrast(,) As Double
        Public NumValues As Integer
        Public Mean As Double
        Public MeanCnt As Double
        Public NumCs As Integer
        Public NumIntervals As Integer
        Public NumVLs As Integer
        Public NumLevels As Integer
        Public NumMixedContrasts As Integer
        Public NumContrasts As Integer
        Public RefIndex As Integer
        Public RefFlag As Integer
        Public RefDef As Integer
        ''' <summary>
        ''' Ref and Varin are Object fields copied by assignment in Clone, so when they hold
        ''' reference types the copy and the source point to the same instance.
        ''' </summary>
        Public Ref As Object
        Public SubjectType As Integer
        Public UpperLimits As String
        Public Var As SpreadFormats.ValueType
        Public VarName As String
        Public VarLabel As String
        Public Varin As Object
        Public Values() As Double

        ''' <summary>
        ''' Unlike the Friend Clone methods of the other structures here, this one is Public. It
        ''' follows the same pattern: scalars and strings by assignment, arrays by a guarded
        ''' Array.Clone, and the nested MxMInput and Var values through their own Clone methods,
        ''' whose depth those methods decide.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            Dim fac As New FactorType2
            fac.CatVarIdUsed = CatVarIdUsed
            If Contrast IsNot Nothing Then fac.Contrast = Contrast.Clone
            fac.C_Type = C_Type
            fac.Fixed = Fixed
            fac.CTypeDef = CTypeDef
            fac.DecimalPlaces = DecimalPlaces
            If Categories IsNot Nothing Then fac.Categories = Categories.Clone
            If CategoryIndices IsNot Nothing Then fac.CategoryIndices = CategoryIndices.Clone
            If CategoryIndexSet IsNot Nothing Then fac.CategoryIndexSet = CategoryIndexSet.Clone
            ' The Clone result comes back as Object and is converted to the field's type on
            ' assignment under Option Strict Off.
            fac.MxMInput = MxMInput.Clone
            fac.IntervalMin = IntervalMin
            fac.inputtype = inputtype
            fac.IntervalWidth = IntervalWidth
            fac.HasMissing = HasMissing
            If Levels IsNot Nothing Then fac.Levels = Levels.Clone
            fac.IntervalIndex = IntervalIndex
            If MixedContrast IsNot Nothing Then fac.MixedContrast = MixedContrast.Clone
            fac.NumValues = NumValues
            fac.MeanCnt = MeanCnt
            fac.NumVLs = NumVLs
            fac.UpperLimits = UpperLimits
            fac.RefDef = RefDef
            fac.NumCs = NumCs
            fac.Ref = Ref
            fac.SubjectType = SubjectType
            fac.NumIntervals = NumIntervals
            fac.RefFlag = RefFlag
            fac.NumLevels = NumLevels
            fac.Mean = Mean
            fac.NumMixedContrasts = NumMixedContrasts
            fac.RefIndex = RefIndex
            fac.NumContrasts = NumContrasts
            fac.Var = Var.Clone
            fac.VarName = VarName
            fac.VarLabel = VarLabel
            fac.Varin = Varin
            If Values IsNot Nothing Then fac.Values = Values.Clone

            Return fac
        End Function
    End Structure

    ''' <summary>
    ''' Every field is an array, so a plain assignment of this structure would share every array
    ''' with its source; Clone exists to break that sharing.
    ''' </summary>
    <Serializable()> Public Structure MRMatType2
        Implements System.ICloneable

        ''' <summary>
        ''' Every array field is cloned only when allocated, so a Nothing field stays Nothing in the
        ''' copy and an allocated array keeps its bounds. Collab is a String array, and because
        ''' strings are immutable its shallow clone behaves as an independent copy.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim mat As New MRMatType2

            If AMatrix IsNot Nothing Then mat.AMatrix = AMatrix.Clone
            If Active IsNot Nothing Then mat.Active = Active.Clone
            If ProductAX IsNot Nothing Then mat.ProductAX = ProductAX.Clone
            If ProductAxx IsNot Nothing Then mat.ProductAxx = ProductAxx.Clone
            If AxxEv IsNot Nothing Then mat.AxxEv = AxxEv.Clone
            If AxxEvC IsNot Nothing Then mat.AxxEvC = AxxEvC.Clone
            If Beta IsNot Nothing Then mat.Beta = Beta.Clone
            If ConstraintMatrix IsNot Nothing Then mat.ConstraintMatrix = ConstraintMatrix.Clone
            If Collab IsNot Nothing Then mat.Collab = Collab.Clone
            If Corr IsNot Nothing Then mat.Corr = Corr.Clone
            If CorrEv IsNot Nothing Then mat.CorrEv = CorrEv.Clone
            If CorrEvC IsNot Nothing Then mat.CorrEvC = CorrEvC.Clone
            If DfBeta IsNot Nothing Then mat.DfBeta = DfBeta.Clone
            If IncSeqSS IsNot Nothing Then mat.IncSeqSS = IncSeqSS.Clone
            If InvDiag IsNot Nothing Then mat.InvDiag = InvDiag.Clone
            If IncludedSubsets IsNot Nothing Then mat.IncludedSubsets = IncludedSubsets.Clone
            If LastSS IsNot Nothing Then mat.LastSS = LastSS.Clone
            If MaxHold IsNot Nothing Then mat.MaxHold = MaxHold.Clone
            If Mean IsNot Nothing Then mat.Mean = Mean.Clone
            If MinHold IsNot Nothing Then mat.MinHold = MinHold.Clone
            If MuResid IsNot Nothing Then mat.MuResid = MuResid.Clone
            If PartialCorr IsNot Nothing Then mat.PartialCorr = PartialCorr.Clone
            If SeBeta IsNot Nothing Then mat.SeBeta = SeBeta.Clone
            If SerialCorr IsNot Nothing Then mat.SerialCorr = SerialCorr.Clone
            If SimpleCorr IsNot Nothing Then mat.SimpleCorr = SimpleCorr.Clone
            If SemiPartialR2 IsNot Nothing Then mat.SemiPartialR2 = SemiPartialR2.Clone
            If SquaredR2 IsNot Nothing Then mat.SquaredR2 = SquaredR2.Clone
            If SsResid IsNot Nothing Then mat.SsResid = SsResid.Clone
            If StdBeta IsNot Nothing Then mat.StdBeta = StdBeta.Clone
            If TvBeta IsNot Nothing Then mat.TvBeta = TvBeta.Clone
            If TpBeta IsNot Nothing Then mat.TpBeta = TpBeta.Clone
            If VarianceInflation IsNot Nothing Then mat.VarianceInflation = VarianceInflation.Clone
            If CrossProduct IsNot Nothing Then mat.CrossProduct = CrossProduct.Clone
            If CrossProductInverse IsNot Nothing Then mat.CrossProductInverse = CrossProductInverse.Clone

            Return mat
        End Function

        Public AMatrix(,) As Double
        Public Active() As Integer
        Public ProductAX(,) As Double
        Public ProductAxx(,) As Double
        Public AxxEv() As Double
        Public AxxEvC(,) As Double
        Public Beta() As Double
        Public ConstraintMatrix(,) As Double
        Public Collab() As String
        Public Corr(,) As Double
        Public CorrEv() As Double
        Public CorrEvC(,) As Double
        Public DfBeta() As Double
        Public IncSeqSS() As Double
        Public InvDiag() As Double
        Public IncludedSubsets() As Integer
        Public LastSS() As Double
        Public MaxHold() As Double
        Public Mean() As Double
        Public MinHold() As Double
        Public MuResid() As Double
        Public PartialCorr() As Double
        Public SeBeta() As Double
        Public SerialCorr() As Double
        Public SimpleCorr() As Double
        Public SemiPartialR2() As Double
        Public SquaredR2() As Double
        Public SsResid() As Double
        Public StdBeta() As Double
        Public TvBeta() As Double
        Public TpBeta() As Double
        Public VarianceInflation() As Double
        Public CrossProduct(,) As Double
        Public CrossProductInverse(,) As Double
    End Structure

    <Serializable()> Partial Public Structure MdlModelType2
        Implements System.ICloneable

        Public Categories() As MLCatType

        Public CatVarIdUsed() As Integer
        Public Covariance As CovVarType
        ''' <summary>
        ''' CVars, FVars, TVars, Vars, XVars and YVars are arrays of the FactorType2 structure, so
        ''' their elements are stored inline. Reading an element into a local copies its fields, but
        ''' that copy's array fields still point at the same arrays, which is why FactorType2.Clone
        ''' is needed to get an independent factor.
        ''' </summary>
        Public CVars() As FactorType2
        Public DegreesOfFreedom() As MLDFType2
        Public FormError As String
        Public FPos As Integer
        Public FVarNo As Integer
        Public FVars() As FactorType2
        Public HypoTest As HypoTestType

        Public InModel As String
        Public Intercept As Integer

        Public MaxColumnUsed As Integer
        Public MaxOrder As Integer

        Public MyType As Integer
        Public Mean() As Double 'VM4MAR
        Public MinHold() As Double 'SMR
        Public MaxHold() As Double 'SMR

        Public ObsCount As Integer

        ''' <summary>
        ''' NumRows is an MLCountType2 value kept beside the plain Integer counters Nrows and Nobs.
        ''' These are separate fields, and nothing in this structure keeps them in step.
        ''' </summary>
        Public NumRows As MLCountType2
        Public NoIntercept As Integer
        Public NumFactors As Integer
        Public NumNXVars As Integer
        Public NumCXVars As Integer
        Public NumFreqs As Integer
        Public NumMissing As Integer
        Public Nrows As Integer
        Public Nobs As Integer
        Public NumTVars As Integer
        Public NumTerms As Integer
        Public NumXs As Integer
        Public NumVars As Integer
        Public NumYVars As Integer
        Public NumXVars As Integer
        Public NumCatVarIdUsed As Integer
        Public OutModel As String

        ''' <summary>
        ''' SumWeights, SumY, SumYLnY, SumYLnT, SumT and SumLogGammaY1 start at zero in a New
        ''' structure, so code that adds into them gets correct totals only on a fresh or reset
        ''' instance.
        ''' </summary>
        Public SumWeights As Double
        Public SumLogGammaY1 As Double
        Public SumT As Double
        Public SumYLnT As Double
        Public SumYLnY As Double
        Public SumY As Double
        Public MuBar As Double
        Public Terms() As MLTermType
        Public TName As String
        Public TPos As Integer
        Public TVarNo As Integer
        Public TVars() As FactorType2

        Public VariableNames As Integer
        Public Vars() As FactorType2
        Public VarLabels() As String
        Public ValueTypes() As ValueType2
        Public XLabels() As String
        Public XLabels1() As String
        Public XLabels2() As String
        ''' <summary>
        ''' An Object array, so it can hold values of mixed types, with value types stored boxed.
        ''' </summary>
        Public Observations() As Object
        Public XIndex() As Integer
        Public XMissing As Integer
        Public XVars() As FactorType2

        Public YVars() As FactorType2
        Public YPos As Integer

        Public FName As String
        Public YName As String
        Public YVarNo As Integer
    End Structure
End Module
