Partial Module PowerModels

    Partial Structure ChartData
        ' The optimisation solver calls Profiles Elements. Its other inputs have no field of their own here.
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

End Module
