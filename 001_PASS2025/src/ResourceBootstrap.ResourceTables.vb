Option Strict Off
Option Explicit On

Partial Friend Module ResourceBootstrap

    ''' <summary>
    ''' Loads one of the embedded string tables into its GlobalState array.
    ''' The resource named resourceName is read from assembly as UTF-8 text, one entry per line
    ''' (a final line break does not start another entry). The entries go to indexes 1 to count of
    ''' the GlobalState.Table*Entries array that belongs to tableNo; index 0 stays as it was, which
    ''' matches the ReDim Preserve (count + 1 elements) the caller does afterwards. The array is
    ''' enlarged when the table holds more entries than the caller allocated.
    ''' count receives the number of entries read; it is 0 when the resource is not there.
    ''' </summary>
    Public Sub LoadResourceTable(ByVal tableNo As Integer, ByVal resourceName As String, ByVal assembly As Reflection.Assembly, ByRef count As Integer)
        count = 0
        ' InitializeResources passes GetEntryAssembly, which is Nothing when no managed executable
        ' started the process (a test host, for example). The tables are then read from this
        ' program's own assembly.
        If assembly Is Nothing Then assembly = GetType(ResourceBootstrap).Assembly
        If resourceName Is Nothing Then Return

        Dim entries As New List(Of String)
        Using stream As IO.Stream = assembly.GetManifestResourceStream(resourceName)
            If stream Is Nothing Then Return
            Using reader As New IO.StreamReader(stream, Text.Encoding.UTF8, True)
                Dim line As String = reader.ReadLine()
                Do While line IsNot Nothing
                    entries.Add(line)
                    line = reader.ReadLine()
                Loop
            End Using
        End Using
        count = entries.Count

        ' The table numbers are the values InitializeResources passes, written with the same
        ' constants it uses.
        Select Case tableNo
            Case ConstantTable2.GetConstant(0)
                StoreTableEntries(GlobalState.Table0Entries, entries)
            Case ConstantTable2.GetConstant(1)
                StoreTableEntries(GlobalState.Table1Entries, entries)
            Case ConstantTable2.GetConstant(2)
                StoreTableEntries(GlobalState.Table2Entries, entries)
            Case ConstantTable2.GetConstant(7)
                StoreTableEntries(GlobalState.Table7Entries, entries)
            Case ConstantTable2.GetConstant(8)
                StoreTableEntries(GlobalState.Table8Entries, entries)
            Case ConstantTable2.GetConstant(15)
                StoreTableEntries(GlobalState.Table15Entries, entries)
            Case Else
                ' An unknown table number has no array to fill.
                count = 0
        End Select
    End Sub

    ''' <summary>
    ''' Copies entries to indexes 1 to entries.Count of target, enlarging target when it is
    ''' Nothing or too short. Elements past entries.Count are left for the caller's ReDim Preserve.
    ''' </summary>
    Private Sub StoreTableEntries(ByRef target() As String, ByVal entries As List(Of String))
        If target Is Nothing Then
            ReDim target(entries.Count)
        ElseIf target.Length < entries.Count + 1 Then
            ReDim Preserve target(entries.Count)
        End If
        For i As Integer = 0 To entries.Count - 1
            target(i + 1) = entries(i)
        Next
    End Sub

End Module
