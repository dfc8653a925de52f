' Opens the program's procedure windows and supports the input panels they use. OpenPanelForm
' first checks a cap on open procedures, counted by SumItemValues from the shared Opened flags in
' GlobalState.ProcedureStates. It then shows a fixed form or lazily builds and initializes one
' PanelFrm per procedure index. The other routines serve panel code: switching the cursor,
' clamping a value, splitting a range string into two integers, saving and restoring child Enabled
' states through a caller-held array, and mapping a key code to a child option before refreshing
' the panel.
Imports System.Math

Partial Module FormNavigator

    'Returns the total number of procedures requested
    Public Function SumItemValues() As Integer
        Dim total As Integer = 0
        Dim i As Integer
        ' Indices run from 1, so slot 0 of ProcedureStates is never counted; with flags 1,0,1 the
        ' result is 2.
        For i = 1 To GlobalState.ProcedureCount
            total = total + GlobalState.ProcedureStates(i).Opened
        Next i
        Return total
    End Function
    'Executes the requested procedure - index into subprocedure array
    Public Sub OpenPanelForm(ByRef WhichProc As Integer)
        ' Zero or negative indices are ignored before the cursor changes or any state is read.
        If WhichProc <= 0 Then Exit Sub
        ShowWaitCursor()
        ' The cap only blocks procedures not yet opened, so a procedure that is already open can
        ' always be shown again after the count reaches the limit.
        If SumItemValues() >= ConstantTable2.ConstantHashValue(8) And GlobalState.ProcedureStates(WhichProc).Opened = 0 Then
            ' The cursor is reset before the message box so the user is not left with the wait
            ' cursor while reading it.
            ShowDefaultCursor()
            LegacyMessageBox.ShowVisualBasicMessage(StringTable.GetString(2442087), ConstantTable2.ConstantHashValue(114), StringTable.GetString(2472960))
            Exit Sub
        End If
        ' Usage is logged only while the flag is still 0. The first three branches below never set
        ' the flag, so those procedures are logged on every call and never add to the count.
        If GlobalState.ProcedureStates(WhichProc).Opened = 0 Then GlobalState.Session.Usage.LogProcedure(0, WhichProc)
        ' Select Case takes the first matching Case, so if two constant lookups return the same
        ' value, the earlier branch wins.
        Select Case WhichProc
            Case 1
                WindowHelpers.ShowAndActivate(FormRegistry.AppState.MacroFrm)
            Case ConstantTable2.ConstantHashValue(89)
                ReportHelpers.ShowSecondaryDialog()
            Case ConstantTable2.ConstantHashValue(89) + 1
                ReportHelpers.ShowPrimaryDialog()
            Case ConstantTable2.ConstantHashValue(89) + 2
                GlobalState.ProcedureStates(WhichProc).Opened = 1
                WindowHelpers.ShowAndActivate(FormRegistry.AppState.ProbCalcFrm)
            Case ConstantTable2.ConstantHashValue(89) + 5
                GlobalState.ProcedureStates(WhichProc).Opened = 1
                WindowHelpers.ShowAndActivate(FormRegistry.AppState.Means2SmFrm)
            Case ConstantTable2.ConstantHashValue(141)
                GlobalState.ProcedureStates(WhichProc).Opened = 1
                WindowHelpers.ShowAndActivate(FormRegistry.AppState.KappaFrm)
            Case ConstantTable2.ConstantHashValue(190)
                GlobalState.ProcedureStates(WhichProc).Opened = 1
                WindowHelpers.ShowAndActivate(FormRegistry.AppState.SigmaFrm)
            Case ConstantTable2.ConstantHashValue(38)
                GlobalState.ProcedureStates(WhichProc).Opened = 1
                WindowHelpers.ShowAndActivate(FormRegistry.AppState.ChiSquareFrm)
            Case ConstantTable2.ConstantHashValue(28)
                GlobalState.ProcedureStates(WhichProc).Opened = 1
                WindowHelpers.ShowAndActivate(FormRegistry.AppState.OddsRatioFrm)
            Case ConstantTable2.ConstantHashValue(297)
                GlobalState.ProcedureStates(WhichProc).Opened = 1
                WindowHelpers.ShowAndActivate(FormRegistry.AppState.SurviveFrm)
            Case Else
                ' The PanelFrm is built only on first use and kept in PanelForms, so later calls
                ' reuse the same instance and its entered values.
                If GlobalState.ProcedureStates(WhichProc).Opened = 0 Then
                    GlobalState.ProcedureStates(WhichProc).Opened = 1
                    GlobalState.PanelForms(WhichProc) = New PanelFrm
                    ' The wait cursor is set again after each DoEvents, since processing queued
                    ' messages can put the cursor back.
                    System.Windows.Forms.Application.DoEvents()
                    ShowWaitCursor()
                    With GlobalState.PanelForms(WhichProc)
                        ' ProcIdNum is assigned before Panel_Init runs, so initialization already
                        ' sees which procedure the panel belongs to.
                        .ProcIdNum = WhichProc
                        System.Windows.Forms.Application.DoEvents()
                        ShowWaitCursor()
                        .Panel_Init()
                    End With
                    System.Windows.Forms.Application.DoEvents()
                    ShowWaitCursor()
                End If
                ' With SuppressShow set, the panel is still created and initialized but stays
                ' hidden.
                If Not GlobalState.Settings.SuppressShow Then
                    WindowHelpers.ShowAndActivate(GlobalState.PanelForms(WhichProc))
                End If
        End Select
        System.Windows.Forms.Application.DoEvents()
    End Sub
    'Sets the icon to the wait cursor
    Public Sub ShowWaitCursor()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
    End Sub

    'Sets the icon to the default cursor
    Public Sub ShowDefaultCursor()
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    'Verifies that acrit is not too large
    Public Sub ClampToRange(ByRef acrit As Double)
        ' Values at or below the lower threshold are replaced outright instead of raised to it.
        ' The upper check runs second, so its cap applies even to the replacement value.
        If acrit <= ConstantTable2.ConstantKeyValue(5) Then acrit = ConstantTable2.ConstantKeyValue(0)
        If acrit > ConstantTable2.ConstantKeyValue(93) Then acrit = ConstantTable2.ConstantKeyValue(93)
    End Sub

    'Reads the lower bound j and the upper bound iu from a range string
    Public Sub ParseRangeBounds(ByRef ar As String, ByRef j As Integer, ByRef iu As Integer)
        Dim i As Integer
        Dim temp() As String
        ' SplitWords returns the word count and fills temp, which is read from index 1.
        i = DelimitedTextParser.SplitWords(ar, temp)
        ' A single word sets both bounds to the same number, so "5" gives j = 5 and iu = 5.
        If i = 1 Then
            j = CInt(NumericHelpers.ParseAndNormalize(ar))
            iu = j
            Exit Sub
        End If
        ' CInt rounds to the nearest integer, taking halves to the even neighbour, so fractional
        ' text does not simply truncate.
        j = CInt(NumericHelpers.ParseAndNormalize(temp(1)))
        iu = CInt(NumericHelpers.ParseAndNormalize(temp(ConstantTable2.ConstantHashValue(2))))
    End Sub

    'Saves and sets, or restores, the enabled state of all objects on a form
    Public Sub SaveOrRestoreEnabled(ByRef DiffWork As Integer, ByRef Disable As Integer, ByRef ChildCollectionToUse As PassStructures.ChildIndexType, ByRef EnableArray() As Integer)
        Dim s As Integer, b As Integer
        ' DiffWork 0 saves and overwrites; any other value restores. A restore needs an earlier
        ' save with the same collection, because the array is indexed 1 to NItem.
        If DiffWork = 0 Then
            ' ReDim discards earlier contents and sizes the array to NItem + 1, leaving index 0
            ' unused.
            ReDim EnableArray(ChildCollectionToUse.NItem)
            For s = 1 To ChildCollectionToUse.NItem
                EnableArray(s) = ChildCollectionToUse.Item(s).Enabled
                ' The Disable argument is written straight into each Enabled, so the caller's
                ' value sets the new state of every child.
                ChildCollectionToUse.Item(s).Enabled = Disable
            Next s
        Else
            b = ChildCollectionToUse.NItem
            For s = 1 To b
                ChildCollectionToUse.Item(s).Enabled = EnableArray(s)
            Next s
        End If
    End Sub
    'Handles the keypresses in inputting variables
    Public Sub HandleOptionKey(ByRef k As Integer, ByRef vnum As Short, ByRef vobget() As PassStructures.PanelObjType, ByRef PFR As PanelFrm)
        ' The first Select handles key codes 0 to 6. The second Select below is separate, so one
        ' code could match a branch in both.
        Select Case k
            Case 0
                With vobget(vnum)
                    ' The option is one past the stored value, so stored 0 selects child 1. It is
                    ' applied only when it falls within 1 to NChild.
                    .CurrentOption = .ValueArray(0) + 1
                    If .NChild > 0 Then
                        If .CurrentOption <= .NChild Then
                            ApplyChildOption(vnum, vobget, PFR)
                        End If
                    End If
                End With
            Case 1
                Select Case vobget(vnum).NChild
                    Case Is <= 0
                    Case Else
                        ' SelectDefaultOption picks the option, and it is applied only when that
                        ' choice is positive.
                        SelectDefaultOption(vobget(vnum))
                        If vobget(vnum).CurrentOption > 0 Then
                            ApplyChildOption(vnum, vobget, PFR)
                        End If
                End Select
            Case 3
                If vobget(vnum).NChild > 0 Then
                    With vobget(vnum)
                        ' Unlike key 0, this path applies the option without checking it against
                        ' NChild.
                        .CurrentOption = .ValueArray(0) + 1
                        ApplyChildOption(vnum, vobget, PFR)
                    End With
                End If
            Case 2
                If vobget(vnum).NChild > 0 Then
                    With vobget(vnum)
                        ' Codes 2, 4, 5 and 6 share this rule: blank or whitespace-only text
                        ' selects option 1, any other text selects the constant option.
                        If Len(Trim(.ValueArray(0))) > 0 Then
                            .CurrentOption = ConstantTable2.ConstantHashValue(2)
                        Else
                            .CurrentOption = 1
                        End If
                        If .CurrentOption > 0 Then
                            ApplyChildOption(vnum, vobget, PFR)
                        End If
                    End With
                End If
            Case 5
                If vobget(vnum).NChild > 0 Then
                    With vobget(vnum)
                        If Len(Trim(.ValueArray(0))) > 0 Then
                            .CurrentOption = ConstantTable2.ConstantHashValue(2)
                        Else
                            .CurrentOption = 1
                        End If
                        If .CurrentOption > 0 Then
                            ApplyChildOption(vnum, vobget, PFR)
                        End If
                    End With
                End If
            Case 4
                If vobget(vnum).NChild > 0 Then
                    With vobget(vnum)
                        If Len(Trim(.ValueArray(0))) > 0 Then
                            .CurrentOption = ConstantTable2.ConstantHashValue(2)
                        Else
                            .CurrentOption = 1
                        End If
                        If .CurrentOption > 0 Then
                            ApplyChildOption(vnum, vobget, PFR)
                        End If
                    End With
                End If
            Case 6
                If vobget(vnum).NChild > 0 Then
                    With vobget(vnum)
                        If Len(Trim(.ValueArray(0))) > 0 Then
                            .CurrentOption = ConstantTable2.ConstantHashValue(2)
                        Else
                            .CurrentOption = 1
                        End If
                        If .CurrentOption > 0 Then
                            ApplyChildOption(vnum, vobget, PFR)
                        End If
                    End With
                End If
        End Select
        Select Case k
            Case ConstantTable2.ConstantHashValue(26)
                If vobget(vnum).NChild > 0 Then
                    With vobget(vnum)
                        .CurrentOption = .ValueArray(0) + 1
                        ApplyChildOption(vnum, vobget, PFR)
                    End With
                End If
            Case ConstantTable2.ConstantHashValue(121)
                If vobget(vnum).NChild > 0 Then
                    With vobget(vnum)
                        ' Child types in the two-value range from the constant use the default
                        ' selection; other types use the blank-text rule.
                        Select Case .ChildType
                            Case ConstantTable2.ConstantHashValue(2) To ConstantTable2.ConstantHashValue(2) + 1
                                SelectDefaultOption(vobget(vnum))
                            Case Else
                                If Len(Trim(.ValueArray(0))) > 0 Then
                                    .CurrentOption = ConstantTable2.ConstantHashValue(2)
                                Else
                                    .CurrentOption = 1
                                End If
                        End Select
                        If .CurrentOption > 0 Then
                            ApplyChildOption(vnum, vobget, PFR)
                        End If
                    End With
                End If
        End Select
        ' The panel is refreshed only after it has loaded, so calls made during setup change the
        ' option state without redrawing.
        If PFR.PanelLoaded = True Then
            PFR.UpdatePanel()
        End If
    End Sub

End Module
