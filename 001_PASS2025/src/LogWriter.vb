''' <summary>
''' Each routine runs one step of a bracketing search on a parameter and writes a progress note to
''' the notes box of the passed PanelFrm. A step compares a trial power with a target power, using
''' ConstantKeyValue(5) as the threshold. It then lowers an upper bound or raises a lower bound to
''' the current parameter value. It sets a finish flag when the difference sits exactly on the
''' threshold, when the value repeats the one from two steps back, or when the step count passes its
''' limit. The caller owns the search state and passes it ByRef, so bounds, history and the finish
''' flag carry over between calls. ResetBounds widens the bounds before a search, and only the note
''' counter of WriteCountedLog is kept in the module itself.
''' </summary>
Module LogWriter

    ''' <summary>
    ''' This counter is shared by every call of WriteCountedLog for the life of the program. Nothing
    ''' here sets it back to 0, so the note spacing carries over from one search to the next.
    ''' </summary>
    Private logCount As Integer

    ''' <summary>
    ''' Runs one search step on loose parameters. f is the value tried, OldFIter and OldSS1Iter are
    ''' the upper and lower bounds, Old1Iter and Old2Iter hold the last two values of f, and s2 is
    ''' the step count with RLp as its limit. ss1 is only ever set to -1 here and never cleared, so
    ''' the caller must reset it before a new search.
    ''' </summary>
    Sub WriteTrialLog(ByRef PowerTrial As Double, ByRef Power As Double, ByRef logic As Integer, ByRef OldFIter As Double, ByRef OldSS1Iter As Double, ByRef f As Double, ByRef ss1 As Integer, ByRef Old2Iter As Double, ByRef Old1Iter As Double, ByRef s2 As Integer, ByRef RLp As Double, ByRef frmMain As PanelFrm)

        Dim ncones As Integer, ncones1 As Integer
        ' CInt of a Boolean gives -1 for True and 0 for False, so each flag is -1 or 0 and at most
        ' one of them is set. For example, a trial power above the target by more than
        ' ConstantKeyValue(5) gives ncones = -1 and ncones1 = 0.
        ncones = CInt(PowerTrial - Power > ConstantTable2.ConstantKeyValue(5))
        ncones1 = CInt(PowerTrial - Power < ConstantTable2.ConstantKeyValue(5))
        If logic = 2 Then
            ' When logic is 2, both flags are passed ByRef to SwapInts, so the sign of the
            ' difference can move the opposite bound.
            NumericHelpers.SwapInts(ncones, ncones1)
        End If

        If ncones <> 0 Then
            ' The check only ever lowers the bound, so OldFIter stays the smallest f seen on this
            ' side.
            If OldFIter > f Then
                OldFIter = f
            End If
        ElseIf ncones1 <> 0 Then
            ' The mirror rule: OldSS1Iter only rises and stays the largest f seen on this side.
            If OldSS1Iter < f Then
                OldSS1Iter = f
            End If
        Else
            ' Neither flag is set only when the difference equals ConstantKeyValue(5) exactly. That counts as
            ' a hit, so the search stops.
            ss1 = -1
        End If

        ' Comparing f with the value from two steps back catches a search that flips between two
        ' values. For example, f of 3, 5, 3 on successive calls stops on the third call, because
        ' Old2Iter then holds 3.
        If Old2Iter = f Then
            ss1 = -1
        End If
        ' The test is strictly greater, so a step with s2 equal to RLp still runs without
        ' stopping.
        If s2 > RLp Then
            ss1 = -1
        End If
        ' The shift must come after the repeat check. Doing it first would compare f with the
        ' previous value instead of the one two steps back.
        Old2Iter = Old1Iter
        Old1Iter = f

        With frmMain
            ' The note shows the step count and both bounds as they stand after this step's
            ' update.
            RichTextFormatter.InsertTaggedText(.RichTextBox_Notes, StringTable.GetString(2503218) & s2 & StringTable.GetString(2493700) & OldSS1Iter & StringTable.GetString(2493937) & OldFIter)
        End With

    End Sub

    ''' <summary>
    ''' Runs the same step as WriteTrialLog, but on a MALoopParmsType record. ParmDbl is the value
    ''' tried, Upper and Lower are the bounds, Old1 and Old2 the history, iter the step count and
    ''' Finish the stop flag. The step limit comes from MaxIter, not from the record.
    ''' </summary>
    Sub WriteMaLoopLog(ByRef PowerTrial As Double, ByRef LoopParms As PowerTypes.MALoopParmsType, ByRef MaxIter As Double, ByRef frmMain As PanelFrm)

        Dim ncones As Integer, ncones1 As Integer
        ncones = CInt(PowerTrial - LoopParms.MinPower > ConstantTable2.ConstantKeyValue(5))
        ncones1 = CInt(PowerTrial - LoopParms.MinPower < ConstantTable2.ConstantKeyValue(5))
        ' LogicType 2 plays the same part as logic = 2 in the loose-parameter routines.
        If LoopParms.LogicType = 2 Then
            NumericHelpers.SwapInts(ncones, ncones1)
        End If

        If ncones <> 0 Then
            If LoopParms.Upper > LoopParms.ParmDbl Then
                LoopParms.Upper = LoopParms.ParmDbl
            End If
        ElseIf ncones1 <> 0 Then
            If LoopParms.Lower < LoopParms.ParmDbl Then
                LoopParms.Lower = LoopParms.ParmDbl
            End If
        Else
            LoopParms.Finish = -1
        End If

        If LoopParms.Old2 = LoopParms.ParmDbl Then
            LoopParms.Finish = -1
        End If
        If LoopParms.iter > MaxIter Then
            LoopParms.Finish = -1
        End If
        LoopParms.Old2 = LoopParms.Old1
        LoopParms.Old1 = LoopParms.ParmDbl

        With frmMain
            RichTextFormatter.InsertTaggedText(.RichTextBox_Notes, StringTable.GetString(2494073) & LoopParms.iter & StringTable.GetString(2497453) & LoopParms.Lower & StringTable.GetString(2518156) & LoopParms.Upper)
        End With

    End Sub

    ''' <summary>
    ''' Call this before the first step of a search. Otherwise the bounds still hold the last
    ''' search's results, and a new f may fail the narrowing checks.
    ''' </summary>
    Sub ResetBounds(ByRef OldFIter As Double, ByRef OldSS1Iter As Double)

        ' The bounds start at opposite ends of the Double range. The first step in each direction then
        ' replaces whichever bound it reaches.
        OldFIter = Double.MaxValue
        OldSS1Iter = Double.MinValue

    End Sub

    ''' <summary>
    ''' Works like WriteTrialLog, but first checks Power against the ConstantKeyValue(9) value. It
    ''' also writes PowerDiff and calls HighlightSelectionRed after the note.
    ''' </summary>
    Sub WriteStepLog(ByRef PowerTrial As Double, ByRef Power As Double, ByRef PowerDiff As Double, ByRef logic As Integer, ByRef OldFIter As Double, ByRef OldSS1Iter As Double, ByRef f As Double, ByRef ss1 As Integer, ByRef Old2Iter As Double, ByRef Old1Iter As Double, ByRef s2 As Integer, ByRef RLp As Double, ByRef frmMain As PanelFrm)

        Dim ncones As Integer, ncones1 As Integer
        ' A Power equal to ConstantKeyValue(9) skips bound narrowing entirely. PowerDiff is set to the same
        ' value and the search stops.
        If Power <> ConstantTable2.ConstantKeyValue(9) Then
            ' PowerDiff is ConstantKeyValue(0) minus Power. It is set before the bounds change and
            ' does not depend on the trial value.
            PowerDiff = ConstantTable2.ConstantKeyValue(0) - Power
            ncones = CInt(PowerTrial - Power > ConstantTable2.ConstantKeyValue(5))
            ncones1 = CInt(PowerTrial - Power < ConstantTable2.ConstantKeyValue(5))
            If logic = 2 Then
                NumericHelpers.SwapInts(ncones, ncones1)
            End If

            If ncones <> 0 Then
                If OldFIter > f Then
                    OldFIter = f
                End If
            ElseIf ncones1 <> 0 Then
                If OldSS1Iter < f Then
                    OldSS1Iter = f
                End If
            Else
                ss1 = -1
            End If

            If Old2Iter = f Then
                ss1 = -1
            End If
            If s2 > RLp Then
                ss1 = -1
            End If
            Old2Iter = Old1Iter
            Old1Iter = f
        Else
            PowerDiff = ConstantTable2.ConstantKeyValue(9)
            ss1 = -1
        End If

        With frmMain
            RichTextFormatter.InsertTaggedText(.RichTextBox_Notes, StringTable.GetString(2518425) & s2 & StringTable.GetString(2518477) & OldSS1Iter & StringTable.GetString(2517076) & OldFIter)
        End With
        ' This call runs whether or not the step stopped the search.
        WindowHelpers.HighlightSelectionRed()

    End Sub

    ''' <summary>
    ''' Matches WriteStepLog, except that PowerDiff is left unchanged on the normal path. PowerDiff
    ''' is written only when Power equals ConstantKeyValue(9).
    ''' </summary>
    Sub WriteSearchLog(ByRef PowerTrial As Double, ByRef Power As Double, ByRef PowerDiff As Double, ByRef logic As Integer, ByRef OldFIter As Double, ByRef OldSS1Iter As Double, ByRef f As Double, ByRef ss1 As Integer, ByRef Old2Iter As Double, ByRef Old1Iter As Double, ByRef s2 As Integer, ByRef RLp As Double, ByRef frmMain As PanelFrm)

        Dim ncones As Integer, ncones1 As Integer
        ' When Power equals ConstantKeyValue(9), the bounds and the Old1Iter/Old2Iter history are
        ' left untouched.
        If Power <> ConstantTable2.ConstantKeyValue(9) Then
            ncones = CInt(PowerTrial - Power > ConstantTable2.ConstantKeyValue(5))
            ncones1 = CInt(PowerTrial - Power < ConstantTable2.ConstantKeyValue(5))
            If logic = 2 Then
                NumericHelpers.SwapInts(ncones, ncones1)
            End If

            If ncones <> 0 Then
                If OldFIter > f Then
                    OldFIter = f
                End If
            ElseIf ncones1 <> 0 Then
                If OldSS1Iter < f Then
                    OldSS1Iter = f
                End If
            Else
                ss1 = -1
            End If

            If Old2Iter = f Then
                ss1 = -1
            End If
            If s2 > RLp Then
                ss1 = -1
            End If
            Old2Iter = Old1Iter
            Old1Iter = f
        Else
            PowerDiff = ConstantTable2.ConstantKeyValue(9)
            ss1 = -1
        End If

        With frmMain
            RichTextFormatter.InsertTaggedText(.RichTextBox_Notes, StringTable.GetString(2516510) & s2 & StringTable.GetString(2516684) & OldSS1Iter & StringTable.GetString(2516677) & OldFIter)
        End With
        WindowHelpers.HighlightSelectionRed()

    End Sub

    ''' <summary>
    ''' Runs the same step as WriteTrialLog, with BadPower added to the note text. return1 serves
    ''' only as scratch space for the note.
    ''' </summary>
    Sub AppendNotesLog(ByRef PowerTrial As Double, ByRef Power As Double, ByRef logic As Integer, ByRef OldFIter As Double, ByRef OldSS1Iter As Double, ByRef f As Double, ByRef ss1 As Integer, ByRef Old2Iter As Double, ByRef Old1Iter As Double, ByRef s2 As Integer, ByRef RLp As Double, ByRef frmMain As PanelFrm, ByRef return1 As String, ByRef BadPower As Integer)

        Dim ncones As Integer, ncones1 As Integer
        ncones = CInt(PowerTrial - Power > ConstantTable2.ConstantKeyValue(5))
        ncones1 = CInt(PowerTrial - Power < ConstantTable2.ConstantKeyValue(5))
        If logic = 2 Then
            NumericHelpers.SwapInts(ncones, ncones1)
        End If

        If ncones <> 0 Then
            If OldFIter > f Then
                OldFIter = f
            End If
        ElseIf ncones1 <> 0 Then
            If OldSS1Iter < f Then
                OldSS1Iter = f
            End If
        Else
            ss1 = -1
        End If

        If Old2Iter = f Then
            ss1 = -1
        End If
        If s2 > RLp Then
            ss1 = -1
        End If
        Old2Iter = Old1Iter
        Old1Iter = f

        ' The message is built in the caller's return1 before it is inserted.
        return1 = StringTable.GetString(2516860) & BadPower & StringTable.GetString(2521729) & s2 & StringTable.GetString(2521849) & OldSS1Iter & StringTable.GetString(2507052) & OldFIter
        With frmMain
            RichTextFormatter.InsertTaggedText(.RichTextBox_Notes, return1)
        End With
        ' Because of this, the caller always sees an empty return1 after the call, not the note
        ' text.
        return1 = ""
        WindowHelpers.HighlightSelectionRed()

    End Sub

    ''' <summary>
    ''' Runs the same step as WriteTrialLog, but the shared logCount thins out the notes. The bounds
    ''' and stop flag are still updated on every call, even when no note is written.
    ''' </summary>
    Sub WriteCountedLog(ByRef PowerTrial As Double, ByRef Power As Double, ByRef logic As Integer, ByRef OldFIter As Double, ByRef OldSS1Iter As Double, ByRef f As Double, ByRef ss1 As Integer, ByRef Old2Iter As Double, ByRef Old1Iter As Double, ByRef s2 As Integer, ByRef RLp As Double, ByRef frmMain As PanelFrm)

        Dim ncones As Integer, ncones1 As Integer
        ncones = CInt(PowerTrial - Power > ConstantTable2.ConstantKeyValue(5))
        ncones1 = CInt(PowerTrial - Power < ConstantTable2.ConstantKeyValue(5))
        If logic = 2 Then
            NumericHelpers.SwapInts(ncones, ncones1)
        End If

        If ncones <> 0 Then
            If OldFIter > f Then
                OldFIter = f
            End If
        ElseIf ncones1 <> 0 Then
            If OldSS1Iter < f Then
                OldSS1Iter = f
            End If
        Else
            ss1 = -1
        End If

        If Old2Iter = f Then
            ss1 = -1
        End If
        If s2 > RLp Then
            ss1 = -1
        End If
        Old2Iter = Old1Iter
        Old1Iter = f

        ' The counter starts at 0, so the first note appears after ConstantHashValue(149)+1 calls. After that
        ' it resets to 1 and a note appears every ConstantHashValue(149) calls. For example, with a limit N of
        ' 3, notes appear on calls 4, 7 and 10.
        logCount = logCount + 1
        If logCount > ConstantTable2.ConstantHashValue(149) Then
            With frmMain
                RichTextFormatter.InsertTaggedText(.RichTextBox_Notes, StringTable.GetString(2507213) & s2 & StringTable.GetString(2507326) & OldSS1Iter & StringTable.GetString(2507570) & OldFIter)
            End With
            logCount = 1
        End If
        ' This call runs on every call of the routine, including those that wrote no note.
        WindowHelpers.HighlightSelectionRed()

    End Sub

    ''' <summary>
    ''' Runs the same step as WriteTrialLog, except for the value stored when s2 passes RLp.
    ''' </summary>
    Sub WriteBoundsLog(ByRef PowerTrial As Double, ByRef Power As Double, ByRef logic As Integer, ByRef OldFIter As Double, ByRef OldSS1Iter As Double, ByRef f As Double, ByRef ss1 As Integer, ByRef Old2Iter As Double, ByRef Old1Iter As Double, ByRef s2 As Integer, ByRef RLp As Double, ByRef frmMain As PanelFrm)

        Dim ncones As Integer, ncones1 As Integer
        ncones = CInt(PowerTrial - Power > ConstantTable2.ConstantKeyValue(5))
        ncones1 = CInt(PowerTrial - Power < ConstantTable2.ConstantKeyValue(5))
        If logic = 2 Then
            NumericHelpers.SwapInts(ncones, ncones1)
        End If

        If ncones <> 0 Then
            If OldFIter > f Then
                OldFIter = f
            End If
        ElseIf ncones1 <> 0 Then
            If OldSS1Iter < f Then
                OldSS1Iter = f
            End If
        Else
            ss1 = -1
        End If

        If Old2Iter = f Then
            ss1 = -1
        End If
        ' This check comes after the repeat check. So a step that is both a repeat and over the
        ' limit ends with ConstantHashValue(629), not -1.
        If s2 > RLp Then
            ' Running past RLp stores ConstantHashValue(629) here instead of -1, which keeps an iteration-limit
            ' stop separate from a converged stop.
            ss1 = ConstantTable2.ConstantHashValue(629)
        End If
        Old2Iter = Old1Iter
        Old1Iter = f

        With frmMain
            RichTextFormatter.InsertTaggedText(.RichTextBox_Notes, StringTable.GetString(2511655) & s2 & StringTable.GetString(2511718) & OldSS1Iter & StringTable.GetString(2534472) & OldFIter)
        End With

    End Sub

    ''' <summary>
    ''' This routine has no logic switch, and its branches are the reverse of the other routines'
    ''' default. A difference below ConstantKeyValue(5) lowers OldFIter, and a difference above it
    ''' raises OldSS1Iter.
    ''' </summary>
    Sub WriteRangeLog(ByRef PowerTrial As Double, ByRef Power As Double, ByRef OldFIter As Double, ByRef OldSS1Iter As Double, ByRef f As Double, ByRef ss1 As Integer, ByRef Old2Iter As Double, ByRef Old1Iter As Double, ByRef s2 As Integer, ByRef RLp As Double, ByRef frmMain As PanelFrm)

        Dim ncones As Integer
        ' ncones holds only the above-threshold test. The below-threshold test is written directly
        ' in the If.
        ncones = CInt(PowerTrial - Power > ConstantTable2.ConstantKeyValue(5))

        If PowerTrial - Power < ConstantTable2.ConstantKeyValue(5) Then
            If OldFIter > f Then
                OldFIter = f
            End If
        ElseIf ncones <> 0 Then
            If OldSS1Iter < f Then
                OldSS1Iter = f
            End If
        Else
            ss1 = -1
        End If

        If Old2Iter = f Then
            ss1 = -1
        End If
        If s2 > RLp Then
            ss1 = -1
        End If
        Old2Iter = Old1Iter
        Old1Iter = f

        With frmMain
            RichTextFormatter.InsertTaggedText(.RichTextBox_Notes, StringTable.GetString(2538671) & s2 & StringTable.GetString(2538794) & OldSS1Iter & StringTable.GetString(2538779) & OldFIter)
        End With

    End Sub

    ''' <summary>
    ''' Keeps its step state in the LogRank3Type record, including its own MaxIters limit.
    ''' PassLogRank is not read here, and the note holds only the step count.
    ''' </summary>
    Public Sub WriteLogRankLog(ByRef LogRank As PowerTypes.LogRank3Type, ByRef PassLogRank As PowerTypes.PASSLogRankType, ByRef frmMain As PanelFrm)

        Dim ncones As Integer, ncones1 As Integer
        ' The difference is Power minus PowerTrial, the reverse of the other routines, so the same
        ' numbers set the opposite flag. For example, Power 0.9 and PowerTrial 0.8 give 0.1 here,
        ' where the other routines would see -0.1.
        ncones = CInt(LogRank.Power - LogRank.PowerTrial > ConstantTable2.ConstantKeyValue(5))
        ncones1 = CInt(LogRank.Power - LogRank.PowerTrial < ConstantTable2.ConstantKeyValue(5))
        If LogRank.LogicType = 2 Then
            NumericHelpers.SwapInts(ncones, ncones1)
        End If

        If ncones <> 0 Then
            If LogRank.Upper > LogRank.ParmDbl Then
                LogRank.Upper = LogRank.ParmDbl
            End If
        ElseIf ncones1 <> 0 Then
            If LogRank.Lower < LogRank.ParmDbl Then
                LogRank.Lower = LogRank.ParmDbl
            End If
        Else
            LogRank.Finish = -1
        End If

        If LogRank.Old2 = LogRank.ParmDbl Then
            LogRank.Finish = -1
        End If
        If LogRank.iter > LogRank.MaxIters Then
            LogRank.Finish = -1
        End If
        LogRank.Old2 = LogRank.Old1
        LogRank.Old1 = LogRank.ParmDbl

        With frmMain
            RichTextFormatter.InsertTaggedText(.RichTextBox_Notes, StringTable.GetString(2538765) & LogRank.iter)
        End With

    End Sub

    ''' <summary>
    ''' Runs the step on a BinInfo record when Mode is 0 and does nothing for any other Mode. The
    ''' flags are stored in SkipCount and SampleCount, overwriting what those fields held. BinCount
    ''' 2 is the reversal switch, BracketHigh and BracketLow are the bounds, TrialValue is the value
    ''' tried, and SearchPass is checked against StepLimit.
    ''' </summary>
    Public Sub WriteBinLog(ByRef Mode As Integer, ByRef Bin As StatModels.BinInfo, ByRef frmMain As PanelFrm)

        Select Case Mode
            Case 0
                Bin.SkipCount = CInt(Bin.Power - Bin.Weight > ConstantTable2.ConstantKeyValue(5))
                Bin.SampleCount = CInt(Bin.Power - Bin.Weight < ConstantTable2.ConstantKeyValue(5))
                If Bin.BinCount = 2 Then
                    NumericHelpers.SwapInts(Bin.SkipCount, Bin.SampleCount)
                End If

                If Bin.SkipCount <> 0 Then
                    If Bin.BracketHigh > Bin.TrialValue Then
                        Bin.BracketHigh = Bin.TrialValue
                    End If
                ElseIf Bin.SampleCount <> 0 Then
                    If Bin.BracketLow < Bin.TrialValue Then
                        Bin.BracketLow = Bin.TrialValue
                    End If
                Else
                    Bin.SearchDone = -1
                End If

                If Bin.PreviousTrial = Bin.TrialValue Then
                    Bin.SearchDone = -1
                End If
                If Bin.SearchPass > Bin.StepLimit Then
                    Bin.SearchDone = -1
                End If
                ' Bin.UpperBound serves as the one-step-back history here. It moves into PreviousTrial
                ' before it takes the current TrialValue, the same shift order as Old2/Old1 above.
                Bin.PreviousTrial = Bin.UpperBound
                Bin.UpperBound = Bin.TrialValue

                With frmMain
                    ' The note reports SearchPass and both brackets as they stand after this
                    ' step's update.
                    RichTextFormatter.InsertTaggedText(.RichTextBox_Notes, StringTable.GetString(2538913) & Bin.SearchPass & StringTable.GetString(2538908) & Bin.BracketLow & StringTable.GetString(2538901) & Bin.BracketHigh)
                End With
        End Select

    End Sub

End Module
