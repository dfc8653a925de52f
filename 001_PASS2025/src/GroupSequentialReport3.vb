''' <summary>
''' Helpers that copy arrays of look entries, derive an information value from a spread and a count,
''' map a boundary onto a Student t scale, and format report cells; the methods share no state and
''' none calls another.
''' </summary>
Friend Module GroupSequentialReport3

    Private Sub CopyLookArray(ByVal lastIndex As Integer, ByVal factor As Double, ByRef source() As BoundaryCalculator.LookType, ByRef target() As BoundaryCalculator.LookType)
        Dim h As Integer = ConstantTable2.ConstantHashValue(0)

        While h <= lastIndex
            ' Each slot gets the result of Clone rather than the source reference, walking from
            ' the first hash constant up to lastIndex in steps of the second.
            target(h) = CType(source(h).Clone(), BoundaryCalculator.LookType)
            h = h + ConstantTable2.ConstantHashValue(1)
        End While
    End Sub

    Private Function ComputeInfoValue(ByVal sigma As Double, ByVal n As Double) As Double
        ' For example, sigma 2 and n 4 give 1; n of zero yields an infinite or NaN Double rather
        ' than an exception.
        Dim d As Double = sigma * sigma / n

        If d > ConstantTable2.ConstantKeyValue(5) Then
            d = ConstantTable2.ConstantKeyValue(0) / d
        End If
        Return d
    End Function

    Public Function ResolveBoundary(ByVal boundary As Double, ByVal degreesOfFreedom As Double, ByVal limit As Double, ByVal mode As Integer) As Double
        Dim result As Double

        ' The sentinel and the two limits pass through unchanged, before any conversion.
        If boundary = ConstantTable2.ConstantKeyValue(9) Then
            result = ConstantTable2.ConstantKeyValue(9)
        ElseIf boundary = -limit Then
            result = -limit
        ElseIf boundary = limit Then
            result = limit
        ElseIf mode = ConstantTable2.ConstantHashValue(1) Then
            result = boundary
        Else
            ' The boundary becomes a normal-tail probability, then the matching t quantile for the
            ' given degrees of freedom.
            Dim tailValue As Double = ApproximationMath.StandardNormalCdf(boundary)
            result = ApproximationMath.StudentTQuantileCappedNormalFallback(tailValue, degreesOfFreedom)
        End If
        Return result
    End Function

    Private Function FormatCellValue(ByRef index As Integer, ByRef limit As Integer, ByRef value As Double, ByRef formatText As String) As String
        Dim result As String

        If index <= limit Then
            result = ""
        ElseIf value <> ConstantTable2.ConstantKeyValue(9) Then
            result = TextFormatter.FormatWithPattern(value, formatText)
        End If
        Return result
    End Function

End Module
