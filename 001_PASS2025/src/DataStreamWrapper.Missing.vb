Partial Friend NotInheritable Class DataStreamWrapper

    ''' <summary>
    ''' The binary reader's end test (IsAtEnd is the text reader's): True once the reader's
    ''' stream has no byte left to read.
    ''' </summary>
    Friend Function IsBinaryAtEnd() As Boolean
        Return binReader.BaseStream.Position >= binReader.BaseStream.Length
    End Function

End Class
