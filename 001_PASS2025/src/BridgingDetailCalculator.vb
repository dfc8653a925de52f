''' <summary>
''' Copies and derives fields of a BridgingSenseDetailType. LoadDetailRow fills Rm, DL and Rs from
''' one column of a two-dimensional values grid. ComputeDetailDL sets DL from Rm and Rs, with a
''' fallback value when the divisor matches a table value. In both routines, three integer stage
''' variables are XORed with constant-table entries and routed through nested Select Case blocks and
''' GoTo labels. Which field assignments run, and in what order, therefore depends on those lookups.
''' The two routines do not call each other.
''' </summary>
Friend Module BridgingDetailCalculator

    ''' <summary>
    ''' The grid is indexed as values(field, row): the first subscript picks the field through a
    ''' table lookup and the second is the caller's row.
    ''' </summary>
    Private Sub LoadDetailRow(ByVal row As Integer, ByRef detail As PowerTypes.BridgingSenseDetailType, ByRef values(,) As Double)
        Dim fieldStage As Integer
        Dim routeStage As Integer
        Dim outerStage As Integer

        ' Iter is written before any stage dispatch, so it is set on every call whichever field
        ' branches later run.
        detail.Iter = ConstantTable2.ConstantHashValue(0)
        GoTo StartStage
DispatchFieldStage:
        ' Each Dispatch label only XORs its own stage variable and jumps on. The Select below is
        ' the one point that decides where control goes next.
        fieldStage = fieldStage Xor ConstantTable2.ConstantHashValue(62)
        GoTo SelectRouteStage
DispatchRouteStage:
        routeStage = routeStage Xor ConstantTable2.ConstantHashValue(49)
        GoTo SelectOuterStage
DispatchOuterStage:
        outerStage = outerStage Xor ConstantTable2.ConstantHashValue(633)
        ' When outerStage is 184, routeStage picks the next step. If routeStage matches none of
        ' its three cases, outerStage is reset to 14 and dispatched again. Values outside 184–186
        ' fall through to SelectOuterStage.
        Select Case outerStage
            Case 184
                Select Case routeStage
                    Case -183
                        GoTo ApplyFieldStage
                    Case -182
                        GoTo StartStage
                    Case -181
                        GoTo DispatchFieldStage
                End Select
                outerStage = 14
                GoTo DispatchOuterStage
            Case 185
                GoTo SelectRouteStage
            Case 186
                GoTo DispatchRouteStage
        End Select
SelectOuterStage:
        outerStage = ConstantTable2.ConstantHashValue(67)
        GoTo DispatchOuterStage
SelectRouteStage:
        routeStage = SampleSizeCalculator2.SelectConstant(71)
        outerStage = 13
        GoTo DispatchOuterStage
ApplyFieldStage:
        ' Each case copies one field out of the row and leaves a literal in fieldStage. After the
        ' XOR in DispatchFieldStage, that literal selects the next case.
        Select Case fieldStage
            Case -179
                detail.Rm = values(ConstantTable2.ConstantHashValue(2), row)
                fieldStage = -3
                GoTo DispatchFieldStage
            Case -178
                detail.DL = values(ConstantTable2.ConstantHashValue(1), row)
                fieldStage = -1
                GoTo DispatchFieldStage
            Case -177
                detail.Rs = values(ConstantTable2.ConstantHashValue(12), row)
                fieldStage = -30
                GoTo DispatchFieldStage
            Case -176
                ' This is the routine's only exit. Because detail is ByRef, any field whose case
                ' was never reached keeps the value the caller passed in.
                Exit Sub
            Case Else
                routeStage = -31
                GoTo DispatchRouteStage
        End Select
StartStage:
        ' Execution begins here: the field stage comes from GetCaseValue and the route stage is
        ' fixed at -32.
        fieldStage = TrialBoundsThree.GetCaseValue(87)
        routeStage = -32
        GoTo DispatchRouteStage
    End Sub

    Private Sub ComputeDetailDL(ByRef detail As PowerTypes.BridgingSenseDetailType)
        Dim ratioDivisor As Double = 0
        ' The numerator is fixed from Rm at entry, so the division below uses Rm as it was when
        ' the call began.
        Dim ratioBase As Double = ConstantTable2.ConstantKeyValue(0) + detail.Rm
        Dim fieldStage As Integer
        Dim routeStage As Integer
        Dim outerStage As Integer

        GoTo StartStage
DispatchFieldStage:
        fieldStage = fieldStage Xor ConstantTable2.ConstantHashValue(191)
        GoTo SelectRouteStage
DispatchRouteStage:
        routeStage = routeStage Xor ConstantTable2.ConstantHashValue(208)
        GoTo SelectOuterStage
DispatchOuterStage:
        outerStage = outerStage Xor ConstantTable2.ConstantHashValue(53)
        Select Case outerStage
            Case 179
                Select Case routeStage
                    Case -174
                        GoTo ApplyFieldStage
                    Case -173
                        GoTo StartStage
                    Case -172
                        GoTo DispatchFieldStage
                End Select
                outerStage = 26
                GoTo DispatchOuterStage
            Case 180
                GoTo SelectRouteStage
            Case 181
                GoTo DispatchRouteStage
        End Select
SelectOuterStage:
        outerStage = ConstantTable2.ConstantHashValue(102)
        GoTo DispatchOuterStage
SelectRouteStage:
        routeStage = TrialBoundsThree.GetCaseValue(103)
        outerStage = 27
        GoTo DispatchOuterStage
ApplyFieldStage:
        Select Case fieldStage
            Case 174
                ' This guard sends control to SetDefaultDL, which writes a fallback DL and ends
                ' the routine, instead of dividing by this value.
                If ratioDivisor = ConstantTable2.ConstantKeyValue(5) Then
                    GoTo SetDefaultDL
                End If
                fieldStage = ConstantTable2.ConstantHashValue(7)
                GoTo DispatchFieldStage
            Case 175
                ratioDivisor = detail.Rs
                fieldStage = 26
                GoTo DispatchFieldStage
            Case 176
                ' The result is the table term plus Rm, divided by Rs. For example, with Rm = 3
                ' and Rs = 4 it is (term + 3) / 4.
                detail.DL = ratioBase / ratioDivisor
                fieldStage = 5
                GoTo DispatchFieldStage
            Case 177
                Exit Sub
            Case Else
                routeStage = -32
                GoTo DispatchRouteStage
        End Select
StartStage:
        fieldStage = ConstantTable2.ConstantHashValue(458)
        routeStage = -25
        GoTo DispatchRouteStage
SetDefaultDL:
        ' Only the divisor guard reaches this label; after the assignment, execution runs into End
        ' Sub.
        detail.DL = ConstantTable2.ConstantKeyValue(9)
    End Sub

End Module
