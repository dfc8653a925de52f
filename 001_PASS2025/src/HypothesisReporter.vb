''' <summary>
''' Sets the alternative-hypothesis direction and adds approximation footnotes to a report, both
''' driven by a PassP2Type record passed ByRef. SetAltHypoDirection returns early for most AltHypo2
''' values, and when SolveFor is ConstantHashValue(1) it takes a fixed direction chosen by Search.
''' Otherwise it scans each secondValues row against each firstValues column, folds a bound from
''' PowerCalculator10.DeriveBoundedValue into the running direction, and stops once the direction
''' reaches ConstantHashValue(12). AddApproximationNote picks footer text by checking
''' CalcApproxPower, then ApproxUsedForExact, then noteIndex. Some of these notes embed maxN.
''' </summary>
Module HypothesisReporter
    Private Sub SetAltHypoDirection(ByVal counts() As Integer, _
                                    ByVal firstValues() As Double, _
                                    ByVal secondValues() As Double, _
                                    ByRef parms As PowerTypes.PassP2Type)
        Dim bound As Double
        Dim status As Integer
        Dim altHypo As PASS_2025.Enums._AltHypo2 = parms.AltHypo2
        If CInt(altHypo) <> ConstantTable2.ConstantHashValue(1) Then
            If CInt(altHypo) = ConstantTable2.ConstantHashValue(2) Then
                parms.AltHypoDirection = CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._AltHypoDirection2)
            End If
            Exit Sub
        End If
        If parms.SolveFor = ConstantTable2.ConstantHashValue(1) Then
            If parms.Search = ConstantTable2.ConstantHashValue(1) Then
                parms.AltHypoDirection = CType(ConstantTable2.ConstantHashValue(2), PASS_2025.Enums._AltHypoDirection2)
                Exit Sub
            End If
            parms.AltHypoDirection = CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._AltHypoDirection2)
            Exit Sub
        End If
        Dim rowCount As Integer = counts(ConstantTable2.ConstantHashValue(2))
        For row As Integer = ConstantTable2.ConstantHashValue(1) To rowCount
            For col As Integer = ConstantTable2.ConstantHashValue(1) To counts(ConstantTable2.ConstantHashValue(1))
                Dim code As Integer = ConstantTable2.ConstantHashValue(0)
                PowerCalculator10.DeriveBoundedValue(code, parms.ParmType, _
                       firstValues(col), secondValues(row), _
                       bound, status)
                parms.AltHypoDirection = _
                     ArrayHelpers.ResolveAlternativeDirection( _
                 bound, secondValues(row), parms.AltHypoDirection)
                If CInt(parms.AltHypoDirection) = ConstantTable2.ConstantHashValue(12) Then
                    Exit Sub
                End If
            Next
        Next
    End Sub

    Private Sub AddApproximationNote(ByVal noteIndex As Integer, _
                                     ByRef parms As PowerTypes.PassP2Type, _
                                     ByRef report As PassStructures.HeType)
        Dim maxN As Double
        If parms.UseR = ConstantTable2.ConstantHashValue(2) And parms.SolveFor > ConstantTable2.ConstantHashValue(7) Then
            maxN = parms.MaxNExactPower / ConstantTable2.ConstantKeyValue(8)
        Else
            maxN = parms.MaxNExactPower
        End If
        If parms.CalcApproxPower = ConstantTable2.ConstantHashValue(1) Then
            If noteIndex = 0 Then
                If parms.WhichTest = 0 Then
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetText(1042923), ConstantTable2.ConstantHashValue(0), report, ConstantTable2.ConstantHashValue(0))
                    Exit Sub
                End If
                ArgumentPacker.AddFooter1Indexed(StringTable.GetText(1043236), ConstantTable2.ConstantHashValue(0), report, ConstantTable2.ConstantHashValue(0))
                Exit Sub
            End If
            If parms.T(ConstantTable2.ConstantHashValue(0)).Active = ConstantTable2.ConstantHashValue(1) Then
                ArgumentPacker.AddFooter1Indexed(StringTable.GetText(1043280), ConstantTable2.ConstantHashValue(0), report, ConstantTable2.ConstantHashValue(0))
                Exit Sub
            End If
            ArgumentPacker.AddFooter1Indexed(StringTable.GetText(1040864), ConstantTable2.ConstantHashValue(0), report, ConstantTable2.ConstantHashValue(0))
            Exit Sub
        End If
        If parms.ApproxUsedForExact = ConstantTable2.ConstantHashValue(1) Then
            Select Case noteIndex
                Case 0
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetText(1034105) & CStr(maxN) & _
                             StringTable.GetText(1034229), ConstantTable2.ConstantHashValue(0), report, ConstantTable2.ConstantHashValue(0))
                    If parms.SolveFor = ConstantTable2.ConstantHashValue(1) Then
                        ArgumentPacker.AddFooter1Indexed(StringTable.GetText(1032845), ConstantTable2.ConstantHashValue(0), report, ConstantTable2.ConstantHashValue(0))
                        Exit Sub
                    End If
                    If parms.SolveFor = ConstantTable2.ConstantHashValue(15) Then
                        ArgumentPacker.AddFooter1Indexed(StringTable.GetText(1033151), ConstantTable2.ConstantHashValue(0), report, ConstantTable2.ConstantHashValue(0))
                    End If
                Case 1
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetText(1039856) & CStr(maxN) & _
                             StringTable.GetText(1040096), ConstantTable2.ConstantHashValue(0), report, ConstantTable2.ConstantHashValue(0))
                Case 2
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetText(1061931) & CStr(maxN) & _
                             StringTable.GetText(1062069), ConstantTable2.ConstantHashValue(0), report, ConstantTable2.ConstantHashValue(0))
                Case 3
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetText(1061587) & CStr(maxN) & _
                             StringTable.GetText(1061714), ConstantTable2.ConstantHashValue(0), report, ConstantTable2.ConstantHashValue(0))
            End Select
            Exit Sub
        End If
        Select Case noteIndex
            Case 0
                ArgumentPacker.AddFooter1Indexed(StringTable.GetText(1061815), ConstantTable2.ConstantHashValue(0), report, ConstantTable2.ConstantHashValue(0))
                If parms.SolveFor = ConstantTable2.ConstantHashValue(1) Then
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetText(1032845), ConstantTable2.ConstantHashValue(0), report, ConstantTable2.ConstantHashValue(0))
                    Exit Sub
                End If
                If parms.SolveFor = ConstantTable2.ConstantHashValue(15) Then
                    ArgumentPacker.AddFooter1Indexed(StringTable.GetText(1033151), ConstantTable2.ConstantHashValue(0), report, ConstantTable2.ConstantHashValue(0))
                End If
            Case 1
                ArgumentPacker.AddFooter1Indexed(StringTable.GetText(1051664), ConstantTable2.ConstantHashValue(0), report, ConstantTable2.ConstantHashValue(0))
            Case 2
                ArgumentPacker.AddFooter1Indexed(StringTable.GetText(1051830), ConstantTable2.ConstantHashValue(0), report, ConstantTable2.ConstantHashValue(0))
        End Select
    End Sub
End Module
