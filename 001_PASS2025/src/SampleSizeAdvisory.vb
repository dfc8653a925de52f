''' <summary>
''' Appends explanatory footnotes to a report, chosen from the calculation settings held in a
''' PowerTypes.PassP2Type record. AddSampleSizeNotes first derives a displayed limit from
''' MaxNExactPower, scaled by a table constant only for one UseR/SolveFor combination. It then picks
''' one of three branches by CalcApproxPower and ApproxUsedForExact, and within that branch a
''' message by NSim. Each note's text comes from StringTable and goes to
''' ArgumentPacker.AddFooter1Indexed with the same index constants. TempData is only read, and
''' Report is the only argument handed on for change.
''' </summary>
Module SampleSizeAdvisory

    ''' <summary>
    ''' Adds sample-size footnotes to Report, with NSim picking the wording. Branches are tested in
    ''' order, so CalcApproxPower takes precedence over ApproxUsedForExact.
    ''' </summary>
    Private Sub AddSampleSizeNotes(
        ByVal NSim As Integer,
        ByRef TempData As PowerTypes.PassP2Type,
        ByRef Report As PassStructures.HeType
    )

        ' hm is a flag that only selects how wm is derived; it is set on every path before it is
        ' used.
        Dim hm As Integer
        ' wm holds the limit that is embedded in the text of the ApproxUsedForExact notes; it is
        ' computed on every call but read only in that branch.
        Dim wm As Double

        ' Both comparisons are evaluated because And does not short-circuit. hm is 0 only for this
        ' UseR with SolveFor above the threshold.
        If (TempData.UseR = ConstantTable2.ConstantHashValue(2) And TempData.SolveFor > ConstantTable2.ConstantHashValue(7)) Then
            hm = 0
        Else
            hm = 1
        End If

        ' The limit shown to the user is halved by a table constant when hm is 0, otherwise it is
        ' MaxNExactPower unchanged.
        If hm = 0 Then
            ' The / operator yields a Double, so the value keeps any fraction instead of
            ' truncating, and CStr later prints it in the current culture's number format.
            wm = TempData.MaxNExactPower / ConstantTable2.ConstantKeyValue(8)
        Else
            wm = TempData.MaxNExactPower
        End If

        ' Each AddFooter1Indexed call in these branches passes the same two table constants around
        ' Report, so the notes differ only in their message text.
        If TempData.CalcApproxPower = ConstantTable2.ConstantHashValue(1) Then
            Select Case NSim
                Case Is = 0
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2564098), ConstantTable2.ConstantHashValue(0), Report, ConstantTable2.ConstantHashValue(0))
                Case Else
                    ' Every NSim other than 0, including negative values, takes this message.
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2564678), ConstantTable2.ConstantHashValue(0), Report, ConstantTable2.ConstantHashValue(0))
            End Select
        ElseIf TempData.ApproxUsedForExact = ConstantTable2.ConstantHashValue(1) Then
            Select Case NSim
                Case Is = 0
                    ' The message is a prefix string, then the limit wm as text, then a suffix
                    ' string, joined before the call; each NSim case uses its own pair of strings.
                    ArgumentPacker.AddFooter1Indexed(
                        StringTable.GetString(2571580) &
                        CStr(wm) &
                        StringTable.GetString(2572073),
                        ConstantTable2.ConstantHashValue(0),
                        Report,
                        ConstantTable2.ConstantHashValue(0)
                    )
                Case Is = 1
                    ArgumentPacker.AddFooter1Indexed(
                        StringTable.GetString(2570488) &
                        CStr(wm) &
                        StringTable.GetString(2570521),
                        ConstantTable2.ConstantHashValue(0),
                        Report,
                        ConstantTable2.ConstantHashValue(0)
                    )
                Case Is = 2
                    ArgumentPacker.AddFooter1Indexed(
                        StringTable.GetString(2570675) &
                        CStr(wm) &
                        StringTable.GetString(2556017),
                        ConstantTable2.ConstantHashValue(0),
                        Report,
                        ConstantTable2.ConstantHashValue(0)
                    )
                Case Is = 3
                    ArgumentPacker.AddFooter1Indexed(
                        StringTable.GetString(2555973) &
                        CStr(wm) &
                        StringTable.GetString(2556214),
                        ConstantTable2.ConstantHashValue(0),
                        Report,
                        ConstantTable2.ConstantHashValue(0)
                    )
                ' NSim values above 3 produce no note.
                Case Else
            End Select
        Else
            ' This branch is reached when neither CalcApproxPower nor ApproxUsedForExact matches
            ' the flag constant.
            Select Case NSim
                Case Is = 0
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2556167), ConstantTable2.ConstantHashValue(0), Report, ConstantTable2.ConstantHashValue(0))
                    ' The second note is added only for NSim 0 with one of these two SolveFor
                    ' values.
                    If TempData.SolveFor = ConstantTable2.ConstantHashValue(1) Then
                        ' SolveFor is compared here on its own, independent of the UseR test that
                        ' set hm.
                        ArgumentPacker.AddFooter1Indexed(
                            StringTable.GetString(2581632),
                            ConstantTable2.ConstantHashValue(0),
                            Report,
                            ConstantTable2.ConstantHashValue(0)
                        )
                    ElseIf TempData.SolveFor = ConstantTable2.ConstantHashValue(15) Then
                        ArgumentPacker.AddFooter1Indexed(
                            StringTable.GetString(2580977),
                            ConstantTable2.ConstantHashValue(0),
                            Report,
                            ConstantTable2.ConstantHashValue(0)
                        )
                    End If
                Case Is = 1
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2581293), ConstantTable2.ConstantHashValue(0), Report, ConstantTable2.ConstantHashValue(0))
                Case Is = 2
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2578840), ConstantTable2.ConstantHashValue(0), Report, ConstantTable2.ConstantHashValue(0))
                ' Other NSim values leave Report unchanged.
                Case Else
            End Select

        End If

    End Sub

End Module
