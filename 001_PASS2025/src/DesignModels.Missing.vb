Partial Module DesignModels

    Partial Structure MixedModelIndex
        ' MixedModelCalc and TermTestBuilder use the record as Tmx.MR. Model (also called BaseModel) is the model
        ' record the fixed and random models are cloned from. VarOffset is the offset of the raw variables in its
        ' Vars list, RawVarCount their count and ResponseVarIndex the response index handed to
        ' ClusterAnalysis.BuildExpressionLabels. The index and band tables are laid out by
        ' TermTestBuilder.InitializeIndexTables.
        Public Property BaseModel As LinearModelTypes.MdlModelType
            Get
                Return Model
            End Get
            Set(value As LinearModelTypes.MdlModelType)
                Model = value
            End Set
        End Property

        Public VarOffset As Integer
        Public RawVarCount As Integer
        Public ResponseVarIndex As Integer
        Public LastIndex As Integer
        Public UpperIndex As Integer
        Public CovDim As Integer
        Public IndexCount As Integer
        Public IndexList() As Integer
        Public RangeStart As Integer
        Public RangeEnd As Integer
        Public BandStartTable(,) As Integer
        Public BandLimitTable(,) As Integer
    End Structure

End Module
