''' <summary>
''' Adds explanatory footnotes to a report about how power was computed. Requested approximate power
''' (CalcApproxPower) is checked first, then an approximation standing in for exact power
''' (ApproxUsedForExact), and otherwise the exact case applies. Within each case NSim chooses the
''' wording. Every note goes through ArgumentPacker.AddFooter1Indexed with text from StringTable.
''' </summary>
Module PowerAdvisory

    Private Sub AddPowerNotes(
        ByVal NSim As Integer,
        ByRef TempData As PowerTypes.PassP2Type,
        ByRef Report As PassStructures.HeType
    )

        Dim hm As Integer
        Dim wm As Double

        ' hm is 0 only when UseR equals ConstantHashValue(2) and SolveFor exceeds
        ' ConstantHashValue(7). In that case wm is MaxNExactPower divided by ConstantKeyValue(8);
        ' otherwise wm is MaxNExactPower itself. Both comparisons are evaluated, since And does
        ' not short-circuit.
        If (TempData.UseR = ConstantTable2.ConstantHashValue(2) And TempData.SolveFor > ConstantTable2.ConstantHashValue(7)) Then
            hm = 0
        Else
            hm = 1
        End If

        If hm = 0 Then
            wm = TempData.MaxNExactPower / ConstantTable2.ConstantKeyValue(8)
        Else
            wm = TempData.MaxNExactPower
        End If

        ' When CalcApproxPower is set, only one fixed note is added, one text for NSim 0 and
        ' another for any other NSim, and the later branches are skipped.
        If TempData.CalcApproxPower = ConstantTable2.ConstantHashValue(1) Then
            Select Case NSim
                Case Is = 0
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2315099), ConstantTable2.ConstantHashValue(0), Report, ConstantTable2.ConstantHashValue(0))
                Case Else
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2315155), ConstantTable2.ConstantHashValue(0), Report, ConstantTable2.ConstantHashValue(0))
            End Select
        ElseIf TempData.ApproxUsedForExact = ConstantTable2.ConstantHashValue(1) Then
            ' wm is converted with CStr and spliced between two strings. NSim 0 to 3 each has its
            ' own string pair, and any other NSim adds nothing.
            Select Case NSim
                Case Is = 0
                    ArgumentPacker.AddFooter1Indexed(
                        StringTable.GetString(2336393) &
                        CStr(wm) &
                        StringTable.GetString(2336528),
                        ConstantTable2.ConstantHashValue(0),
                        Report,
                        ConstantTable2.ConstantHashValue(0)
                    )
                Case Is = 1
                    ArgumentPacker.AddFooter1Indexed(
                        StringTable.GetString(2327929) &
                        CStr(wm) &
                        StringTable.GetString(2327039),
                        ConstantTable2.ConstantHashValue(0),
                        Report,
                        ConstantTable2.ConstantHashValue(0)
                    )
                Case Is = 2
                    ArgumentPacker.AddFooter1Indexed(
                        StringTable.GetString(2327185) &
                        CStr(wm) &
                        StringTable.GetString(2327337),
                        ConstantTable2.ConstantHashValue(0),
                        Report,
                        ConstantTable2.ConstantHashValue(0)
                    )
                Case Is = 3
                    ArgumentPacker.AddFooter1Indexed(
                        StringTable.GetString(2327301) &
                        CStr(wm) &
                        StringTable.GetString(2333733),
                        ConstantTable2.ConstantHashValue(0),
                        Report,
                        ConstantTable2.ConstantHashValue(0)
                    )
                Case Else
            End Select
        Else
            ' Exact case: NSim 0 adds a base note, plus a second note when SolveFor equals
            ' ConstantHashValue(1) or ConstantHashValue(15). NSim 1 and 2 add one note each, and
            ' other values add none.
            Select Case NSim
                Case Is = 0
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2333818), ConstantTable2.ConstantHashValue(0), Report, ConstantTable2.ConstantHashValue(0))
                    If TempData.SolveFor = ConstantTable2.ConstantHashValue(1) Then
                        ArgumentPacker.AddFooter1Indexed(
                            StringTable.GetString(2333914),
                            ConstantTable2.ConstantHashValue(0),
                            Report,
                            ConstantTable2.ConstantHashValue(0)
                        )
                    ElseIf TempData.SolveFor = ConstantTable2.ConstantHashValue(15) Then
                        ArgumentPacker.AddFooter1Indexed(
                            StringTable.GetString(2334101),
                            ConstantTable2.ConstantHashValue(0),
                            Report,
                            ConstantTable2.ConstantHashValue(0)
                        )
                    End If
                Case Is = 1
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2332491), ConstantTable2.ConstantHashValue(0), Report, ConstantTable2.ConstantHashValue(0))
                Case Is = 2
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2332665), ConstantTable2.ConstantHashValue(0), Report, ConstantTable2.ConstantHashValue(0))
                Case Else
            End Select

        End If

    End Sub

End Module
