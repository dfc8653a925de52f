Partial Public Class PanelFrm
    Inherits Form

    ''' <summary>
    ''' Runs the procedure selected on this panel. First it looks at the status code for ProcIdNum.
    ''' Code 2 or 3 ends the method early with a message box. Code 1 and any other value go on to
    ''' the run. Around the run the method disables the panel and saves the default settings when
    ''' not in protected mode. It then calls the handler for ProcIdNum, writes a note to
    ''' RichTextBox_Notes and enables the panel again.
    ''' </summary>
    Public Sub RunProcedure()

        ' Both start as Nothing. The & operator treats Nothing as an empty string, so the first
        ' append gives just the text that was added.
        Dim ProcErrMsg As String = Nothing, WarnMsg As String = Nothing
        ' The status code is read per procedure, so two procedures in the same session can get
        ' different codes.
        Dim ResultsIndex As Integer = ExpiryStatus.GetStatusCode(ProcIdNum)
        ' The validation call receives the status code exactly as GetStatusCode returned it for
        ' this ProcIdNum. The Select further down branches on ResultsIndex as it stands after the
        ' SkipStatusCheck test. Any message box, update or shutdown chosen there therefore depends
        ' on both this code and that session flag, while the validation itself depends only on the
        ' code.
        ExpiryStatus.ValidateStatusCode(ResultsIndex)

        ' ValidateStatusCode has already been given the real code before this override. Zero
        ' matches none of the cases below. With the check skipped, the range defaults are not
        ' applied and AnalysisResultsFilePath keeps its previous value, but the run still goes
        ' ahead.
        If GlobalState.SessionState.SkipStatusCheck Then
            ' Because 0 is forced after validation, a real code of 2 or 3 is ignored for
            ' branching. For example, GetStatusCode returns 3 and SkipStatusCheck is set. No
            ' warning box appears, UpdateHelper.ApplyUpdate and MeasureHelper.Shutdown are not
            ' called, and control goes straight to the StopFlag test as for an ordinary run.
            ResultsIndex = 0
        End If

        ' Only the status-code-1 branch uses this loop counter, to walk the field indexes from 1
        ' up to NumFields. No other path reads it, and nothing after the loop looks at the value
        ' it ends on.
        Dim ResultsLoop As Integer
        ' The error title and the warning title are kept in separate variables. At most one of
        ' them is filled on any call, because codes 2 and 3 are separate cases of one Select. Each
        ' is used only inside its own case, which then returns.
        Dim ThisMsgTitle As String, WarnMsgTitle As String

        ' Code 1 prepares the fields and carries on. Code 2 shows an error and stops. Code 3 shows
        ' a warning, applies the update, shuts down and stops. Any other value, including the 0
        ' forced above, skips the range defaults and the results path and runs the procedure as
        ' is.
        Select Case ResultsIndex
            ' Unlike codes 2 and 3, this branch does not return. Once the range defaults and the
            ' results path are set, control leaves the Select and reaches the StopFlag test, the
            ' same point that a code of 0 or any unlisted code reaches.
            Case 1
                ' Fields are numbered from 1 to NumFields, so PanelObjects(0) is never passed
                ' here. When NumFields is 0 or less the loop body does not run at all.
                For ResultsLoop = 1 To NumFields
                    ' The same ProcIdNum value is passed to every field as an
                    ' Enums.EstimateMethod.
                    PanelLayoutHelper.SetRangeDefaults(PanelObjects(ResultsLoop), CType(ProcIdNum, Enums.EstimateMethod))
                Next ResultsLoop
                ' Only status code 1 sets this path. Code 0 or any other code that runs the
                ' procedure keeps the path from an earlier run.
                GlobalState.AnalysisResultsFilePath = ResultsFilePath

            ' A code of 2 ends the call after the error box. Unlike code 3, no update is applied
            ' and Shutdown is not called, so the application keeps running with this panel
            ' unchanged. StopFlag is left exactly as it was on entry.
            Case 2
                ' The title is the workbook title followed by a fixed suffix from the string
                ' table. The body is built from two more string-table entries.
                ThisMsgTitle = GlobalState.WorkbookTitle & StringTable.GetString(3059736)
                ProcErrMsg &= StringTable.GetString(3059713)
                ' The two body entries are joined end to end onto ProcErrMsg. Any spacing or line
                ' break between them has to come from the string-table text itself, because this
                ' code inserts nothing between the two appends.
                ProcErrMsg &= StringTable.GetString(3059788)
                ' Both the error box and the warning box use the same icon value.
                MessageBoxHelper.ShowMessageWithIcon(ProcErrMsg, ThisMsgTitle, MessageBoxButtons.OK, CType(ConstantTable2.ConstantHashValue(92), MessageBoxIcon))
                ' This returns before StopFlag, ProcessingState, the panel or the notes are
                ' touched, so nothing set further down changes on this path.
                Return

            ' A code of 3 is the only status that leads to both an update and a shutdown. The
            ' steps run in a fixed order: warning box, UpdateHelper.ApplyUpdate with
            ' GlobalState.UpdateInfo, MeasureHelper.Shutdown, then return. The warning is
            ' therefore raised before any update work starts.
            Case 3
                ' The warning has its own title. It is built the same way as the error title
                ' above.
                WarnMsgTitle = GlobalState.WorkbookTitle & StringTable.GetString(3059961)
                ' The warning title takes the workbook title and adds its own string-table suffix,
                ' not the one the error title uses, so the two status paths produce separately
                ' defined titles.
                WarnMsg &= StringTable.GetString(3060717)
                ' As with the error body, the second warning entry is appended directly after the
                ' first. WarnMsg starts as Nothing, so the box shows exactly these two entries
                ' joined with nothing in between.
                WarnMsg &= StringTable.GetString(3050497)
                ' The warning box passes the same OK button choice and the same icon constant as
                ' the error box. Only the title and body strings differ between the two status
                ' paths.
                MessageBoxHelper.ShowMessageWithIcon(WarnMsg, WarnMsgTitle, MessageBoxButtons.OK, CType(ConstantTable2.ConstantHashValue(92), MessageBoxIcon))
                ' The update is applied before MeasureHelper.Shutdown. The method then returns
                ' without clearing StopFlag.
                UpdateHelper.ApplyUpdate(GlobalState.UpdateInfo)
                ' Shutdown is reached only through status code 3, and only after the update call
                ' has returned. If Shutdown itself returns, control goes straight to the Return
                ' that follows, so no panel state, global flag or note is touched afterwards.
                MeasureHelper.Shutdown()
                ' This early return, like the one for code 2, skips the StopFlag reset at the end
                ' of the method. StopFlag keeps its value from entry.
                Return
        End Select

        ' StopFlag keeps a second run from starting while one is already under way. It is set True
        ' at the start of the block below and cleared when that block ends. A call that finds it
        ' already True dispatches no procedure. That call only records ProcessingState while a run
        ' is in progress, then returns without clearing StopFlag.
        If Not StopFlag Then
            ' The flag is raised before the outer Try opens, so the Finally that clears it belongs
            ' only to a call that set it. A nested call that arrives through one of the DoEvents
            ' calls below finds True, goes to the Else branch and leaves this run's flag alone.
            StopFlag = True
            ' The outer Try spans the whole run, from the progress message to the indent reversal.
            ' Its Finally lowers StopFlag even when a step inside throws, so a run that fails does
            ' not leave every later call stuck in the Else branch.
            Try

            ' The progress message is shown only when the worksheet has at least one sample. With
            ' a sample count of 0, neither the progress bar nor this DoEvents runs.
            If WorksheetData.SampleCount > 0 Then
                ' UpdateProgressBar is a member of this form and takes its message from a
                ' string-table entry. The test is for a positive SampleCount, so a negative count
                ' is handled the same way as 0 and shows no progress message.
                UpdateProgressBar(StringTable.GetString(3050676))
                ' DoEvents lets the progress bar repaint before the long run. It also handles any
                ' queued input, and that input may call back into this form.
                Application.DoEvents()
            End If

            ' Both the document view and the output form are marked as busy before the settings
            ' panel is filled in. This method never sets either flag back to True.
            GlobalState.DocumentView.ProcNotRunning = False
            ' Both ProcNotRunning flags are cleared on every pass through this block. The
            ' ProcessingState test comes later, so they are cleared even on a pass where
            ' ProcessingState is already non-zero and no handler is dispatched.
            GlobalState.OutputForm.ProcNotRunning = False

            ' The ruler state for this procedure is set before the paragraph indent and before the
            ' settings panel is filled in.
            ArgumentPacker.UpdateRulerState(ProcIdNum)

            ' In the one auto-select mode that matches ConstantHashValue(12), AutoSelect is forced
            ' to 1. Every other mode uses DefaultAutoSelect.
            If GlobalState.AutoSelectMode = ConstantTable2.ConstantHashValue(12) Then
                ' The value 1 is fixed for the matching mode and ignores DefaultAutoSelect. For
                ' example, with DefaultAutoSelect at 3, a run in the matching mode gets AutoSelect
                ' 1, and a run in any other mode gets 3.
                GlobalState.AutoSelect = 1
            Else
                ' Every mode except the one matching ConstantHashValue(12) takes DefaultAutoSelect
                ' as it stands when this line runs. The choice is made before the indent and the
                ' settings panel are set up, so both of those steps already see the AutoSelect for
                ' this run.
                GlobalState.AutoSelect = GlobalState.DefaultAutoSelect
            End If

            ' This indent is undone near the end of the block with
            ' ApplyParagraphIndent(ConstantHashValue(12), 0).
            ArgumentPacker.ApplyParagraphIndent(0, ProcIdNum)

            ' The second argument is True only when ProtectedMode is 0. The same test decides
            ' below whether the default settings file is saved.
            ArgumentPacker.PopulateSettingsPanel(GlobalState.DocumentView, GlobalState.AppSettings.ProtectedMode = 0)

            ' This is set before the DoEvents that follows. A queued click or other event that
            ' calls this method again while the panel is being prepared then takes the Else branch
            ' instead of starting a second run. StopFlag is also set on entry to this block, so the
            ' DoEvents in the progress-bar step above is covered too.
            StopFlag = True

            ' This DoEvents comes after the settings panel has been filled in and after StopFlag
            ' was set again. Input queued while the panel was being populated is handled now, and
            ' a click that calls back into this method is turned away by the Else branch.
            Application.DoEvents()
            ' The wait cursor is set here and again just before dispatch. The DoEvents calls in
            ' between can process messages that reset the cursor.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            ' A ProcessingState of 0 means no run is in progress. It is 1 for the whole run and
            ' goes back to 0 only after the panel is enabled again. When it is not 0, no procedure
            ' is dispatched, but the flag and indent resets after this block still run. Nothing in
            ' this method catches an exception. A handler that throws still has the panel enabled
            ' again, ProcessingState set back to 0 and StopFlag cleared as the exception leaves.
            If GlobalState.ProcessingState = 0 Then
                ' ProcessingState is raised before the inner Try, so the Finally that enables the
                ' panel and puts the state back to 0 runs only for a call that set it to 1. A call
                ' that found ProcessingState non-zero never enters this Try and leaves the panel
                ' and the state as they were.
                GlobalState.ProcessingState = 1
                ' The inner Try covers everything from disabling the panel to writing the note. If
                ' a step inside throws, its Finally still restores the panel and ProcessingState.
                ' The exception then goes straight to the outer Finally, so the flag resets and
                ' the indent reversal that follow this inner block are skipped on that path.
                Try

                ' This DoEvents runs after StopFlag is set, so any call back into this method from
                ' here takes the Else branch.
                Application.DoEvents()
                ' The panel is disabled for the length of the run and enabled again with
                ' SetPanelState(Me, True, True) after the note is written.
                SetPanelState(Me, False, True)
                ' These flags are cleared before dispatch. Whatever they read after the handlers
                ' return decides which settings reload and which note follow.
                GlobalState.FromResetRoutine = True
                ' FromResetRoutine has just been raised and FromDefault is lowered here.
                ' Everything from the output line through the note therefore runs with
                ' FromResetRoutine True, and it goes back to False only after this inner block
                ' ends normally.
                GlobalState.FromDefault = False
                GlobalState.SwitchingCase = False
                ' HasChanged is raised for every run that passes the ProcessingState test,
                ' including one whose key matches no handler. This method never lowers it again.
                GlobalState.HasChanged = True
                ' SwitchCase is a separate value from the SwitchingCase flag. It is reset to 0 for
                ' each run, but this method never reads it.
                GlobalState.SwitchCase = 0
                ' The procedure number is recorded before the output line is built and before the
                ' handler runs. Code called from here on sees it as the last procedure.
                GlobalState.LastProcIdNum = ProcIdNum
                ' The output line and the procedure registration both happen before the settings
                ' are saved and before the handler runs.
                PanelDataHelper.BuildOutputLine(ProcIdNum)
                ' RegisterProcedure receives the same full ProcIdNum as BuildOutputLine, not the
                ' offset key used for dispatch. Both calls run even when that key later matches no
                ' handler, so a procedure with no handler is still registered and gets an output
                ' line.
                FormReferenceHelper.RegisterProcedure(ProcIdNum)

                ' The default settings file is written only when protected mode is 0, the same
                ' test used for PopulateSettingsPanel above.
                If GlobalState.AppSettings.ProtectedMode = 0 Then
                    ' The save runs before the handler, so values a handler writes into the panel
                    ' are not part of this save. When ProtectedMode holds any non-zero value, the
                    ' save is skipped but the run goes on to dispatch and the note as usual.
                    SaveDefaultProcSettingsFile()
                End If

                ' The wait cursor is set again here because the calls since it was first set may
                ' have processed messages.
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

                ' The dispatch key is ProcIdNum less the offset ConstantHashValue(15). For
                ' example, if ProcIdNum is the offset plus 21, the key is 21 and SolverMath runs.
                ' SolverMath also serves keys 311 and 312. A key with no case, such as 12 or 31 to
                ' 34, runs no handler. The note is still written and the panel is still enabled
                ' afterwards. Several keys share one handler, for example 46 to 48, 212 to 214 and
                ' 445 to 448. Every handler gets the full ProcIdNum, so shared handlers can tell
                ' their procedures apart. All handlers receive the same three arguments:
                ' ProcIdNum, PanelObjects and this form.
                Select Case ProcIdNum - ConstantTable2.ConstantHashValue(15)
                    ' Key 0 is reached only when ProcIdNum equals the offset exactly. A ProcIdNum
                    ' below the offset gives a negative key, which matches no case and runs no
                    ' handler. Keys 0 to 11 each have a case, so every ProcIdNum from the offset
                    ' up to the offset plus 11 reaches a handler.
                    Case 0
                        ProcedureHandler01.Run(ProcIdNum, PanelObjects, Me)
                    Case 1
                        ProcedureHandler02.Run(ProcIdNum, PanelObjects, Me)
                    Case 2
                        ProcedureHandler03.Run(ProcIdNum, PanelObjects, Me)
                    ' Keys 3 and 4 call ExtendedStateWriter and StateWriter, two distinct
                    ' handlers, and no other key calls either of them.
                    Case 3
                        ExtendedStateWriter.Run(ProcIdNum, PanelObjects, Me)
                    Case 4
                        StateWriter.Run(ProcIdNum, PanelObjects, Me)
                    Case 5
                        ProcedureHandler04.Run(ProcIdNum, PanelObjects, Me)
                    Case 6
                        ProcedureHandler05.Run(ProcIdNum, PanelObjects, Me)
                    Case 7
                        ProcedureHandler06.Run(ProcIdNum, PanelObjects, Me)
                    Case 8
                        ProcedureHandler07.Run(ProcIdNum, PanelObjects, Me)
                    Case 9
                        ProcedureHandler08.Run(ProcIdNum, PanelObjects, Me)
                    Case 10
                        ProcedureHandler09.Run(ProcIdNum, PanelObjects, Me)
                    Case 11
                        ProcedureHandler10.Run(ProcIdNum, PanelObjects, Me)
                    ' The keys start again at 13 after the gap at 12. Every key from 13 to 30 then
                    ' has a case, each with a handler of its own, except that key 21 shares
                    ' SolverMath with two later keys.
                    Case 13
                        ProcedureHandler11.Run(ProcIdNum, PanelObjects, Me)
                    Case 14
                        ProcedureHandler12.Run(ProcIdNum, PanelObjects, Me)
                    Case 15
                        ProcedureHandler13.Run(ProcIdNum, PanelObjects, Me)
                    Case 16
                        ProcedureHandler14.Run(ProcIdNum, PanelObjects, Me)
                    Case 17
                        ProcedureHandler15.Run(ProcIdNum, PanelObjects, Me)
                    Case 18
                        ProcedureHandler16.Run(ProcIdNum, PanelObjects, Me)
                    Case 19
                        ProcedureHandler17.Run(ProcIdNum, PanelObjects, Me)
                    Case 20
                        ProcedureHandler18.Run(ProcIdNum, PanelObjects, Me)
                    Case 21
                        SolverMath.Run(ProcIdNum, PanelObjects, Me)
                    Case 22
                        ProcedureHandler19.Run(ProcIdNum, PanelObjects, Me)
                    Case 23
                        ProcedureHandler20.Run(ProcIdNum, PanelObjects, Me)
                    Case 24
                        ProcedureHandler21.Run(ProcIdNum, PanelObjects, Me)
                    Case 25
                        ProcedureHandler22.Run(ProcIdNum, PanelObjects, Me)
                    Case 26
                        ProcedureHandler23.Run(ProcIdNum, PanelObjects, Me)
                    Case 27
                        ProcedureHandler24.Run(ProcIdNum, PanelObjects, Me)
                    Case 28
                        ProcedureHandler25.Run(ProcIdNum, PanelObjects, Me)
                    Case 29
                        ProcedureHandler26.Run(ProcIdNum, PanelObjects, Me)
                    Case 30
                        ProcedureHandler27.Run(ProcIdNum, PanelObjects, Me)
                    ' Keys 35 and 36 go to ExactTrendTest and KappaSolver. KappaSolver is a
                    ' different handler from KappaStatistics, which serves key 316.
                    Case 35
                        ExactTrendTest.Run(ProcIdNum, PanelObjects, Me)
                    Case 36
                        KappaSolver.Run(ProcIdNum, PanelObjects, Me)
                    ' Key 37 has no case. A ProcIdNum equal to the offset plus 37 passes the flag
                    ' setup, the registration and the settings save, then writes a note with no
                    ' procedure run in between.
                    Case 38
                        ProcedureHandler28.Run(ProcIdNum, PanelObjects, Me)
                    Case 39
                        ProcedureHandler29.Run(ProcIdNum, PanelObjects, Me)
                    Case 40
                        ProcedureHandler30.Run(ProcIdNum, PanelObjects, Me)
                    Case 41
                        ProcedureHandler31.Run(ProcIdNum, PanelObjects, Me)
                    Case 46
                        ProcedureHandler32.Run(ProcIdNum, PanelObjects, Me)
                    Case 47
                        ProcedureHandler32.Run(ProcIdNum, PanelObjects, Me)
                    Case 48
                        ProcedureHandler32.Run(ProcIdNum, PanelObjects, Me)
                    ' Keys 50 to 52 share ProcedureHandler33 in the same way that 46 to 48 share
                    ' ProcedureHandler32. Keys 42 to 45 before the first group and key 49 between
                    ' the two groups have no case.
                    Case 50
                        ProcedureHandler33.Run(ProcIdNum, PanelObjects, Me)
                    Case 51
                        ProcedureHandler33.Run(ProcIdNum, PanelObjects, Me)
                    Case 52
                        ProcedureHandler33.Run(ProcIdNum, PanelObjects, Me)
                    ' Keys 53 to 57 have no case, so ProcIdNum values from the offset plus 53 to
                    ' the offset plus 57 dispatch nothing. Keys 58 and 59 each have a handler of
                    ' their own.
                    Case 58
                        ProcedureHandler34.Run(ProcIdNum, PanelObjects, Me)
                    Case 59
                        ProcedureHandler35.Run(ProcIdNum, PanelObjects, Me)
                    ' Keys 60 and 61 fall between cases and dispatch nothing. Keys 62, 63 and 64
                    ' then each call a separate handler.
                    Case 62
                        DerivedRateCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 63
                        CorrelationCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 64
                        CompetingRiskMath.Run(ProcIdNum, PanelObjects, Me)
                    ' None of the keys from 65 to 86 has a case, the longest gap below key 100.
                    ' Key 87 starts a block in which every key up to 103 has a case.
                    Case 87
                        LogRankPowerCalculator2.Run(ProcIdNum, PanelObjects, Me)
                    Case 88
                        CoxPowerCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 89
                        LogRankPowerPlanner.Run(ProcIdNum, PanelObjects, Me)
                    Case 90
                        CoxTrialPlanner.Run(ProcIdNum, PanelObjects, Me)
                    Case 91
                        ExpoHazardRatePowerCalc.Run(ProcIdNum, PanelObjects, Me)
                    Case 92
                        HazardCalculations.Run(ProcIdNum, PanelObjects, Me)
                    Case 93
                        ExpoHazardDiffPowerCalc.Run(ProcIdNum, PanelObjects, Me)
                    Case 94
                        HazardPowerCalculator.Run(ProcIdNum, PanelObjects, Me)
                    ' Each of keys 95 to 101 has a handler that two later keys between 515 and 528
                    ' call again. For example, ForceCalculator serves keys 96, 517 and 518, and
                    ' DesignCalculator serves 100, 515 and 516. A change to one of these seven
                    ' handlers affects three procedures.
                    Case 95
                        SurvivalPowerMath.Run(ProcIdNum, PanelObjects, Me)
                    Case 96
                        ForceCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 97
                        SectionSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 98
                        RateLimitCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 99
                        BoundaryCalculatorAlt.Run(ProcIdNum, PanelObjects, Me)
                    Case 100
                        DesignCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 101
                        BoundaryCalculator2.Run(ProcIdNum, PanelObjects, Me)
                    Case 102
                        PoissonHelpers.Run(ProcIdNum, PanelObjects, Me)
                    Case 103
                        BoundaryCalculator3.Run(ProcIdNum, PanelObjects, Me)
                    ' Keys 104 to 108 have no case. Keys 109 and 110 call EquivalenceTests and
                    ' MccCalculator, and neither is used by any other key.
                    Case 109
                        EquivalenceTests.Run(ProcIdNum, PanelObjects, Me)
                    Case 110
                        MccCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 114
                        SurvivalSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 115
                        PowerCalculator9.Run(ProcIdNum, PanelObjects, Me)
                    Case 118
                        LogisticRegressionCalc.Run(ProcIdNum, PanelObjects, Me)
                    Case 119
                        SimulationMath.Run(ProcIdNum, PanelObjects, Me)
                    Case 120
                        PassRoundSearch.Run(ProcIdNum, PanelObjects, Me)
                    Case 123
                        PowerFormulas2.Run(ProcIdNum, PanelObjects, Me)
                    Case 126
                        GroupOutputCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 130
                        LogRankCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 134
                        ModelStateBuilder.Run(ProcIdNum, PanelObjects, Me)
                    Case 135
                        ModelStepper.Run(ProcIdNum, PanelObjects, Me)
                    Case 136
                        ModelOutputWriter.Run(ProcIdNum, PanelObjects, Me)
                    Case 137
                        SimulationHelpers.Run(ProcIdNum, PanelObjects, Me)
                    ' Keys 141 and 142 both call ProcedureHandler36. Keys 138 to 140 just before
                    ' them have no case.
                    Case 141
                        ProcedureHandler36.Run(ProcIdNum, PanelObjects, Me)
                    Case 142
                        ProcedureHandler36.Run(ProcIdNum, PanelObjects, Me)
                    Case 143
                        ProcedureHandler37.Run(ProcIdNum, PanelObjects, Me)
                    Case 145
                        ProcedureHandler38.Run(ProcIdNum, PanelObjects, Me)
                    Case 146
                        StandardErrorCalc.Run(ProcIdNum, PanelObjects, Me)
                    Case 147
                        ProcedureHandler39.Run(ProcIdNum, PanelObjects, Me)
                    Case 148
                        ProcedureHandler40.Run(ProcIdNum, PanelObjects, Me)
                    Case 149
                        AsymptoticPowerEvaluator.Run(ProcIdNum, PanelObjects, Me)
                    ' NoteWriter here is a handler dispatched like any other. The note written
                    ' after every run is a separate step done through RichTextFormatter once the
                    ' Select ends, so key 152 gets both.
                    Case 152
                        NoteWriter.Run(ProcIdNum, PanelObjects, Me)
                    Case 153
                        FitParameterSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 154
                        PassSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 155
                        TrialSimulator.Run(ProcIdNum, PanelObjects, Me)
                    Case 156
                        PassLogRegBounds.Run(ProcIdNum, PanelObjects, Me)
                    Case 157
                        PassMath.Run(ProcIdNum, PanelObjects, Me)
                    Case 158
                        PassCalculator2.Run(ProcIdNum, PanelObjects, Me)
                    Case 159
                        MatrixValueExtractor.Run(ProcIdNum, PanelObjects, Me)
                    Case 160
                        PanelGeometryMath.Run(ProcIdNum, PanelObjects, Me)
                    ' ConstantTable is called here as a handler with the same three arguments as
                    ' the rest. It is a different type from ConstantTable2, whose
                    ' ConstantHashValue supplies the dispatch offset and the other constants in
                    ' this method.
                    Case 162
                        ConstantTable.Run(ProcIdNum, PanelObjects, Me)
                    Case 164
                        ProcedureHandler41.Run(ProcIdNum, PanelObjects, Me)
                    ' PowerCalculations2 at key 176 is called again by key 865, and
                    ' PowerCalculator8 at key 178 is called again by key 866. Each of these
                    ' handlers therefore receives two distinct ProcIdNum values.
                    Case 176
                        PowerCalculations2.Run(ProcIdNum, PanelObjects, Me)
                    Case 177
                        Sens1Calculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 178
                        PowerCalculator8.Run(ProcIdNum, PanelObjects, Me)
                    Case 179
                        PowerAnalysis2.Run(ProcIdNum, PanelObjects, Me)
                    Case 180
                        ProcedureHandler42.Run(ProcIdNum, PanelObjects, Me)
                    Case 181
                        PoissonFitter.Run(ProcIdNum, PanelObjects, Me)
                    Case 182
                        PoissonSolver6.Run(ProcIdNum, PanelObjects, Me)
                    Case 194
                        PanelFormulaBuilder.Run(ProcIdNum, PanelObjects, Me)
                    Case 195
                        CorrelationClusterer.Run(ProcIdNum, PanelObjects, Me)
                    Case 196
                        ProcedureHandler43.Run(ProcIdNum, PanelObjects, Me)
                    Case 198
                        ProcedureHandler44.Run(ProcIdNum, PanelObjects, Me)
                    Case 199
                        ProcedureHandler45.Run(ProcIdNum, PanelObjects, Me)
                    Case 201
                        PowerCalculations4.Run(ProcIdNum, PanelObjects, Me)
                    Case 202
                        PassStateMachine.Run(ProcIdNum, PanelObjects, Me)
                    ' Keys 212 to 223 form four groups of three keys, each group sharing one
                    ' handler: SolveReporter, then SampleSizeAdvisory, then PowerAdvisory, then
                    ' ExactMessageWriter. Keys 203 to 211 just before them have no case.
                    Case 212
                        SolveReporter.Run(ProcIdNum, PanelObjects, Me)
                    Case 213
                        SolveReporter.Run(ProcIdNum, PanelObjects, Me)
                    Case 214
                        SolveReporter.Run(ProcIdNum, PanelObjects, Me)
                    Case 215
                        SampleSizeAdvisory.Run(ProcIdNum, PanelObjects, Me)
                    Case 216
                        SampleSizeAdvisory.Run(ProcIdNum, PanelObjects, Me)
                    Case 217
                        SampleSizeAdvisory.Run(ProcIdNum, PanelObjects, Me)
                    Case 218
                        PowerAdvisory.Run(ProcIdNum, PanelObjects, Me)
                    Case 219
                        PowerAdvisory.Run(ProcIdNum, PanelObjects, Me)
                    Case 220
                        PowerAdvisory.Run(ProcIdNum, PanelObjects, Me)
                    Case 221
                        ExactMessageWriter.Run(ProcIdNum, PanelObjects, Me)
                    Case 222
                        ExactMessageWriter.Run(ProcIdNum, PanelObjects, Me)
                    Case 223
                        ExactMessageWriter.Run(ProcIdNum, PanelObjects, Me)
                    ' Keys 224 to 229 pair up, two keys for each of ProcedureHandler46, 47 and 48.
                    ' Keys 230 to 233 all go to ShapeCalculator2, and keys 234 to 236 after them
                    ' have no case.
                    Case 224
                        ProcedureHandler46.Run(ProcIdNum, PanelObjects, Me)
                    Case 225
                        ProcedureHandler46.Run(ProcIdNum, PanelObjects, Me)
                    Case 226
                        ProcedureHandler47.Run(ProcIdNum, PanelObjects, Me)
                    Case 227
                        ProcedureHandler47.Run(ProcIdNum, PanelObjects, Me)
                    Case 228
                        ProcedureHandler48.Run(ProcIdNum, PanelObjects, Me)
                    Case 229
                        ProcedureHandler48.Run(ProcIdNum, PanelObjects, Me)
                    Case 230
                        ShapeCalculator2.Run(ProcIdNum, PanelObjects, Me)
                    Case 231
                        ShapeCalculator2.Run(ProcIdNum, PanelObjects, Me)
                    Case 232
                        ShapeCalculator2.Run(ProcIdNum, PanelObjects, Me)
                    Case 233
                        ShapeCalculator2.Run(ProcIdNum, PanelObjects, Me)
                    Case 237
                        QuantileHelpers.Run(ProcIdNum, PanelObjects, Me)
                    Case 238
                        PowerSimulator.Run(ProcIdNum, PanelObjects, Me)
                    Case 239
                        ProcedureHandler49.Run(ProcIdNum, PanelObjects, Me)
                    Case 240
                        ProcedureHandler50.Run(ProcIdNum, PanelObjects, Me)
                    Case 241
                        ProcedureHandler51.Run(ProcIdNum, PanelObjects, Me)
                    Case 242
                        EquivalenceBounds.Run(ProcIdNum, PanelObjects, Me)
                    Case 243
                        EquivalenceOutputs.Run(ProcIdNum, PanelObjects, Me)
                    Case 244
                        PowerLimitSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 245
                        ProcedureHandler52.Run(ProcIdNum, PanelObjects, Me)
                    Case 246
                        ProcedureHandler53.Run(ProcIdNum, PanelObjects, Me)
                    Case 247
                        ProcedureHandler54.Run(ProcIdNum, PanelObjects, Me)
                    Case 248
                        ProcedureHandler55.Run(ProcIdNum, PanelObjects, Me)
                    Case 249
                        ProcedureHandler56.Run(ProcIdNum, PanelObjects, Me)
                    Case 250
                        ProcedureHandler57.Run(ProcIdNum, PanelObjects, Me)
                    Case 251
                        ProcedureHandler58.Run(ProcIdNum, PanelObjects, Me)
                    Case 252
                        PowerTrialCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 253
                        ProcedureHandler59.Run(ProcIdNum, PanelObjects, Me)
                    Case 254
                        ExactPowerEvaluator.Run(ProcIdNum, PanelObjects, Me)
                    ' Keys 255 to 282 have no case, so the keys jump from 254 to 283. Key 285,
                    ' between 284 and 286, is also unhandled.
                    Case 283
                        ProcedureHandler60.Run(ProcIdNum, PanelObjects, Me)
                    Case 284
                        ProcedureHandler61.Run(ProcIdNum, PanelObjects, Me)
                    Case 286
                        SectionSolver2.Run(ProcIdNum, PanelObjects, Me)
                    Case 287
                        PowerCalculator12.Run(ProcIdNum, PanelObjects, Me)
                    Case 288
                        BoundCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 291
                        PassTadSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 292
                        ProcedureHandler62.Run(ProcIdNum, PanelObjects, Me)
                    ' Keys 295 to 299 go to ProcedureHandler63, 301 to 305 to
                    ' SimulationStateBuilder, and 306 to 309 to CorrelationSimulator. Key 300
                    ' between the first two groups has no case, and keys 293 and 294 before them
                    ' have none either.
                    Case 295
                        ProcedureHandler63.Run(ProcIdNum, PanelObjects, Me)
                    Case 296
                        ProcedureHandler63.Run(ProcIdNum, PanelObjects, Me)
                    Case 297
                        ProcedureHandler63.Run(ProcIdNum, PanelObjects, Me)
                    Case 298
                        ProcedureHandler63.Run(ProcIdNum, PanelObjects, Me)
                    Case 299
                        ProcedureHandler63.Run(ProcIdNum, PanelObjects, Me)
                    Case 301
                        SimulationStateBuilder.Run(ProcIdNum, PanelObjects, Me)
                    Case 302
                        SimulationStateBuilder.Run(ProcIdNum, PanelObjects, Me)
                    Case 303
                        SimulationStateBuilder.Run(ProcIdNum, PanelObjects, Me)
                    Case 304
                        SimulationStateBuilder.Run(ProcIdNum, PanelObjects, Me)
                    Case 305
                        SimulationStateBuilder.Run(ProcIdNum, PanelObjects, Me)
                    Case 306
                        CorrelationSimulator.Run(ProcIdNum, PanelObjects, Me)
                    Case 307
                        CorrelationSimulator.Run(ProcIdNum, PanelObjects, Me)
                    Case 308
                        CorrelationSimulator.Run(ProcIdNum, PanelObjects, Me)
                    Case 309
                        CorrelationSimulator.Run(ProcIdNum, PanelObjects, Me)
                    Case 310
                        SeriesLoader.Run(ProcIdNum, PanelObjects, Me)
                    Case 311
                        SolverMath.Run(ProcIdNum, PanelObjects, Me)
                    Case 312
                        SolverMath.Run(ProcIdNum, PanelObjects, Me)
                    Case 313
                        BoundaryMath2.Run(ProcIdNum, PanelObjects, Me)
                    Case 314
                        ParameterReader.Run(ProcIdNum, PanelObjects, Me)
                    Case 315
                        ProcedureHandler64.Run(ProcIdNum, PanelObjects, Me)
                    Case 316
                        KappaStatistics.Run(ProcIdNum, PanelObjects, Me)
                    Case 317
                        ShapeSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 318
                        MichaelisMentenSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 319
                        RootSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 320
                        CoefficientSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 321
                        ShapeSolverThree.Run(ProcIdNum, PanelObjects, Me)
                    Case 322
                        ShapeSolverFour.Run(ProcIdNum, PanelObjects, Me)
                    Case 323
                        ShapeSolverFive.Run(ProcIdNum, PanelObjects, Me)
                    Case 324
                        ShapeSolverTwo.Run(ProcIdNum, PanelObjects, Me)
                    Case 325
                        ShapeSolverOne.Run(ProcIdNum, PanelObjects, Me)
                    ' Keys 326 to 334 have no case, so the next handled key after 325 is 335. From
                    ' 335 to 354 every key has a case.
                    Case 335
                        ProcedureHandler65.Run(ProcIdNum, PanelObjects, Me)
                    Case 336
                        MeanPowerCalc.Run(ProcIdNum, PanelObjects, Me)
                    Case 337
                        CrmAltPowerSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 338
                        PowerSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 339
                        CrmPowerSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 340
                        SurvivalPowerCalc.Run(ProcIdNum, PanelObjects, Me)
                    Case 341
                        ProcedureHandler66.Run(ProcIdNum, PanelObjects, Me)
                    Case 342
                        PowerCalculator5.Run(ProcIdNum, PanelObjects, Me)
                    Case 343
                        LogRankTrialSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 344
                        PoissonDiffSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 345
                        PowerCalculator6.Run(ProcIdNum, PanelObjects, Me)
                    Case 346
                        PowerCalculator4.Run(ProcIdNum, PanelObjects, Me)
                    Case 347
                        PowerSearchHelpers.Run(ProcIdNum, PanelObjects, Me)
                    Case 348
                        SampleSizeSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 349
                        PowerSearchHelpers2.Run(ProcIdNum, PanelObjects, Me)
                    Case 350
                        DistanceCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 351
                        PanelMath.Run(ProcIdNum, PanelObjects, Me)
                    Case 352
                        PanelGridOps.Run(ProcIdNum, PanelObjects, Me)
                    Case 353
                        ProcedureHandler67.Run(ProcIdNum, PanelObjects, Me)
                    Case 354
                        AltHypothesisHelpers.Run(ProcIdNum, PanelObjects, Me)
                    Case 356
                        TestStatistics.Run(ProcIdNum, PanelObjects, Me)
                    Case 357
                        PowerFormulas.Run(ProcIdNum, PanelObjects, Me)
                    Case 358
                        CureModelSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 359
                        MatrixRowSync.Run(ProcIdNum, PanelObjects, Me)
                    Case 361
                        ProcedureHandler68.Run(ProcIdNum, PanelObjects, Me)
                    Case 362
                        MenRandCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 363
                        PowerFunctions.Run(ProcIdNum, PanelObjects, Me)
                    ' MatrixColumnSync is also the handler for key 564. MatrixRowSync at key 359
                    ' also serves key 576, and key 360 between them has no case.
                    Case 364
                        MatrixColumnSync.Run(ProcIdNum, PanelObjects, Me)
                    Case 365
                        PowerSolver2.Run(ProcIdNum, PanelObjects, Me)
                    Case 366
                        PassInputReader.Run(ProcIdNum, PanelObjects, Me)
                    Case 375
                        PassPowerSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 376
                        PassEquivalenceSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 377
                        ProcedureHandler69.Run(ProcIdNum, PanelObjects, Me)
                    Case 378
                        ModelSolver2.Run(ProcIdNum, PanelObjects, Me)
                    Case 379
                        LogRegCiCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 380
                        LogRegVarianceCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 381
                        ParameterSolver.Run(ProcIdNum, PanelObjects, Me)
                    ' AltHypoResolver is reached from key 383 and again from key 590. Key 382 just
                    ' before it has no case.
                    Case 383
                        AltHypoResolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 384
                        ProcedureHandler70.Run(ProcIdNum, PanelObjects, Me)
                    Case 385
                        ModelSolver3.Run(ProcIdNum, PanelObjects, Me)
                    Case 386
                        ParameterEstimator.Run(ProcIdNum, PanelObjects, Me)
                    Case 387
                        LogRegSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 388
                        LogRegSolverAlt.Run(ProcIdNum, PanelObjects, Me)
                    Case 389
                        ProcedureHandler71.Run(ProcIdNum, PanelObjects, Me)
                    Case 390
                        ProcedureHandler72.Run(ProcIdNum, PanelObjects, Me)
                    Case 391
                        ProcedureHandler73.Run(ProcIdNum, PanelObjects, Me)
                    Case 392
                        ProcedureHandler74.Run(ProcIdNum, PanelObjects, Me)
                    Case 394
                        HypothesisSolverC.Run(ProcIdNum, PanelObjects, Me)
                    Case 395
                        PowerCalculator3.Run(ProcIdNum, PanelObjects, Me)
                    Case 396
                        SampleSizeCalculator4.Run(ProcIdNum, PanelObjects, Me)
                    Case 397
                        HypothesisSolverB.Run(ProcIdNum, PanelObjects, Me)
                    Case 398
                        HypothesisSolverA.Run(ProcIdNum, PanelObjects, Me)
                    Case 400
                        ProcedureHandler75.Run(ProcIdNum, PanelObjects, Me)
                    Case 401
                        ModelSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 405
                        ProcedureHandler76.Run(ProcIdNum, PanelObjects, Me)
                    ' Keys 406 to 409 share PowerCalculator7, and keys 410 to 412 share
                    ' DesignMatrices. Keys 402 to 404 before them have no case.
                    Case 406
                        PowerCalculator7.Run(ProcIdNum, PanelObjects, Me)
                    Case 407
                        PowerCalculator7.Run(ProcIdNum, PanelObjects, Me)
                    Case 408
                        PowerCalculator7.Run(ProcIdNum, PanelObjects, Me)
                    Case 409
                        PowerCalculator7.Run(ProcIdNum, PanelObjects, Me)
                    Case 410
                        DesignMatrices.Run(ProcIdNum, PanelObjects, Me)
                    Case 411
                        DesignMatrices.Run(ProcIdNum, PanelObjects, Me)
                    Case 412
                        DesignMatrices.Run(ProcIdNum, PanelObjects, Me)
                    Case 413
                        PassMccSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 414
                        StructureMath.Run(ProcIdNum, PanelObjects, Me)
                    Case 415
                        ProcedureHandler77.Run(ProcIdNum, PanelObjects, Me)
                    Case 416
                        ProcedureHandler78.Run(ProcIdNum, PanelObjects, Me)
                    Case 417
                        ProcedureHandler79.Run(ProcIdNum, PanelObjects, Me)
                    Case 419
                        PowerCalculations.Run(ProcIdNum, PanelObjects, Me)
                    Case 420
                        RootSearch.Run(ProcIdNum, PanelObjects, Me)
                    Case 425
                        PoissonSolver5.Run(ProcIdNum, PanelObjects, Me)
                    Case 426
                        PoissonSolver4.Run(ProcIdNum, PanelObjects, Me)
                    Case 427
                        PoissonSolver2.Run(ProcIdNum, PanelObjects, Me)
                    Case 428
                        PoissonSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 429
                        ProcedureHandler80.Run(ProcIdNum, PanelObjects, Me)
                    Case 430
                        PoissonSolver3.Run(ProcIdNum, PanelObjects, Me)
                    Case 431
                        CrEventRateSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 432
                        CrEventPanelSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 433
                        TrialSetup.Run(ProcIdNum, PanelObjects, Me)
                    Case 434
                        ShapeLoader.Run(ProcIdNum, PanelObjects, Me)
                    Case 435
                        LogRegNormalizer.Run(ProcIdNum, PanelObjects, Me)
                    Case 436
                        PowerCalculator2.Run(ProcIdNum, PanelObjects, Me)
                    Case 437
                        PowerMathHelpers.Run(ProcIdNum, PanelObjects, Me)
                    Case 438
                        CorrelationBuilder.Run(ProcIdNum, PanelObjects, Me)
                    Case 439
                        PowerCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 440
                        GeePowerHelpers.Run(ProcIdNum, PanelObjects, Me)
                    Case 441
                        GeeSampleSizeHelpers.Run(ProcIdNum, PanelObjects, Me)
                    Case 442
                        GeeCalculator2.Run(ProcIdNum, PanelObjects, Me)
                    Case 443
                        GeeCalculations.Run(ProcIdNum, PanelObjects, Me)
                    Case 444
                        ProcedureHandler81.Run(ProcIdNum, PanelObjects, Me)
                    Case 445
                        PValueCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 446
                        PValueCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 447
                        PValueCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 448
                        PValueCalculator.Run(ProcIdNum, PanelObjects, Me)
                    ' Keys 445 to 464 form five blocks of four keys, each block with its own
                    ' handler: PValueCalculator, PowerSolvers, ProbabilitySolvers,
                    ' HypothesisSolver and AltHypoAnalysis. Within a block, only ProcIdNum tells
                    ' the four procedures apart.
                    Case 449
                        PowerSolvers.Run(ProcIdNum, PanelObjects, Me)
                    Case 450
                        PowerSolvers.Run(ProcIdNum, PanelObjects, Me)
                    Case 451
                        PowerSolvers.Run(ProcIdNum, PanelObjects, Me)
                    Case 452
                        PowerSolvers.Run(ProcIdNum, PanelObjects, Me)
                    Case 453
                        ProbabilitySolvers.Run(ProcIdNum, PanelObjects, Me)
                    Case 454
                        ProbabilitySolvers.Run(ProcIdNum, PanelObjects, Me)
                    Case 455
                        ProbabilitySolvers.Run(ProcIdNum, PanelObjects, Me)
                    Case 456
                        ProbabilitySolvers.Run(ProcIdNum, PanelObjects, Me)
                    Case 457
                        HypothesisSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 458
                        HypothesisSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 459
                        HypothesisSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 460
                        HypothesisSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 461
                        AltHypoAnalysis.Run(ProcIdNum, PanelObjects, Me)
                    Case 462
                        AltHypoAnalysis.Run(ProcIdNum, PanelObjects, Me)
                    Case 463
                        AltHypoAnalysis.Run(ProcIdNum, PanelObjects, Me)
                    Case 464
                        AltHypoAnalysis.Run(ProcIdNum, PanelObjects, Me)
                    Case 465
                        ColumnCalculation.Run(ProcIdNum, PanelObjects, Me)
                    Case 466
                        GeePowerCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 467
                        GeeSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 468
                        GeeCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 469
                        SampleSizeCalculator2.Run(ProcIdNum, PanelObjects, Me)
                    Case 470
                        PowerAnalysis.Run(ProcIdNum, PanelObjects, Me)
                    ' MeanTestCalculator serves both key 471 and key 628. Keys 465 to 502 between
                    ' them all have cases.
                    Case 471
                        MeanTestCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 472
                        MixMeanTrialSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 473
                        TrialCalculations.Run(ProcIdNum, PanelObjects, Me)
                    Case 474
                        ProportionTrialSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 475
                        MixMeanSlopeSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 476
                        MixMeanRhoSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 477
                        MixPowerCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 478
                        MeanLevel2Trials.Run(ProcIdNum, PanelObjects, Me)
                    Case 479
                        MixSampleCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 480
                        TrialSizer.Run(ProcIdNum, PanelObjects, Me)
                    Case 481
                        PropLevel2Trials.Run(ProcIdNum, PanelObjects, Me)
                    Case 482
                        PropLevel1Trials.Run(ProcIdNum, PanelObjects, Me)
                    Case 483
                        MeanLevel3Trials.Run(ProcIdNum, PanelObjects, Me)
                    Case 484
                        MeanLevel3Solver.Run(ProcIdNum, PanelObjects, Me)
                    ' Keys 485 to 488 share AltHypoCalculations, which is a separate handler from
                    ' AltHypoAnalysis at keys 461 to 464.
                    Case 485
                        AltHypoCalculations.Run(ProcIdNum, PanelObjects, Me)
                    Case 486
                        AltHypoCalculations.Run(ProcIdNum, PanelObjects, Me)
                    Case 487
                        AltHypoCalculations.Run(ProcIdNum, PanelObjects, Me)
                    Case 488
                        AltHypoCalculations.Run(ProcIdNum, PanelObjects, Me)
                    Case 489
                        SampleSizeCalculator3.Run(ProcIdNum, PanelObjects, Me)
                    Case 490
                        MixMeanPowerCalc.Run(ProcIdNum, PanelObjects, Me)
                    Case 491
                        K4Calculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 492
                        MixM4PowerCalc.Run(ProcIdNum, PanelObjects, Me)
                    Case 493
                        C4AltCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 494
                        MixPowerSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 495
                        PowerTrialCalcA.Run(ProcIdNum, PanelObjects, Me)
                    Case 496
                        K4PowerCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 497
                        M4Calculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 498
                        PowerTrialCalcB.Run(ProcIdNum, PanelObjects, Me)
                    Case 499
                        C4TrialPowerCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 500
                        PowerTrialCalcC.Run(ProcIdNum, PanelObjects, Me)
                    Case 501
                        C4PowerCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 502
                        C4Calculator.Run(ProcIdNum, PanelObjects, Me)
                    ' Keys 503 to 505 and 507 to 509 have no case, so keys 506 and 510 each sit
                    ' alone between gaps. Keys 511 to 514 are also unhandled.
                    Case 506
                        ProcedureHandler82.Run(ProcIdNum, PanelObjects, Me)
                    Case 510
                        PowerProp2CalcB.Run(ProcIdNum, PanelObjects, Me)
                    ' Keys 515 to 528 come in pairs, and each pair reuses the handler of one of
                    ' the keys from 95 to 101. The pairs do not follow that order: key 515 goes to
                    ' the handler of key 100, and key 517 to the handler of key 96.
                    Case 515
                        DesignCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 516
                        DesignCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 517
                        ForceCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 518
                        ForceCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 519
                        SurvivalPowerMath.Run(ProcIdNum, PanelObjects, Me)
                    Case 520
                        SurvivalPowerMath.Run(ProcIdNum, PanelObjects, Me)
                    Case 521
                        RateLimitCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 522
                        RateLimitCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 523
                        BoundaryCalculator2.Run(ProcIdNum, PanelObjects, Me)
                    Case 524
                        BoundaryCalculator2.Run(ProcIdNum, PanelObjects, Me)
                    Case 525
                        BoundaryCalculatorAlt.Run(ProcIdNum, PanelObjects, Me)
                    Case 526
                        BoundaryCalculatorAlt.Run(ProcIdNum, PanelObjects, Me)
                    Case 527
                        SectionSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 528
                        SectionSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 529
                        MediationVarianceBounds.Run(ProcIdNum, PanelObjects, Me)
                    Case 530
                        MediationCorrPower.Run(ProcIdNum, PanelObjects, Me)
                    Case 531
                        MediationBounds.Run(ProcIdNum, PanelObjects, Me)
                    Case 532
                        MediationBoundsByDataType.Run(ProcIdNum, PanelObjects, Me)
                    Case 533
                        MediationEffectPower.Run(ProcIdNum, PanelObjects, Me)
                    Case 534
                        MediationPowerCalc.Run(ProcIdNum, PanelObjects, Me)
                    Case 535
                        BayesianPowerCalc.Run(ProcIdNum, PanelObjects, Me)
                    Case 536
                        SectionUpdater.Run(ProcIdNum, PanelObjects, Me)
                    Case 537
                        ReinforcementCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 538
                        UclSdSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 539
                        PilotUclSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 540
                        PilotUclCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 541
                        PilotProblemSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 542
                        ProcedureHandler83.Run(ProcIdNum, PanelObjects, Me)
                    Case 543
                        ChainStateHelpers.Run(ProcIdNum, PanelObjects, Me)
                    Case 544
                        CurveSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 545
                        DesignModule.Run(ProcIdNum, PanelObjects, Me)
                    Case 546
                        BlandAltmanHelpers.Run(ProcIdNum, PanelObjects, Me)
                    Case 547
                        ShapeSolverOne2.Run(ProcIdNum, PanelObjects, Me)
                    Case 548
                        BoundaryMath.Run(ProcIdNum, PanelObjects, Me)
                    ' Keys 548 to 550 share BoundaryMath, which is a different handler from
                    ' BoundaryMath2 at key 313.
                    Case 549
                        BoundaryMath.Run(ProcIdNum, PanelObjects, Me)
                    Case 550
                        BoundaryMath.Run(ProcIdNum, PanelObjects, Me)
                    Case 551
                        AllocationSolverTwo.Run(ProcIdNum, PanelObjects, Me)
                    Case 552
                        CellStateHelpers.Run(ProcIdNum, PanelObjects, Me)
                    Case 553
                        SectionStressSolverC.Run(ProcIdNum, PanelObjects, Me)
                    Case 554
                        CellMetricCalculator.Run(ProcIdNum, PanelObjects, Me)
                    ' Keys 555 and 562 both go to ProcedureHandler45, the handler of key 199. Keys
                    ' 556 and 563 both go to ProcedureHandler37, the handler of key 143. Each of
                    ' those two handlers therefore receives three ProcIdNum values.
                    Case 555
                        ProcedureHandler45.Run(ProcIdNum, PanelObjects, Me)
                    Case 556
                        ProcedureHandler37.Run(ProcIdNum, PanelObjects, Me)
                    Case 557
                        SectionStressSolverA.Run(ProcIdNum, PanelObjects, Me)
                    Case 558
                        StateTableHelpers.Run(ProcIdNum, PanelObjects, Me)
                    Case 559
                        ShapeSolverThree2.Run(ProcIdNum, PanelObjects, Me)
                    Case 560
                        RowMetricCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 561
                        AllocationSolverOne.Run(ProcIdNum, PanelObjects, Me)
                    Case 562
                        ProcedureHandler45.Run(ProcIdNum, PanelObjects, Me)
                    Case 563
                        ProcedureHandler37.Run(ProcIdNum, PanelObjects, Me)
                    Case 564
                        MatrixColumnSync.Run(ProcIdNum, PanelObjects, Me)
                    Case 565
                        SolverModule.Run(ProcIdNum, PanelObjects, Me)
                    Case 566
                        AllocationSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 567
                        SecondSolverModule.Run(ProcIdNum, PanelObjects, Me)
                    Case 568
                        NitrogenPartitioner.Run(ProcIdNum, PanelObjects, Me)
                    Case 569
                        ProcedureHandler84.Run(ProcIdNum, PanelObjects, Me)
                    ' Keys 570 to 579 repeat a pattern. SectionCalculator2, ShootGrowthCalculator
                    ' and LeafGrowthCalculator serve 570 to 572 in that order, then again 573 to
                    ' 575 and 577 to 579, with MatrixRowSync at 576 in between.
                    Case 570
                        SectionCalculator2.Run(ProcIdNum, PanelObjects, Me)
                    Case 571
                        ShootGrowthCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 572
                        LeafGrowthCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 573
                        SectionCalculator2.Run(ProcIdNum, PanelObjects, Me)
                    Case 574
                        ShootGrowthCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 575
                        LeafGrowthCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 576
                        MatrixRowSync.Run(ProcIdNum, PanelObjects, Me)
                    Case 577
                        SectionCalculator2.Run(ProcIdNum, PanelObjects, Me)
                    Case 578
                        ShootGrowthCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 579
                        LeafGrowthCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 580
                        StressStateModule.Run(ProcIdNum, PanelObjects, Me)
                    Case 581
                        SectionStressSolverB.Run(ProcIdNum, PanelObjects, Me)
                    Case 582
                        AllocationSolverThree.Run(ProcIdNum, PanelObjects, Me)
                    Case 583
                        ShapeSolverTwo2.Run(ProcIdNum, PanelObjects, Me)
                    Case 584
                        BiomassPartitioner.Run(ProcIdNum, PanelObjects, Me)
                    Case 585
                        ShapeCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 586
                        AlternateShapeCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 587
                        SampleSizeCalculator6.Run(ProcIdNum, PanelObjects, Me)
                    Case 588
                        ProcedureHandler85.Run(ProcIdNum, PanelObjects, Me)
                    Case 589
                        SectionCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 590
                        AltHypoResolver.Run(ProcIdNum, PanelObjects, Me)
                    ' ProcedureHandler86 serves keys 591, 596 and 597, and ProcedureHandler87
                    ' serves keys 592, 598 and 599. Keys 593 to 595 between them have their own
                    ' handlers.
                    Case 591
                        ProcedureHandler86.Run(ProcIdNum, PanelObjects, Me)
                    Case 592
                        ProcedureHandler87.Run(ProcIdNum, PanelObjects, Me)
                    Case 593
                        SectionCalculatorV2.Run(ProcIdNum, PanelObjects, Me)
                    Case 594
                        StateCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 595
                        SectionStateModule.Run(ProcIdNum, PanelObjects, Me)
                    Case 596
                        ProcedureHandler86.Run(ProcIdNum, PanelObjects, Me)
                    Case 597
                        ProcedureHandler86.Run(ProcIdNum, PanelObjects, Me)
                    Case 598
                        ProcedureHandler87.Run(ProcIdNum, PanelObjects, Me)
                    Case 599
                        ProcedureHandler87.Run(ProcIdNum, PanelObjects, Me)
                    Case 600
                        CurveSolverAlt.Run(ProcIdNum, PanelObjects, Me)
                    Case 601
                        SectionEvaluator.Run(ProcIdNum, PanelObjects, Me)
                    Case 602
                        AltSectionStateSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 603
                        ColumnLimits.Run(ProcIdNum, PanelObjects, Me)
                    Case 604
                        SectionLoader.Run(ProcIdNum, PanelObjects, Me)
                    Case 605
                        SectionStateSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 606
                        SectionLoaderAlt.Run(ProcIdNum, PanelObjects, Me)
                    Case 607
                        ColumnLimitsB.Run(ProcIdNum, PanelObjects, Me)
                    Case 608
                        ShapeSolverA.Run(ProcIdNum, PanelObjects, Me)
                    Case 609
                        ShapeSolverB.Run(ProcIdNum, PanelObjects, Me)
                    Case 610
                        SectionLoader2.Run(ProcIdNum, PanelObjects, Me)
                    Case 611
                        CurveSolver3.Run(ProcIdNum, PanelObjects, Me)
                    Case 612
                        ProcedureHandler88.Run(ProcIdNum, PanelObjects, Me)
                    Case 613
                        GroupSequentialDesigner6.Run(ProcIdNum, PanelObjects, Me)
                    Case 614
                        SectionSolverVariant.Run(ProcIdNum, PanelObjects, Me)
                    Case 615
                        SectionSolver4.Run(ProcIdNum, PanelObjects, Me)
                    Case 616
                        SegmentSolverB.Run(ProcIdNum, PanelObjects, Me)
                    Case 617
                        ElementSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 618
                        SegmentSolverA.Run(ProcIdNum, PanelObjects, Me)
                    Case 619
                        PassModelSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 620
                        DesignSheetWriter.Run(ProcIdNum, PanelObjects, Me)
                    Case 621
                        GroupSeqReport.Run(ProcIdNum, PanelObjects, Me)
                    Case 622
                        GroupSequentialReport2.Run(ProcIdNum, PanelObjects, Me)
                    Case 623
                        DesignUtilities.Run(ProcIdNum, PanelObjects, Me)
                    Case 624
                        DesignOutput.Run(ProcIdNum, PanelObjects, Me)
                    Case 625
                        PassEquivalenceModule.Run(ProcIdNum, PanelObjects, Me)
                    Case 626
                        ClusterPowerSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 627
                        CountPowerModule.Run(ProcIdNum, PanelObjects, Me)
                    Case 628
                        MeanTestCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 629
                        GeeDetailModule.Run(ProcIdNum, PanelObjects, Me)
                    Case 630
                        PowerCalculator32.Run(ProcIdNum, PanelObjects, Me)
                    ' Keys 631 to 633 have no case.
                    Case 634
                        PowerSolver13.Run(ProcIdNum, PanelObjects, Me)
                    Case 635
                        CoefficientFitter.Run(ProcIdNum, PanelObjects, Me)
                    Case 636
                        PowerCalculator31.Run(ProcIdNum, PanelObjects, Me)
                    Case 637
                        PowerSolver14.Run(ProcIdNum, PanelObjects, Me)
                    Case 638
                        CorrelationPowerSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 639
                        Calculations.Run(ProcIdNum, PanelObjects, Me)
                    Case 640
                        SimParameterLoader.Run(ProcIdNum, PanelObjects, Me)
                    Case 641
                        SimParameterLoader.Run(ProcIdNum, PanelObjects, Me)
                    ' Keys 640 and 641 share SimParameterLoader. ProcedureHandler89 serves keys
                    ' 642 and 644, with ProportionPowerCalc at 643 between them.
                    Case 642
                        ProcedureHandler89.Run(ProcIdNum, PanelObjects, Me)
                    Case 643
                        ProportionPowerCalc.Run(ProcIdNum, PanelObjects, Me)
                    Case 644
                        ProcedureHandler89.Run(ProcIdNum, PanelObjects, Me)
                    Case 645
                        PowerSolver12.Run(ProcIdNum, PanelObjects, Me)
                    Case 646
                        ActualPowerCalc.Run(ProcIdNum, PanelObjects, Me)
                    Case 647
                        PanelIterationRunner.Run(ProcIdNum, PanelObjects, Me)
                    Case 648
                        LogRankPowerCalc4.Run(ProcIdNum, PanelObjects, Me)
                    ' Key 649 has no case.
                    Case 650
                        CurveSolver2.Run(ProcIdNum, PanelObjects, Me)
                    Case 651
                        VarianceMath.Run(ProcIdNum, PanelObjects, Me)
                    Case 652
                        ProbabilityCalc.Run(ProcIdNum, PanelObjects, Me)
                    Case 653
                        BoundsCalculator2.Run(ProcIdNum, PanelObjects, Me)
                    Case 654
                        GroupSequentialReports.Run(ProcIdNum, PanelObjects, Me)
                    Case 655
                        DesignModule2.Run(ProcIdNum, PanelObjects, Me)
                    Case 656
                        GroupSequentialReport4.Run(ProcIdNum, PanelObjects, Me)
                    Case 657
                        GroupSeqReportModule.Run(ProcIdNum, PanelObjects, Me)
                    Case 658
                        GroupSeqReportWriter.Run(ProcIdNum, PanelObjects, Me)
                    Case 659
                        ProcedureHandler90.Run(ProcIdNum, PanelObjects, Me)
                    Case 660
                        GroupSequentialReport3.Run(ProcIdNum, PanelObjects, Me)
                    ' Keys 661 to 663 have no case.
                    Case 664
                        OrderPowerCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 665
                        SolverHelpers.Run(ProcIdNum, PanelObjects, Me)
                    Case 666
                        ' This is the only case that calls an instance method. Each run builds a
                        ' new ReportBuilder2, so instance fields never carry over from one run to
                        ' the next.
                        Dim reportBuilder As New ReportBuilder2()
                        reportBuilder.Run(ProcIdNum, PanelObjects, Me)
                    Case 667
                        SolverSteps.Run(ProcIdNum, PanelObjects, Me)
                    Case 668
                        ParameterCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 669
                        ValuationCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 670
                        SolverStepsAlternate.Run(ProcIdNum, PanelObjects, Me)
                    Case 671
                        SolverStepsPrimary.Run(ProcIdNum, PanelObjects, Me)
                    Case 672
                        ResultWriter3.Run(ProcIdNum, PanelObjects, Me)
                    Case 673
                        PassPowerCalculator2.Run(ProcIdNum, PanelObjects, Me)
                    Case 674
                        StringMapper.Run(ProcIdNum, PanelObjects, Me)
                    Case 675
                        BlandAltmanSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 676
                        HydraulicCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 677
                        ProfileSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 678
                        PricingSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 679
                        OptionPricer.Run(ProcIdNum, PanelObjects, Me)
                    Case 680
                        BoundsSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 681
                        SeriesSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 682
                        OneWayStatsPartB.Run(ProcIdNum, PanelObjects, Me)
                    Case 683
                        OneWayStatsPartC.Run(ProcIdNum, PanelObjects, Me)
                    Case 684
                        PowerAnalysis3.Run(ProcIdNum, PanelObjects, Me)
                    Case 685
                        PowerDetailMath.Run(ProcIdNum, PanelObjects, Me)
                    Case 686
                        SolverMath2.Run(ProcIdNum, PanelObjects, Me)
                    Case 687
                        OneWayStatsPartD.Run(ProcIdNum, PanelObjects, Me)
                    ' Key 688 has no case.
                    Case 689
                        PowerFitting.Run(ProcIdNum, PanelObjects, Me)
                    Case 690
                        OneWayStatsPartA.Run(ProcIdNum, PanelObjects, Me)
                    Case 691
                        DetailPowerCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 692
                        ParameterUpdater.Run(ProcIdNum, PanelObjects, Me)
                    Case 693
                        SampleSizeSolver2.Run(ProcIdNum, PanelObjects, Me)
                    Case 694
                        FreedmanPowerSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 695
                        LogRankPowerCalc3.Run(ProcIdNum, PanelObjects, Me)
                    Case 696
                        SolverParams.Run(ProcIdNum, PanelObjects, Me)
                    Case 697
                        IterationSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 698
                        HypothesisReporter.Run(ProcIdNum, PanelObjects, Me)
                    Case 699
                        PanelSolver3.Run(ProcIdNum, PanelObjects, Me)
                    Case 700
                        ShapeSolver2.Run(ProcIdNum, PanelObjects, Me)
                    Case 701
                        ControlLimits.Run(ProcIdNum, PanelObjects, Me)
                    Case 702
                        VeciSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 703
                        WidthTrialCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 704
                        PowerReportWriter.Run(ProcIdNum, PanelObjects, Me)
                    Case 705
                        PowerSolver15.Run(ProcIdNum, PanelObjects, Me)
                    Case 706
                        PassPowerCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 707
                        Pass2Calculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 708
                        PoissonSolver8.Run(ProcIdNum, PanelObjects, Me)
                    Case 709
                        Poisson2Solver.Run(ProcIdNum, PanelObjects, Me)
                    Case 710
                        CountDetailSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 711
                        IterationCalculator.Run(ProcIdNum, PanelObjects, Me)
                    ' Keys 712 and 713 have no case.
                    Case 714
                        CountDetailExporter.Run(ProcIdNum, PanelObjects, Me)
                    Case 715
                        PowerCalculator14.Run(ProcIdNum, PanelObjects, Me)
                    Case 716
                        PoissonPowerCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 717
                        PoissonRateSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 718
                        DetailLoader.Run(ProcIdNum, PanelObjects, Me)
                    Case 719
                        SigmaPowerCalc.Run(ProcIdNum, PanelObjects, Me)
                    Case 720
                        PowerCalculator30.Run(ProcIdNum, PanelObjects, Me)
                    Case 721
                        GroupSequentialPlanner.Run(ProcIdNum, PanelObjects, Me)
                    Case 722
                        PanelPowerCalc.Run(ProcIdNum, PanelObjects, Me)
                    Case 723
                        OneWayStatistics.Run(ProcIdNum, PanelObjects, Me)
                    Case 724
                        DetailPowerCalc.Run(ProcIdNum, PanelObjects, Me)
                    Case 725
                        DesignBuilder.Run(ProcIdNum, PanelObjects, Me)
                    Case 726
                        DesignWorkflow.Run(ProcIdNum, PanelObjects, Me)
                    Case 727
                        ShapeParameters.Run(ProcIdNum, PanelObjects, Me)
                    Case 728
                        SectionSolver3.Run(ProcIdNum, PanelObjects, Me)
                    Case 729
                        SectionCalculator4.Run(ProcIdNum, PanelObjects, Me)
                    Case 730
                        GroupSequentialDesigner5.Run(ProcIdNum, PanelObjects, Me)
                    Case 731
                        CoxPowerCalculator4.Run(ProcIdNum, PanelObjects, Me)
                    Case 732
                        CoxPowerMath.Run(ProcIdNum, PanelObjects, Me)
                    Case 733
                        CorrPropSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 734
                        GroupSeqDesignModule.Run(ProcIdNum, PanelObjects, Me)
                    Case 735
                        PowerSolver11.Run(ProcIdNum, PanelObjects, Me)
                    Case 736
                        GroupSeqDesigner2.Run(ProcIdNum, PanelObjects, Me)
                    Case 737
                        PowerCalc.Run(ProcIdNum, PanelObjects, Me)
                    Case 738
                        PanelSolver2.Run(ProcIdNum, PanelObjects, Me)
                    Case 739
                        SectionCalculator3.Run(ProcIdNum, PanelObjects, Me)
                    Case 740
                        GroupSequentialDesigner4.Run(ProcIdNum, PanelObjects, Me)
                    Case 741
                        PowerSampleCalculator2.Run(ProcIdNum, PanelObjects, Me)
                    Case 742
                        PassPowerSolver2.Run(ProcIdNum, PanelObjects, Me)
                    Case 743
                        PowerSolver9.Run(ProcIdNum, PanelObjects, Me)
                    Case 744
                        RowCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 745
                        WmwPowerCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 746
                        GroupSequentialSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 747
                        BridgeMatrixAdjust.Run(ProcIdNum, PanelObjects, Me)
                    Case 748
                        GroupSequentialDesigner.Run(ProcIdNum, PanelObjects, Me)
                    Case 749
                        BridgeMatrixAltAdjust.Run(ProcIdNum, PanelObjects, Me)
                    Case 750
                        BridgeSolverOne.Run(ProcIdNum, PanelObjects, Me)
                    Case 751
                        BridgeSolverTwo.Run(ProcIdNum, PanelObjects, Me)
                    Case 752
                        BridgingDetailCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 753
                        BridgeSolverThree.Run(ProcIdNum, PanelObjects, Me)
                    Case 754
                        GroupSequentialReport.Run(ProcIdNum, PanelObjects, Me)
                    Case 755
                        GroupSequentialDesigner2.Run(ProcIdNum, PanelObjects, Me)
                    Case 756
                        GroupSequentialDesignBuilder.Run(ProcIdNum, PanelObjects, Me)
                    Case 757
                        GroupSequentialDesigner3.Run(ProcIdNum, PanelObjects, Me)
                    Case 758
                        GroupSequentialCalc.Run(ProcIdNum, PanelObjects, Me)
                    Case 759
                        DesignCalculator2.Run(ProcIdNum, PanelObjects, Me)
                    Case 760
                        GroupSeqDesigner.Run(ProcIdNum, PanelObjects, Me)
                    ' Keys 761 to 764 have no case.
                    Case 765
                        PowerCalculator29.Run(ProcIdNum, PanelObjects, Me)
                    Case 766
                        TrialBoundsOne.Run(ProcIdNum, PanelObjects, Me)
                    Case 767
                        PowerStepsC.Run(ProcIdNum, PanelObjects, Me)
                    Case 768
                        TwoSampleBetaSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 769
                        PowerStepsB.Run(ProcIdNum, PanelObjects, Me)
                    Case 770
                        BetaPowerSolverTwo.Run(ProcIdNum, PanelObjects, Me)
                    Case 771
                        PowerStepsA.Run(ProcIdNum, PanelObjects, Me)
                    Case 772
                        BetaPowerSolverOne.Run(ProcIdNum, PanelObjects, Me)
                    Case 773
                        TrialBoundsFour.Run(ProcIdNum, PanelObjects, Me)
                    Case 774
                        TrialBoundsTwo.Run(ProcIdNum, PanelObjects, Me)
                    Case 775
                        DetailSolver2.Run(ProcIdNum, PanelObjects, Me)
                    Case 776
                        ResidualCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 777
                        PowerSolverFive.Run(ProcIdNum, PanelObjects, Me)
                    Case 778
                        PassOneSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 779
                        PowerSolverTwo2.Run(ProcIdNum, PanelObjects, Me)
                    Case 780
                        PowerSolverOne2.Run(ProcIdNum, PanelObjects, Me)
                    Case 781
                        PowerSolverFour.Run(ProcIdNum, PanelObjects, Me)
                    Case 782
                        NormalEstimator.Run(ProcIdNum, PanelObjects, Me)
                    Case 783
                        PowerSolverThree2.Run(ProcIdNum, PanelObjects, Me)
                    Case 784
                        SampleSizeSolver3.Run(ProcIdNum, PanelObjects, Me)
                    Case 785
                        PowerSolver8.Run(ProcIdNum, PanelObjects, Me)
                    Case 786
                        PassTwoCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 787
                        TrialPowerEvaluator.Run(ProcIdNum, PanelObjects, Me)
                    Case 788
                        PowerRoutinesSetThree.Run(ProcIdNum, PanelObjects, Me)
                    Case 789
                        AltLogRankPowerCalc.Run(ProcIdNum, PanelObjects, Me)
                    Case 790
                        TrialBoundsThree.Run(ProcIdNum, PanelObjects, Me)
                    Case 791
                        LogRankPowerCalc2.Run(ProcIdNum, PanelObjects, Me)
                    Case 792
                        TrialSampleSizes.Run(ProcIdNum, PanelObjects, Me)
                    Case 793
                        PowerRoutinesSetOne.Run(ProcIdNum, PanelObjects, Me)
                    Case 794
                        PowerRoutinesSetTwo.Run(ProcIdNum, PanelObjects, Me)
                    Case 795
                        SampleSizeCalculator9.Run(ProcIdNum, PanelObjects, Me)
                    Case 796
                        DetailExporter.Run(ProcIdNum, PanelObjects, Me)
                    Case 797
                        DetailExporterLegacy.Run(ProcIdNum, PanelObjects, Me)
                    Case 798
                        BaDetailAdjust.Run(ProcIdNum, PanelObjects, Me)
                    Case 799
                        DetailExporterAlt.Run(ProcIdNum, PanelObjects, Me)
                    Case 800
                        PowerSolver7.Run(ProcIdNum, PanelObjects, Me)
                    Case 801
                        TrialStateMapper.Run(ProcIdNum, PanelObjects, Me)
                    Case 802
                        PowerCalculator28.Run(ProcIdNum, PanelObjects, Me)
                    Case 803
                        PowerCalculations14.Run(ProcIdNum, PanelObjects, Me)
                    Case 804
                        PowerSolver6.Run(ProcIdNum, PanelObjects, Me)
                    Case 805
                        ResultWriter.Run(ProcIdNum, PanelObjects, Me)
                    Case 806
                        PowerSearchOne2.Run(ProcIdNum, PanelObjects, Me)
                    Case 807
                        PowerSearchTwo2.Run(ProcIdNum, PanelObjects, Me)
                    Case 808
                        PowerSearchThree.Run(ProcIdNum, PanelObjects, Me)
                    Case 809
                        DetailSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 810
                        PowerSearchTwo.Run(ProcIdNum, PanelObjects, Me)
                    Case 811
                        PowerSolverOne.Run(ProcIdNum, PanelObjects, Me)
                    Case 812
                        PowerSolverThree.Run(ProcIdNum, PanelObjects, Me)
                    Case 813
                        PowerSearchOne.Run(ProcIdNum, PanelObjects, Me)
                    Case 814
                        PowerSolverTwo.Run(ProcIdNum, PanelObjects, Me)
                    Case 815
                        AdjustmentSteps.Run(ProcIdNum, PanelObjects, Me)
                    Case 816
                        PowerMath2.Run(ProcIdNum, PanelObjects, Me)
                    Case 817
                        PoissonSolver7.Run(ProcIdNum, PanelObjects, Me)
                    Case 818
                        PowerSolver10.Run(ProcIdNum, PanelObjects, Me)
                    ' Key 819 has no case. From 820 to 938 every key has a case.
                    Case 820
                        PowerSetBuilder.Run(ProcIdNum, PanelObjects, Me)
                    Case 821
                        PowerFunctions4.Run(ProcIdNum, PanelObjects, Me)
                    Case 822
                        PowerCalculator15.Run(ProcIdNum, PanelObjects, Me)
                    Case 823
                        PowerCalcHelpers.Run(ProcIdNum, PanelObjects, Me)
                    Case 824
                        PowerFunctions2.Run(ProcIdNum, PanelObjects, Me)
                    Case 825
                        PowerCalculations6.Run(ProcIdNum, PanelObjects, Me)
                    Case 826
                        PowerCalculator27.Run(ProcIdNum, PanelObjects, Me)
                    Case 827
                        PowerCalculations13.Run(ProcIdNum, PanelObjects, Me)
                    Case 828
                        PowerCalculator26.Run(ProcIdNum, PanelObjects, Me)
                    Case 829
                        PowerUtilities.Run(ProcIdNum, PanelObjects, Me)
                    Case 830
                        PowerCalculations11.Run(ProcIdNum, PanelObjects, Me)
                    Case 831
                        PowerCalculations12.Run(ProcIdNum, PanelObjects, Me)
                    Case 832
                        PowerCalculator16.Run(ProcIdNum, PanelObjects, Me)
                    Case 833
                        PowerSampleSizeCalc.Run(ProcIdNum, PanelObjects, Me)
                    Case 834
                        PowerReports.Run(ProcIdNum, PanelObjects, Me)
                    Case 835
                        SampleSizeCalc2.Run(ProcIdNum, PanelObjects, Me)
                    Case 836
                        SampleSizeHelpers.Run(ProcIdNum, PanelObjects, Me)
                    Case 837
                        PowerGroupCalc.Run(ProcIdNum, PanelObjects, Me)
                    Case 838
                        PowerMath.Run(ProcIdNum, PanelObjects, Me)
                    Case 839
                        PowerCalcRoutines.Run(ProcIdNum, PanelObjects, Me)
                    Case 840
                        PowerHelpers.Run(ProcIdNum, PanelObjects, Me)
                    Case 841
                        PowerRangeCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 842
                        PowerCalculator23.Run(ProcIdNum, PanelObjects, Me)
                    Case 843
                        PowerCalculator24.Run(ProcIdNum, PanelObjects, Me)
                    Case 844
                        PowerCalculator25.Run(ProcIdNum, PanelObjects, Me)
                    Case 845
                        PowerCalculatorAlt.Run(ProcIdNum, PanelObjects, Me)
                    Case 846
                        CoxPowerMethodsAlt.Run(ProcIdNum, PanelObjects, Me)
                    Case 847
                        CoxPowerMethodsExt.Run(ProcIdNum, PanelObjects, Me)
                    Case 848
                        SampleSizeCalc3.Run(ProcIdNum, PanelObjects, Me)
                    Case 849
                        CoxPowerMethods.Run(ProcIdNum, PanelObjects, Me)
                    Case 850
                        CurveSettingsLoader.Run(ProcIdNum, PanelObjects, Me)
                    Case 851
                        SampleCurveLoader.Run(ProcIdNum, PanelObjects, Me)
                    Case 852
                        SampleSizeCalcAlt.Run(ProcIdNum, PanelObjects, Me)
                    Case 853
                        SampleSizeCalcExtended.Run(ProcIdNum, PanelObjects, Me)
                    Case 854
                        AucPowerCalc.Run(ProcIdNum, PanelObjects, Me)
                    Case 855
                        PowerSolver3.Run(ProcIdNum, PanelObjects, Me)
                    Case 856
                        ParameterLoader.Run(ProcIdNum, PanelObjects, Me)
                    Case 857
                        WinRatioPowerCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 858
                        PowerCalculator18.Run(ProcIdNum, PanelObjects, Me)
                    Case 859
                        PowerCalculations9.Run(ProcIdNum, PanelObjects, Me)
                    Case 860
                        GroupPowerHelpers.Run(ProcIdNum, PanelObjects, Me)
                    Case 861
                        PowerSampleCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 862
                        PowerAnalysisHelpers.Run(ProcIdNum, PanelObjects, Me)
                    Case 863
                        PowerCalculator19.Run(ProcIdNum, PanelObjects, Me)
                    Case 864
                        PowerCalculator17.Run(ProcIdNum, PanelObjects, Me)
                    Case 865
                        PowerCalculations2.Run(ProcIdNum, PanelObjects, Me)
                    Case 866
                        PowerCalculator8.Run(ProcIdNum, PanelObjects, Me)
                    Case 867
                        PowerCalculations8.Run(ProcIdNum, PanelObjects, Me)
                    Case 868
                        PowerFunctions3.Run(ProcIdNum, PanelObjects, Me)
                    Case 869
                        PowerCalculations10.Run(ProcIdNum, PanelObjects, Me)
                    Case 870
                        PowerCalculator20.Run(ProcIdNum, PanelObjects, Me)
                    Case 871
                        PowerCalculator21.Run(ProcIdNum, PanelObjects, Me)
                    Case 872
                        PowerCalculator22.Run(ProcIdNum, PanelObjects, Me)
                    Case 873
                        LogRankPowerCalc.Run(ProcIdNum, PanelObjects, Me)
                    Case 874
                        CoxPowerCalculator2.Run(ProcIdNum, PanelObjects, Me)
                    Case 875
                        CoxPowerAltCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 876
                        CoxPowerCalc.Run(ProcIdNum, PanelObjects, Me)
                    Case 877
                        RegressionPowerCalc.Run(ProcIdNum, PanelObjects, Me)
                    Case 878
                        SampleSizeCalculator8.Run(ProcIdNum, PanelObjects, Me)
                    Case 879
                        PowerCalculations7.Run(ProcIdNum, PanelObjects, Me)
                    Case 880
                        SampleSizeCalculator7.Run(ProcIdNum, PanelObjects, Me)
                    Case 881
                        CoxRegCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 882
                        ProportionPowerSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 883
                        OddsPowerSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 884
                        HeteroPowerCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 885
                        CoxPowerCalculator3.Run(ProcIdNum, PanelObjects, Me)
                    Case 886
                        LogRankPowerCalculator5.Run(ProcIdNum, PanelObjects, Me)
                    Case 887
                        CoxRegressionHelpers.Run(ProcIdNum, PanelObjects, Me)
                    Case 888
                        ArmParameterReader.Run(ProcIdNum, PanelObjects, Me)
                    Case 889
                        CoxPowerSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 890
                        RhoPowerSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 891
                        CoxPowerWorkflow.Run(ProcIdNum, PanelObjects, Me)
                    Case 892
                        CoxPowerWorkflowAlt.Run(ProcIdNum, PanelObjects, Me)
                    Case 893
                        SolverTrialA.Run(ProcIdNum, PanelObjects, Me)
                    Case 894
                        CoxParameterLoader.Run(ProcIdNum, PanelObjects, Me)
                    Case 895
                        SolverTrialB.Run(ProcIdNum, PanelObjects, Me)
                    Case 896
                        CoxParameterLoaderAlt.Run(ProcIdNum, PanelObjects, Me)
                    Case 897
                        BoundCalculator2.Run(ProcIdNum, PanelObjects, Me)
                    Case 898
                        ClusterPowerCalc.Run(ProcIdNum, PanelObjects, Me)
                    Case 899
                        ConditionalPowerCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 900
                        ClusterSampleSize.Run(ProcIdNum, PanelObjects, Me)
                    Case 901
                        ClusterPowerCalc2.Run(ProcIdNum, PanelObjects, Me)
                    Case 902
                        ClusterDesignCalc.Run(ProcIdNum, PanelObjects, Me)
                    Case 903
                        SampleSizeMath3.Run(ProcIdNum, PanelObjects, Me)
                    Case 904
                        ClusterPowerMath.Run(ProcIdNum, PanelObjects, Me)
                    Case 905
                        ClusterPowerCalcSplit.Run(ProcIdNum, PanelObjects, Me)
                    Case 906
                        MixPowerCalc.Run(ProcIdNum, PanelObjects, Me)
                    Case 907
                        P2PowerCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 908
                        LogRankPowerCalculator3.Run(ProcIdNum, PanelObjects, Me)
                    Case 909
                        SampleSizeFunctions.Run(ProcIdNum, PanelObjects, Me)
                    Case 910
                        PowerSolver4.Run(ProcIdNum, PanelObjects, Me)
                    Case 911
                        SampleSizeCalculator5.Run(ProcIdNum, PanelObjects, Me)
                    Case 912
                        LogRankSampleSizeCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 913
                        LogRankPowerCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 914
                        PowerCalculator11.Run(ProcIdNum, PanelObjects, Me)
                    Case 915
                        PowerCalcTwo.Run(ProcIdNum, PanelObjects, Me)
                    Case 916
                        PowerCalcOne.Run(ProcIdNum, PanelObjects, Me)
                    ' PowerCalculator11 is called for both key 914 and key 917. PowerCalcTwo and
                    ' PowerCalcOne serve the two keys between them.
                    Case 917
                        PowerCalculator11.Run(ProcIdNum, PanelObjects, Me)
                    Case 918
                        DetailMath.Run(ProcIdNum, PanelObjects, Me)
                    Case 919
                        CorrelationSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 920
                        ExtraPowerCalc.Run(ProcIdNum, PanelObjects, Me)
                    Case 921
                        SampleSizeCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 922
                        SampleSizeMath.Run(ProcIdNum, PanelObjects, Me)
                    Case 923
                        SampleSizeMath2.Run(ProcIdNum, PanelObjects, Me)
                    Case 924
                        PipeSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 925
                        TrialPowerCalculator2.Run(ProcIdNum, PanelObjects, Me)
                    Case 926
                        CrMatchPairSolver.Run(ProcIdNum, PanelObjects, Me)
                    Case 927
                        ClusterTrialPlanner.Run(ProcIdNum, PanelObjects, Me)
                    Case 928
                        TrialPower.Run(ProcIdNum, PanelObjects, Me)
                    Case 929
                        SccsDetailReport.Run(ProcIdNum, PanelObjects, Me)
                    Case 930
                        RelIncAgeReport.Run(ProcIdNum, PanelObjects, Me)
                    Case 931
                        SampleSizeStepC.Run(ProcIdNum, PanelObjects, Me)
                    Case 932
                        CountDetailWriter.Run(ProcIdNum, PanelObjects, Me)
                    Case 933
                        SampleSizeStepB.Run(ProcIdNum, PanelObjects, Me)
                    Case 934
                        SampleSizeStepA.Run(ProcIdNum, PanelObjects, Me)
                    Case 935
                        ResultWriter2.Run(ProcIdNum, PanelObjects, Me)
                    Case 936
                        BoundsCalculator.Run(ProcIdNum, PanelObjects, Me)
                    Case 937
                        StrataBounds.Run(ProcIdNum, PanelObjects, Me)
                    ' Key 938 is the highest key with a case. Any larger key, like any key in a
                    ' gap, leaves the Select without a handler and goes on to the note selection
                    ' with the flags as the earlier steps left them.
                    Case 938
                        SurvivalPowerSolver.Run(ProcIdNum, PanelObjects, Me)
                End Select

                ' These flags are cleared before dispatch, so any True here was set by code called
                ' since then. That means the output-line build, the procedure registration, the
                ' settings save or the handler. FromDefault is checked before SwitchingCase, so
                ' when both are True only the FromDefault note is written. Exactly one of the four
                ' notes is inserted on each run.
                If GlobalState.FromDefault Then
                    ' ChangingPanelManually is read only after dispatch, and this method never
                    ' sets it. When it is True, this branch writes its note without reloading
                    ' settings or moving focus.
                    If Not GlobalState.ChangingPanelManually Then
                        ' Reloading with False and then focusing the container of this procedure
                        ' is also done in the third branch. It is skipped when the panel is being
                        ' changed by hand.
                        ArgumentPacker.LoadSettings(False)
                        ' PanelContainers is indexed by ProcIdNum itself, not by the offset key
                        ' used in the dispatch.
                        GlobalState.PanelContainers(ProcIdNum).Focus()
                    End If
                    ' The FromDefault note is inserted whether or not the reload above ran. For
                    ' example, with FromDefault True and ChangingPanelManually True, this note is
                    ' written and nothing else happens in this branch.
                    RichTextFormatter.InsertTaggedBlock(RichTextBox_Notes, StringTable.GetString(3050815))
                ElseIf GlobalState.SwitchingCase Then
                    ' This branch is reached only when FromDefault is False and SwitchingCase is
                    ' True. As in the first branch, the reload is skipped while the panel is being
                    ' changed by hand, but the note below is still written.
                    If Not GlobalState.ChangingPanelManually Then
                        ' The case-switch path reloads with True and does not move focus. That is
                        ' the only difference from the other reloads.
                        ArgumentPacker.LoadSettings(True)
                    End If
                    ' For example, a handler that sets SwitchingCase and leaves FromDefault False,
                    ' with ChangingPanelManually True, gets only this note and no reload.
                    RichTextFormatter.InsertTaggedBlock(RichTextBox_Notes, StringTable.GetString(3052859))
                ElseIf Not GlobalState.ChangingPanelManually Then
                    ' This third branch runs when neither flag was set during the run and the
                    ' panel is not being changed by hand. That is the path for a handler that
                    ' leaves FromDefault and SwitchingCase False, and for a key with no handler.
                    ArgumentPacker.LoadSettings(False)
                    ' Focus goes to the container indexed by the full ProcIdNum, so
                    ' PanelContainers needs an entry at that index. The reload comes first, so the
                    ' container gets focus after its settings are loaded.
                    GlobalState.PanelContainers(ProcIdNum).Focus()
                    ' The reload and focus before this note match the FromDefault path. Only the
                    ' string-table entry used for the note differs.
                    RichTextFormatter.InsertTaggedBlock(RichTextBox_Notes, StringTable.GetString(3052922))
                Else
                    ' The fourth branch runs when neither flag is set and the panel is being
                    ' changed by hand. No settings are reloaded and focus stays where it is.
                    RichTextFormatter.InsertTaggedBlock(RichTextBox_Notes, StringTable.GetString(3052871))
                    ' This is the only branch that writes to OutputWindow.Notes. The other three
                    ' write only to RichTextBox_Notes.
                    GlobalState.OutputWindow.Notes.Write(1, ProcIdNum)
                End If

                Finally
                ' This undoes the SetPanelState(Me, False, True) made before the run. It is placed
                ' after the note so that the settings reload and the focus happen while the panel
                ' is still disabled.
                SetPanelState(Me, True, True)
                ' ProcessingState goes back to 0 once the run ends, which lets the next call
                ' dispatch again.
                GlobalState.ProcessingState = 0
                End Try
            End If

            ' These resets run even when ProcessingState was not 0 and nothing was dispatched.
            ' That way the next call always starts with FromResetRoutine, FromDefault and
            ' SwitchingCase all False.
            GlobalState.FromResetRoutine = False
            ' The note selection has already read FromDefault and SwitchingCase, so lowering them
            ' here only prepares for the next call. A value a handler set during this run does not
            ' last past it.
            GlobalState.FromDefault = False
            GlobalState.SwitchingCase = False
            ' This reverses the ApplyParagraphIndent(0, ProcIdNum) made before the settings panel
            ' was filled in. It runs on every path through this block, whether or not a procedure
            ' was dispatched.
            ArgumentPacker.ApplyParagraphIndent(ConstantTable2.ConstantHashValue(12), 0)
            Finally
                ' The re-entry guard is lifted here. On a normal pass this runs after the indent
                ' reversal. When an exception leaves the block it still runs, whether or not the
                ' inner Finally ran first.
                StopFlag = False
            End Try
        Else
            ' This is reached only when StopFlag was already True on entry. No procedure runs and
            ' the panel is left as it was.
            If GlobalState.ProcessingState <> 0 Then
                ' ConstantHashValue(2) replaces the state only when a run is already marked as in
                ' progress, and a 0 is left as 0. If this nested call comes from inside the run's
                ' inner Try, that Try's Finally later sets ProcessingState back to 0, so the value
                ' written here lasts only until the run ends.
                GlobalState.ProcessingState = ConstantTable2.ConstantHashValue(2)
            End If
            ' Returning here skips the StopFlag reset at the end of the method. The flag stays
            ' True for the run that raised it, and only that run's outer Finally lowers it.
            Return
        End If

        ' StopFlag is cleared on the one path that reaches here. The early returns for status codes 2
        ' and 3 skip this line, so StopFlag keeps whatever value it had on entry.
        StopFlag = False

    End Sub

End Class
