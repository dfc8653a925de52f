Imports System.Collections.Generic
Imports System.Reflection
Imports Xunit

''' <summary>
''' The number tables. An index the tables do not hold must stop the job with a message naming the
''' spelling and the index (the tables are reached by name, through reflection). The two
''' loop-driven branches of FormBuilder.BuildFormFields must reach their exit with the values the
''' tables give, run through the program's own code.
''' </summary>
Public Class ConstantTablesTests

    Private Shared ReadOnly Program As Assembly = Assembly.Load("PASS2025")

    ''' <summary>A literal, or "Type.Member(index)" evaluated by the program's own table.</summary>
    Private Shared Function Value(ByVal spec As String) As Integer
        Dim open As Integer = spec.IndexOf("("c)
        If open < 0 Then Return Integer.Parse(spec)
        Dim dot As Integer = spec.LastIndexOf("."c, open)
        Dim t As Type = Program.GetType("PASS_2025." & spec.Substring(0, dot).Replace(".ValueSource", "+ValueSource"), True)
        Dim m As MethodInfo = t.GetMethod(spec.Substring(dot + 1, open - dot - 1), BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static)
        Return CInt(m.Invoke(Nothing, New Object() {Integer.Parse(spec.Substring(open + 1, spec.Length - open - 2))}))
    End Function

    ''' <summary>
    ''' Runs FormBuilder.BuildFormFields for one screen id as PanelFrm.Panel_Init asks it (a fresh
    ''' PanelState, items Nothing) on a worker thread, so a chain that never reaches its exit fails
    ''' the test instead of hanging it.
    ''' </summary>
    Private Shared Function BuildScreen(ByVal id As Integer, ByRef upperBound As Integer) As String()
        Dim items() As String = Nothing
        Dim title As String = Nothing
        Dim bound As Integer = 0
        Dim failure As Exception = Nothing
        Dim worker As New Threading.Thread(Sub()
                                               Try
                                                   Dim layout As New PASS_2025.PanelLayoutHelper.PanelState
                                                   PASS_2025.FormBuilder.BuildFormFields(id, title, bound, items, layout)
                                               Catch ex As Exception
                                                   failure = ex
                                               End Try
                                           End Sub)
        worker.IsBackground = True
        worker.Start()
        Assert.True(worker.Join(20000), "screen " & id & ": the step chain did not reach its exit")
        Assert.Null(failure)
        Assert.NotNull(title)
        upperBound = bound
        Return items
    End Function

    ''' <summary>
    ''' The two loop-driven branches of BuildFormFields (ids ConstantHashValue(527) and (744)) reach
    ''' their exit with the values the tables give, having run every step once: the steps assign 76
    ''' and 67 distinct slots (FormBuilder.vb:186-438 and 694-882), so that many slots are filled
    ''' only when no step was skipped. (The start-up machine of ResourceBootstrap.InitializeResources
    ''' is run in ResourcesTests.)
    ''' </summary>
    <Theory>
    <InlineData(527, 76)>
    <InlineData(744, 67)>
    Public Sub LoopDrivenScreenBranchesReachTheirExit(ByVal hashIndex As Integer, ByVal slotsAssigned As Integer)
        Dim upper As Integer
        Dim items As String() = BuildScreen(PASS_2025.ConstantTable2.ConstantHashValue(hashIndex), upper)
        Assert.NotNull(items)
        Assert.Equal(upper + 1, items.Length)
        Assert.Equal(slotsAssigned, items.Count(Function(item) item IsNot Nothing))
    End Sub

    <Theory>
    <InlineData("ConstantTable2", "ConstantHashValue", 999999, "ConstantHashValue(999999)")>
    <InlineData("NumericConstants", "GetValue", 999999, "NumericConstants.GetValue(999999)")>
    <InlineData("ConstantTable2", "ConstantKeyValue", 999999, "ConstantKeyValue(999999)")>
    <InlineData("ConstantTable2", "ConstantSingleValue", 999999, "ConstantSingleValue(999999)")>
    Public Sub AnIndexNotHeldStopsTheJobNamingSpellingAndIndex(ByVal typeName As String, ByVal member As String, ByVal index As Integer, ByVal expected As String)
        Dim ex = Assert.Throws(Of TargetInvocationException)(Sub() Value(typeName & "." & member & "(" & index & ")"))
        Assert.IsType(Of KeyNotFoundException)(ex.InnerException)
        Assert.Contains(expected, ex.InnerException.Message)
    End Sub

End Class
