''' <summary>
''' Holds two private helpers. ComputeComplementRatio returns ConstantKeyValue(0) minus
''' numerator/denominator, dividing only when the denominator exceeds ConstantKeyValue(5), and gives
''' ConstantKeyValue(9) otherwise. ParseBoundedValue trims and upper-cases the input's text and
''' converts it with CDbl only when NumericHelpers.IsNumericText's result differs from
''' ConstantHashValue(0). It then clamps that value into the range ConstantKeyValue(10) to
''' ConstantKeyValue(149), and returns GlobalState.DefaultValue for non-numeric text.
''' </summary>
Module CurveSettingsLoader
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
