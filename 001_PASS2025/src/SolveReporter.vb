''' <summary>
''' Computes a pilot-based sample-size estimate and lists the quantities a pilot problem can solve
''' for. rti turns alpha into a normal or Student t critical value, feeds it with power into a
''' noncentral t quantile, and scales that by delta over sdPilot.
''' </summary>
Module SolveReporter
End Module

Module PilotUclCalculator

    Private Function rti(ByVal iteration As Integer, ByVal df As Double, ByVal previousN As Double, ByVal ratio As Double, ByVal delta As Double, ByVal sdPilot As Double, ByVal power As Double, ByVal alpha As Double) As Double
        Dim y As Double = (ratio + ConstantTable2.ConstantKeyValue(0)) ^ ConstantTable2.ConstantKeyValue(8) / ratio
        Dim k, m, n, r As Double
        ' Matching the table value selects the standard normal; other iterations use Student t
        ' with degrees of freedom taken from previousN.
        If iteration = ConstantTable2.ConstantHashValue(1) Then
            r = ConstantTable2.ConstantKeyValue(0) - alpha / ConstantTable2.ConstantKeyValue(8)
            k = ApproximationMath.StandardNormalQuantile(r)
        Else
            r = ConstantTable2.ConstantKeyValue(0) - alpha / ConstantTable2.ConstantKeyValue(8)
            Dim x As Double = previousN - ConstantTable2.ConstantKeyValue(8)
            k = ApproximationMath.StudentTQuantile(r, x)
        End If
        m = ApproximationMath.NoncentralTQuantile(power, df, k)
        ' This is Double division, so a zero sdPilot gives Infinity or NaN instead of throwing.
        n = delta / sdPilot
        Return y * (m / n) ^ ConstantTable2.ConstantKeyValue(8)
    End Function

End Module

Module PilotProblemSolver

    ''' <summary>
    ''' None is 0, so an unset PilotVariable reads as None.
    ''' </summary>
    Private Enum PilotVariable As Integer
        None = 0
        N = 1
        Pressure = 2
        Level = 3
    End Enum

End Module
