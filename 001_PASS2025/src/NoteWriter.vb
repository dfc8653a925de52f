''' <summary>
''' Two routines move values between a result set and an `RM1WayType` record. `UpdateNotes` copies
''' the per-step counts from `rm1Way.Ni` into a 1-based array and passes them to
''' `ComputeBoundedStepSize`. It then appends four labelled values to the panel's notes box.
''' `LoadValues` reads rows 1 to 6 of one column of `values` into its outputs, clamps two of them,
''' and zeroes the result fields.
''' </summary>
Module NoteWriter

    Public Sub UpdateNotes(ByRef count As Double, ByRef firstValue As Double, ByRef secondValue As Double, ByRef thirdValue As Double, _
                           ByRef fourthValue As Double, ByRef fifthValue As Double, ByRef rm1Way As PowerTypes.RM1WayType, _
                           ByRef panel As PASS_2025.PanelFrm)

        Dim k As Integer
        ' The array is declared with upper bound `count`, so slots 1 to `count` match `Ni`'s
        ' indices and slot 0 stays unused.
        Dim stepCounts(CInt(count)) As Integer

        For k = 1 To CInt(count)
            stepCounts(k) = CInt(rm1Way.Ni(k))
        Next

        ProbabilityFunctions2.ComputeBoundedStepSize(rm1Way.MCType_Renamed, CInt(count), secondValue, stepCounts, thirdValue, fifthValue)

        ' This complement uses `fifthValue` as the call above leaves it, so it must follow that
        ' call.
        fourthValue = 1.0 - fifthValue
        RichTextFormatter.InsertTaggedText(panel.RichTextBox_Notes, StringTable.GetString(2694152) & CStr(firstValue) & _
                                           StringTable.GetString(2694151) & CStr(secondValue) & _
                                           StringTable.GetString(2694246) & CStr(thirdValue) & _
                                           StringTable.GetString(2694326) & CStr(fourthValue))
        WindowHelpers.HighlightSelectionRed()

    End Sub

    Public Sub LoadValues(ByRef firstResult As Integer, ByRef secondResult As Integer, ByRef column As Integer, _
                          ByRef output1 As Double, ByRef output2 As Double, ByRef row1Value As Double, ByRef row2Value As Double, _
                          ByRef row3Value As Double, ByRef row4Value As Double, ByRef values As Double(,), ByRef complement As Double, _
                          ByRef row5Value As Double, ByRef row6Value As Double, ByRef rm1Way As PowerTypes.RM1WayType)

        firstResult = 0
        secondResult = 0
        row1Value = values(1, column)
        row2Value = values(2, column)
        row3Value = values(3, column)
        row4Value = values(4, column)
        row5Value = values(5, column)
        row6Value = values(6, column)
        ' The complement is taken from row 6 as read, since row 6 is never clamped.
        complement = 1.0 - row6Value

        ' Row 4 has a floor of 1: 0.4 becomes 1, 3.2 stays.
        If row4Value < 1.0 Then
            row4Value = 1.0
        End If
        If row2Value <= 0 Then
            row2Value = ConstantTable2.ConstantKeyValue(47)
        End If
        output1 = 0
        output2 = 0

    End Sub

End Module
