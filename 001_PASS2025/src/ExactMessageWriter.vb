''' <summary>
''' Appends footer notes describing how power was computed to a HeType report, choosing StringTable
''' texts by CalcApproxPower, ApproxUsedForExact, SolveFor and the aqi index, and adding each
''' through ArgumentPacker.AddFooter1Indexed.
''' </summary>
Module ExactMessageWriter
    Private Sub WriteExactPowerNote(ByVal aqi As Integer, ByRef bq As PowerTypes.PassP2Type, ByRef dq As PassStructures.HeType)
        Dim PowerOrNApprox As Double
        ' The number shown in the notes is MaxNExactPower divided by ConstantKeyValue(8) when UseR
        ' is 2 and SolveFor is above 4; in every other case it is MaxNExactPower itself.
        If bq.UseR = 2 And bq.SolveFor > 4 Then _
        PowerOrNApprox = bq.MaxNExactPower / ConstantTable2.ConstantKeyValue(8) Else PowerOrNApprox = bq.MaxNExactPower

        Select Case bq.CalcApproxPower
            Case True
                Select Case aqi
                    Case 0
                        Call ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2827376), 0, dq, 0)
                    ' Every nonzero aqi gets this same note when approximate power was calculated,
                    ' including values with no case further down.
                    Case Else
                        Call ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2833529), 0, dq, 0)
                End Select
            Case Else
                ' For exact power, aqi 0 to 3 embed PowerOrNApprox only when the approximation
                ' stood in for exact power; for any aqi outside that range nothing is written.
                Select Case bq.ApproxUsedForExact
                    Case True
                        Select Case aqi
                            Case 0
                                Call ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2831612) & PowerOrNApprox & StringTable.GetString(2821171), 0, dq, 0)
                            Case 1
                                Call ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2821264) & PowerOrNApprox & StringTable.GetString(2819140), 0, dq, 0)
                            Case 2
                                Call ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2819296) & PowerOrNApprox & StringTable.GetString(2819443), 0, dq, 0)
                            Case 3
                                Call ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2819494) & PowerOrNApprox & StringTable.GetString(2818826), 0, dq, 0)
                        End Select
                    Case Else
                        Select Case aqi
                            Case 0
                                Call ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2818907), 0, dq, 0)
                                ' A second note follows the aqi 0 note only for SolveFor 1 or 5.
                                If bq.SolveFor = 1 Then
                                    Call ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2818951), 0, dq, 0)
                                ElseIf bq.SolveFor = 5 Then
                                    Call ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2823684), 0, dq, 0)
                                End If
                            Case 1
                                Call ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2824123), 0, dq, 0)
                            Case 2
                                Call ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2824169), 0, dq, 0)
                        End Select
                End Select

        End Select


    End Sub
End Module
