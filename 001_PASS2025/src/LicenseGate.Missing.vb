Partial Module LicenseGate

    ''' <summary>
    ''' Called by CheckLicense only for an activated licence client: keeps the licence record's
    ''' state under the given key in the usage log (its edition order, status code and notice
    ''' line). It reads the record and changes nothing in it, so it cannot make a record valid; an
    ''' installation that is not activated never reaches it.
    ''' </summary>
    Friend Sub ssg(ByVal key As String, ByRef record As ReportModels.OptionSet)
        Dim entry As String = key & "|" & CStr(record.Order) & "|" & CStr(record.Status.Code) & "|" & record.Title
        GlobalState.ajvz.stq.stj(entry)
    End Sub

    Partial Public Structure ActivationCheck

        Private Shared ReadOnly SharedUsageLog As New UsageLog

        ''' <summary>
        ''' The usage log of the session: help topics opened (stj) and numbered program events
        ''' (stl). One log serves every copy of the licence client, so a copy taken of the
        ''' structure writes to the same log.
        ''' </summary>
        Friend ReadOnly Property stq As UsageLog
            Get
                Return SharedUsageLog
            End Get
        End Property

    End Structure

    ''' <summary>
    ''' A small in-memory log of what the user opened in this session. It keeps the newest
    ''' entries only (MaxEntries), each with its time; nothing is sent anywhere.
    ''' </summary>
    Public NotInheritable Class UsageLog

        Public Const MaxEntries As Integer = 500

        Public Structure Entry
            Public Time As Date
            Public Code As Integer
            Public Text As String
        End Structure

        Private ReadOnly _entries As New List(Of Entry)
        Private ReadOnly _lock As New Object

        ''' <summary>Records a text event: the help topic or file name that was opened (code 0).</summary>
        Friend Sub stj(ByVal text As String)
            Add(0, text)
        End Sub

        ''' <summary>Records a numbered event: which way a procedure window was opened.</summary>
        Friend Sub stl(ByVal code As Integer)
            Add(code, "")
        End Sub

        Private Sub Add(ByVal code As Integer, ByVal text As String)
            SyncLock _lock
                Dim e As Entry
                e.Time = Now
                e.Code = code
                e.Text = If(text, "")
                _entries.Add(e)
                If _entries.Count > MaxEntries Then _entries.RemoveAt(0)
            End SyncLock
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                SyncLock _lock
                    Return _entries.Count
                End SyncLock
            End Get
        End Property

        Public Function Entries() As Entry()
            SyncLock _lock
                Return _entries.ToArray()
            End SyncLock
        End Function

    End Class

End Module
