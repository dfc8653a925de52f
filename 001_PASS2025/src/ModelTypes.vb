''' <summary>
''' Selects strings for a code nn into the caller's Ss, and declares a family of value-type records
''' that nest inside one another. ModelData is the outermost record: it holds an array of LayerData,
''' one CellData plus an array of them, and an array of BoundsHolder. CellData holds its own
''' BoundsHolder array, and BoundsHolder wraps a single Bounds2. GroupRecord separately collects
''' ItemRow entries. The module's own routine never touches these records, and every array field
''' starts as Nothing until a caller allocates it.
''' </summary>
Friend Module ModelTypes
    ''' <summary>
    ''' Each matching case sizes Ss to ConstantHashValue(6) elements and puts the same strings in
    ''' slots ConstantHashValue(8) and ConstantHashValue(7), so cases differ only in slot
    ''' ConstantHashValue(1). An unmatched nn leaves Ss as passed.
    ''' </summary>
    Public Sub FillStatusTexts(ByRef nn As Integer, ByRef Ss() As String)
        Select Case nn
            Case ConstantTable2.ConstantHashValue(233)
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3005038)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3005020)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3005115)
                Exit Sub
            Case ConstantTable2.ConstantHashValue(238)
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3005038)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3005095)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3005020)
                Exit Sub
            ' Matches ConstantHashValue(615) or any nn in the inclusive range from
            ' ConstantHashValue(77) to that value plus ConstantHashValue(2). Earlier cases are
            ' tested first, so a value that also matches one of them never reaches here.
            Case ConstantTable2.ConstantHashValue(615), ConstantTable2.ConstantHashValue(77) To ConstantTable2.ConstantHashValue(77) + ConstantTable2.ConstantHashValue(2)
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3005038)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3003189)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3005020)
                Exit Sub
            ' Same list-and-range form as the previous case. The branch ends at End Select without
            ' Exit Sub, which changes nothing because Visual Basic cases do not fall through.
            Case ConstantTable2.ConstantHashValue(728), ConstantTable2.ConstantHashValue(1550) To ConstantTable2.ConstantHashValue(1550) + ConstantTable2.ConstantHashValue(2)
                ReDim Ss(ConstantTable2.ConstantHashValue(6) - 1)
                Ss(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3003137)
                Ss(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3005020)
                Ss(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3005038)
        End Select
    End Sub

    ''' <summary>
    ''' The arrays declared here, including the three-dimensional Weights3D, are Nothing in a new
    ''' instance until sized with ReDim. Copying the structure copies the array references, so both
    ''' copies share the same arrays.
    ''' </summary>
    Public Structure SampleSet
        Public ss As Integer
        Public Payload As Object
        Public Test() As Integer
        Public Weights3D(,,) As Double
        Public Means() As Double
        Public Variances() As Double
    End Structure

    Public Structure RecordHeader
        Public Code As Integer
        Public Tag As Object
        Public Offset As Integer
        Public Scale As Double
        Public Length As Integer
        Public Span As Integer
        Public Test As Integer
    End Structure

    Public Structure Bounds2
        Public MinX As Double
        Public MinY As Double
        Public MinZ As Double
        Public MaxX As Double
        Public Flags As Integer
        Public Weight As Double
        Public Pressure As Double
        Public Angle As Double
        Public Depth As Double
        Public Stride As Double
        Public Mass As Double
    End Structure

    ''' <summary>
    ''' Holds one Bounds2 by value, so each BoundsHolder in an array carries its own independent
    ''' extent rather than a shared reference.
    ''' </summary>
    Public Structure BoundsHolder
        Public Extent As Bounds2
    End Structure

    Public Structure CellData
        Public Samples() As Double
        Public Minimum As Double
        Public Maximum As Double
        Public Pressure As Double
        Public Gain As Double
        Public Bias As Double
        Public Offset As Double
        Public Shift As Double
        Public Ratio As Double
        Public Attenuation As Double
        Public Decay As Double
        Public Damping As Double
        Public Momentum As Double
        Public Friction As Double
        Public Weights() As Double
        Public Lower As Double
        Public Upper As Double
        Public Values() As Double
        Public Mean As Double
        Public Deviation As Double
        Public Skew As Double
        Public Kurtosis As Double
        Public Energy As Double
        Public Boxes() As BoundsHolder
    End Structure

    Public Structure LayerData
        Public Limits As Bounds2
        Public Inputs() As Double
        Public Outputs() As Double
        Public Rank As Integer
        Public Label As String
        Public Lead As Double
        Public Trail As Double
        Public Value As Object
        Public Count As Integer
        Public Biases() As Double
        Public Gains() As Double
        Public Matrix(,) As Double
    End Structure

    Public Structure ModelData
        Public Alpha As Double
        Public Title As String
        Public Version As Integer
        Public Notes As String
        Public Summary As String
        Public Description As String
        Public Source As String
        Public Target As String
        Public Prefix As String
        Public Suffix As String
        Public Layers() As LayerData
        Public Group() As Object
        Public Width As Integer
        Public Height As Integer
        Public Depth As Integer
        Public Columns As Integer
        Public Rows As Integer
        Public Level As Integer
        Public Mode As Integer
        Public Index2 As Integer
        Public Ids() As Integer
        Public Coordinates() As Double
        Public Left As Integer
        Public Top As Integer
        Public Right As Integer
        Public Bottom As Integer
        Public Margin As Integer
        Public Padding As Integer
        Public Spacing As Integer
        Public Border As Integer
        ''' <summary>
        ''' Primary is stored inline as a value, while Secondary is an array of CellData. Assigning
        ''' Primary to another variable copies its scalar fields but shares its Samples, Weights,
        ''' Values and Boxes arrays.
        ''' </summary>
        Public Primary As CellData
        Public Secondary() As CellData
        Public Regions() As BoundsHolder
    End Structure

    Public Structure ItemRow
        Public Key As Integer
        Public Name As String
        Public Start As Integer
        ''' <summary>
        ''' The brackets let the keyword End serve as a field name.
        ''' </summary>
        Public [End] As Integer
        Public Kind As Integer
    End Structure

    Public Structure GroupRecord
        Public Number As Integer
        Public Title As String
        Public Count As Integer
        Public Caption As String
        Public Indexes() As Integer
        Public First As Integer
        Public Last As Integer
        Public Interval As Integer
        Public Items() As ItemRow
        Public Total As Integer
    End Structure
End Module
