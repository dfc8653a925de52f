Partial Public Class ShapeFrm2
    ''' <summary>
    ''' Start and next keys for the state machines that call it. Unlisted codes return -1.
    ''' </summary>
    Friend Shared Function ComputeSelectorCode(ByVal code As Integer) As Integer
        Select Case code
            Case 106 : Return -16 ' machine: BuildSheet.vb:579 (+7)
            Case 110 : Return -20 ' machine: LogRegSolverAlt.vb:323 (+2)
            Case 116 : Return -27 ' machine: ApproximationMath.ExponentialLifeTest.vb:27 (+16)
            Case 117 : Return -29 ' machine: CrEventPanelSolver.vb:71 (+11)
            Case 118 : Return -25 ' machine: AucPowerCalc.vb:444 (+10)
            Case 119 : Return -12 ' machine: SectionAndStressStateModules.vb:164 (+6)
            Case 120 : Return -44 ' machine: PassSolver.vb:473
            Case 122 : Return -26 ' machine: ChartSerializer.StyleRecordReaders.vb:702 (+13)
            Case 123 : Return -48 ' machine: BuildSheet.vb:39
            Case 124 : Return -23 ' machine: BuildSheet.vb:39 (+8)
            Case 125 : Return -46 ' machine: MenuBuilder2.vb:291
        End Select
        Return -1
    End Function
End Class
