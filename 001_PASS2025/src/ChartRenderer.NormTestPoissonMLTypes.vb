' Defines serializable structures that hold statistical results and settings: normality-test
' output, per-value metadata with a transform, Poisson subset-selection details and summaries,
' robust-regression settings, row counts, degrees-of-freedom terms, and a model record. Each Clone
' declares a fresh local structure, copies scalar and string fields by assignment, and copies
' arrays with Array.Clone. Array.Clone is shallow, so arrays of numbers or strings become
' independent, while arrays of objects still share their elements. Arrays of structures are
' rebuilt element by element through each element's own Clone. MdlModelType2.Clone calls into
' MLDFType2, ValueType2 and MLCountType2, and MLDFType2.Clone calls LinTestType.Clone in turn.
Imports System.Math
Imports Nevron.Chart.WinForm.Controls
Imports Nevron.Chart
Imports Nevron.Chart.WinForm
Imports Extreme.Mathematics
Imports Extreme.Statistics
Imports Extreme.Numerics
Imports Microsoft.VisualBasic.PowerPacks
Imports VB = Microsoft.VisualBasic

Partial Module ChartRenderer

    ''' <summary>
    ''' Result record for a normality test built on skewness and kurtosis, where the inline comments
    ''' mark SkewZ as the z for H0 B1=0 and KurtosisZ as the z for H0 B2=3. SampleCount is a Double,
    ''' so it can carry a non-integer count.
    ''' </summary>
    <Serializable()> _
     Public Structure NormTestType2
        Implements ICloneable

        Public SampleCount As Double
        Public MaxMoments As Integer 'Maximum Moments used in Test
        Public SqrtB1 As Double
        Public SkewZ As Double 'Z of Ho B1=0
        Public Sb1Prob As Double
        Public KurtosisStat As Double
        Public KurtosisZ As Double 'Z of Ho B2=3
        Public B2prob As Double
        Public OmniK As Double
        Public OmniProb As Double
        Public Skewness As Double
        Public Kurtosis As Double
        Public SkewnessSE As Double
        Public KurtosisSE As Double
        ''' <summary>
        ''' Every field here is a Double or an Integer, so copying each of the fourteen fields one
        ''' by one gives a fully independent copy. The result comes back boxed as Object, so callers
        ''' must CType it back to NormTestType2.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim NT As NormTestType2

            NT.SampleCount = SampleCount
            NT.MaxMoments = MaxMoments
            NT.SqrtB1 = SqrtB1
            NT.Sb1Prob = Sb1Prob
            NT.KurtosisStat = KurtosisStat
            NT.B2prob = B2prob
            NT.SkewZ = SkewZ
            NT.KurtosisZ = KurtosisZ
            NT.OmniK = OmniK
            NT.OmniProb = OmniProb
            NT.Skewness = Skewness
            NT.Kurtosis = Kurtosis
            NT.SkewnessSE = SkewnessSE
            NT.KurtosisSE = KurtosisSE

            Return NT
        End Function
    End Structure

    ''' <summary>
    ''' One data value together with the metadata of its variable, its missing-value codes, display
    ''' format, ordinal ordering and outcome transform.
    ''' </summary>
    <Serializable()> _
    Public Structure ValueType2
        Implements ICloneable
        ''' <summary>
        ''' Value is an Object, so Clone copies only the reference, and a reference-type value is
        ''' shared between the original and the copy.
        ''' </summary>
        Public Value As Object
        Public InternalType As Integer
        Public DataType As Integer
        Public Row As Integer
        Public VarNo As Integer
        Public IsMissing As Boolean
        Public NumMissing As Integer
        ''' <summary>
        ''' Missing is an Object array, so Array.Clone in Clone gives a new array whose elements
        ''' still point to the same objects.
        ''' </summary>
        Public Missing() As Object
        Public ValueSelect As SpreadFormats.GetValueSelectType
        Public powertrans As Integer 'Effect transformation Mult,Div,Sq,Sq Rt
        Public addconstant As Double 'Add to outcome, mean trans
        Public formatflag As Integer
        Public Format As String  'User format for print, csv
        Public ValOrder() As Object ' Ordering of Ordinal
        'Three constants to manipulate outcome y=((x+addconstant)^power )*(mult/div)
        Public VarId As Integer

        ''' <summary>
        ''' The Missing and ValOrder arrays are copied only when present, and otherwise stay Nothing
        ''' in the copy, because the local V starts with default fields. The remaining fields are
        ''' plain assignments, and Format is an immutable String, so sharing it is harmless.
        ''' </summary>
        Public Function Clone() As Object Implements System.ICloneable.Clone
            Dim V As ValueType2

            V.Value = Value
            V.InternalType = InternalType
            V.Row = Row
            V.VarNo = VarNo
            V.NumMissing = NumMissing
            V.IsMissing = IsMissing
            V.DataType = DataType

            If Not (Missing Is Nothing) Then
                V.Missing = Missing.Clone
            End If

            ' ValueSelect is copied through its own Clone. The CType is needed because Clone
            ' returns Object.
            V.ValueSelect = CType(ValueSelect.Clone, SpreadFormats.GetValueSelectType)
            V.addconstant = addconstant
            V.formatflag = formatflag
            V.powertrans = powertrans

            If Not (ValOrder Is Nothing) Then
                V.ValOrder = ValOrder.Clone
            End If
            V.Format = Format
            V.VarId = VarId

            Return V
        End Function
    End Structure


    ''' <summary>
    ''' Detail record for one Poisson subset-selection step, holding the variables moved, the
    ''' log-likelihood, the term count and R-squared.
    ''' </summary>
    <Serializable()> _
    Public Structure PoisSSDetType2
        Implements ICloneable
        Public Action As Integer
        Public Varin As Integer
        Public VarOut As Integer
        Public LogLike As Double
        Public MaxX As Integer
        Public NumTerms As Integer
        Public RSquared As Double
        ''' <summary>
        ''' All seven fields are value types, so assigning each one gives an independent copy.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim PSS As PoisSSDetType2

            PSS.Action = Action
            PSS.VarOut = VarOut
            PSS.Varin = Varin
            PSS.MaxX = MaxX
            PSS.LogLike = LogLike
            PSS.NumTerms = NumTerms
            PSS.RSquared = RSquared

            Return PSS
        End Function
    End Structure

    ''' <summary>
    ''' Summary record for one Poisson subset, with XIndices listing the X variables it contains.
    ''' </summary>
    <Serializable()> _
     Public Structure PoisSSSumType2
        Implements ICloneable
        Public XIndices() As Integer
        Public LogLike As Double
        Public NumTerms As Integer
        Public NumXs As Integer
        Public RSquared As Double
        Friend Function Clone() As Object Implements System.ICloneable.Clone

            Dim ss2 As PoisSSSumType2

            ' XIndices is an Integer array, so Array.Clone gives a copy that can be changed
            ' without touching the original. When XIndices is Nothing, the copy keeps Nothing.
            If Not (XIndices Is Nothing) Then
                ss2.XIndices = XIndices.Clone
            End If
            ss2.LogLike = LogLike
            ss2.NumTerms = NumTerms
            ss2.NumXs = NumXs
            ss2.RSquared = RSquared

            Return ss2
        End Function
    End Structure

    <Serializable()> _
    Partial Public Structure RobustType2
        Implements System.ICloneable
        ''' <summary>
        ''' Settings and working values for a robust fit, held as fields only. Beta is
        ''' two-dimensional, while LastBeta, MAD, MaxChange, the quantile arrays and RobustLimit are
        ''' one-dimensional.
        ''' </summary>
        Public Alpha6 As Double
        Public Active As Double
        Public Beta(,) As Double
        Public Constant As Double
        Public TuningCs As Double
        Public FormError As String 'Why no solution
        Public iter As Integer
        Public Lambda As Double
        Public LastBeta() As Double
        Public MAD() As Double

        Public MaxChange() As Double
        Public MaxIters As Integer
        Public MaxWeight As Double
        Public MinBetaChng As Double
        Public Quantile25() As Double
        Public Quantile50() As Double
        Public Quantile75() As Double
        Public Quantile100() As Double
        Public RobustLimit() As Double
        Public RType As Integer
        Public WeightCutoff As Double
        'Step cut function is theinverse or cumulative normal with probability=1-sig, where sig is .04 to .10 Default sig=.08, for more difficult outlier example problems use sig = 05, difficult to get easier ones, sig=.1

    End Structure

    ''' <summary>
    ''' Row counts for a model fit, covering total, used, validation, filtered, and rows missing X,
    ''' Y or frequency.
    ''' </summary>
    <Serializable()> _
      Public Structure MLCountType2
        Implements ICloneable
        Public Validation As Integer
        Public Filtered As Integer
        Public FMissing As Integer
        Public Total As Integer
        Public Used As Integer
        Public XMissing As Integer
        Public YMissing As Integer
        ''' <summary>
        ''' All seven fields are Integers, so field-by-field assignment is a complete copy.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone

            Dim C As MLCountType2

            C.Validation = Validation
            C.Filtered = Filtered
            C.FMissing = FMissing
            C.Total = Total
            C.Used = Used
            C.XMissing = XMissing
            C.YMissing = YMissing

            Return C
        End Function
    End Structure


    ''' <summary>
    ''' Degrees-of-freedom term of a model, holding its variables, names, levels, grouping levels,
    ''' least-squares means and variable coding.
    ''' </summary>
    <Serializable()> _
     Public Structure MLDFType2
        Implements ICloneable
        Public Active As Integer
        Public Label As String
        Public Levels2() As Integer
        Public NumVars As Integer
        Public SubjectType() As Integer
        Public Term As Integer
        Public LSMean() As LinearModelTypes.LinTestType
        ''' <summary>
        ''' Type selects the role of this term, using the codes listed in the inline comment.
        ''' </summary>
        Public Type As Integer 'For the model 1 - Y ,2 for r, 3 X , recision w=x 4 bartlett W, 5 Diagnostic, 50+IDiag - X and Sq
        Public VarId() As Integer  'Orig Variable id coming for input
        Public NameVars() As String
        Public NameLevels() As String
        Public Varttype() As Integer
        Public VariableCount As Integer
        Public GUid As Integer 'Grand Unique Id for Variable
        Public NumGrps As Integer  'Number of Grouping Variables
        Public GrpLvl() As Integer
        Public VarCoding As LinearModelTypes.MLVarCCType
        ''' <summary>
        ''' Each Integer and String array is copied with Array.Clone, so the copies are independent,
        ''' and null arrays stay Nothing. LSMean is rebuilt item by item because each LinTestType
        ''' has its own Clone, which may copy nested data.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            Dim df As MLDFType2

            df.Active = Active
            df.Label = Label
            If Not (Levels2 Is Nothing) Then df.Levels2 = Levels2.Clone
            df.NumVars = NumVars

            If Not (SubjectType Is Nothing) Then df.SubjectType = SubjectType.Clone
            df.Term = Term

            If Not (LSMean Is Nothing) Then
                ' ReDim takes the source's upper bound, so the copy has the same length. For
                ' example, an upper bound of 2 gives three slots, and each is filled from
                ' LSMean(i1).Clone.
                ReDim df.LSMean(LSMean.GetUpperBound(0))
                Dim i1 As Integer

                For i1 = 0 To LSMean.GetUpperBound(0)
                    df.LSMean(i1) = CType(LSMean(i1).Clone, LinearModelTypes.LinTestType)

                Next i1
            End If

            df.Type = Type

            If Not (VarId Is Nothing) Then
                df.VarId = CType(VarId.Clone, Integer())
            End If
            If Not (NameVars Is Nothing) Then
                df.NameVars = CType(NameVars.Clone, String())
            End If
            If Not (NameLevels Is Nothing) Then
                df.NameLevels = CType(NameLevels.Clone, String())
            End If
            If Not (Varttype Is Nothing) Then
                df.Varttype = CType(Varttype.Clone, Integer())
            End If

            df.VariableCount = VariableCount
            df.GUid = GUid
            df.NumGrps = NumGrps
            If Not (GrpLvl Is Nothing) Then df.GrpLvl = GrpLvl.Clone
            ' VarCoding is cloned with no Nothing check, unlike the arrays above, and cast back
            ' from Object.
            df.VarCoding = CType(VarCoding.Clone, LinearModelTypes.MLVarCCType)

            Return df
        End Function
    End Structure


    Partial Public Structure MdlModelType2
        Implements System.ICloneable

        ''' <summary>
        ''' Scalars and strings are assigned directly, and flat numeric, integer and string arrays
        ''' go through Array.Clone. Every array of structures is reallocated to the source's upper
        ''' bound and filled from each element's Clone, so nested arrays inside those elements are
        ''' copied too. Any array that is Nothing in the source stays Nothing in the copy.
        ''' </summary>
        Public Function Clone() As Object Implements System.ICloneable.Clone
            Dim Mdl As MdlModelType2
            Dim i1 As Integer

            If Not (Categories Is Nothing) Then
                ReDim Mdl.Categories(Categories.GetUpperBound(0))
                For i1 = 0 To Categories.GetUpperBound(0)
                    Mdl.Categories(i1) = CType(Categories(i1).Clone, LinearModelTypes.MLCatType)
                Next i1
            End If

            If Not (CatVarIdUsed Is Nothing) Then
                Mdl.CatVarIdUsed = CType(CatVarIdUsed.Clone, Integer())
            End If

            ' Covariance and HypoTest are copied through their own Clone methods with no Nothing
            ' check, then cast back to their structure types.
            Mdl.Covariance = CType(Covariance.Clone, LinearModelTypes.CovVarType)

            If Not (DegreesOfFreedom Is Nothing) Then
                ReDim Mdl.DegreesOfFreedom(DegreesOfFreedom.GetUpperBound(0))
                For i1 = 0 To DegreesOfFreedom.GetUpperBound(0)
                    ' Each element goes through MLDFType2.Clone, which also deep-copies that
                    ' term's LSMean items.
                    Mdl.DegreesOfFreedom(i1) = CType(DegreesOfFreedom(i1).Clone, MLDFType2)
                Next i1
            End If

            Mdl.FormError = FormError
            Mdl.HypoTest = CType(HypoTest.Clone, LinearModelTypes.HypoTestType)

            Mdl.InModel = InModel
            Mdl.Intercept = Intercept
            Mdl.MyType = MyType
            Mdl.MaxOrder = MaxOrder
            Mdl.MaxColumnUsed = MaxColumnUsed

            If Not (Mean Is Nothing) Then
                Mdl.Mean = CType(Mean.Clone, Double())
            End If
            If Not (MinHold Is Nothing) Then
                Mdl.MinHold = CType(MinHold.Clone, Double())
            End If
            If Not (MaxHold Is Nothing) Then
                Mdl.MaxHold = CType(MaxHold.Clone, Double())
            End If
            If Not (XIndex Is Nothing) Then
                Mdl.XIndex = CType(XIndex.Clone, Integer())
            End If
            If Not (Observations Is Nothing) Then
                ' Observations is an Object array, so the copy gets a new array but shares each
                ' observation object with the original.
                Mdl.Observations = CType(Observations.Clone, Object())
            End If

            Mdl.ObsCount = ObsCount
            ' NumRows is copied through MLCountType2.Clone. Since that structure holds only
            ' Integers, plain assignment would give the same result.
            Mdl.NumRows = CType(NumRows.Clone, MLCountType2)

            Mdl.NoIntercept = NoIntercept
            Mdl.NumFactors = NumFactors
            Mdl.NumTerms = NumTerms
            Mdl.NumXs = NumXs
            ' VariableNames is assigned rather than cloned, so if it holds a reference, the copy
            ' shares it.
            Mdl.VariableNames = VariableNames
            Mdl.NumCXVars = NumCXVars
            Mdl.NumNXVars = NumNXVars
            Mdl.NumFreqs = NumFreqs
            Mdl.NumMissing = NumMissing
            Mdl.XMissing = XMissing
            Mdl.Nrows = Nrows
            Mdl.Nobs = Nobs
            Mdl.NumTVars = NumTVars
            Mdl.NumXVars = NumXVars
            Mdl.NumYVars = NumYVars
            Mdl.NumVars = NumVars
            Mdl.NumCatVarIdUsed = NumCatVarIdUsed
            Mdl.SumWeights = SumWeights
            Mdl.SumLogGammaY1 = SumLogGammaY1
            Mdl.SumT = SumT
            Mdl.SumYLnY = SumYLnY
            Mdl.SumYLnT = SumYLnT
            Mdl.SumY = SumY
            Mdl.MuBar = MuBar
            Mdl.OutModel = OutModel
            Mdl.TPos = TPos
            Mdl.YPos = YPos
            Mdl.FPos = FPos
            Mdl.TVarNo = TVarNo
            Mdl.YVarNo = YVarNo
            Mdl.FVarNo = FVarNo
            Mdl.FName = FName
            Mdl.YName = YName
            Mdl.TName = TName

            If Not (Terms Is Nothing) Then
                ReDim Mdl.Terms(Terms.GetUpperBound(0))
                For i1 = 0 To Terms.GetUpperBound(0)
                    Mdl.Terms(i1) = CType(Terms(i1).Clone, LinearModelTypes.MLTermType)
                Next i1
            End If

            If Not (CVars Is Nothing) Then
                ReDim Mdl.CVars(CVars.GetUpperBound(0))
                For i1 = 0 To CVars.GetUpperBound(0)
                    ' CVars, Vars, XVars, FVars, TVars and YVars all use the same pattern, each
                    ' element cloned through FactorType2's Clone.
                    Mdl.CVars(i1) = CType(CVars(i1).Clone, FactorType2)
                Next i1
            End If

            If Not (Vars Is Nothing) Then
                ReDim Mdl.Vars(Vars.GetUpperBound(0))
                For i1 = 0 To Vars.GetUpperBound(0)
                    Mdl.Vars(i1) = CType(Vars(i1).Clone, FactorType2)
                Next i1
            End If

            If Not (XVars Is Nothing) Then
                ReDim Mdl.XVars(XVars.GetUpperBound(0))
                For i1 = 0 To XVars.GetUpperBound(0)
                    Mdl.XVars(i1) = CType(XVars(i1).Clone, FactorType2)
                Next i1
            End If

            If Not (FVars Is Nothing) Then
                ReDim Mdl.FVars(FVars.GetUpperBound(0))
                For i1 = 0 To FVars.GetUpperBound(0)
                    Mdl.FVars(i1) = CType(FVars(i1).Clone, FactorType2)
                Next i1
            End If

            If Not (TVars Is Nothing) Then
                ReDim Mdl.TVars(TVars.GetUpperBound(0))
                For i1 = 0 To TVars.GetUpperBound(0)
                    Mdl.TVars(i1) = CType(TVars(i1).Clone, FactorType2)
                Next i1
            End If

            If Not (YVars Is Nothing) Then
                ReDim Mdl.YVars(YVars.GetUpperBound(0))
                For i1 = 0 To YVars.GetUpperBound(0)
                    Mdl.YVars(i1) = CType(YVars(i1).Clone, FactorType2)
                Next i1
            End If

            If Not (ValueTypes Is Nothing) Then
                ReDim Mdl.ValueTypes(ValueTypes.GetUpperBound(0))
                For i1 = 0 To ValueTypes.GetUpperBound(0)
                    ' Going through ValueType2.Clone gives each element its own Missing and
                    ' ValOrder arrays, though objects inside them stay shared.
                    Mdl.ValueTypes(i1) = CType(ValueTypes(i1).Clone, ValueType2)
                Next i1
            End If

            ' Array.Clone copies the String references, and since strings are immutable, the label
            ' arrays behave as independent copies.
            If Not (VarLabels Is Nothing) Then
                Mdl.VarLabels = CType(VarLabels.Clone, String())
            End If
            If Not (XLabels Is Nothing) Then
                Mdl.XLabels = CType(XLabels.Clone, String())
            End If
            If Not (XLabels1 Is Nothing) Then
                Mdl.XLabels1 = CType(XLabels1.Clone, String())
            End If
            If Not (XLabels2 Is Nothing) Then
                Mdl.XLabels2 = CType(XLabels2.Clone, String())
            End If

            Return Mdl
        End Function
    End Structure

End Module
