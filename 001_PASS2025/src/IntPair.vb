''' <summary>
''' Holds two integers as one value that assignment copies whole.
''' </summary>
Structure IntPair
    Dim First As Integer
    Dim Second As Integer
End Structure
