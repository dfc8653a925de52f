''' <summary>
''' Helpers around Interpolation.BinomialTailProbability that find and evaluate an integer point
''' where one minus a binomial tail reaches a target level, plus a loader for one column of a
''' parameter table. SearchBoundary narrows an integer bracket by bisection, and EvaluateTails
''' computes the same tail values at a given point; both also report a second tail for secondProb
''' when it is positive. All outputs go back through ByRef arguments, and
''' ConstantTable2.ConstantKeyValue(9) marks values that were not computed.
''' </summary>
Module RootSearch
    Private Enum ResponseModel As Integer
        None = 0
        Logarithmic = 1
        Power = 2
        Polynomial = 3
    End Enum

    Private Enum GrowthModel As Integer
        Constant = 0
        Linear = 1
        Exponential = 2
        Logistic = 3
    End Enum

    ''' <summary>
    ''' Integer bisection for the point where the tail 1 minus BinomialTailProbability at 1 - prob reaches level.
    ''' Result, achieved and secondAchieved are all written back to the caller.
    ''' </summary>
    Private Sub SearchBoundary(ByRef result As Double, ByRef prob As Double, ByRef secondProb As Double, ByRef level As Double, ByRef achieved As Double, ByRef secondAchieved As Double, ByRef steps As Integer, ByRef panel As PASS_2025.PanelFrm)

        'Dimension variables
        Dim low As Double
        Dim high As Double
        Dim middle As Double
        Dim lowValue As Double
        Dim highValue As Double
        Dim iteration As Integer

        ' Both prob and level must lie strictly between 0 and 1, which keeps the logarithms below
        ' finite and negative.
        If level <= 0 Or prob <= 0 Or prob >= 1 Or level >= 1 Then GoTo OutOfRange 'Check if inputs are out of range

        GoTo InRange

OutOfRange:

        'Inputs OUT OF RANGE
        achieved = ConstantTable2.ConstantKeyValue(9)
        secondAchieved = ConstantTable2.ConstantKeyValue(9)
        result = ConstantTable2.ConstantKeyValue(9)
        Exit Sub

InRange:

        ' The lower bracket is the whole part of ln(level) / ln(prob): level = 0.05 and prob = 0.5
        ' give 2.996 / 0.693 = 4.32, so low = 4.
        low = Math.Abs(Fix(-Math.Log(level) / Math.Log(prob)))

        high = GlobalState.SymHi

        ' The loop runs a fixed number of passes. It leaves early only when both bounds meet or sit
        ' one apart and one of them already reaches the level.
        For iteration = 1 To ConstantTable2.ConstantHashValue(149)

            If Math.Abs(low - high) <= 1 Then

                highValue = 1 - Interpolation.BinomialTailProbability(1, steps, high, 1 - prob)

                lowValue = 1 - Interpolation.BinomialTailProbability(1, steps, low, 1 - prob)

                If lowValue <= level Then
                    middle = low
                    achieved = lowValue
                    Exit For
                End If

                If highValue <= level Then
                    middle = high
                    achieved = highValue
                    Exit For
                End If

            End If

            ' Bisection keeps the tail at high below level and the tail at low at or above it,
            ' which relies on the tail value falling as middle grows.
            middle = Math.Floor((low + high) / 2)

            achieved = 1 - Interpolation.BinomialTailProbability(1, steps, middle, 1 - prob)

            If achieved < level Then
                high = middle
            Else
                low = middle
            End If

        Next

        ' If the passes run out before the bounds meet, the last midpoint and its tail value are
        ' what the caller gets.
        result = middle

        If secondProb > 0 Then
            secondAchieved = 1 - Interpolation.BinomialTailProbability(1, steps, result, 1 - secondProb)
        Else
            secondAchieved = ConstantTable2.ConstantKeyValue(9)
        End If

    End Sub


    ''' <summary>
    ''' Unlike SearchBoundary, this routine treats level and secondLevel as outputs and overwrites
    ''' them with the tail values at point.
    ''' </summary>
    Private Sub EvaluateTails(ByRef point As Double, ByRef prob As Double, ByRef secondProb As Double, ByRef level As Double, ByRef secondLevel As Double, ByRef steps As Integer)

        level = 1 - Interpolation.BinomialTailProbability(1, steps, point, 1 - prob)

        If secondProb > 0 Then

            secondLevel = 1 - Interpolation.BinomialTailProbability(1, steps, point, 1 - secondProb)

        Else

            secondLevel = ConstantTable2.ConstantKeyValue(9)

        End If

    End Sub


    ''' <summary>
    ''' Reads one column of parameters from fixed row indexes, resets stage and status to 0, and
    ''' sets both bounds to the ConstantKeyValue(9) marker.
    ''' </summary>
    Private Sub LoadColumnParameters(ByRef stage As Integer, ByRef status As Integer, ByRef column As Integer, ByRef lowerValue As Double, ByRef upperValue As Double, ByRef baseValue As Double, ByRef K50am As Double, ByRef scaleValue As Double, ByRef shapeValue As Double, ByRef Rxs As Double, ByRef K50 As Double, ByRef parameters As Double(,))

        stage = 0

        status = 0

        baseValue = parameters(1, column)

        K50am = parameters(5, column)

        scaleValue = parameters(ConstantTable2.ConstantHashValue(12), column)

        shapeValue = parameters(6, column)

        K50 = parameters(4, column)

        ' A value equal to ConstantKeyValue(49) is left as it is; any other value becomes its
        ' truncated magnitude (for example -3.7 becomes 3 and 2.9 becomes 2) and is written back
        ' into the caller's array.
        If K50 <> ConstantTable2.ConstantKeyValue(49) Then

            K50 = Math.Abs(Fix(-K50)) ' often negative slope so change to positive gives bad 50

            parameters(4, column) = K50

        End If

        Rxs = parameters(ConstantTable2.ConstantHashValue(2), column)

        ' Rxs always becomes its truncated magnitude, with no marker check, and is stored back in
        ' the same row.
        Rxs = Math.Abs(Fix(-Rxs))

        parameters(ConstantTable2.ConstantHashValue(2), column) = Rxs

        lowerValue = ConstantTable2.ConstantKeyValue(9)

        upperValue = ConstantTable2.ConstantKeyValue(9)

    End Sub

End Module
