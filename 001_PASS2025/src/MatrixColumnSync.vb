''' <summary>
''' Copies one column of a two-dimensional Double array into ByRef outputs, adjusts a pair of limits
''' and writes them back, and separately computes power and beta for a mean tested against a lower
''' and an upper limit. SyncColumnValues runs three dispatch loops one after another. The first
''' reads the limits and, depending on meanType.LimitsEqual, either derives one limit from the other
''' or keeps both as stored. The second writes the limits back and raises a small value to the
''' ConstantKeyValue(0) entry. The third reads the remaining entries and derives a complement.
''' ComputeProbability does not use the array and returns its results only through power and beta.
''' </summary>
Module MatrixColumnSync

    ''' <summary>
    ''' All results leave through ByRef arguments. status and limitFlag get the ConstantHashValue(0)
    ''' entry, and value1 to value11 receive column entries or values derived from them. In the
    ''' array, row ConstantHashValue(12) is overwritten with value5 and row ConstantHashValue(7)
    ''' with value6. Every array access uses columnIndex, so it must lie within the array's second
    ''' dimension, or an IndexOutOfRangeException is raised.
    ''' </summary>
    Private Sub SyncColumnValues(ByRef status As Integer, ByRef limitFlag As Integer, ByRef columnIndex As Integer, ByRef value1 As Double, ByRef value2 As Double, ByRef value3 As Double, ByRef value4 As Double, ByRef value5 As Double, ByRef value6 As Double, ByRef value7 As Double, ByRef value8 As Double, ByRef value9 As Double, ByRef value10 As Double, ByRef value11 As Double, ByRef matrix(,) As Double, ByRef meanType As PowerTypes.PASSBioMeanType)
        ' Each state variable drives one loop. At the loop's step label it is XORed with a table
        ' entry, and the result picks the case to run, so every case does its work and also sets
        ' the value that leads to the next case.
        Dim tailState As Integer
        Dim middleState As Integer
        Dim headState As Integer

        ' status is set before any loop runs, so it holds the ConstantHashValue(0) entry whichever
        ' path the limits take.
        status = ConstantTable2.ConstantHashValue(0)
        GoTo StartHead
HeadStep:
        headState = headState Xor ConstantTable2.ConstantHashValue(208)
        Select Case headState
            Case -174
                ' value6 holds the magnitude of the row ConstantHashValue(7) entry, so it is never
                ' negative. Case -173 turns it into value5 = -|value6|, which gives limits equal
                ' in size and opposite in sign.
                value6 = Math.Abs(matrix(ConstantTable2.ConstantHashValue(7), columnIndex))
                GoTo ContinueHead
            Case -173
                value5 = -Math.Abs(value6)
                headState = -21
                GoTo HeadStep
            Case -172
                value4 = matrix(ConstantTable2.ConstantHashValue(2), columnIndex)
                headState = PASS_2025.ShapeFrm2.ComputeSelectorCode(116)
                GoTo HeadStep
            Case -171
                value3 = matrix(ConstantTable2.ConstantHashValue(1), columnIndex)
                headState = -25
                GoTo HeadStep
            Case -170
                ' When LimitsEqual differs from the ConstantHashValue(1) entry, control jumps to
                ' RestoreLimits. That step replaces any value6 and value5 already set by the
                ' symmetric cases.
                If meanType.LimitsEqual <> ConstantTable2.ConstantHashValue(1) Then
                    GoTo RestoreLimits
                End If
                headState = -31
                GoTo HeadStep
            Case -169
                limitFlag = ConstantTable2.ConstantHashValue(0)
                headState = -26
                GoTo HeadStep
            Case -168
                GoTo StoreLimit
        End Select
StartHead:
        headState = SampleSizeCalculator2.SelectConstant(73)
        GoTo HeadStep
RestoreLimits:
        ' No Math.Abs is applied here, so both limits keep the signs stored in rows
        ' ConstantHashValue(7) and ConstantHashValue(12), unlike the -|value6| form used in case
        ' -173.
        value6 = matrix(ConstantTable2.ConstantHashValue(7), columnIndex)
        value5 = matrix(ConstantTable2.ConstantHashValue(12), columnIndex)
StoreLimit:
        ' Control arrives here from case -168 or by falling through RestoreLimits. Writing value5
        ' back to row ConstantHashValue(12) makes the array hold the same limit the caller
        ' receives, on either path.
        matrix(ConstantTable2.ConstantHashValue(12), columnIndex) = value5
        GoTo StartMiddle
MiddleStep:
        middleState = middleState Xor ConstantTable2.ConstantHashValue(62)
        Select Case middleState
            Case 179
                ' Writing value6 back to row ConstantHashValue(7) completes the pair, so after
                ' this sub both limit rows of the column match the ByRef outputs.
                matrix(ConstantTable2.ConstantHashValue(7), columnIndex) = value6
                middleState = 6
                GoTo MiddleStep
            Case 180
                value7 = matrix(ConstantTable2.ConstantHashValue(15), columnIndex)
                middleState = 7
                GoTo MiddleStep
            Case 181
                ' A value at or above the ConstantKeyValue(0) entry goes straight to ReadTail
                ' unchanged. ClampMiddle can be reached only through case 182, and it raises
                ' value7 to that entry. The raised value stays in the ByRef argument only and is
                ' not written back to the array.
                If Not (value7 < ConstantTable2.ConstantKeyValue(0)) Then
                    GoTo ReadTail
                End If
                middleState = ConstantTable2.ConstantHashValue(7)
                GoTo MiddleStep
            Case 182
                GoTo ClampMiddle
        End Select
StartMiddle:
        middleState = ConstantTable2.ConstantHashValue(1)
        GoTo MiddleStep
ClampMiddle:
        value7 = ConstantTable2.ConstantKeyValue(0)
ReadTail:
        value8 = matrix(ConstantTable2.ConstantHashValue(8), columnIndex)
        GoTo StartTail
TailStep:
        tailState = tailState Xor ConstantTable2.ConstantHashValue(636)
        Select Case tailState
            Case 184
                ' value10 comes from row ConstantHashValue(6). Case 186 stores its complement
                ' against the ConstantKeyValue(0) entry in value9, and case 188 copies value10
                ' unchanged into value11. As a result, value9 + value10 equals that entry up to
                ' floating-point rounding.
                value10 = matrix(ConstantTable2.ConstantHashValue(6), columnIndex)
                tailState = 12
                GoTo TailStep
            Case 185
                ' value1 and value2 are not read from the array; each gets the ConstantKeyValue(9)
                ' entry.
                value2 = ConstantTable2.ConstantKeyValue(9)
                tailState = ConstantTable2.ConstantHashValue(48)
                GoTo TailStep
            Case 186
                value9 = ConstantTable2.ConstantKeyValue(0) - value10
                tailState = 11
                GoTo TailStep
            Case 187
                value1 = ConstantTable2.ConstantKeyValue(9)
                tailState = 9
                GoTo TailStep
            Case 188
                value11 = value10
                GoTo ContinueTail
            Case 189
                ' Case 189 is the only exit from the sub.
                Exit Sub
        End Select
StartTail:
        tailState = ConstantTable2.ConstantHashValue(24)
        GoTo TailStep
ContinueHead:
        headState = -32
        GoTo HeadStep
ContinueTail:
        tailState = 10
        GoTo TailStep
    End Sub

    ''' <summary>
    ''' Computes power and beta for mean against both lowerLimit and upperLimit. When useNormal is
    ''' set, StandardNormalQuantile gives the critical value. Otherwise StudentTQuantile gives it, with
    ''' degrees = sampleSize minus the ConstantKeyValue(0) entry. Only power and beta are written.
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

        ' normalFlag only chooses how the critical value is found. The later branch between the
        ' normal and OwensQ routes tests useNormal directly.
        If useNormal Then
            normalFlag = 0
        Else
            normalFlag = 1
        End If
        Dim criticalValue As Double
        Dim standardError As Double
        Dim argument As Double
        If normalFlag = 0 Then
            argument = ConstantTable2.ConstantKeyValue(0) - alpha
            criticalValue = ApproximationMath.StandardNormalQuantile(argument)
        Else
            ' degrees is assigned only on the Student t branch. The normal route never reads it,
            ' because that route jumps to StoreResult before the series code runs.
            degrees = sampleSize - ConstantTable2.ConstantKeyValue(0)
            argument = ConstantTable2.ConstantKeyValue(0) - alpha
            criticalValue = ApproximationMath.StudentTQuantile(argument, degrees)
        End If
        ' Both distances below are divided by standardError, so they are measured in
        ' standard-error units. For example, with ConstantKeyValue(0) / sampleSize equal to 1/25
        ' and deviation 10, standardError is 2, and a mean 3 above lowerLimit gives lowerDistance
        ' = 1.5.
        standardError = deviation * Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / sampleSize)
        GoTo StartSetup
SetupStep:
        setupState = setupState Xor ConstantTable2.ConstantHashValue(191)
        Select Case setupState
            Case 171
                ' Only a False useNormal reaches MarkSeries, which sets skipNormal to 1. Case 176
                ' sets skipNormal to 0 instead, so the If at CheckNormal chooses between the
                ' normal route and the OwensQ route.
                If Not useNormal Then
                    GoTo MarkSeries
                End If
                setupState = 4
                GoTo SetupStep
            Case 172
                ' With a positive standardError, upperDistance is negative while mean lies below
                ' upperLimit, and lowerDistance is positive while mean lies above lowerLimit.
                upperDistance = (mean - upperLimit) / standardError
                setupState = 26
                GoTo SetupStep
            Case 173
                negativeCritical = -criticalValue
                setupState = 31
                GoTo SetupStep
            Case 174
                positiveCritical = criticalValue
                setupState = 25
                GoTo SetupStep
            Case 175
                lowerDistance = (mean - lowerLimit) / standardError
                setupState = ConstantTable2.ConstantHashValue(87)
                GoTo SetupStep
            Case 176
                skipNormal = 0
                GoTo CheckNormal
        End Select
StartSetup:
        setupState = ConstantTable2.ConstantHashValue(458)
        GoTo SetupStep
MarkSeries:
        skipNormal = 1
CheckNormal:
        If skipNormal = 0 Then
            ' The normal path takes power as the tail value at -upperDistance - criticalValue minus
            ' the tail value at -lowerDistance + criticalValue. It then jumps to StoreResult and
            ' skips the series steps.
            argument = -lowerDistance + positiveCritical
            GoTo StartNormal
NormalStep:
            normalState = normalState Xor ConstantTable2.ConstantHashValue(62)
            Select Case normalState
                Case -171
                    firstValue = ApproximationMath.StandardNormalCdf(argument)
                    normalState = -28
                    GoTo NormalStep
                Case -170
                    argument = -upperDistance + negativeCritical
                    normalState = PASS_2025.ShapeFrm2.ComputeSelectorCode(116)
                    GoTo NormalStep
                Case -169
                    secondValue = ApproximationMath.StandardNormalCdf(argument)
                    normalState = -22
                    GoTo NormalStep
                Case -168
                    GoTo StoreResult
            End Select
StartNormal:
            normalState = PASS_2025.ShapeFrm2.ComputeSelectorCode(118)
            GoTo NormalStep
        End If
        ' Both critical values are scaled by the square root of degrees. If degrees is negative,
        ' Math.Sqrt returns NaN. NaN then reaches power and passes both clamps, because every
        ' comparison with NaN is False.
        secondValue = Math.Sqrt(degrees)
        GoTo StartSeries
SeriesStep:
        seriesState = seriesState Xor ConstantTable2.ConstantHashValue(50)
        Select Case seriesState
            Case 175
                ' If firstValue and secondValue were equal, ComputeSlope would divide by zero. In
                ' that case the jump is not taken, and slope is set without a division.
                If firstValue <> secondValue Then
                    GoTo ComputeSlope
                End If
                seriesState = 28
                GoTo SeriesStep
            Case 176
                slope = lowerDistance - upperDistance
                seriesState = ConstantTable2.ConstantHashValue(9)
                GoTo SeriesStep
            Case 177
                secondValue = negativeCritical / secondValue
                seriesState = 3
                GoTo SeriesStep
            Case 178
                firstValue = positiveCritical / secondValue
                seriesState = 29
                GoTo SeriesStep
            Case 179
                GoTo SumSeries
        End Select
StartSeries:
        seriesState = ConstantTable2.ConstantHashValue(107)
        GoTo SeriesStep
ComputeSlope:
        slope = (lowerDistance - upperDistance) / (firstValue - secondValue)
SumSeries:
        firstValue = ApproximationMath.OwensQ(degrees, positiveCritical, lowerDistance, slope)
        ' When upperDistance equals the ConstantKeyValue(5) entry, the second OwensQ call is not
        ' made and alpha is used in its place.
        If upperDistance <> ConstantTable2.ConstantKeyValue(5) Then
            secondValue = ApproximationMath.OwensQ(degrees, negativeCritical, upperDistance, slope)
        Else
            secondValue = alpha
        End If
StoreResult:
        power = secondValue - firstValue
        ' power is held between the ConstantKeyValue(5) and ConstantKeyValue(0) entries before
        ' beta is taken as its complement. As a result, beta stays within the same range.
        If power < ConstantTable2.ConstantKeyValue(5) Then
            power = ConstantTable2.ConstantKeyValue(5)
        End If
        If power > ConstantTable2.ConstantKeyValue(0) Then
            power = ConstantTable2.ConstantKeyValue(0)
        End If
        beta = ConstantTable2.ConstantKeyValue(0) - power
    End Sub

End Module
