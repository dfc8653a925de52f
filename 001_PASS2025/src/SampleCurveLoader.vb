''' <summary>
''' Carries the same two private helpers. ComputeComplementRatio subtracts numerator/denominator
''' from ConstantKeyValue(0) only when the denominator exceeds ConstantKeyValue(5), and gives
''' ConstantKeyValue(9) otherwise. ParseBoundedValue upper-cases the trimmed text and converts it
''' with CDbl when IsNumericText's result differs from ConstantHashValue(0). It then clamps the
''' value between ConstantKeyValue(10) and ConstantKeyValue(149), and falls back to
''' GlobalState.DefaultValue for non-numeric text.
''' </summary>
Module SampleCurveLoader
    Private Function ComputeComplementRatio(ByVal numerator As Double, ByVal denominator As Double) As Double
        Dim result As Double
        If denominator > ConstantTable2.ConstantKeyValue(5) Then
            result = ConstantTable2.ConstantKeyValue(0) - numerator / denominator
        Else
            result = ConstantTable2.ConstantKeyValue(9)
        End If
        Return result
    End Function

    Private Function ParseBoundedValue(ByVal value As Object) As Double
        Dim text As String = UCase(Trim(CStr(value)))
        Dim result As Double = GlobalState.DefaultValue
        Dim notNumeric As Integer
        If NumericHelpers.IsNumericText(text) <> ConstantTable2.ConstantHashValue(0) Then
            notNumeric = 0
        Else
            notNumeric = 1
        End If
        If notNumeric = 0 Then
            result = CDbl(text)
            If result < ConstantTable2.ConstantKeyValue(10) Then
                result = ConstantTable2.ConstantKeyValue(10)
            End If
            If result > ConstantTable2.ConstantKeyValue(149) Then
                result = ConstantTable2.ConstantKeyValue(149)
            End If
        End If
        Return result
    End Function
End Module
