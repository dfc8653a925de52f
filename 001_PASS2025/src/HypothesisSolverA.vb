Imports PASS_2025.Enums

''' <summary>
''' Power for a one-sample test. ReadInputs reads one column of settings and sets inputs.TailCode, which
''' ComputePower then branches on.
''' </summary>
Module HypothesisSolverA
    ''' <summary>
    ''' Every parameter is ByRef so the results reach the caller's variables. inputs is a structure,
    ''' so only ByRef lets the change to TailCode reach the caller.
    ''' </summary>
    Private Sub ReadInputs(ByRef status As Integer, ByRef iteration As Integer, ByRef column As Integer, ByRef betaResult As Double, ByRef powerResult As Double, ByRef delta As Double, ByRef alpha As Double, ByRef power As Double, ByRef sampleSize As Double, ByRef values As Double(,), ByRef beta As Double, ByRef inputs As PassStructures.EquivalenceInputSet)
        Dim direction As _AltHypoDirection2
        Dim hypothesis As _AltHypo2
        status = ConstantTable2.ConstantHashValue(0)
        iteration = ConstantTable2.ConstantHashValue(0)
        delta = values(ConstantTable2.ConstantHashValue(1), column)
        ' Unless asak equals ConstantHashValue(1), TailCode follows AltHypo and, for the first hypothesis
        ' code, the sign of delta. A delta equal to ConstantKeyValue(5) takes the Else branch. Any
        ' other AltHypo value leaves TailCode as it was.
        If inputs.asak <> ConstantTable2.ConstantHashValue(1) Then
            hypothesis = inputs.AltHypo
            If hypothesis <> ConstantTable2.ConstantHashValue(1) Then
                If hypothesis = ConstantTable2.ConstantHashValue(2) Then
                    inputs.TailCode = ConstantTable2.ConstantHashValue(12)
                End If
            ElseIf delta > ConstantTable2.ConstantKeyValue(5) Then
                inputs.TailCode = ConstantTable2.ConstantHashValue(1)
            Else
                inputs.TailCode = ConstantTable2.ConstantHashValue(2)
            End If
        Else
            direction = inputs.AltHypoDirection
            ' Offsets other than 0, 1 and 3 leave TailCode unchanged.
            Select Case direction - ConstantTable2.ConstantHashValue(1)
                Case 1
                    inputs.TailCode = ConstantTable2.ConstantHashValue(1)
                Case 0
                    inputs.TailCode = ConstantTable2.ConstantHashValue(2)
                Case 3
                    inputs.TailCode = ConstantTable2.ConstantHashValue(12)
            End Select
        End If
        alpha = values(ConstantTable2.ConstantHashValue(2), column)
        power = values(ConstantTable2.ConstantHashValue(12), column)
        sampleSize = NumericHelpers.RoundHalfAway(values(ConstantTable2.ConstantHashValue(7), column))
        ' This beta comes from the requested power. ComputePower writes its own beta and power.
        beta = ConstantTable2.ConstantKeyValue(0) - power
        betaResult = ConstantTable2.ConstantKeyValue(9)
        powerResult = ConstantTable2.ConstantKeyValue(9)
    End Sub

    Private Sub ComputePower(ByRef effectSize As Double, ByRef sampleSize As Double, ByRef alpha As Double, ByRef beta As Double, ByRef power As Double, ByRef inputs As PassStructures.EquivalenceInputSet)
        Dim upperShift As Double
        ' The defaults are written first. An effectSize equal to ConstantKeyValue(5), or a
        ' sampleSize not above it, returns them unchanged.
        beta = ConstantTable2.ConstantKeyValue(0)
        power = ConstantTable2.ConstantKeyValue(5)
        If effectSize <> ConstantTable2.ConstantKeyValue(5) Then
            If sampleSize > ConstantTable2.ConstantKeyValue(5) Then
                Dim direction As Integer = inputs.TailCode
                Dim probability As Double
                If direction = ConstantTable2.ConstantHashValue(1) Then
                    Dim shift As Double = effectSize * Math.Sqrt(sampleSize)
                    probability = ConstantTable2.ConstantKeyValue(0) - alpha
                    Dim upperZ As Double = shift - ApproximationMath.StandardNormalQuantile(probability)
                    power = ApproximationMath.StandardNormalCdf(upperZ)
                    beta = ConstantTable2.ConstantKeyValue(0) - power
                    Return
                End If
                ' Here the tail value gives beta and power is its complement, the reverse of the
                ' branch above.
                If direction = ConstantTable2.ConstantHashValue(2) Then
                    Dim lowerShift As Double = effectSize * Math.Sqrt(sampleSize)
                    probability = ConstantTable2.ConstantKeyValue(0) - alpha
                    Dim lowerZ As Double = lowerShift + ApproximationMath.StandardNormalQuantile(probability)
                    beta = ApproximationMath.StandardNormalCdf(lowerZ)
                    power = ConstantTable2.ConstantKeyValue(0) - beta
                    Return
                End If
                ' Every TailCode value other than the two above falls through to this two-tailed sum.
                ' alpha is divided by ConstantKeyValue(8), and the same shift is moved down and up
                ' by one quantile.
                Dim twoSidedShift As Double = effectSize * Math.Sqrt(sampleSize)
                probability = ConstantTable2.ConstantKeyValue(0) - alpha / ConstantTable2.ConstantKeyValue(8)
                Dim lowerShiftZ As Double = twoSidedShift - ApproximationMath.StandardNormalQuantile(probability)
                Dim secondShift As Double = effectSize * Math.Sqrt(sampleSize)
                probability = ConstantTable2.ConstantKeyValue(0) - alpha / ConstantTable2.ConstantKeyValue(8)
                upperShift = secondShift + ApproximationMath.StandardNormalQuantile(probability)
                power = ApproximationMath.StandardNormalCdf(lowerShiftZ) + ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(upperShift)
                beta = ConstantTable2.ConstantKeyValue(0) - power
            End If
        End If
    End Sub

    Friend Function MapCodeToValue(ByVal code As Integer) As Integer
        Select Case code
            Case 95
                Return -11
            Case 98
                Return -63
            Case 100
                Return -60
            Case 105
                Return -51
            Case 107
                Return -54
            Case 113
                Return -19
            ' No listed code returns -1, so -1 marks a code outside the table.
            Case Else
                Return -1
        End Select
    End Function

    Private Enum HypothesisModeA As Integer
        Test = 0
        Beta = 1
        Alpha = 2
        Power = 3
        N1 = 4
        Delta = 5
    End Enum
End Module
