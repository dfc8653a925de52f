''' <summary>
''' Loads one column of a parameter matrix into a ShapeData record, computes an output value from
''' its threshold, weight, size and scale, and steps through sizes until that output exceeds the
''' record's Low value. LoadShapeData has to run first so that Threshold, Weight, Scale, Low and a
''' clamped Size are in place. SearchSize then rewrites Size on each step and calls ComputeOutput,
''' which reads Size and writes Output. The record is passed ByRef throughout, so the Size and
''' Output left by the search are what the caller sees.
''' </summary>
Module ShapeParameters

    ''' <summary>
    ''' The caller chooses the column, and fixed ConstantHashValue indices choose the rows. Mode and
    ''' Flag are reset, and MinValue and MaxValue are set to ConstantKeyValue(9), on each call.
    ''' </summary>
    Private Sub LoadShapeData(ByRef column As Integer, ByRef data As ShapeData, ByRef values As Double(,), ByVal weightFlag As Integer)
        data.Mode = ConstantTable2.ConstantHashValue(0)
        data.Flag = ConstantTable2.ConstantHashValue(0)
        data.HasWeight = weightFlag
        data.Low = values(ConstantTable2.ConstantHashValue(1), column)
        data.Threshold = values(ConstantTable2.ConstantHashValue(2), column)
        data.Size = values(ConstantTable2.ConstantHashValue(12), column)
        ' Size is raised to at least ConstantKeyValue(8), the same value SearchSize starts from.
        If data.Size < ConstantTable2.ConstantKeyValue(8) Then
            data.Size = ConstantTable2.ConstantKeyValue(8)
        End If
        data.Scale = values(ConstantTable2.ConstantHashValue(7), column)
        data.Weight = values(ConstantTable2.ConstantHashValue(15), column)
        data.MinValue = ConstantTable2.ConstantKeyValue(9)
        data.MaxValue = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Weight and Scale must be nonzero because both are used as divisors. Threshold and Weight
    ''' also make up the denominators of lowerRate and upperRate.
    ''' </summary>
    Private Sub ComputeOutput(ByRef data As ShapeData)
        Dim thresholdValue As Double
        Dim weightValue As Double
        Dim sampleSize As Double
        Dim lowerRate As Double
        Dim upperRate As Double
        Dim correction As Double
        Dim lowerZ As Double
        Dim upperZ As Double
        Dim rootSize As Double
        Dim combined As Double
        Dim result As Double
        Dim shapeScale As Double = data.Scale
        Dim lowerDiff As Double
        Dim lowerVariance As Double
        Dim upperVariance As Double
        Dim argument As Double

        thresholdValue = data.Threshold
        weightValue = data.Weight
        sampleSize = data.Size
        data.Output = ConstantTable2.ConstantKeyValue(9)
        ' lowerRate depends only on Threshold and Weight. For example, Threshold 0.2 and Weight 2
        ' give 0.2 / (0.2 + 2 − 0.4) = 0.2 / 1.8 ≈ 0.111.
        lowerRate = thresholdValue / (thresholdValue + weightValue - thresholdValue * weightValue)
        upperRate = weightValue * thresholdValue / (ConstantTable2.ConstantKeyValue(0) - thresholdValue + weightValue * thresholdValue)
        correction = ConstantTable2.ConstantKeyValue(0) / (ConstantTable2.ConstantKeyValue(8) * sampleSize)
        ' A HasWeight of 0 turns the size-based correction off. Any other value keeps the
        ' correction, which shrinks as Size grows.
        If data.HasWeight = 0 Then
            correction = ConstantTable2.ConstantKeyValue(5)
        End If
        lowerDiff = thresholdValue - lowerRate + correction

        Dim upperDiff As Double = upperRate - thresholdValue - correction
        lowerVariance = thresholdValue * (ConstantTable2.ConstantKeyValue(0) - thresholdValue) + lowerRate * (ConstantTable2.ConstantKeyValue(0) - lowerRate) + ConstantTable2.ConstantKeyValue(8) * lowerRate * (ConstantTable2.ConstantKeyValue(0) - thresholdValue)
        upperVariance = thresholdValue * (ConstantTable2.ConstantKeyValue(0) - thresholdValue) + upperRate * (ConstantTable2.ConstantKeyValue(0) - upperRate) + ConstantTable2.ConstantKeyValue(8) * thresholdValue * (ConstantTable2.ConstantKeyValue(0) - upperRate)
        ' Math.Abs keeps each square root defined even if a variance comes out negative. Each z is
        ' later scaled by the root of Size, so Size 25 turns a lowerZ of 0.3 into an argument of
        ' 1.5.
        lowerZ = lowerDiff / Math.Sqrt(Math.Abs(lowerVariance))
        upperZ = upperDiff / Math.Sqrt(Math.Abs(upperVariance))
        rootSize = Math.Sqrt(sampleSize)
        Dim inverseScale As Double = ConstantTable2.ConstantKeyValue(0) / shapeScale
        Dim complement As Double = ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(0) / shapeScale
        argument = rootSize * lowerZ
        Dim lowerTail As Double = ApproximationMath.StandardNormalCdf(argument)
        argument = rootSize * upperZ
        ' combined blends inverseScale with the sum of the two StandardNormalCdf values, weighted
        ' by complement; both weights are built from shapeScale.
        combined = inverseScale + complement * (lowerTail + ApproximationMath.StandardNormalCdf(argument) - ConstantTable2.ConstantKeyValue(0))
        ' The exponent adds LogitTransform(combined), times one table constant, to terms in
        ' shapeScale squared, in Weight and in the reciprocal of Weight. Dividing by
        ' ConstantKeyValue(0) plus result then gives the value stored in Output.
        result = Math.Exp(ApproximationMath.LogitTransform(combined) * ConstantTable2.ConstantKeyValue(164) + ConstantTable2.ConstantKeyValue(165) - shapeScale * shapeScale * ConstantTable2.ConstantKeyValue(166) - ConstantTable2.ConstantKeyValue(89) * weightValue - ConstantTable2.ConstantKeyValue(167) / weightValue)
        result /= ConstantTable2.ConstantKeyValue(0) + result
        data.Output = result
    End Sub

    ''' <summary>
    ''' Starts from ConstantKeyValue(8) regardless of the loaded Size and steps by
    ''' ConstantKeyValue(0) up to ConstantKeyValue(106). The first candidate whose Output exceeds
    ''' Low stays in data.Size. If none does, Size and Output hold the last candidate tried.
    ''' </summary>
    Private Sub SearchSize(ByRef data As ShapeData)
        Dim candidate As Double = data.Size
        candidate = ConstantTable2.ConstantKeyValue(8)
        Do
            data.Output = ConstantTable2.ConstantKeyValue(9)
            ' Size must be written before ComputeOutput runs, because it reads Size both for the
            ' correction and for the square-root scaling.
            data.Size = candidate
            ComputeOutput(data)
            If data.Output > data.Low Then
                Return
            End If
            candidate += ConstantTable2.ConstantKeyValue(0)
        Loop While candidate <= ConstantTable2.ConstantKeyValue(106)
    End Sub

#Region "NCSSTYPES"
    Private Enum FieldSlot As Integer
        Unused
        Alpha
        Target
        Size
        Scale
        Extra
        Output
    End Enum
    Private Enum BoundKind As Integer
        Lower
        Upper
    End Enum
#End Region

    ''' <summary>
    ''' Low is the target that SearchSize compares against. Mode, Flag, MinValue and MaxValue are
    ''' only set, in LoadShapeData, and are not read elsewhere in this module.
    ''' </summary>
    Private Structure ShapeData
        Public Low As Double
        Public Output As Double
        Public Threshold As Double
        Public Size As Double
        Public Scale As Double
        Public Weight As Double
        Public HasWeight As Integer
        Public Mode As Integer
        Public Flag As Integer
        Public MinValue As Double
        Public MaxValue As Double
    End Structure
End Module
