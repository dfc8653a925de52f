''' <summary>
''' Sets the alternative-hypothesis direction on a PassP2Type record and writes footer notes about
''' how power was computed into a HeType report. SetAltHypothesisDirection either fixes the
''' direction from AltHypo2, SolveFor and Search, or folds values derived from pairs of bq and dq
''' entries into one direction through ArrayHelpers.ResolveAlternativeDirection. WriteAltPowerNote
''' picks StringTable texts by the calculation flags and aqi and appends them through
''' ArgumentPacker.AddFooter1Indexed.
''' </summary>
Module AltHypothesisHelpers
    ''' <summary>
    ''' aqj(1) and aqj(2) give how many bq and dq entries are scanned, read from index 1 upward.
    ''' AltHypo2 values other than one-sided and two-sided leave AltHypoDirection as it was.
    ''' </summary>
    Private Sub SetAltHypothesisDirection(ByVal aqj() As Integer, ByVal bq() As Double, ByVal dq() As Double,
                ByRef eq As PowerTypes.PassP2Type)
        Dim Old1 As Double
        Dim iResult As Integer

        Select Case eq.AltHypo2
            Case PASS_2025.Enums._AltHypo2._OneSided
                Select Case eq.SolveFor
                    Case 1
                        ' Exit Select leaves only the inner Select, so the right-side assignment
                        ' below is skipped when Search is 1.
                        If eq.Search = 1 Then
                            eq.AltHypoDirection = PASS_2025.Enums._AltHypoDirection2._Left
                            Exit Select
                        End If

                        eq.AltHypoDirection = PASS_2025.Enums._AltHypoDirection2._Right
                    Case Else
                        Dim row_po As Integer
                        Dim iOld1 As Integer

                        ' For any other SolveFor the direction is built pair by pair, each bq
                        ' value with each dq value, and the direction already in eq is the
                        ' starting state for the first call.
                        Dim NumPoints = aqj(2)
                        For row_po = 1 To NumPoints
                            For iOld1 = 1 To aqj(1)
                                Dim iMode As Integer = 0
                                Call PowerCalculator10.DeriveBoundedValue(iMode, eq.ParmType, bq(iOld1), dq(row_po), Old1, iResult)
                                eq.AltHypoDirection = ArrayHelpers.ResolveAlternativeDirection(Old1, dq(row_po), eq.AltHypoDirection)
                                ' Once the result is Mixed the scan stops early. If NumPoints or
                                ' aqj(1) is below 1, no pair is checked and the direction stays
                                ' unchanged.
                                If eq.AltHypoDirection = PASS_2025.Enums._AltHypoDirection2._Mixed Then Return
                            Next
                        Next

                End Select
            Case PASS_2025.Enums._AltHypo2._TwoSided
                eq.AltHypoDirection = PASS_2025.Enums._AltHypoDirection2._TwoSided
        End Select

    End Sub
    Private Sub WriteAltPowerNote(ByVal aqi As Integer, ByRef bq As PowerTypes.PassP2Type, ByRef dq As PassStructures.HeType)
        Dim PowerOrNApprox As Double
        ' The figure shown in the notes is MaxNExactPower divided by ConstantKeyValue(8) when UseR
        ' is 2 and SolveFor exceeds 4, otherwise MaxNExactPower itself.
        If bq.UseR = 2 And bq.SolveFor > 4 Then
            PowerOrNApprox = bq.MaxNExactPower / ConstantTable2.ConstantKeyValue(8)
        Else
            PowerOrNApprox = bq.MaxNExactPower
        End If

        Select Case bq.CalcApproxPower
            Case True
                Select Case aqi
                    Case 0
                        If bq.WhichTest = 0 Then
                            Call ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2955775), 0, dq, 0)
                        Else
                            Call ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2956287), 0, dq, 0)
                        End If
                    Case Else
                        ' Every nonzero aqi lands here, and the text depends only on whether the
                        ' first T entry is active.
                        If bq.T(0).Active = True Then
                            Call ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2954303), 0, dq, 0)
                        Else
                            Call ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2953690), 0, dq, 0)
                        End If
                End Select
            Case Else
                ' For exact power, aqi 0 to 3 embed PowerOrNApprox when the approximation stood in
                ' for exact power; otherwise aqi 0 gets a second note only for SolveFor 1 or 5.
                ' Any other aqi adds nothing.
                Select Case bq.ApproxUsedForExact
                    Case True
                        Select Case aqi
                            Case 0
                                Call ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2953844) & PowerOrNApprox & StringTable.GetString(2972849), 0, dq, 0)
                            Case 1
                                Call ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2972996) & PowerOrNApprox & StringTable.GetString(2973157), 0, dq, 0)
                            Case 2
                                Call ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2973558) & PowerOrNApprox & StringTable.GetString(2973582), 0, dq, 0)
                            Case 3
                                Call ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2973660) & PowerOrNApprox & StringTable.GetString(2971744), 0, dq, 0)
                        End Select
                    Case Else
                        Select Case aqi
                            Case 0
                                Call ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2971717), 0, dq, 0)
                                If bq.SolveFor = 1 Then
                                    Call ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2971992), 0, dq, 0)
                                ElseIf bq.SolveFor = 5 Then
                                    Call ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2972167), 0, dq, 0)
                                End If
                            Case 1
                                Call ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2972592), 0, dq, 0)
                            Case 2
                                Call ArgumentPacker.AddFooter1Indexed(StringTable.GetString(2970719), 0, dq, 0)
                        End Select
                End Select
        End Select
    End Sub

End Module
