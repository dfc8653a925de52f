Partial Module SampleSizeCalculator2
    ''' <summary>
    ''' Gives the same value as SelectConstant for every code it lists. Unlisted codes return -1.
    ''' </summary>
    Friend Function NextKey(ByVal code As Integer) As Integer
        Select Case code
            Case 70 : Return -2 ' machine: PanelSolver3.vb:5
            Case 77 : Return -10 ' machine: PanelSolver3.vb:5
            Case 78 : Return -7 ' machine: PlugIns_Air.vb:783
            Case 84 : Return -8 ' machine: PlugIns_Air.vb:1113
        End Select
        Return -1
    End Function
End Module
