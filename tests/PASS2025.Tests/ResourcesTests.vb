Imports System.Threading
Imports Xunit
Imports PASS_2025

''' <summary>
''' The program's resources. ResourceBootstrap.InitializeResources, run through the
''' program's own code as ProgramStart.Initialize runs it, must reach its exit (its state machine has
''' no other way out) with the six start-up tables loaded: every table array allocated with one slot
''' more than its count, and each count the number of lines of that table's embedded resource (the
''' presets of tables 7, 8 and 15 replaced by what was read). Images and a string the forms
''' use come back through My.Resources.
''' </summary>
Public Class ResourcesTests

    Private Shared Function LinesOf(ByVal table As String) As Integer
        ' Resource names are the placeholders the program builds from StringTable (prefix 2455905).
        Using stream As IO.Stream = GetType(GlobalState).Assembly.GetManifestResourceStream("s2455905" & table)
            Assert.NotNull(stream)
            Using reader As New IO.StreamReader(stream)
                Dim count As Integer = 0
                Do While reader.ReadLine() IsNot Nothing
                    count += 1
                Loop
                Return count
            End Using
        End Using
    End Function

    <Fact>
    Public Sub InitializeResourcesLoadsTheSixTables()
        GlobalState.Table7Count = -5 : GlobalState.Table8Count = -5 : GlobalState.Table15Count = -5
        Dim failure As Exception = Nothing
        Dim worker As New Thread(Sub()
                                     Try
                                         ResourceBootstrap.InitializeResources()
                                     Catch ex As Exception
                                         failure = ex
                                     End Try
                                 End Sub)
        worker.IsBackground = True
        worker.Start()
        Assert.True(worker.Join(20000), "InitializeResources did not reach its exit")
        Assert.Null(failure)

        Dim tables As New List(Of Tuple(Of String, String(), Integer)) From {
            Tuple.Create("s2456053", GlobalState.Table0Entries, -1),
            Tuple.Create("s2455930", GlobalState.Table1Entries, -1),
            Tuple.Create("s2455899", GlobalState.Table2Entries, GlobalState.Table2Count),
            Tuple.Create("s2456111", GlobalState.Table7Entries, GlobalState.Table7Count),
            Tuple.Create("s2456019", GlobalState.Table8Entries, GlobalState.Table8Count),
            Tuple.Create("s2455959", GlobalState.Table15Entries, GlobalState.Table15Count)}
        For Each t In tables
            Dim lines As Integer = LinesOf(t.Item1)
            Assert.NotNull(t.Item2)
            Assert.Equal(lines + 1, t.Item2.Length)
            If t.Item3 <> -1 Then Assert.Equal(lines, t.Item3)
        Next
    End Sub

    <Fact>
    Public Sub ImagesIconAndStringComeThroughMyResources()
        ' The main window's Apply button and two of the panel's buttons.
        For Each image As Bitmap In {Global.PASS_2025.My.Resources.Resources.ResourceImage005,
                                     Global.PASS_2025.My.Resources.Resources.ResourceImage006,
                                     Global.PASS_2025.My.Resources.Resources.ResourceImage009}
            Assert.NotNull(image)
            Assert.True(image.Width > 0 AndAlso image.Height > 0)
        Next
        ' A group label PowerFunctions2 reads; present (an empty text in this build).
        Assert.NotNull(Global.PASS_2025.My.Resources.ResStrings.gsGroup1)
    End Sub

End Class
