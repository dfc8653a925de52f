Partial Module AdjustmentModels

    Partial Structure ContrastSpec
        ' TrialSimulator reads C(contrast, group): the rows are the contrasts and the columns the groups.
        Public Property NumContrasts As Integer
            Get
                Return NumRows
            End Get
            Set(value As Integer)
                NumRows = value
            End Set
        End Property

        Public Property NumGroups As Integer
            Get
                Return NumCols
            End Get
            Set(value As Integer)
                NumCols = value
            End Set
        End Property

    End Structure

End Module
