''' <summary>
''' Works on one column of a numeric table. CalculateSection reads fixed rows of that column into
''' its ByRef outputs and has InterpolateValue derive a combined value. It then rescales that value
''' by a sample size and passes the results on to BoundaryMath.ApplyBoundaryStep. InterpolateValue
''' chooses by CalcType among a single row, two rows combined with a third, or a scaled single row.
''' </summary>
Module SectionCalculator2

    ''' <summary>
    ''' Every argument is ByRef and most serve as outputs. Data must hold every row index used here
    ''' in column ColumnIndex.
    ''' </summary>
    Private Sub CalculateSection(ByRef StepIndex As Integer, ByRef StatusCode As Integer, ByRef ColumnIndex As Integer, ByRef LowerBound As Double, ByRef UpperBound As Double, ByRef BaseValue As Double, ByRef CalcType As Integer, ByRef Interpolated As Double, ByRef Value1 As Double, ByRef Value2 As Double, ByRef Correlation As Double, ByRef Limit As Double, ByRef Fraction As Double, ByRef SampleSize As Double, ByRef Data As Double(,), ByRef Multiplier As Double, ByRef Scaled As Double, ByRef Complement As Double, ByRef Param1 As Double, ByRef Param2 As Double, ByRef Param3 As Double, ByRef Param4 As Double, ByRef Inputs As PassStructures.EquivalenceInputSet)

        Dim Boundary As Double

        StepIndex = ConstantTable2.ConstantHashValue(0)
        StatusCode = ConstantTable2.ConstantHashValue(0)
        BaseValue = Data(ConstantTable2.ConstantHashValue(1), ColumnIndex)
        InterpolateValue(ColumnIndex, CalcType, ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(7), Interpolated, Value1, Value2, Correlation, Data)
        Limit = Data(ConstantTable2.ConstantHashValue(15), ColumnIndex)
        Fraction = Data(ConstantTable2.ConstantHashValue(8), ColumnIndex)
        ' Fix truncates toward zero. The result is then raised to at least ConstantKeyValue(0), so
        ' the square root and division below never see a smaller sample size.
        SampleSize = Fix(Data(ConstantTable2.ConstantHashValue(6), ColumnIndex) * Multiplier)
        If SampleSize < ConstantTable2.ConstantKeyValue(0) Then
            SampleSize = ConstantTable2.ConstantKeyValue(0)
        End If
        Scaled = BoundaryMath.ScaleByRoot(Interpolated, SampleSize, Inputs.PopulationSize) * Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / SampleSize)
        Complement = ConstantTable2.ConstantKeyValue(0) - Fraction
        BoundaryMath.ApplyBoundaryStep(Limit, Boundary, SampleSize, Param1, Param2, Param3, Param4, Scaled, Inputs)
        LowerBound = ConstantTable2.ConstantKeyValue(9)
        UpperBound = ConstantTable2.ConstantKeyValue(9)

    End Sub

    ''' <summary>
    ''' Value1, Value2 and Correlation are first set to ConstantKeyValue(9), so cases 0 and 3 leave
    ''' them at that value. A CalcType outside 0 to 3 leaves Result unchanged.
    ''' </summary>
    Friend Sub InterpolateValue(ByVal Column As Integer, ByVal CalcType As Integer, ByRef Row1 As Integer, ByRef Row2 As Integer, ByRef Row3 As Integer, ByRef Result As Double, ByRef Value1 As Double, ByRef Value2 As Double, ByRef Correlation As Double, ByRef Data As Double(,))

        Dim SelectedType As Integer

        Value1 = ConstantTable2.ConstantKeyValue(9)
        Value2 = ConstantTable2.ConstantKeyValue(9)
        Correlation = ConstantTable2.ConstantKeyValue(9)
        SelectedType = CalcType

        Select Case SelectedType
            Case 0
                Result = Data(Row1, Column)
            Case 1, 2
                ' When CalcType equals ConstantHashValue(1), both values come from Row1; otherwise
                ' they come from Row1 and Row2.
                If CalcType = ConstantTable2.ConstantHashValue(1) Then
                    Value1 = Data(Row1, Column)
                    Value2 = Data(Row1, Column)
                Else
                    Value1 = Data(Row1, Column)
                    Value2 = Data(Row2, Column)
                End If
                Correlation = Data(Row3, Column)
                ' Takes the square root of Value1 and Value2, each raised to ConstantKeyValue(8),
                ' minus ConstantKeyValue(8) times their product times Correlation. Math.Sqrt
                ' returns NaN if that total is negative.
                Result = Math.Sqrt(Value1 ^ ConstantTable2.ConstantKeyValue(8) + Value2 ^ ConstantTable2.ConstantKeyValue(8) - ConstantTable2.ConstantKeyValue(8) * Value1 * Value2 * Correlation)
            Case 3
                Result = GlobalState.ajuz * Data(Row1, Column)
        End Select

    End Sub

    Private Enum CosineTerm
        Base = 1
        Depth = 2
        Sigma = 3
        Gamma2 = 4
        Alpha = 5
        Power = 6
        Count2 = 7
    End Enum

End Module
