Option Strict Off
Option Explicit On

Partial Friend Module SampleSizeCalc

    Partial Public Structure PowerWorkspace
        ''' <summary>
        ''' The per-group panel states. The grid builder fills them as Groups(grp) through
        ''' LoadPanelParams, the solver reads them as ydk(index), and ComputeWeights reads the same
        ''' records as Panels(index) (ModelSolver3.ComputeProducts is the same routine with
        ''' ydk where ComputeWeights has Panels), so both names lead to Panels.
        ''' </summary>
        Public Property Groups As PanelState()
            Get
                Return Panels
            End Get
            Set(value As PanelState())
                Panels = value
            End Set
        End Property

        Public Property ydk As PanelState()
            Get
                Return Panels
            End Get
            Set(value As PanelState())
                Panels = value
            End Set
        End Property

        ' Grid of the multi-factor design (PanelGridOps).
        Dim FactorCount As Integer
        Dim BaseFactors As Integer
        Dim TimeFactors As Integer
        Dim CellCount As Integer
        Dim GroupCount As Integer
        Dim ResultCount As Integer
        Dim RetainedCount As Integer
        Dim RetainedGroups() As Integer ' the groups counted in RetainedCount, 1-based
        Dim SkipMode As Integer
        Dim PooledSD As Double
        Dim EffectGrid(,,,,,) As Double
        Dim CellMeans(,) As Double
        Dim RowLabelCount As Integer
        Dim ColumnLabelCount As Integer
        Dim ColumnLabels() As String

        ' Slots the power solver (ModelSolver3) reads under their original names; types from use.
        Dim yai As Integer              ' number of contrast rows (N - yai, yen(1 .. yai))
        Dim yaq() As Double             ' per-row divisor of the contrast, 1-based
        Dim yas As Double
        Dim ybg As Integer              ' size of the square effect and error matrices
        Dim xzu(,) As Double            ' effect matrix, scaled by K(group)
        Dim ycp As CovarianceSpec       ' error covariance: xya scalar, xyg matrix
        Dim yco As Integer              ' report option: 0 one entry, otherwise two
        Dim ybl As String               ' first page-title line of the report
        Dim yah As String
        Dim ydc As Integer              ' set to 1 once a report case has run
    End Structure

    ''' <summary>The error covariance the power solver reads through PowerWorkspace.ycp.</summary>
    Public Structure CovarianceSpec
        Dim xya As Double
        Dim xyg(,) As Double
    End Structure

    Partial Public Structure PanelState
        ' Contrast of one factor (PanelGridOps.LoadContrast): LevelCount levels, Contrast(1 ..
        ' LevelCount) with their mean in Contrast(0), and the text it was read from.
        Dim LevelCount As Integer
        Dim Contrast() As Double
        Dim ContrastText As String

        ' Matrices of the hypothesis test the power solver (ModelSolver3.ComputePower) reads:
        ' yfk the contrast (yfm rows), yfn the response transform (yfo columns).
        Dim yfm As Integer
        Dim yfo As Integer
        Dim yfk(,) As Double
        Dim yfn(,) As Double
    End Structure

    Partial Public Structure ColumnData
        ' Loop start (0 or 1) and the size of the coding matrix built for the factor.
        Dim LoopStart As Integer
        Dim MatrixRows As Integer
        Dim MatrixCols As Integer

        ''' <summary>
        ''' The factor's level count under the solver's name: ModelSolver3 reads X(idx).yfi where
        ''' ComputeWeights reads X(idx).ColValue.
        ''' </summary>
        Public Property yfi As Integer
            Get
                Return ColValue
            End Get
            Set(value As Integer)
                ColValue = value
            End Set
        End Property
    End Structure

    ''' <summary>
    ''' Offset of group index's entries in the panel table: LoadPanelColumn, which reads by offset,
    ''' records the group as offset - ConstantHashValue(48), so the offset is the group index plus
    ''' ConstantHashValue(48).
    ''' </summary>
    Public Function GetPanelOffset(ByVal index As Integer) As Integer
        Return index + ConstantTable2.ConstantHashValue(48)
    End Function

    ''' <summary>
    ''' Group a scaled value refers to (Detail.Bucket) from the position chosen in its group list,
    ''' which starts at 0 for group 1.
    ''' </summary>
    Public Function GetBucket(ByVal selection As Integer) As Integer
        Return selection + ConstantTable2.ConstantHashValue(1)
    End Function

    ''' <summary>
    ''' Records a design group that PanelGridOps keeps (one with at least one factor) as the
    ''' RetainedCount-th retained group.
    ''' </summary>
    Public Sub RecRetained(ByVal grp As Integer, ByRef data As PowerWorkspace)
        ReDim Preserve data.RetainedGroups(data.RetainedCount)
        data.RetainedGroups(data.RetainedCount) = grp
    End Sub

End Module
