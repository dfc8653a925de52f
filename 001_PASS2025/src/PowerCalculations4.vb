''' <summary>
''' Reads one column of a coefficient table into stratum parameters and derives distance-style
''' values from table entries. EvaluateStratumBounds works on column jmin: it calls
''' ComputeDistanceMeasure for pimin, pjmin, pijmin, pj and p10, copies tau, theta, p11, dhmax and
''' p2 from fixed rows, and derives d3 and p01. It then passes these to
''' PowerCalculations5.ComputeBoundedPowerStep. Both methods step through labelled blocks picked by
''' Select Case on integer codes XORed with table values, so those codes fix the order of
''' assignments.
''' </summary>
Module PowerCalculations4
    Private Sub EvaluateStratumBounds(ByRef act As Integer, ByRef dom As Integer,
                    ByRef jmin As Integer, ByRef w As Double, ByRef s As Double,
                    ByRef theta As Object, ByRef dhmax As Double,
                    ByRef ispace As Integer, ByRef pimin As Double,
                    ByRef pjmin As Double, ByRef pijmin As Double, ByRef pj As Double,
                    ByRef p10 As Double,
                    ByRef p11 As Double, ByRef tau As Double, ByRef p2 As Double,
                    ByRef linA As Double(,),
                    ByRef d3 As Double, ByRef p01 As Double, ByRef p02 As Double, ByRef h As Double,
                    ByRef sj As Double, ByRef tj As Double,
                    ByRef isub As Integer)
        Dim lowerValue As Double
        Dim stepCode As Integer
        Dim dispatchCode As Integer
        Dim finishCode As Integer
        ' act is set to a table value on every call; the other outputs change only when the state
        ' codes reach their blocks.
        act = ConstantTable2.ConstantHashValue(0)
        GoTo L3
L0:
        stepCode = stepCode Xor ConstantTable2.ConstantHashValue(49)
        GoTo L2
L1:
        dispatchCode = dispatchCode Xor ConstantTable2.ConstantHashValue(637)
        Select Case dispatchCode
            Case -181
                GoTo L3
            Case -180
                Select Case stepCode
                    Case 178
                        GoTo L4
                    Case 179
                        GoTo L5
                    Case 180
                        GoTo L6
                    Case 181
                        GoTo L7
                    Case 182
                        GoTo L8
                    Case 183
                        GoTo L9
                    Case 184
                        GoTo L10
                    Case 185
                        GoTo L11
                    Case 186
                        GoTo L12
                End Select
                dispatchCode = -13
                GoTo L1
            Case -179
                GoTo L0
        End Select
L2:
        dispatchCode = PASS_2025.ShapeFrm2.ComputeSelectorCode(119)
        GoTo L1
L3:
        stepCode = ConstantTable2.ConstantHashValue(102)
        dispatchCode = -11
        GoTo L1
L4:
        ' When p2 is not below the table threshold, control skips every table read and goes
        ' straight to d3, so tau, theta, p11, dhmax and the distance outputs keep the caller's
        ' values.
        If Not (p2 < ConstantTable2.ConstantKeyValue(0)) Then
            GoTo L13
        End If
        stepCode = 17
        GoTo L0
L5:
        ' jmin is the column, ispace the measure type and three table indices the rows; pimin,
        ' pjmin, pijmin, pj and p10 receive distance, scaled distance, first, second and cosine.
        ComputeDistanceMeasure(jmin, ispace, ConstantTable2.ConstantHashValue(12),
                               ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(15),
                               pimin, pjmin, pijmin, pj, p10, linA)
        stepCode = 28
        GoTo L0
L6:
        tau = linA(ConstantTable2.ConstantHashValue(6), jmin)
        stepCode = 18
        GoTo L0
L7:
        theta = linA(ConstantTable2.ConstantHashValue(1), jmin)
        stepCode = 19
        GoTo L0
L8:
        dom = ConstantTable2.ConstantHashValue(0)
        stepCode = 30
        GoTo L0
L9:
        p11 = linA(ConstantTable2.ConstantHashValue(8), jmin)
        stepCode = 31
        GoTo L0
L10:
        dhmax = linA(ConstantTable2.ConstantHashValue(2), jmin)
        stepCode = ConstantTable2.ConstantHashValue(87)
        GoTo L0
L11:
        ' Fix truncates toward zero, so a stored 2.7 becomes 2 and -2.7 becomes -2. L12 also
        ' assigns p2 before falling into L13, so the codes decide which value reaches d3.
        p2 = Fix(linA(ConstantTable2.ConstantHashValue(24), jmin))
        stepCode = 25
        GoTo L0
L12:
        p2 = ConstantTable2.ConstantKeyValue(0)
L13:
        ' Double division does not throw, so a zero p2 gives a non-finite d3 that is passed on to
        ' ComputeBoundedPowerStep.
        d3 = pimin * Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / p2)
        GoTo L15
L14:
        ' The finish phase sets w and s to a table value, p01 from tau and calls
        ' ComputeBoundedPowerStep; case 176 is its only exit.
        finishCode = finishCode Xor ConstantTable2.ConstantHashValue(61)
        Select Case finishCode
            Case 172
                w = ConstantTable2.ConstantKeyValue(9)
                finishCode = 30
                GoTo L14
            Case 173
                PowerCalculations5.ComputeBoundedPowerStep(p11, lowerValue, p2, p02, h, sj, tj, d3, isub)
                finishCode = ConstantTable2.ConstantHashValue(102)
                GoTo L14
            Case 174
                p01 = ConstantTable2.ConstantKeyValue(0) - tau
                finishCode = 28
                GoTo L14
            Case 175
                s = ConstantTable2.ConstantKeyValue(9)
                finishCode = 1
                GoTo L14
            Case 176
                Return
        End Select
L15:
        finishCode = ConstantTable2.ConstantHashValue(9)
        GoTo L14
    End Sub

    ''' <summary>
    ''' Turns entries in one table column into a distance chosen by measureType. 0 scales the entry
    ''' by ScaleFactor, 1 by a table factor and 2 uses it as is, while 3 or 4 combine first, second
    ''' and cosine under a square root. Each path ending at L13 divides distance by ScaleFactor.
    ''' </summary>
    Friend Sub ComputeDistanceMeasure(ByVal column As Integer, ByVal measureType As Integer,
                    ByRef row As Integer, ByRef secondRow As Integer,
                    ByRef cosineRow As Integer, ByRef distance As Double, ByRef scaledDistance As Double,
                    ByRef first As Double, ByRef second As Double, ByRef cosine As Double,
                    ByRef table As Double(,))
        Dim selector As Integer
        Dim caseCode As Integer
        Dim stepCode As Integer
        Dim dispatchCode As Integer
        ' first, and second and cosine in their cases, are preset to a table value so that
        ' measures 0 to 2 still return defined values in them.
        first = ConstantTable2.ConstantKeyValue(9)
        GoTo L5
L0:
        caseCode = caseCode Xor ConstantTable2.ConstantHashValue(636)
        GoTo L4
L1:
        stepCode = stepCode Xor ConstantTable2.ConstantHashValue(636)
        GoTo L3
L2:
        dispatchCode = dispatchCode Xor ConstantTable2.ConstantHashValue(53)
        Select Case dispatchCode
            Case -174
                Select Case stepCode
                    Case 184
                        GoTo L5
                    Case 185
                        GoTo L6
                    Case 186
                        GoTo L7
                End Select
                GoTo L12
            Case -173
                GoTo L4
            Case -172
                GoTo L1
        End Select
L3:
        dispatchCode = TrialBoundsThree.GetCaseValue(87)
        GoTo L2
L4:
        stepCode = ConstantTable2.ConstantHashValue(25)
        dispatchCode = -6
        GoTo L2
L5:
        caseCode = ConstantTable2.ConstantHashValue(12)
        stepCode = 10
        GoTo L1
L6:
        Select Case caseCode
            Case 177
                cosine = ConstantTable2.ConstantKeyValue(9)
                caseCode = ConstantTable2.ConstantHashValue(2)
                GoTo L0
            Case 178
                selector = measureType
                caseCode = 4
                GoTo L0
            Case 179
                second = ConstantTable2.ConstantKeyValue(9)
                caseCode = 1
                GoTo L0
            Case 180
                Select Case selector
                    Case 0
                        GoTo L8
                    Case 1
                        GoTo L9
                    Case 2
                        GoTo L10
                    Case 3
                        GoTo L11
                    Case 4
                        GoTo L11
                End Select
                ' A selector outside 0 to 4 goes back through the dispatcher instead of computing
                ' a distance.
                caseCode = 5
                GoTo L0
            Case 181
                GoTo L13
            Case Else
                stepCode = 8
                GoTo L1
        End Select
L7:
        GoTo L0
L8:
        ' With ScaleFactor 1.5 and an entry of 3.0, distance is 4.5 and scaledDistance 3.0. For
        ' measure 2, distance is 3.0 and scaledDistance 2.0. A zero ScaleFactor makes
        ' scaledDistance non-finite.
        distance = GlobalState.ScaleFactor * table(row, column)
        GoTo L13
L9:
        distance = ConstantTable2.ConstantKeyValue(8) * table(row, column)
        GoTo L13
L10:
        distance = table(row, column)
        GoTo L13
L11:
        ' When measureType equals ConstantHashValue(12), first and second both come from row;
        ' otherwise second comes from secondRow, and cosine comes from cosineRow in both cases.
        If measureType = ConstantTable2.ConstantHashValue(12) Then
            first = table(row, column)
            second = table(row, column)
        Else
            first = table(row, column)
            second = table(secondRow, column)
        End If
        cosine = table(cosineRow, column)
        distance = Math.Sqrt(first ^ ConstantTable2.ConstantKeyValue(8) + second ^ ConstantTable2.ConstantKeyValue(8) -
                             ConstantTable2.ConstantKeyValue(8) * first * second * cosine)
        GoTo L13
L12:
        dispatchCode = -3
        GoTo L2
L13:
        scaledDistance = distance / GlobalState.ScaleFactor
    End Sub
End Module
