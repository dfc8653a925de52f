' Generated file: the Run entry point of each procedure handler that PanelFrm.RunProcedure
' (PanelFrm.RunProcedure.vb) dispatches to. This file holds the handler modules that no other file declares.
' No handler is joined to its calculation yet, so every Run reports through
' ProcedureDispatch.ReportNotAvailable that its calculation is not available in this build.
' The comment above each piece lists the dispatch keys (ProcIdNum - ConstantHashValue(15)) it serves.

' Key 0
Module ProcedureHandler01
    ''' <summary>
    ''' For key 0, ProcIdNum is exactly ConstantHashValue(15), so the notice raised here shows that
    ''' id and a dispatch key of 0.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The handler name is a string literal copied into the notice text, not read from the
        ' module, so renaming ProcedureHandler01 needs this string changed too or the message
        ' names the wrong handler.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler01", ProcIdNum)
    End Sub
End Module

' Key 1
Module ProcedureHandler02
    ''' <summary>
    ''' ProcIdNum comes in ByRef, but ReportNotAvailable takes its id ByVal, so the caller's
    ''' ProcIdNum holds the same value after Run returns.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' With ShowNotices False, passing ConstantHashValue(15) + 1 leaves LastNotice holding
        ' "Procedure handler: ProcedureHandler02" and "Dispatch key: 1", which a test can check
        ' without any message box.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler02", ProcIdNum)
    End Sub
End Module

' Key 2
Module ProcedureHandler03
    ''' <summary>
    ''' When notices are shown, MessageBox.Show is modal, so this Run returns to its caller only
    ''' after the user closes the message.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' ReportNotAvailable switches to the default cursor before the box appears, so the wait
        ' cursor set for the run does not stay over the message.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler03", ProcIdNum)
    End Sub
End Module

' Key 5
Module ProcedureHandler04
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' An id of ConstantHashValue(15) + 5 reaches this call; ReportNotAvailable subtracts the
        ' same offset again, so the notice prints dispatch key 5.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler04", ProcIdNum)
    End Sub
End Module

' Key 6
Module ProcedureHandler05
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' LastNotice keeps only the newest text, so a later notice from any handler replaces the
        ' one this call writes.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler05", ProcIdNum)
    End Sub
End Module

' Key 7
Module ProcedureHandler06
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The body does nothing but raise the notice, so for key 7 no values are calculated or
        ' written before Run returns.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler06", ProcIdNum)
    End Sub
End Module

' Key 8
Module ProcedureHandler07
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The notice ends with "No results were calculated." and is shown under the title
        ' "Procedure not available" with an information icon and an OK button.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler07", ProcIdNum)
    End Sub
End Module

' Key 9
Module ProcedureHandler08
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' Keep "ProcedureHandler08" equal to the module name; the user reads this literal as the
        ' handler that could not run.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler08", ProcIdNum)
    End Sub
End Module

' Key 10
Module ProcedureHandler09
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' If ShowNotices is False this returns right after LastNotice is set, so automated runs
        ' through key 10 finish without waiting on a user.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler09", ProcIdNum)
    End Sub
End Module

' Key 11
Module ProcedureHandler10
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The id is copied into the notice by value, so nothing in ReportNotAvailable can change
        ' the dispatcher's ProcIdNum for key 11.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler10", ProcIdNum)
    End Sub
End Module

' Key 13
Module ProcedureHandler11
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' Read LastNotice right after this call when testing, before another handler runs and
        ' replaces it.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler11", ProcIdNum)
    End Sub
End Module

' Key 14
Module ProcedureHandler12
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The notice shows both the raw id and the dispatch key, so either can be matched against
        ' GlobalState.Procedures, which is indexed by procedure id.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler12", ProcIdNum)
    End Sub
End Module

' Key 15
Module ProcedureHandler13
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' With ShowNotices False and id ConstantHashValue(15) + 15, LastNotice afterwards contains
        ' "Procedure handler: ProcedureHandler13" and "Dispatch key: 15".
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler13", ProcIdNum)
    End Sub
End Module

' Key 16
Module ProcedureHandler14
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The message box is modal with a single OK button, so the run that reached key 16 waits
        ' here until the user closes it.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler14", ProcIdNum)
    End Sub
End Module

' Key 17
Module ProcedureHandler15
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' Nothing ties this literal to the module name at compile time; renaming
        ' ProcedureHandler15 means editing "ProcedureHandler15" by hand.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler15", ProcIdNum)
    End Sub
End Module

' Key 18
Module ProcedureHandler16
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' LastNotice is written before the ShowNotices check, so it is filled whether or not a
        ' message box appears.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler16", ProcIdNum)
    End Sub
End Module

' Key 19
Module ProcedureHandler17
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The notice's closing line, "No results were calculated.", matches this body: nothing is
        ' computed before or after the call.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler17", ProcIdNum)
    End Sub
End Module

' Key 20
Module ProcedureHandler18
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The cursor is reset only when notices are shown; with ShowNotices False,
        ' ReportNotAvailable returns first and leaves the cursor as the dispatcher set it.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler18", ProcIdNum)
    End Sub
End Module

' Key 22
Module ProcedureHandler19
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The dispatch key printed for this call is ProcIdNum less ConstantHashValue(15), giving
        ' 22 for the ids that reach ProcedureHandler19.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler19", ProcIdNum)
    End Sub
End Module

' Key 23
Module ProcedureHandler20
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' Under ShowNotices False this shows nothing and returns with LastNotice holding the text
        ' for key 23.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler20", ProcIdNum)
    End Sub
End Module

' Key 24
Module ProcedureHandler21
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' Because the box is modal, the user must close it before the run that reached
        ' ProcedureHandler21 can end.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler21", ProcIdNum)
    End Sub
End Module

' Key 25
Module ProcedureHandler22
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' ReportNotAvailable receives the id ByVal, so the caller's ProcIdNum for key 25 is left
        ' as it was.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler22", ProcIdNum)
    End Sub
End Module

' Key 26
Module ProcedureHandler23
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' Run raises only the notice for key 26; the panel gets no calculated values from it.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler23", ProcIdNum)
    End Sub
End Module

' Key 27
Module ProcedureHandler24
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' Rename ProcedureHandler24 and this literal together, or the message names a module that
        ' is not there.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler24", ProcIdNum)
    End Sub
End Module

' Key 28
Module ProcedureHandler25
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The text for key 28 stays in LastNotice only until the next handler reports.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler25", ProcIdNum)
    End Sub
End Module

' Key 29
Module ProcedureHandler26
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' With notices on, the default cursor shows while the message is open, and Run returns
        ' once the user dismisses it.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler26", ProcIdNum)
    End Sub
End Module

' Key 30
Module ProcedureHandler27
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' Nothing is calculated in this Run; the notice for key 30 is its only outcome.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler27", ProcIdNum)
    End Sub
End Module

' Key 38
Module ProcedureHandler28
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' A test passing ConstantHashValue(15) + 38 with ShowNotices False finds "Dispatch key:
        ' 38" and "ProcedureHandler28" in LastNotice.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler28", ProcIdNum)
    End Sub
End Module

' Key 39
Module ProcedureHandler29
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The literal "ProcedureHandler29" is printed as given, so keep it equal to the module
        ' name.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler29", ProcIdNum)
    End Sub
End Module

' Key 40
Module ProcedureHandler30
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The information message with its OK button holds this call until the user closes it.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler30", ProcIdNum)
    End Sub
End Module

' Key 41
Module ProcedureHandler31
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The id for key 41 passes ByVal into the notice, so the dispatcher's variable keeps its
        ' value.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler31", ProcIdNum)
    End Sub
End Module

' Keys 46-48
Module ProcedureHandler32
    ''' <summary>
    ''' Keys 46 to 48 share this Run: ids ConstantHashValue(15) + 46, + 47 and + 48 all arrive here,
    ''' and only the dispatch key printed in the notice tells them apart.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' One literal, "ProcedureHandler32", names the handler for all three keys, so the user
        ' sees the same handler with differing ids.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler32", ProcIdNum)
    End Sub
End Module

' Keys 50-52
Module ProcedureHandler33
    ''' <summary>
    ''' Keys 50 to 52 reach this Run as ConstantHashValue(15) + 50 through + 52; the notice's key
    ''' line separates them.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' For id ConstantHashValue(15) + 51 with ShowNotices False, LastNotice shows "Dispatch
        ' key: 51" under "ProcedureHandler33".
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler33", ProcIdNum)
    End Sub
End Module

' Key 58
Module ProcedureHandler34
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The run that reached key 58 waits on this modal notice until the user closes it.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler34", ProcIdNum)
    End Sub
End Module

' Key 59
Module ProcedureHandler35
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' LastNotice is replaced by this text for key 59, whatever notice it held before.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler35", ProcIdNum)
    End Sub
End Module

' Keys 141-142
Module ProcedureHandler36
    ''' <summary>
    ''' Keys 141 and 142 share this Run, reached as ConstantHashValue(15) + 141 or + 142.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' Both keys report under "ProcedureHandler36"; the printed dispatch key shows which one
        ' came in.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler36", ProcIdNum)
    End Sub
End Module

' Keys 143, 556, 563
Module ProcedureHandler37
    ''' <summary>
    ''' Keys 143, 556 and 563 are far apart yet share this Run; ids ConstantHashValue(15) + 143, +
    ''' 556 and + 563 all land here.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' For these three keys the notice differs only in its id and key lines, since the handler
        ' name is fixed as "ProcedureHandler37".
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler37", ProcIdNum)
    End Sub
End Module

' Key 145
Module ProcedureHandler38
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' ReportNotAvailable restores the default cursor before the box, so the user is not shown
        ' a wait cursor while reading about key 145.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler38", ProcIdNum)
    End Sub
End Module

' Key 147
Module ProcedureHandler39
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' Keep "ProcedureHandler39" in step with the module name; it is the handler name the user
        ' reads.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler39", ProcIdNum)
    End Sub
End Module

' Key 148
Module ProcedureHandler40
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' With ShowNotices False this returns at once, leaving LastNotice with "Dispatch key:
        ' 148".
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler40", ProcIdNum)
    End Sub
End Module

' Key 164
Module ProcedureHandler41
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The id for key 164 passes ByVal into the notice, so the caller's ProcIdNum is unchanged.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler41", ProcIdNum)
    End Sub
End Module

' Key 180
Module ProcedureHandler42
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' No calculation runs for key 180; the notice is all this Run produces.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler42", ProcIdNum)
    End Sub
End Module

' Key 196
Module ProcedureHandler43
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' This text stays in LastNotice until the next notice from any handler replaces it.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler43", ProcIdNum)
    End Sub
End Module

' Key 198
Module ProcedureHandler44
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The modal box keeps this Run for key 198 from returning until the user presses OK or
        ' closes it.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler44", ProcIdNum)
    End Sub
End Module

' Keys 199, 555, 562
Module ProcedureHandler45
    ''' <summary>
    ''' Keys 199, 555 and 562 share this Run, reached as ids ConstantHashValue(15) + 199, + 555 and
    ''' + 562.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The printed dispatch key, 199, 555 or 562, is the only line of the notice that differs
        ' between the three.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler45", ProcIdNum)
    End Sub
End Module

' Keys 224-225
Module ProcedureHandler46
    ''' <summary>
    ''' Keys 224 and 225 reach this Run as ConstantHashValue(15) + 224 or + 225.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' Both keys report under "ProcedureHandler46"; with ShowNotices False, LastNotice shows
        ' which key arrived.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler46", ProcIdNum)
    End Sub
End Module

' Keys 226-227
Module ProcedureHandler47
    ''' <summary>
    ''' Keys 226 and 227 arrive as ids ConstantHashValue(15) + 226 or + 227.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The handler name is a literal; renaming the module needs this text changed to match.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler47", ProcIdNum)
    End Sub
End Module

' Keys 228-229
Module ProcedureHandler48
    ''' <summary>
    ''' Keys 228 and 229 arrive as ids ConstantHashValue(15) + 228 or + 229.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' When notices are shown, the cursor becomes the default one and the run pauses on the
        ' message for either key.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler48", ProcIdNum)
    End Sub
End Module

' Key 239
Module ProcedureHandler49
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' Under ShowNotices False, LastNotice afterwards names "ProcedureHandler49" and dispatch
        ' key 239.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler49", ProcIdNum)
    End Sub
End Module

' Key 240
Module ProcedureHandler50
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' ProcIdNum for key 240 goes on ByVal, so this call cannot alter it.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler50", ProcIdNum)
    End Sub
End Module

' Key 241
Module ProcedureHandler51
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' Key 241 yields only the notice; nothing is calculated before or after it.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler51", ProcIdNum)
    End Sub
End Module

' Key 245
Module ProcedureHandler52
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The notice for key 245 overwrites LastNotice and is itself overwritten by the next one.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler52", ProcIdNum)
    End Sub
End Module

' Key 246
Module ProcedureHandler53
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The run waits on this modal message for key 246 until the user closes it.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler53", ProcIdNum)
    End Sub
End Module

' Key 247
Module ProcedureHandler54
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' "ProcedureHandler54" is what the user sees as the handler name, so it must track the
        ' module name.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler54", ProcIdNum)
    End Sub
End Module

' Key 248
Module ProcedureHandler55
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' A test with ShowNotices False and id ConstantHashValue(15) + 248 finds "Dispatch key:
        ' 248" in LastNotice.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler55", ProcIdNum)
    End Sub
End Module

' Key 249
Module ProcedureHandler56
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The default cursor is set inside ReportNotAvailable, so this Run needs no cursor
        ' handling of its own.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler56", ProcIdNum)
    End Sub
End Module

' Key 250
Module ProcedureHandler57
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The id for key 250 is handed over ByVal and comes back unchanged to the dispatcher.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler57", ProcIdNum)
    End Sub
End Module

' Key 251
Module ProcedureHandler58
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' For key 251 the user is told "No results were calculated.", and this body indeed
        ' computes nothing.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler58", ProcIdNum)
    End Sub
End Module

' Key 253
Module ProcedureHandler59
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' Renaming ProcedureHandler59 means changing this literal as well, since the two are not
        ' linked.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler59", ProcIdNum)
    End Sub
End Module

' Key 283
Module ProcedureHandler60
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The notice for key 283 is modal; the caller resumes only after the user closes it.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler60", ProcIdNum)
    End Sub
End Module

' Key 284
Module ProcedureHandler61
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' LastNotice now holds the key 284 text, replacing any earlier notice.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler61", ProcIdNum)
    End Sub
End Module

' Key 292
Module ProcedureHandler62
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' With notices suppressed, LastNotice shows "Procedure handler: ProcedureHandler62" and
        ' "Dispatch key: 292" after this call.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler62", ProcIdNum)
    End Sub
End Module

' Keys 295-299
Module ProcedureHandler63
    ''' <summary>
    ''' Keys 295 to 299, five in all, reach this Run as ConstantHashValue(15) + 295 through + 299.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The five keys share the name "ProcedureHandler63"; for id ConstantHashValue(15) + 297
        ' the notice prints "Dispatch key: 297".
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler63", ProcIdNum)
    End Sub
End Module

' Key 315
Module ProcedureHandler64
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The cursor is reset to default only if a message box is about to be shown for key 315.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler64", ProcIdNum)
    End Sub
End Module

' Key 335
Module ProcedureHandler65
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The id for key 335 is passed ByVal, so the caller's ProcIdNum stays as it was.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler65", ProcIdNum)
    End Sub
End Module

' Key 341
Module ProcedureHandler66
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' Keep "ProcedureHandler66" equal to the module name so the notice points to the right
        ' module.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler66", ProcIdNum)
    End Sub
End Module

' Key 348
Module SampleSizeSolver
    ''' <summary>
    ''' Despite the module name, this Run for key 348 calculates nothing and only raises the notice.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The notice names "SampleSizeSolver" as the handler; keep the literal equal to the module
        ' name.
        ProcedureDispatch.ReportNotAvailable("SampleSizeSolver", ProcIdNum)
    End Sub
End Module

' Key 351
Module PanelMath
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The modal notice for key 351 blocks until the user closes it.
        ProcedureDispatch.ReportNotAvailable("PanelMath", ProcIdNum)
    End Sub
End Module

' Key 353
Module ProcedureHandler67
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The notice for key 353 replaces whatever LastNotice held before.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler67", ProcIdNum)
    End Sub
End Module

' Key 356
' LinearModelTypes.TestStatistics is a data record (Structure) that other code always names in full;
' the dispatch's unqualified name binds to this module, which takes precedence over the promoted nested type.
Module TestStatistics
    ''' <summary>
    ''' For key 356 the id is ConstantHashValue(15) + 356; this Run belongs to the module, not to
    ''' the structure of the same name.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The notice calls the handler "TestStatistics", the module's name, so a user's report
        ' points here rather than to the data record.
        ProcedureDispatch.ReportNotAvailable("TestStatistics", ProcIdNum)
    End Sub
End Module

' Key 361
Module ProcedureHandler68
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' With ShowNotices False, LastNotice afterwards holds "Dispatch key: 361" and
        ' "ProcedureHandler68".
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler68", ProcIdNum)
    End Sub
End Module

' Key 362
Module MenRandCalculator
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' Before the box for key 362 appears, ReportNotAvailable sets the default cursor.
        ProcedureDispatch.ReportNotAvailable("MenRandCalculator", ProcIdNum)
    End Sub
End Module

' Key 366
Module PassInputReader
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' This Run for key 366 reads nothing from the panel; it passes only the id and name on,
        ' the id ByVal.
        ProcedureDispatch.ReportNotAvailable("PassInputReader", ProcIdNum)
    End Sub
End Module

' Key 377
Module ProcedureHandler69
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' Key 377 gives the user only the notice; nothing is calculated.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler69", ProcIdNum)
    End Sub
End Module

' Key 384
Module ProcedureHandler70
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' LastNotice keeps this key 384 text until another handler reports.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler70", ProcIdNum)
    End Sub
End Module

' Key 389
Module ProcedureHandler71
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The run stays on this modal message for key 389 until the user closes it.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler71", ProcIdNum)
    End Sub
End Module

' Key 390
Module ProcedureHandler72
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The literal "ProcedureHandler72" must be kept in step with the module name by hand.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler72", ProcIdNum)
    End Sub
End Module

' Key 391
Module ProcedureHandler73
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' A test with ShowNotices False can expect "Dispatch key: 391" in LastNotice for id
        ' ConstantHashValue(15) + 391.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler73", ProcIdNum)
    End Sub
End Module

' Key 392
Module ProcedureHandler74
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' With notices on, the user sees the default cursor while reading the key 392 message.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler74", ProcIdNum)
    End Sub
End Module

' Key 400
Module ProcedureHandler75
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The key 400 id goes to the notice ByVal and is not changed for the caller.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler75", ProcIdNum)
    End Sub
End Module

' Key 405
Module ProcedureHandler76
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The key 405 notice overwrites LastNotice, so only it remains after the call.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler76", ProcIdNum)
    End Sub
End Module

' Keys 406-409
Module PowerCalculator7
    ''' <summary>
    ''' Keys 406 to 409 share this Run, reached as ConstantHashValue(15) + 406 through + 409.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' All four keys report under "PowerCalculator7"; only the id and key lines of the notice
        ' vary.
        ProcedureDispatch.ReportNotAvailable("PowerCalculator7", ProcIdNum)
    End Sub
End Module

' Key 415
Module ProcedureHandler77
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The modal box for key 415 holds the run until dismissed.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler77", ProcIdNum)
    End Sub
End Module

' Key 416
Module ProcedureHandler78
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' Under ShowNotices False, LastNotice names "ProcedureHandler78" and dispatch key 416.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler78", ProcIdNum)
    End Sub
End Module

' Key 417
Module ProcedureHandler79
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' Changing the module name needs "ProcedureHandler79" changed too, or the notice misnames
        ' the handler.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler79", ProcIdNum)
    End Sub
End Module

' Key 429
Module ProcedureHandler80
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' Key 429 produces the notice and nothing else, matching its "No results were calculated."
        ' line.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler80", ProcIdNum)
    End Sub
End Module

' Key 444
Module ProcedureHandler81
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The cursor goes back to default before the key 444 message is shown.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler81", ProcIdNum)
    End Sub
End Module

' Key 506
Module ProcedureHandler82
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The key 506 text replaces any earlier notice in LastNotice.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler82", ProcIdNum)
    End Sub
End Module

' Key 542
Module ProcedureHandler83
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The key 542 id passes ByVal, so the dispatcher's ProcIdNum is kept.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler83", ProcIdNum)
    End Sub
End Module

' Key 543
Module ChainStateHelpers
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' With ShowNotices False, LastNotice shows "ChainStateHelpers" and "Dispatch key: 543"
        ' after this call.
        ProcedureDispatch.ReportNotAvailable("ChainStateHelpers", ProcIdNum)
    End Sub
End Module

' Key 545
Module DesignModule
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The modal notice for key 545 must be closed before the run continues.
        ProcedureDispatch.ReportNotAvailable("DesignModule", ProcIdNum)
    End Sub
End Module

' Key 547
Module ShapeSolverOne2
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' "ShapeSolverOne2" is printed as the handler name; keep it equal to the module name.
        ProcedureDispatch.ReportNotAvailable("ShapeSolverOne2", ProcIdNum)
    End Sub
End Module

' Key 552
Module CellStateHelpers
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' With notices on, the default cursor replaces the wait cursor for the key 552 message.
        ProcedureDispatch.ReportNotAvailable("CellStateHelpers", ProcIdNum)
    End Sub
End Module

' Key 558
Module StateTableHelpers
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' LastNotice holds the key 558 text until the next notice overwrites it.
        ProcedureDispatch.ReportNotAvailable("StateTableHelpers", ProcIdNum)
    End Sub
End Module

' Key 559
Module ShapeSolverThree2
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' Key 559 reaches only the notice; no results are calculated.
        ProcedureDispatch.ReportNotAvailable("ShapeSolverThree2", ProcIdNum)
    End Sub
End Module

' Key 569
Module ProcedureHandler84
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The id for key 569 is handed on ByVal and comes back unchanged.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler84", ProcIdNum)
    End Sub
End Module

' Key 583
Module ShapeSolverTwo2
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' A test with ShowNotices False finds "Dispatch key: 583" and "ShapeSolverTwo2" in
        ' LastNotice.
        ProcedureDispatch.ReportNotAvailable("ShapeSolverTwo2", ProcIdNum)
    End Sub
End Module

' Key 588
Module ProcedureHandler85
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The run that reached key 588 waits on this modal message.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler85", ProcIdNum)
    End Sub
End Module

' Keys 591, 596-597
Module ProcedureHandler86
    ''' <summary>
    ''' Keys 591, 596 and 597 share this Run, as ConstantHashValue(15) + 591, + 596 or + 597.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The name "ProcedureHandler86" is the same for all three; the dispatch key line shows
        ' which one arrived.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler86", ProcIdNum)
    End Sub
End Module

' Keys 592, 598-599
Module ProcedureHandler87
    ''' <summary>
    ''' Keys 592, 598 and 599 share this Run, as ConstantHashValue(15) + 592, + 598 or + 599.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' For id ConstantHashValue(15) + 598 with ShowNotices False, LastNotice holds "Dispatch
        ' key: 598" under "ProcedureHandler87".
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler87", ProcIdNum)
    End Sub
End Module

' Key 606
Module SectionLoaderAlt
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The default cursor is shown while the key 606 message is open.
        ProcedureDispatch.ReportNotAvailable("SectionLoaderAlt", ProcIdNum)
    End Sub
End Module

' Key 608
Module ShapeSolverA
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' Keep "ShapeSolverA" equal to the module name; the notice prints it as given.
        ProcedureDispatch.ReportNotAvailable("ShapeSolverA", ProcIdNum)
    End Sub
End Module

' Key 609
Module ShapeSolverB
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The key 609 notice replaces any earlier LastNotice text.
        ProcedureDispatch.ReportNotAvailable("ShapeSolverB", ProcIdNum)
    End Sub
End Module

' Key 610
Module SectionLoader2
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The modal box for key 610 keeps this Run from returning until it is closed.
        ProcedureDispatch.ReportNotAvailable("SectionLoader2", ProcIdNum)
    End Sub
End Module

' Key 612
Module ProcedureHandler88
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' Key 612's id passes ByVal, leaving the caller's ProcIdNum intact.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler88", ProcIdNum)
    End Sub
End Module

' Key 613
Module GroupSequentialDesigner6
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' With ShowNotices False, LastNotice afterwards shows "GroupSequentialDesigner6" and
        ' "Dispatch key: 613".
        ProcedureDispatch.ReportNotAvailable("GroupSequentialDesigner6", ProcIdNum)
    End Sub
End Module

' Key 621
Module GroupSeqReport
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' Key 621 computes nothing; the notice is the whole result.
        ProcedureDispatch.ReportNotAvailable("GroupSeqReport", ProcIdNum)
    End Sub
End Module

' Key 624
Module DesignOutput
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' ReportNotAvailable resets the cursor before the key 624 message, so no wait cursor shows
        ' over it.
        ProcedureDispatch.ReportNotAvailable("DesignOutput", ProcIdNum)
    End Sub
End Module

' Keys 642, 644
Module ProcedureHandler89
    ''' <summary>
    ''' Keys 642 and 644 share this Run, reached as ConstantHashValue(15) + 642 or + 644.
    ''' </summary>
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' Both keys report under "ProcedureHandler89"; the printed key, 642 or 644, separates
        ' them.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler89", ProcIdNum)
    End Sub
End Module

' Key 654
Module GroupSequentialReports
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The key 654 notice is the one LastNotice keeps until another handler reports.
        ProcedureDispatch.ReportNotAvailable("GroupSequentialReports", ProcIdNum)
    End Sub
End Module

' Key 655
Module DesignModule2
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' Renaming DesignModule2 needs this literal renamed with it.
        ProcedureDispatch.ReportNotAvailable("DesignModule2", ProcIdNum)
    End Sub
End Module

' Key 658
Module GroupSeqReportWriter
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The run waits on the key 658 message until the user closes it.
        ProcedureDispatch.ReportNotAvailable("GroupSeqReportWriter", ProcIdNum)
    End Sub
End Module

' Key 659
Module ProcedureHandler90
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' A test with ShowNotices False finds "Dispatch key: 659" in LastNotice after this call.
        ProcedureDispatch.ReportNotAvailable("ProcedureHandler90", ProcIdNum)
    End Sub
End Module

' Key 721
Module GroupSequentialPlanner
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The key 721 id goes on ByVal and is not changed for the caller.
        ProcedureDispatch.ReportNotAvailable("GroupSequentialPlanner", ProcIdNum)
    End Sub
End Module

' Key 725
Module DesignBuilder
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' Key 725 yields only the notice; no design is calculated here.
        ProcedureDispatch.ReportNotAvailable("DesignBuilder", ProcIdNum)
    End Sub
End Module

' Key 740
Module GroupSequentialDesigner4
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' With notices on, the cursor is the default one while the key 740 message is open.
        ProcedureDispatch.ReportNotAvailable("GroupSequentialDesigner4", ProcIdNum)
    End Sub
End Module

' Key 746
Module GroupSequentialSolver
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The key 746 text replaces any earlier notice in LastNotice.
        ProcedureDispatch.ReportNotAvailable("GroupSequentialSolver", ProcIdNum)
    End Sub
End Module

' Key 754
Module GroupSequentialReport
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' "GroupSequentialReport" is the handler name the user reads, so keep it equal to the
        ' module name.
        ProcedureDispatch.ReportNotAvailable("GroupSequentialReport", ProcIdNum)
    End Sub
End Module

' Key 756
Module GroupSequentialDesignBuilder
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The key 756 notice is modal and blocks until closed.
        ProcedureDispatch.ReportNotAvailable("GroupSequentialDesignBuilder", ProcIdNum)
    End Sub
End Module

' Key 758
Module GroupSequentialCalc
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' With ShowNotices False, LastNotice names "GroupSequentialCalc" and dispatch key 758.
        ProcedureDispatch.ReportNotAvailable("GroupSequentialCalc", ProcIdNum)
    End Sub
End Module

' Key 759
Module DesignCalculator2
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The key 759 id passes ByVal, so the dispatcher keeps its value.
        ProcedureDispatch.ReportNotAvailable("DesignCalculator2", ProcIdNum)
    End Sub
End Module

' Key 760
Module GroupSeqDesigner
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The default cursor is set before the key 760 message appears.
        ProcedureDispatch.ReportNotAvailable("GroupSeqDesigner", ProcIdNum)
    End Sub
End Module

' Key 823
Module PowerCalcHelpers
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' LastNotice now holds the key 823 text until the next notice.
        ProcedureDispatch.ReportNotAvailable("PowerCalcHelpers", ProcIdNum)
    End Sub
End Module

' Key 835
Module SampleSizeCalc2
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' Key 835 computes nothing; the user is told no results were calculated.
        ProcedureDispatch.ReportNotAvailable("SampleSizeCalc2", ProcIdNum)
    End Sub
End Module

' Key 839
Module PowerCalcRoutines
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' Keep "PowerCalcRoutines" in step with the module name; nothing checks it at compile
        ' time.
        ProcedureDispatch.ReportNotAvailable("PowerCalcRoutines", ProcIdNum)
    End Sub
End Module

' Key 846
Module CoxPowerMethodsAlt
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The run stays on the key 846 message until the user closes it.
        ProcedureDispatch.ReportNotAvailable("CoxPowerMethodsAlt", ProcIdNum)
    End Sub
End Module

' Key 847
Module CoxPowerMethodsExt
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' A test with ShowNotices False finds "Dispatch key: 847" and "CoxPowerMethodsExt" in
        ' LastNotice.
        ProcedureDispatch.ReportNotAvailable("CoxPowerMethodsExt", ProcIdNum)
    End Sub
End Module

' Key 848
Module SampleSizeCalc3
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The key 848 id passes ByVal and comes back to the caller unchanged.
        ProcedureDispatch.ReportNotAvailable("SampleSizeCalc3", ProcIdNum)
    End Sub
End Module

' Key 849
Module CoxPowerMethods
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' With notices on, the cursor returns to default for the key 849 message.
        ProcedureDispatch.ReportNotAvailable("CoxPowerMethods", ProcIdNum)
    End Sub
End Module

' Key 852
Module SampleSizeCalcAlt
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The key 852 notice overwrites whatever LastNotice held before.
        ProcedureDispatch.ReportNotAvailable("SampleSizeCalcAlt", ProcIdNum)
    End Sub
End Module

' Key 853
Module SampleSizeCalcExtended
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' Renaming SampleSizeCalcExtended means changing this literal as well.
        ProcedureDispatch.ReportNotAvailable("SampleSizeCalcExtended", ProcIdNum)
    End Sub
End Module

' Key 856
Module ParameterLoader
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' With ShowNotices False this returns at once, and LastNotice shows "Dispatch key: 856".
        ProcedureDispatch.ReportNotAvailable("ParameterLoader", ProcIdNum)
    End Sub
End Module

' Key 871
Module PowerCalculator21
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' The modal message for key 871 must be closed before the run continues.
        ProcedureDispatch.ReportNotAvailable("PowerCalculator21", ProcIdNum)
    End Sub
End Module

' Key 908
Module LogRankPowerCalculator3
    Friend Sub Run(ByRef ProcIdNum As Integer, ByRef PanelObjects() As PassStructures.PanelObjType, ByVal panelForm As PanelFrm)
        ' For key 908 the notice is the only outcome; no results are calculated before Run
        ' returns.
        ProcedureDispatch.ReportNotAvailable("LogRankPowerCalculator3", ProcIdNum)
    End Sub
End Module
