''' <summary>
''' Holds value-type records for statistical results: hypothesis-test outcomes, confidence limits,
''' histogram bins, ranks, iteration settings and groups of array-backed blocks. HypoType and
''' ConLimType are marked Serializable and implement ICloneable by copying every field into a fresh
''' instance, while the remaining structures are plain field containers. MatrixBlock is the shared
''' building piece that TripleBlock, ResultBlock, BlockGroup and BlockSet combine, either as single
''' members or as arrays.
''' </summary>
Module StatModels


    <Serializable()>
    Public Structure HypoType
        Implements ICloneable

        Public Alpha As Double
        Public Decision As String
        Public HypoValue As Double
        Public Prob As Double
        Public Prob1 As Double
        Public Prob2 As Double
        Public SE As Double
        Public Ts As Double
        Public TS1 As Double
        Public TS2 As Double
        Public WFlag As Integer
        Public Value As Double

        ''' <summary>
        ''' Assigns each of the twelve fields to a new instance and returns it boxed as Object, so
        ''' callers must cast the result back to HypoType. Every field is a Double, Integer or
        ''' String, so the unboxed copy is independent of the source.
        ''' </summary>
        Public Function Clone() As Object Implements System.ICloneable.Clone

            '// Make A Copy Of Itself
            Dim x As New HypoType()

            x.Alpha = Alpha
            x.Decision = Decision
            x.Value = Value
            x.HypoValue = HypoValue
            x.Prob = Prob
            x.Prob1 = Prob1
            x.Prob2 = Prob2
            x.TS1 = TS1
            x.TS2 = TS2
            x.Ts = Ts
            x.SE = SE
            x.WFlag = WFlag

            '// Return The Copy
            Clone = x

        End Function

    End Structure


    <Serializable()>
    Public Structure ConLimType
        Implements ICloneable

        Public Lower As Double
        Public Value As Double
        Public Upper As Double
        Public SE As Double


        '//##############################
        '// This Code is used to clone the Structure
        '//    This Allows us to pass structures by Value
        '//##############################
        Public Function Clone() As Object Implements System.ICloneable.Clone

            '// Make A Copy Of Itself
            Dim x As New ConLimType()

            ' All four fields are Doubles, so these assignments give a copy fully detached from
            ' the original. A field added to the structure must also be copied here, or the clone
            ' will hold that field's default value.
            x.Lower = Lower
            x.Value = Value
            x.Upper = Upper
            x.SE = SE

            '// Return The Copy
            Clone = x

        End Function

    End Structure

    Public Structure BinInfo
        Dim FirstIndex As Integer
        Dim LastIndex As Integer
        Dim Width As Double
        Dim BinCount As Integer
        Dim SkipCount As Integer
        Dim SampleCount As Integer
        Dim LowerBound As Double
        Dim UpperBound As Double
        Dim MidPoint As Double
        Dim Power As Double
        Dim Weight As Double
        Dim Density As Double
        Dim Cumulative As Double
        Dim Proportion As Double
    End Structure

    Public Structure ConfidenceEntry
        Dim Alpha As Double
        Dim Limits As ConLimType
        Dim Label As String
        Dim Unit As String
        Dim Caption As String
        Dim LowerLimit As Double
        Dim UpperLimit As Double
        Dim Estimate As Double
        Dim Deviation As Double
        Dim Variance As Double
        Dim Width As Double
        Dim Z As Double
    End Structure

    Public Structure RankInfo
        Dim Index As Integer
        Dim Rank As Integer
        Dim Level As Integer
        Dim Score As Double
        Dim Count As Integer
        Dim [Step] As Integer
        Dim Fraction As Double
    End Structure

    Public Structure IndexSet
        Dim Indices() As Integer
        Dim Tolerance As Double
        Dim Iterations As Integer
        Dim Restarts As Integer
        Dim Criterion As Double
    End Structure

    ''' <summary>
    ''' Values, Weights and X are arrays, which stay references even inside this value type.
    ''' Assigning one MatrixBlock to another therefore shares the same array contents, and so does
    ''' copying any structure that contains a MatrixBlock.
    ''' </summary>
    Public Structure MatrixBlock
        Dim Values() As Double
        Dim Mean As Double
        Dim Variance As Double
        Dim Total As Double
        Dim S As Double
        Dim Weights() As Double
        Dim Value As Double
        Dim X() As Double
    End Structure

    Public Structure TripleBlock
        Dim Base As MatrixBlock
        Dim M1 As MatrixBlock
        Dim M2 As MatrixBlock
    End Structure

    Public Structure ResultBlock
        Dim D As MatrixBlock
        Dim Mid As MatrixBlock
        Dim r As MatrixBlock
    End Structure

    ''' <summary>
    ''' B, Lower and Upper are arrays of MatrixBlock, and each must be sized with ReDim before its
    ''' elements are used. Every element's own inner arrays start as Nothing until they are
    ''' allocated.
    ''' </summary>
    Public Structure BlockGroup
        Dim B() As MatrixBlock
        Dim Pooled As MatrixBlock
        Dim Lower() As MatrixBlock
        Dim Upper() As MatrixBlock
    End Structure

    Public Structure BlockSet
        Dim BlockA As MatrixBlock
        Dim BlockB As MatrixBlock
        Dim BlockC As MatrixBlock
        Dim BlockD As MatrixBlock
        Dim r As MatrixBlock
        Dim BlockP As MatrixBlock
        Dim S As MatrixBlock
        Dim Vectors() As MatrixBlock
        Dim Residuals() As MatrixBlock
    End Structure


End Module
