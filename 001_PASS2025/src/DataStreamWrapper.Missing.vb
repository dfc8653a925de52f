Partial Friend NotInheritable Class DataStreamWrapper

    ''' <summary>
    ''' The binary reader's end test (IsAtEnd is the text reader's): True once the reader's
    ''' stream has no byte left to read.
    ''' </summary>
    Friend Function IsBinaryAtEnd() As Boolean
        Return binReader.BaseStream.Position >= binReader.BaseStream.Length
    End Function

    ''' <summary>A new text file fileName for WriteTextLine (InstallValidationFrm's list); Close ends it.</summary>
    Friend Sub New(ByVal fileName As String)
        fileStream = New System.IO.FileStream(fileName, System.IO.FileMode.Create, System.IO.FileAccess.Write)
        textWriter = New System.IO.StreamWriter(fileStream)
    End Sub

    Friend Sub Close()
        textWriter.Close()
    End Sub

End Class
