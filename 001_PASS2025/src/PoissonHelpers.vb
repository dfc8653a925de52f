''' <summary>
''' Reads one row of a parameter table into separate values and evaluates F-distribution quantities
''' for a grouped design. ReadParameterRow indexes Values by column first and row second, and clamps
''' several values into usable ranges. ComputeInterval and ComputeComplement use the same
''' degrees-of-freedom rule.
''' </summary>
Module PoissonHelpers

    Public Sub ReadParameterRow(ByRef ErrorCode As Integer, ByRef Iteration As Integer, ByRef Row As Integer, ByRef Result1 As Double, ByRef Result2 As Double, ByRef Column1Value As Double, ByRef Column2Value As Double, ByRef Column12Value As Double, ByRef Column7Value As Double, ByRef Column6Value As Double, ByRef Column24Value As Double, ByRef Values(,) As Double, ByRef Column8Complement As Double, ByRef Column15Value As Double, ByRef Column8Value As Double, ByRef TheType As PowerTypes.RM1WayType)

        'This sub assigns the database values to the appropriate parameters

        ErrorCode = 0
        Iteration = 0
        Column1Value = Values(1, Row)
        Column2Value = Values(ConstantTable2.ConstantHashValue(2), Row)
        Column6Value = Values(ConstantTable2.ConstantHashValue(6), Row)
        Column8Value = Values(ConstantTable2.ConstantHashValue(8), Row)
        Column8Complement = 1 - Column8Value
        Column12Value = Values(ConstantTable2.ConstantHashValue(12), Row)
        Column15Value = Values(ConstantTable2.ConstantHashValue(15), Row)
        Column24Value = Values(ConstantTable2.ConstantHashValue(24), Row)
        Column7Value = Values(ConstantTable2.ConstantHashValue(7), Row)
        ' Columns 7 and 6 are floored at 1, and a non-positive column 2 is replaced by the
        ' ConstantKeyValue(47) value.
        If Column7Value < 1 Then Column7Value = 1

        If Column6Value < 1 Then Column6Value = 1
        If Column2Value <= 0 Then Column2Value = ConstantTable2.ConstantKeyValue(47)
        If Column24Value <= 0 Then Column24Value = 0
        ' Column 24 is clamped to the range from 0 to ConstantKeyValue(81).
        If Column24Value >= ConstantTable2.ConstantKeyValue(81) Then Column24Value = ConstantTable2.ConstantKeyValue(81)

        ' Both results are reset to the same constant value on every call.
        Result1 = ConstantTable2.ConstantKeyValue(9)
        Result2 = ConstantTable2.ConstantKeyValue(9)

    End Sub

    Public Sub ComputeInterval(ByRef Alpha As Double, ByRef Groups As Double, ByRef Total As Double, ByRef Offset As Double, ByRef Result As Double, ByRef Flag As Integer)

        Dim Prob As Double = 1 - Alpha
        Dim Df1 As Double
        Dim Df2 As Double

        ' A nonzero Flag fixes the numerator degrees of freedom at 1; otherwise they are Groups -
        ' 1. Example: Groups 3, Total 30 and Offset 0 give Df1 2 and Df2 27, and Result is the F
        ' quantile at 1 - Alpha.
        If Flag = 0 Then
            Df1 = Groups - 1
        Else
            Df1 = 1
        End If

        Df2 = Total - Groups - Offset
        Result = ApproximationMath.FDistributionQuantile(Prob, Df1, Df2)

    End Sub

    Public Sub ComputeComplement(ByRef Groups As Double, ByRef Total As Double, ByRef Offset As Double, ByRef Critical As Double, ByRef Noncentrality As Double, ByRef Area As Double, ByRef Complement As Double, ByRef TheType As PowerTypes.RM1WayType)

        Dim Df1 As Double
        Dim Df2 As Double

        If TheType.CFlag = 0 Then
            Df1 = Groups - 1
        Else
            Df1 = 1
        End If

        Df2 = Total - Groups - Offset

        ' With no denominator degrees of freedom left, Area is forced to 1, so Complement becomes
        ' 0 and the CDF is never called with Df2 of zero or less.
        If Df2 <= 0 Then
            Area = 1
        Else
            Area = ApproximationMath.NoncentralFCdf(Critical, Df1, Df2, Noncentrality)
        End If

        Complement = 1 - Area

    End Sub

End Module
