Partial Module ArrayHelpers

    Partial Public Structure DropoutType

        ''' <summary>
        ''' The full initialiser of the dropout record: every private field is set from one
        ''' argument, in the order the fields are declared. Configure is the one-group call and
        ''' passes 0 or "" for the group-two and group-set arguments. The flags arrive as Int32 or
        ''' Object and count as set when they are non-zero (or True). The N table gets rows 1 to 3
        ''' and columns up to nCapacity, the room that Add needs (Add never grows it), and starts
        ''' empty (NCount 0). With equal rates, group two takes group one's percent. A percent that
        ''' is not a number is stored as 0, which AdjustForDropout treats as no dropout.
        ''' </summary>
        Private Sub InitializeFields(ByVal procTypeValue As Int32, ByVal showReport As Object, ByVal ratesEqualFlag As Int32, ByVal percentValue1 As Object, ByVal showAverageFlag As Int32, ByVal groupSetCount As Int32, ByVal solveN1Flag As Int32, ByVal solveN2Flag As Int32, ByVal startCount As Int32, ByVal nCapacity As Int32, ByVal percentValue2 As Double, ByVal items() As Double, ByVal nLabel As String, ByVal dLabel As String, ByVal group1Label As String, ByVal group2Label As String, ByVal showDefs As Boolean, ByVal prefix As String)

            ProcType = procTypeValue
            ShowDropoutReport = IsSet(showReport)
            RatesEqual = ratesEqualFlag <> 0

            If IsNumeric(percentValue1) Then
                Percent1 = CDbl(percentValue1)
            Else
                Percent1 = 0
            End If
            If RatesEqual Then
                Percent2 = Percent1
            Else
                Percent2 = percentValue2
            End If

            ShowAverageN = showAverageFlag <> 0
            SolvingForN1 = solveN1Flag <> 0
            SolvingForN2 = solveN2Flag <> 0

            ' Add starts writing at column NCount + 1, so the table is sized past the start
            ' count as well as to the capacity asked for.
            If nCapacity < 0 Then nCapacity = 0
            NCount = If(startCount > 0, startCount, 0)
            ReDim N(3, Math.Max(nCapacity, NCount) + 1)

            NString = nLabel
            DString = dLabel
            Grp1String = group1Label
            Grp2String = group2Label

            GroupItems = items
            If items Is Nothing Then
                NumGroupItems = 0
            Else
                NumGroupItems = items.GetUpperBound(0)
            End If
            ReDim GroupSet(NumGroupItems)

            NumGroupSets = If(groupSetCount > 0, groupSetCount, 0)
            ReDim GroupSetTotalN(NumGroupSets)
            ReDim GroupSetAveN(NumGroupSets)

            ShowDefinitions = showDefs
            GroupNamePrefix = prefix

        End Sub

        Private Shared Function IsSet(ByVal value As Object) As Boolean
            If value Is Nothing Then Return False
            If TypeOf value Is Boolean Then Return CBool(value)
            If IsNumeric(value) Then Return CDbl(value) <> 0
            Return False
        End Function

    End Structure

End Module
