' IndexEntry pairs a text with an integer; ToString returns only the text, so anything showing the
' object through ToString displays it, while the read-only Index gives back the number passed at
' construction.
Partial Module Main

    Public Class IndexEntry

        Private m_Entry As String
        Private m_Index As Integer

        Public Sub New(Entry As String, Index As Integer)
            m_Entry = Entry
            m_Index = Index
        End Sub

        Public Overrides Function ToString() As String
            Return m_Entry
        End Function

        Public ReadOnly Property Index As Integer
            Get
                Return m_Index
            End Get
        End Property

    End Class

End Module
