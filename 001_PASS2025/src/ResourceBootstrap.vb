' Fills a set of global string tables from resources in the entry assembly and records how many
' entries each table holds. One method runs a loop that XORs a state value with a constant on each
' pass and picks a step from the result. Each table follows the same pattern: allocate a
' preliminary array, call LoadResourceTable with a resource name built from a shared prefix, store
' the resulting count in GlobalState, then resize the array. The loop ends only at the Return
' step.
Option Strict Off
Option Explicit On

Partial Friend Module ResourceBootstrap
    ''' <summary>
    ''' Each step's assigned state is XORed again before dispatch, so the literal it writes is not
    ''' the case that runs next. The real step order depends on values from ConstantTable2 and
    ''' SampleSizeCalculator2.
    ''' </summary>
    Public Sub InitializeResources()
        Dim prefix As String = Nothing
        Dim table0Count As Integer = 0
        Dim table1Count As Integer = 0
        Dim table2Count As Integer = 0
        Dim table7Count As Integer = 0
        Dim table15Count As Integer = 0
        Dim table8Count As Integer = 0
        ' Every LoadResourceTable call gets this assembly. The local counts start at zero so that
        ' any count copied before its table is loaded is zero rather than undefined.
        Dim entryAssembly As Reflection.Assembly = Reflection.Assembly.GetEntryAssembly()

        ' Any state that matches no case falls to Case Else, which reloads this same starting
        ' value and restarts the sequence.
        Dim state As Integer = SampleSizeCalculator2.SelectConstant(70)
        Do
            state = state Xor ConstantTable2.GetConstant(271)
            Select Case state
                Case -178
                    GlobalState.Table7Count = table7Count
                    ReDim Preserve GlobalState.Table7Entries(table7Count + ConstantTable2.GetConstant(1) - 1)
                    state = -9
                Case -177
                    GlobalState.Table8Count = table8Count
                    ReDim Preserve GlobalState.Table8Entries(table8Count + ConstantTable2.GetConstant(1) - 1)
                    state = -12
                Case -176
                    ' The array is allocated before the load for its table runs. The count
                    ' variable passed to the load is later used to size the ReDim Preserve.
                    GlobalState.Table1Entries = New String(ConstantTable2.GetConstant(3208) - 1) {}
                    LoadResourceTable(ConstantTable2.GetConstant(1), prefix & StringTable.GetString(2455930), entryAssembly, table1Count)
                    state = -4
                Case -175
                    ' Every resource name is this prefix joined to a suffix. If a load ran before
                    ' this step, prefix would still be Nothing and the name would be the suffix
                    ' alone.
                    prefix = StringTable.GetString(2455905)
                    GlobalState.Table0Entries = New String(ConstantTable2.GetConstant(2087) - 1) {}
                    state = -7
                Case -174
                    LoadResourceTable(ConstantTable2.GetConstant(2), prefix & StringTable.GetString(2455899), entryAssembly, table2Count)
                    GlobalState.Table2Count = table2Count
                    state = SampleSizeCalculator2.SelectConstant(84)
                Case -173
                    ' ReDim Preserve keeps existing elements up to the new bound and drops any
                    ' beyond it. This shrinks or grows the table to match the loaded count.
                    ReDim Preserve GlobalState.Table1Entries(table1Count + ConstantTable2.GetConstant(1) - 1)
                    GlobalState.Table2Entries = New String(ConstantTable2.GetConstant(4670) - 1) {}
                    state = -3
                Case -172
                    ReDim Preserve GlobalState.Table15Entries(table15Count + ConstantTable2.GetConstant(1) - 1)
                    ' The global count is first set from a constant so the later step can size the
                    ' initial array from it. The loaded count replaces it afterward.
                    GlobalState.Table8Count = ConstantTable2.GetConstant(1514)
                    state = -10
                Case -171
                    LoadResourceTable(ConstantTable2.GetConstant(15), prefix & StringTable.GetString(2455959), entryAssembly, table15Count)
                    GlobalState.Table15Count = table15Count
                    state = -5
                Case -170
                    LoadResourceTable(ConstantTable2.GetConstant(0), prefix & StringTable.GetString(2456053), entryAssembly, table0Count)
                    ' The inner loop uses the same XOR dispatch. Its steps can set the outer
                    ' state, and Exit Do leaves only this inner loop.
                    Dim innerState As Integer = SampleSizeCalculator2.SelectConstant(78)
                    Do
                        innerState = innerState Xor ConstantTable2.GetConstant(49)
                        Select Case innerState
                            Case -174
                                ReDim Preserve GlobalState.Table0Entries(table0Count + ConstantTable2.GetConstant(1) - 1)
                                innerState = -8
                            Case -173
                                ' The outer state is written here, but the outer loop continues
                                ' only after the inner loop reaches its Exit Do case.
                                state = -1
                                innerState = -1
                            Case -172
                                Exit Do
                            Case Else
                                innerState = SampleSizeCalculator2.SelectConstant(78)
                        End Select
                    Loop
                Case -169
                    ReDim Preserve GlobalState.Table2Entries(table2Count + ConstantTable2.GetConstant(1) - 1)
                    GlobalState.Table7Count = ConstantTable2.GetConstant(541)
                    state = -11
                Case -168
                    ' This constant sizes the initial table. Table15Count is overwritten once the
                    ' table has been loaded.
                    GlobalState.Table15Count = ConstantTable2.GetConstant(541)
                    GlobalState.Table15Entries = New String(GlobalState.Table15Count + ConstantTable2.GetConstant(1) - 1) {}
                    state = -6
                Case -167
                    GlobalState.Table8Entries = New String(GlobalState.Table8Count + ConstantTable2.GetConstant(1) - 1) {}
                    ' The nested loop runs the table load and sets the outer state before leaving
                    ' through its Exit Do case.
                    Dim loadState As Integer = ConstantTable2.GetConstant(87)
                    Do
                        loadState = loadState Xor ConstantTable2.GetConstant(191)
                        Select Case loadState
                            Case 172
                                LoadResourceTable(ConstantTable2.GetConstant(8), prefix & StringTable.GetString(2456019), entryAssembly, table8Count)
                                loadState = 25
                            Case 173
                                state = -32
                                loadState = 26
                            Case 174
                                Exit Do
                            Case Else
                                loadState = ConstantTable2.GetConstant(87)
                        End Select
                    Loop
                Case -166
                    GlobalState.Table7Entries = New String(GlobalState.Table7Count + ConstantTable2.GetConstant(1) - 1) {}
                    LoadResourceTable(ConstantTable2.GetConstant(7), prefix & StringTable.GetString(2456111), entryAssembly, table7Count)
                    state = -31
                Case -165
                    ' This is the only exit from InitializeResources. Every other case assigns a
                    ' new state and continues looping.
                    Return
                Case Else
                    state = SampleSizeCalculator2.SelectConstant(70)
            End Select
        Loop
    End Sub

End Module
