''' <summary>
''' Support did not exist in the code; only the ValueSource table that callers reach as
''' Support.ValueSource.SeedKey (and SeedAt, PickValue, which read the same table) is here.
''' </summary>
Partial Module Support
    Friend NotInheritable Class ValueSource
        ''' <summary>
        ''' Start and next keys for the state machines that call it. Unlisted codes return -1.
        ''' </summary>
        Friend Shared Function SeedKey(ByVal code As Integer) As Integer
            Select Case code
                Case 74 : Return -9 ' machine: M4Calculator.vb:322 (+8)
                Case 76 : Return -18 ' machine: C4AltCalculator.vb:253 (+8)
                Case 80 : Return -1 ' machine: ApproximationMath.ExponentialLifeTest.vb:818 (+23)
                Case 83 : Return -15 ' machine: CellMetricCalculator.vb:304 (+5)
                Case 85 : Return -17 ' machine: PowerCalculations5.vb:155
                Case 88 : Return -5 ' machine: ApproximationMath.ExponentialLifeTest.vb:363 (+13)
                Case 89 : Return -24 ' machine: LogRegSolver.vb:244 (+2)
                Case 90 : Return -6 ' machine: AlternateShapeCalculator.vb:314 (+10)
                Case 93 : Return -13 ' machine: CoxPowerCalc.vb:139 (+5)
            End Select
            Return -1
        End Function
        Friend Shared Function SeedAt(ByVal code As Integer) As Integer
            Return SeedKey(code)
        End Function
        Friend Shared Function PickValue(ByVal code As Integer) As Integer
            Return SeedKey(code)
        End Function
    End Class
End Module
