Partial Module VarianceMath
    ''' <summary>
    ''' Start and next keys for the state machines that call it. Unlisted codes return -1.
    ''' </summary>
    Friend Function ResolveSelector(ByVal code As Integer) As Integer
        Select Case code
            Case 145 : Return -234 ' machine: PowerCalculations14.vb:91 (+1)
            Case 154 : Return -56 ' machine: PanelSolver3.vb:206
            Case 158 : Return -58 ' machine: class_History.txt.vb:273
            Case 161 : Return -59 ' machine: PanelSolver3.vb:106
            Case 163 : Return -55 ' machine: BlandAltmanHelpers.vb:109 (+2)
        End Select
        Return -1
    End Function
End Module
