Partial Module TrialBoundsThree
    ''' <summary>
    ''' Start and next keys for the state machines that call it. Unlisted codes return -1.
    ''' </summary>
    Friend Function GetCaseValue(ByVal code As Integer) As Integer
        Select Case code
            Case 86 : Return -22 ' machine: AucPowerCalc.vb:444 (+3)
            Case 87 : Return -4 ' machine: ButtonSetLoader.LayoutStringsAndSections.vb:307 (+12)
            Case 94 : Return -21 ' machine: PowerCalculatorAlt.vb:185
            Case 97 : Return -3 ' machine: ButtonSetLoader.vb:296 (+19)
            Case 102 : Return -57 ' machine: SectionAndStressStateModules.vb:669 (+1)
            Case 103 : Return -31 ' machine: ChartSerializer.StyleRecordReaders.vb:801 (+12)
            Case 104 : Return -64 ' machine: TrialPowerEvaluator.VB:159
        End Select
        Return -1
    End Function
End Module
