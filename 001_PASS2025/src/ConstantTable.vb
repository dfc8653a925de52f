''' <summary>
''' Looks up a fixed negative integer for each of fourteen listed index values in one Select Case;
''' every other index falls through to the final Return and yields -1, which none of the listed
''' cases returns.
''' </summary>
Module ConstantTable
    Friend Function SelectConstant(ByVal index As Integer) As Integer
        Select Case index
            Case 156 : Return -52
            Case 162 : Return -42
            Case 150 : Return -50
            Case 172 : Return -53
            Case 170 : Return -37
            Case 165 : Return -43
            Case 174 : Return -33
            Case 169 : Return -41
            Case 166 : Return -36
            Case 167 : Return -39
            Case 171 : Return -34
            Case 168 : Return -38
            Case 160 : Return -47
            Case 184 : Return -45
        End Select
        Return -1
    End Function


End Module
