''' <summary>
''' Reads one column of a two-dimensional Double array into ByRef outputs, forces a pair of limits
''' to fixed signs and writes them back, and separately computes power and beta for a mean tested
''' against two limits. SyncRowValues runs three loops in a fixed sequence: limits first, then
''' write-back and a lower clamp, then values derived for the tail. rowIndex is passed on only to
''' SectionCalculator2.InterpolateValue. ComputeProbability splits into a normal route and an OwensQ
''' route, in the same way as its namesake in MatrixColumnSync, and reads only its own arguments.
''' </summary>
Module MatrixRowSync

    ''' <summary>
    ''' Every output is ByRef. status and limitFlag get the ConstantHashValue(0) entry, value1 to
    ''' value14 receive entries or derived numbers, and the array is written in rows
    ''' ConstantHashValue(15) and ConstantHashValue(8) of the column chosen by columnIndex.
    ''' </summary>
    Private Sub SyncRowValues(ByRef status As Integer, ByRef limitFlag As Integer, ByRef columnIndex As Integer, ByRef value1 As Double, ByRef value2 As Double, ByRef value3 As Double, ByRef rowIndex As Integer, ByRef value4 As Double, ByRef value5 As Double, ByRef value6 As Double, ByRef value7 As Double, ByRef value8 As Double, ByRef value9 As Double, ByRef value10 As Double, ByRef value11 As Double, ByRef value12 As Double, ByRef value13 As Double, ByRef value14 As Double, ByRef matrix(,) As Double, ByRef meanType As PowerTypes.PASSBioMeanType)
        Dim headState As Integer
        Dim middleState As Integer
        Dim tailState As Integer

        status = ConstantTable2.ConstantHashValue(0)
        GoTo StartHead
HeadStep:
        ' At HeadStep, headState is XORed with a table entry and the result selects the next case.
        ' Each case sets headState again before jumping back, and the loop ends only at
        ' StoreLimit.
        headState = headState Xor ConstantTable2.ConstantHashValue(52)
        Select Case headState
            Case 172
                ' When LimitsEqual differs from the ConstantHashValue(1) entry, RestoreLimits sets
                ' both limits directly and overwrites anything the other head cases produced.
                If meanType.LimitsEqual <> ConstantTable2.ConstantHashValue(1) Then
                    GoTo RestoreLimits
                End If
                GoTo ContinueHead
            Case 173
                limitFlag = ConstantTable2.ConstantHashValue(0)
                headState = 3
                GoTo HeadStep
            Case 174
                value3 = matrix(ConstantTable2.ConstantHashValue(1), columnIndex)
                headState = 29
                GoTo HeadStep
            Case 175
                ' value8 = -|value9|, so on this path the two limits are equal in size and
                ' opposite in sign, and value8 is never positive.
                value8 = -Math.Abs(value9)
                headState = 31
                GoTo HeadStep
            Case 176
                ' This is the only place rowIndex is used. The call also receives three row
                ' selectors, value4 to value7 and the array.
                SectionCalculator2.InterpolateValue(columnIndex, rowIndex, ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(7), value4, value5, value6, value7, matrix)
                headState = 1
                GoTo HeadStep
            Case 177
                ' Math.Abs makes value9 non-negative whatever sign the stored entry has.
                value9 = Math.Abs(matrix(ConstantTable2.ConstantHashValue(8), columnIndex))
                headState = 2
                GoTo HeadStep
            Case 178
                GoTo StoreLimit
        End Select
StartHead:
        headState = ConstantTable2.ConstantHashValue(0)
        GoTo HeadStep
RestoreLimits:
        ' Unlike the matching step in MatrixColumnSync, both limits get fixed signs here. For
        ' example, stored entries -2 in row ConstantHashValue(8) and 3 in row
        ' ConstantHashValue(15) become value9 = 2 and value8 = -3.
        value9 = Math.Abs(matrix(ConstantTable2.ConstantHashValue(8), columnIndex))
        value8 = -Math.Abs(matrix(ConstantTable2.ConstantHashValue(15), columnIndex))
StoreLimit:
        ' Control arrives from case 178 or by falling through RestoreLimits. value8 is stored back
        ' here, and case 177 of the next loop stores value9, so both limit rows match the outputs.
        matrix(ConstantTable2.ConstantHashValue(15), columnIndex) = value8
        GoTo StartMiddle
MiddleStep:
        middleState = middleState Xor ConstantTable2.ConstantHashValue(52)
        Select Case middleState
            Case 177
                matrix(ConstantTable2.ConstantHashValue(8), columnIndex) = value9
                middleState = ConstantTable2.ConstantHashValue(9)
                GoTo MiddleStep
            Case 178
                value10 = matrix(ConstantTable2.ConstantHashValue(25), columnIndex)
                middleState = 30
                GoTo MiddleStep
            Case 179
                ' Only a value below the ConstantKeyValue(0) entry can reach ClampMiddle, through
                ' case 180. There value10 is raised to that entry in the ByRef argument only; the
                ' array keeps its stored value.
                If Not (value10 < ConstantTable2.ConstantKeyValue(0)) Then
                    GoTo ReadTail
                End If
                middleState = 25
                GoTo MiddleStep
            Case 180
                GoTo ClampMiddle
        End Select
StartMiddle:
        middleState = ConstantTable2.ConstantHashValue(30)
        GoTo MiddleStep
ClampMiddle:
        value10 = ConstantTable2.ConstantKeyValue(0)
ReadTail:
        value11 = matrix(ConstantTable2.ConstantHashValue(6), columnIndex)
        GoTo StartTail
TailStep:
        tailState = tailState Xor ConstantTable2.ConstantHashValue(50)
        Select Case tailState
            Case 184
                value12 = ConstantTable2.ConstantKeyValue(0) - value13
                tailState = ConstantTable2.ConstantHashValue(26)
                GoTo TailStep
            Case 185
                ' value13 comes from row ConstantHashValue(24). Case 184 stores its complement
                ' against the ConstantKeyValue(0) entry in value12, and case 187 copies it into
                ' value14. As a result, value12 + value13 equals that entry up to rounding.
                value13 = matrix(ConstantTable2.ConstantHashValue(24), columnIndex)
                tailState = 23
                GoTo TailStep
            Case 186
                ' value1 and value2 are not read from the array; each gets the ConstantKeyValue(9)
                ' entry.
                value2 = ConstantTable2.ConstantKeyValue(9)
                tailState = 17
                GoTo TailStep
            Case 187
                value14 = value13
                tailState = 20
                GoTo TailStep
            Case 188
                value1 = ConstantTable2.ConstantKeyValue(9)
                GoTo ContinueTail
            Case 189
                ' Case 189 is the only exit from the sub.
                Exit Sub
        End Select
StartTail:
        tailState = ConstantTable2.ConstantHashValue(41)
        GoTo TailStep
ContinueHead:
        headState = 28
        GoTo HeadStep
ContinueTail:
        tailState = 22
        GoTo TailStep
    End Sub

    ''' <summary>
    ''' Returns power and beta for mean tested against lowerLimit and upperLimit, using deviation
    ''' and sampleSize to form the standard error. No other argument is written. When useNormal is
    ''' False, the critical value comes from a Student t quantile with sampleSize minus the
    ''' ConstantKeyValue(0) entry degrees of freedom, and power then comes from two OwensQ calls.
    ''' </summary>
    Private Sub ComputeProbability(ByRef alpha As Double, ByRef mean As Double, ByRef lowerLimit As Double, ByRef upperLimit As Double, ByRef deviation As Double, ByRef sampleSize As Double, ByRef power As Double, ByRef beta As Double, ByVal useNormal As Boolean)
        Dim slope As Double
        Dim degrees As Double
        Dim firstValue As Double
        Dim secondValue As Double
        Dim lowerDistance As Double
        Dim upperDistance As Double
        Dim positiveCritical As Double
        Dim negativeCritical As Double
        Dim normalFlag As Integer
        Dim setupState As Integer
        Dim skipNormal As Integer
        Dim normalState As Integer
        Dim seriesState As Integer

        If useNormal Then
            normalFlag = 0
        Else
            normalFlag = 1
        End If
        Dim criticalValue As Double
        Dim standardError As Double
        Dim argument As Double
        ' alpha is not divided here. The same critical value is used against both limits, with its
        ' sign flipped for the upper one.
        If normalFlag = 0 Then
            argument = ConstantTable2.ConstantKeyValue(0) - alpha
            criticalValue = ApproximationMath.StandardNormalQuantile(argument)
        Else
            ' degrees is set only on this branch. The normal route does not need it, because it
            ' reaches StoreResult before the series code.
            degrees = sampleSize - ConstantTable2.ConstantKeyValue(0)
            argument = ConstantTable2.ConstantKeyValue(0) - alpha
            criticalValue = ApproximationMath.StudentTQuantile(argument, degrees)
        End If
        ' For example, with ConstantKeyValue(0) / sampleSize equal to 1/16 and deviation 8,
        ' standardError is 2. A mean 5 below upperLimit then gives upperDistance = -2.5.
        standardError = deviation * Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / sampleSize)
        GoTo StartSetup
SetupStep:
        setupState = setupState Xor ConstantTable2.ConstantHashValue(637)
        Select Case setupState
            Case 172
                ' A False useNormal jumps to MarkSeries and the OwensQ route. Otherwise case 177
                ' clears skipNormal, and the normal route runs.
                If Not useNormal Then
                    GoTo MarkSeries
                End If
                setupState = 9
                GoTo SetupStep
            Case 173
                lowerDistance = (mean - lowerLimit) / standardError
                setupState = ConstantTable2.ConstantHashValue(86)
                GoTo SetupStep
            Case 174
                negativeCritical = -criticalValue
                setupState = 20
                GoTo SetupStep
            Case 175
                upperDistance = (mean - upperLimit) / standardError
                setupState = 8
                GoTo SetupStep
            Case 176
                positiveCritical = criticalValue
                setupState = 22
                GoTo SetupStep
            Case 177
                skipNormal = 0
                GoTo CheckNormal
        End Select
StartSetup:
        setupState = ConstantTable2.ConstantHashValue(41)
        GoTo SetupStep
MarkSeries:
        skipNormal = 1
CheckNormal:
        If skipNormal = 0 Then
            ' The normal path takes power as the tail value at -upperDistance - criticalValue minus
            ' the tail value at -lowerDistance + criticalValue, and skips the series steps.
            argument = -lowerDistance + positiveCritical
            GoTo StartNormal
NormalStep:
            normalState = normalState Xor ConstantTable2.ConstantHashValue(52)
            Select Case normalState
                Case 183
                    firstValue = ApproximationMath.StandardNormalCdf(argument)
                    normalState = 20
                    GoTo NormalStep
                Case 184
                    secondValue = ApproximationMath.StandardNormalCdf(argument)
                    normalState = ConstantTable2.ConstantHashValue(86)
                    GoTo NormalStep
                Case 185
                    argument = -upperDistance + negativeCritical
                    normalState = 21
                    GoTo NormalStep
                Case 186
                    GoTo StoreResult
            End Select
StartNormal:
            normalState = ConstantTable2.ConstantHashValue(66)
            GoTo NormalStep
        End If
        ' The series route divides both critical values by the square root of degrees. A negative
        ' degrees gives NaN here, and NaN passes both clamps unchanged.
        secondValue = Math.Sqrt(degrees)
        GoTo StartSeries
SeriesStep:
        seriesState = seriesState Xor ConstantTable2.ConstantHashValue(53)
        Select Case seriesState
            Case -177
                firstValue = positiveCritical / secondValue
                seriesState = -1
                GoTo SeriesStep
            Case -176
                ' This guard keeps ComputeSlope from dividing by zero when the scaled critical
                ' values are equal. In that case slope is set from the plain difference of the
                ' distances.
                If firstValue <> secondValue Then
                    GoTo ComputeSlope
                End If
                seriesState = -4
                GoTo SeriesStep
            Case -175
                secondValue = negativeCritical / secondValue
                seriesState = -2
                GoTo SeriesStep
            Case -174
                slope = lowerDistance - upperDistance
                seriesState = TrialBoundsThree.GetCaseValue(97)
                GoTo SeriesStep
            Case -173
                GoTo SumSeries
        End Select
StartSeries:
        seriesState = TrialBoundsThree.GetCaseValue(103)
        GoTo SeriesStep
ComputeSlope:
        slope = (lowerDistance - upperDistance) / (firstValue - secondValue)
SumSeries:
        firstValue = ApproximationMath.OwensQ(degrees, positiveCritical, lowerDistance, slope)
        ' When upperDistance equals the ConstantKeyValue(5) entry, alpha takes the place of the
        ' second OwensQ result.
        If upperDistance <> ConstantTable2.ConstantKeyValue(5) Then
            secondValue = ApproximationMath.OwensQ(degrees, negativeCritical, upperDistance, slope)
        Else
            secondValue = alpha
        End If
StoreResult:
        power = secondValue - firstValue
        ' power is held between the ConstantKeyValue(5) and ConstantKeyValue(0) entries, so beta,
        ' its complement, stays within the same range.
        If power < ConstantTable2.ConstantKeyValue(5) Then
            power = ConstantTable2.ConstantKeyValue(5)
        End If
        If power > ConstantTable2.ConstantKeyValue(0) Then
            power = ConstantTable2.ConstantKeyValue(0)
        End If
        beta = ConstantTable2.ConstantKeyValue(0) - power
    End Sub

End Module
