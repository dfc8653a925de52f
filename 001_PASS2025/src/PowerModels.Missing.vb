Partial Module PowerModels

    Partial Structure ChartData
        ' ChartCalculations reaches the fields by their original names, which run in step with the declaration
        ' (T2 keeps its own): A is aoqp, and so on to X, aovs. Texts1 is aosf, Setting39 aoto (the number of
        ' series points), Text13 and Text14 aotv and aotw (start and end text), Values5 aotx (the series),
        ' Items aoul, Setting58 aoux (the fill mode), Texts2 .. Texts4 aouz .. aovb, Profiles aovg; the
        ' optimisation solver calls Profiles Elements. Its other inputs have no field of their own here.
        Public Property aosf As String()
            Get
                Return Texts1
            End Get
            Set(value As String())
                Texts1 = value
            End Set
        End Property

        Public Property aoto As Integer
            Get
                Return Setting39
            End Get
            Set(value As Integer)
                Setting39 = value
            End Set
        End Property

        Public Property aotv As String
            Get
                Return Text13
            End Get
            Set(value As String)
                Text13 = value
            End Set
        End Property

        Public Property aotw As String
            Get
                Return Text14
            End Get
            Set(value As String)
                Text14 = value
            End Set
        End Property

        Public Property aotx As Double()
            Get
                Return Values5
            End Get
            Set(value As Double())
                Values5 = value
            End Set
        End Property

        Public Property aoul As Object()
            Get
                Return Items
            End Get
            Set(value As Object())
                Items = value
            End Set
        End Property

        Public Property aoux As Integer
            Get
                Return Setting58
            End Get
            Set(value As Integer)
                Setting58 = value
            End Set
        End Property

        Public Property aouz As String()
            Get
                Return Texts2
            End Get
            Set(value As String())
                Texts2 = value
            End Set
        End Property

        Public Property aova As String()
            Get
                Return Texts3
            End Get
            Set(value As String())
                Texts3 = value
            End Set
        End Property

        Public Property aovb As String()
            Get
                Return Texts4
            End Get
            Set(value As String())
                Texts4 = value
            End Set
        End Property

        Public Property aovg As ModelElement()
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
        ' ChartCalculations reads each factor's number of levels as aoow (levels - 1 gives its degrees of
        ' freedom, the product of the levels is taken from N): the factor's group count.
        Public Property aoow As Integer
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
        ' ChartData's aosf, aoul and aouz .. aovb. The names run in step with the declaration here as they do
        ' in ChartData: Texts1 is aoxc, Items aozh, and Texts2 .. Texts4 are aozu .. aozw (T2 keeps its own).
        Public Property aoxc As String()
            Get
                Return Texts1
            End Get
            Set(value As String())
                Texts1 = value
            End Set
        End Property

        Public Property aozh As Object()
            Get
                Return Items
            End Get
            Set(value As Object())
                Items = value
            End Set
        End Property

        Public Property aozu As String()
            Get
                Return Texts2
            End Get
            Set(value As String())
                Texts2 = value
            End Set
        End Property

        Public Property aozv As String()
            Get
                Return Texts3
            End Get
            Set(value As String())
                Texts3 = value
            End Set
        End Property

        Public Property aozw As String()
            Get
                Return Texts4
            End Get
            Set(value As String())
                Texts4 = value
            End Set
        End Property
    End Structure

End Module
