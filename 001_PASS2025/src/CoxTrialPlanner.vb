''' <summary>
''' Computes a standard normal quantile from a value's complement against a table constant.
''' </summary>
Module CoxTrialPlanner

    Private Sub ComputeBoundFromComplement(ByRef value As Double, ByRef bound As Double, ByRef logRankType As PowerTypes.PASSLogRankType)
        Dim complement As Double = ConstantTable2.ConstantKeyValue(0) - value
        ' The result returns to the caller through the ByRef bound argument.
        bound = ApproximationMath.StandardNormalQuantile(complement)
    End Sub

End Module
