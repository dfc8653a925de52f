''' <summary>
''' Clones look entries element by element, inverts a ratio with a fallback value, and formats stage
''' values as text, blank for stages up to a limit.
''' </summary>
Module GroupSequentialDesigner2

    '==========================================================================================
    '                       Copy looks
    '==========================================================================================

    Private Sub CopyLooks _
        (ByVal lastIndex As Int32,                              ' /I/
ByVal factor As Double,                                         ' /I/
ByRef source() As BoundaryCalculator.LookType,                  ' /I/
ByRef target() As BoundaryCalculator.LookType)                  ' /O/

        Dim j As Int32

        ' Indices 0 through lastIndex inclusive are copied, so both arrays need lastIndex + 1
        ' entries.
        For j = 0 To lastIndex
            target(j) = source(j).Clone
        Next j

    End Sub

    Private Function InverseRatio _
        (ByVal numerator As Double, ByVal denominator As Double) As Double

        Dim tmp As Double

        ' A non-positive denominator or ratio yields ConstantKeyValue(9); e.g. 2 over 8 gives
        ' 0.25, returned as 4.
        If denominator > 0 Then
            tmp = numerator / denominator
        Else : tmp = 0
        End If
        If tmp > 0 Then
            InverseRatio = 1 / tmp
        Else
            InverseRatio = ConstantTable2.ConstantKeyValue(9)
        End If

    End Function

    Private Function FormatStageValue _
    (ByRef stage As Int32, ByRef lastStage As Int32, ByRef value As Double, ByRef formatText As String) As String

        If stage <= lastStage Then
            FormatStageValue = ""
        Else
            ' A value equal to ConstantKeyValue(9) assigns nothing, so the function returns
            ' Nothing.
            If value <> ConstantTable2.ConstantKeyValue(9) Then
                FormatStageValue = TextFormatter.FormatWithPattern(value, formatText)
            End If
        End If

    End Function

End Module
