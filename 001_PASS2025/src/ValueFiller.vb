''' <summary>
''' Replaces the caller's texts array with a fresh one and fills three of its slots, one from the
''' item's procedure record and two from StringTable. The order of the steps comes from a loop of
''' three XOR-keyed state variables, and the loop ends at case -178.
''' </summary>
Module ValueFiller
    Public Sub FillValues(ByRef itemIndex As Integer, _
 ByRef texts() As String)
        Dim valueState As Integer
        Dim stepState As Integer
        Dim dispatchState As Integer

        ' ReDim without Preserve discards whatever the caller had in texts, so slots not written
        ' below are left as Nothing. The array has ConstantHashValue(6) elements.
        ReDim texts(ConstantTable2.ConstantHashValue(6) - 1)
        GoTo L5
L0:
        valueState = valueState Xor ConstantTable2.ConstantHashValue(678)
        GoTo L4
L1:
        stepState = stepState Xor ConstantTable2.ConstantHashValue(208)
        GoTo L3
L2:
        dispatchState = dispatchState Xor ConstantTable2.ConstantHashValue(271)
        Select Case dispatchState
            Case -184
                GoTo L4
            Case -183
                Select Case stepState
                    Case -173
                        GoTo L5
                    Case -172
                        GoTo L6
                    Case -171
                        GoTo L7
                End Select
                dispatchState = -25
                GoTo L2
            Case -182
                GoTo L1
        End Select
L3:
        dispatchState = PASS_2025.ShapeFrm2.ComputeSelectorCode(122)
        GoTo L2
L4:
        stepState = PASS_2025.ShapeFrm2.ComputeSelectorCode(118)
        dispatchState = -27
        GoTo L2
L5:
        valueState = SampleSizeCalculator2.SelectConstant(70)
        stepState = -26
        GoTo L1
L6:
        ' valueState picks which slot to fill next. Any value not listed sends control back
        ' through stepState until a listed one comes up.
        Select Case valueState
            Case -181
                ' itemIndex must be a valid index into GlobalState.Procedures, or this line throws.
                texts(ConstantTable2.ConstantHashValue(1)) = GlobalState.Procedures(itemIndex).atbw
                valueState = SampleSizeCalculator2.SelectConstant(78)
                GoTo L0
            Case -180
                ' These two slots take fixed StringTable entries and do not depend on itemIndex.
                texts(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(3004891)
                valueState = -8
                GoTo L0
            Case -179
                texts(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(3004865)
                valueState = -5
                GoTo L0
            Case -178
                Exit Sub
            Case Else
                stepState = -32
                GoTo L1
        End Select
L7:
        GoTo L0
    End Sub

End Module
