Imports System.Collections.Generic
Imports System.Reflection
Imports Xunit

''' <summary>
''' The number tables. An index the tables do not hold must stop the job with a message naming the
''' spelling and the index. The start-up state machines (ResourceBootstrap.InitializeResources and the
''' two loop-driven branches of FormBuilder.BuildFormFields) must reach their exit with the values
''' the tables give: their Case labels and literal next keys are written out below as they stand in
''' the code, and every start value, XOR key and table-valued next key is read from the program.
''' The modules are Friend, so they are reached by reflection.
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
    ''' Runs one machine: arms are "label=next", "label=exit", "label=next;outer=value" (the arm also
    ''' sets the enclosing machine's state) or "label=run:name" (the arm runs the named inner machine,
    ''' which may set this machine's state). Fails if a key lands on no label, a label runs twice, or
    ''' the exit is not reached with every label visited. Returns the last outer value set.
    ''' </summary>
    Private Shared Function Walk(ByVal name As String, ByVal machines As Dictionary(Of String, String()), ByVal state As Integer) As Integer?
        Dim spec As String() = machines(name)
        Dim key As Integer = Value(spec(1))
        Dim arms As New Dictionary(Of Integer, String)
        For Each arm As String In spec.Skip(2)
            Dim eq As Integer = arm.IndexOf("="c)
            arms.Add(Integer.Parse(arm.Substring(0, eq)), arm.Substring(eq + 1))
        Next
        Dim visited As New List(Of Integer)
        Dim outer As Integer? = Nothing
        Do
            state = state Xor key
            Assert.True(arms.ContainsKey(state), name & ": key " & state & " lands on no label after " & String.Join(" ", visited))
            Assert.DoesNotContain(state, visited)
            visited.Add(state)
            Dim action As String = arms(state)
            If action = "exit" Then Exit Do
            If action.StartsWith("run:") Then
                state = Walk(action.Substring(4), machines, Value(machines(action.Substring(4))(0))).Value
                Continue Do
            End If
            Dim parts As String() = action.Split(";"c)
            state = Value(parts(0))
            If parts.Length > 1 Then outer = Value(parts(1).Substring("outer=".Length))
        Loop
        Assert.Equal(arms.Count, visited.Count)
        Return outer
    End Function

    <Fact>
    Public Sub StartUpStateMachinesReachTheirExit()
        Dim machines As New Dictionary(Of String, String()) From {
            {"InitializeResources", {"SampleSizeCalculator2.SelectConstant(70)", "ConstantTable2.GetConstant(271)",
                "-178=-9", "-177=-12", "-176=-4", "-175=-7", "-174=SampleSizeCalculator2.SelectConstant(84)", "-173=-3",
                "-172=-10", "-171=-5", "-170=run:table0", "-169=-11", "-168=-6", "-167=run:table8", "-166=-31", "-165=exit"}},
            {"table0", {"SampleSizeCalculator2.SelectConstant(78)", "ConstantTable2.GetConstant(49)",
                "-174=-8", "-173=-1;outer=-1", "-172=exit"}},
            {"table8", {"ConstantTable2.GetConstant(87)", "ConstantTable2.GetConstant(191)",
                "172=25", "173=26;outer=-32", "174=exit"}},
            {"BuildFormFields 744", {"ConstantTable2.ConstantHashValue(87)", "ConstantTable2.ConstantHashValue(50)",
                "171=2", "172=23", "173=31", "174=1", "175=0", "176=27", "177=30", "178=ConstantTable2.ConstantHashValue(120)",
                "179=21", "180=18", "181=29", "182=20", "183=19", "184=3", "185=28", "186=26", "187=16", "188=17", "189=7",
                "190=25", "191=exit"}},
            {"BuildFormFields 527", {"Support.ValueSource.SeedKey(88)", "ConstantTable2.ConstantHashValue(636)",
                "-182=-4", "-181=-22", "-180=TrialBoundsThree.GetCaseValue(97)", "-179=-27", "-178=-32", "-177=-17",
                "-176=-25", "-175=-29", "-174=-31", "-173=-23", "-172=-1", "-171=-24", "-170=-19", "-169=-18", "-168=-30",
                "-167=-26", "-166=-20", "-165=-6", "-164=-2", "-163=-28", "-162=-21", "-161=exit"}}}
        For Each start As String In {"InitializeResources", "BuildFormFields 744", "BuildFormFields 527"}
            Walk(start, machines, Value(machines(start)(0)))
        Next
    End Sub

    <Theory>
    <InlineData("ConstantTable2", "ConstantHashValue", 999999, "ConstantHashValue(999999)")>
    <InlineData("NumericConstants", "GetValue", 999999, "NumericConstants.GetValue(999999)")>
    <InlineData("ConstantTable2", "ConstantKeyValue", 999999, "ConstantKeyValue(999999)")>
    <InlineData("ConstantTable2", "atpj", 999999, "atpj(999999)")>
    Public Sub AnIndexNotHeldStopsTheJobNamingSpellingAndIndex(ByVal typeName As String, ByVal member As String, ByVal index As Integer, ByVal expected As String)
        Dim ex = Assert.Throws(Of TargetInvocationException)(Sub() Value(typeName & "." & member & "(" & index & ")"))
        Assert.IsType(Of KeyNotFoundException)(ex.InnerException)
        Assert.Contains(expected, ex.InnerException.Message)
    End Sub

End Class
