Partial Module PowerModels

    Partial Structure ChartData
        ' ChartCalculations reaches the fields by their original names, which run in step with the declaration
        ' (T2 keeps its own): A is aoqp, and so on to X, aovs. Texts1 is Texts1, Setting39 SeriesLength (the number of
        ' series points), Text13 and Text14 SeriesStartText and SeriesEndText (start and end text), Values5 SeriesValues (the series),
        ' Items Items, Setting58 SeriesFillMode (the fill mode), Texts2 .. Texts4 Texts2 .. Texts4, Profiles Profiles; the
        ' optimisation solver calls Profiles Elements. Its other inputs have no field of their own here.
        Public Property Texts1 As String()
            Get
                Return Texts1
            End Get
            Set(value As String())
                Texts1 = value
            End Set
        End Property

        Public Property SeriesLength As Integer
            Get
                Return Setting39
            End Get
            Set(value As Integer)
                Setting39 = value
            End Set
        End Property

        Public Property SeriesStartText As String
            Get
                Return Text13
            End Get
            Set(value As String)
                Text13 = value
            End Set
        End Property

        Public Property SeriesEndText As String
            Get
                Return Text14
            End Get
            Set(value As String)
                Text14 = value
            End Set
        End Property

        Public Property SeriesValues As Double()
            Get
                Return Values5
            End Get
            Set(value As Double())
                Values5 = value
            End Set
        End Property

        Public Property Items As Object()
            Get
                Return Items
            End Get
            Set(value As Object())
                Items = value
            End Set
        End Property

        Public Property SeriesFillMode As Integer
            Get
                Return Setting58
            End Get
            Set(value As Integer)
                Setting58 = value
            End Set
        End Property

        Public Property Texts2 As String()
            Get
                Return Texts2
            End Get
            Set(value As String())
                Texts2 = value
            End Set
        End Property

        Public Property Texts3 As String()
            Get
                Return Texts3
            End Get
            Set(value As String())
                Texts3 = value
            End Set
        End Property

        Public Property Texts4 As String()
            Get
                Return Texts4
            End Get
            Set(value As String())
                Texts4 = value
            End Set
        End Property

        Public Property Profiles As ModelElement()
            Get
                Return Profiles
            End Get
            Set(value As ModelElement())
                Profiles = value
            End Set
        End Property

        Public Property Elements As ModelElement()
            Get
                Return Profiles
            End Get
            Set(value As ModelElement())
                Profiles = value
            End Set
        End Property

        Public GroupCount As Integer
        Public GroupSizes() As Double
        Public MeanCols As Integer
        Public MeanMatrix(,) As Double
        Public CovarianceMatrix(,) As Double
        Public Options As Integer
    End Structure

    Partial Structure DataPoint
        ' ChartCalculations reads each factor's number of levels as NumGroups (levels - 1 gives its degrees of
        ' freedom, the product of the levels is taken from N): the factor's group count.
        Public Property NumGroups As Integer
            Get
                Return NumGroups
            End Get
            Set(value As Integer)
                NumGroups = value
            End Set
        End Property
    End Structure

    Partial Structure ChartOptions
        ' AllocateOptionArrays sizes these next to C, X and P with the lengths AllocateChartArrays gives
        ' ChartData's Texts1, Items and Texts2 .. Texts4. The names run in step with the declaration here as they do
        ' in ChartData: Texts1 is Texts1, Items Items, and Texts2 .. Texts4 are Texts2 .. Texts4 (T2 keeps its own).
        Public Property Texts1 As String()
            Get
                Return Texts1
            End Get
            Set(value As String())
                Texts1 = value
            End Set
        End Property

        Public Property Items As Object()
            Get
                Return Items
            End Get
            Set(value As Object())
                Items = value
            End Set
        End Property

        Public Property Texts2 As String()
            Get
                Return Texts2
            End Get
            Set(value As String())
                Texts2 = value
            End Set
        End Property

        Public Property Texts3 As String()
            Get
                Return Texts3
            End Get
            Set(value As String())
                Texts3 = value
            End Set
        End Property

        Public Property Texts4 As String()
            Get
                Return Texts4
            End Get
            Set(value As String())
                Texts4 = value
            End Set
        End Property
    End Structure

End Module
