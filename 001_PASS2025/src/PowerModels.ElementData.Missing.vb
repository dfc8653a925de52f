Partial Module PowerModels

    ''' <summary>
    ''' The optimisation solver (OptimizationSolver.Solve) is the five-slot form of ModelSolver3.ComputePower
    ''' and fills D under these names; the arrays besides Power are the eight ChartCalculations.AllocateShapeArrays
    ''' sizes (DF1, DF2 and Beta are declared as arrays in PowerModels.vb for the same reason).
    ''' </summary>
    Partial Structure ElementData
        Dim Status As Integer
        Dim ErrorDf As Double           ' N minus the group count
        Dim GroupSizes() As Double      ' 1 .. GroupCount
        Dim Options As Integer
        Dim HypothesisTrace As Double
        Dim ErrorTrace As Double
        Dim ASquared As Double
        Dim BSquared As Double
        Dim ContrastDf As Double        ' ChartCalculations' aopo
        Dim SampleDf As Double          ' ChartCalculations' aopn
        Dim TestStatistic() As Double
        Dim InitialStatistic() As Double
        Dim Noncentrality() As Double
        Dim EffectSize() As Double
        Dim CriticalValue() As Double

        ' ChartCalculations reaches the same record by its original names. AccumulateSeriesStats is
        ' SampleSizeCalc.ComputeWeights over chart data: aoqa is the switch Solve sets first (Status), aopn and
        ' aopo the sum and product it builds (SampleDf, ContrastDf, which Solve reads as the degrees of freedom).
        ' AllocateShapeArrays sizes Power and the eight per-criterion arrays Solve fills; the obfuscated names
        ' are put on them in the order of the solver's twin record (SampleSizeCalc.DetailState: beta, Df1, Df2
        ' consecutive, then critical value, effect size, noncentrality, statistic, initial statistic).
        Public Property aopk As Double()
            Get
                Return Beta
            End Get
            Set(value As Double())
                Beta = value
            End Set
        End Property

        Public Property aopl As Double()
            Get
                Return DF1
            End Get
            Set(value As Double())
                DF1 = value
            End Set
        End Property

        Public Property aopm As Double()
            Get
                Return DF2
            End Get
            Set(value As Double())
                DF2 = value
            End Set
        End Property

        Public Property aopn As Double
            Get
                Return SampleDf
            End Get
            Set(value As Double)
                SampleDf = value
            End Set
        End Property

        Public Property aopo As Double
            Get
                Return ContrastDf
            End Get
            Set(value As Double)
                ContrastDf = value
            End Set
        End Property

        Public Property aops As Double()
            Get
                Return CriticalValue
            End Get
            Set(value As Double())
                CriticalValue = value
            End Set
        End Property

        Public Property aopt As Double()
            Get
                Return EffectSize
            End Get
            Set(value As Double())
                EffectSize = value
            End Set
        End Property

        Public Property aopu As Double()
            Get
                Return Noncentrality
            End Get
            Set(value As Double())
                Noncentrality = value
            End Set
        End Property

        Public Property aoqa As Integer
            Get
                Return Status
            End Get
            Set(value As Integer)
                Status = value
            End Set
        End Property

        Public Property aoqe As Double()
            Get
                Return TestStatistic
            End Get
            Set(value As Double())
                TestStatistic = value
            End Set
        End Property

        Public Property aoqi As Double()
            Get
                Return InitialStatistic
            End Get
            Set(value As Double())
                InitialStatistic = value
            End Set
        End Property
    End Structure

    ''' <summary>The contrast (ContrastRows by groups) and the response transform (means by ResponseCols).</summary>
    Partial Structure ModelElement
        Dim ContrastRows As Integer
        Dim ResponseCols As Integer
        Dim ContrastMatrix(,) As Double
        Dim TransformMatrix(,) As Double
    End Structure

End Module
