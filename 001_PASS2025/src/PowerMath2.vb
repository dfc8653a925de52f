''' <summary>
''' Recomputes the group sizes, prepares single-power inputs and converts between a value and a
''' scaled size for two-sample calculations. Each routine passes its state through ByRef arguments
''' and a BADetailType record rather than module fields. Every row, column, threshold and default is
''' looked up in ConstantTable2, so that table sets the work-array layout.
''' VBA_P1_2Sample_KendallTauB resets the iteration fields and then rounds N1 and N2 under one of
''' three UseR rules. VBA_P1_2Sample_Equivalence fills a fresh array for PowerCalculator13 and runs
''' ComputeExactPower only when the selected test is active.
''' </summary>
Module PowerMath2

    ''' <summary>
    ''' The members are listed out of numeric order and codes 2 and 18 are absent, so a member's
    ''' value cannot be inferred from its position.
    ''' </summary>
    Private Enum EVENT_VBADetail
        vbaInit = 0
        vbaPower = 1
        vbaGraph = 3
        vbaLoop = 4
        vbaCalcXValue = 5

        NA = 6
        N1 = 7
        ErrorVBAMsg = 8
        ProgMsg = 9
        Finish = 17

        M1 = 10
        P0 = 12
        CC_Code = 16
        ProgMsgExtra = 11
        K1 = 13
        P1 = 14
        R1 = 15

        UCL = 19
        LCL = 20
        Row = 21
    End Enum

    Private Sub VBA_P1_2Sample_KendallTauB(ByRef VBADet As AdjustmentModels.BADetailType, _
        ByRef vba1(,) As Double)
        ' Purpose:  Round the group sizes and store them with alpha and beta.
        Dim Size1 As Double
        Dim Size2 As Double
        Dim Size As Double

        ' The iteration counters and Old1/Old2 are reset before any size changes, and Beta is
        ' derived from the record's Power.
        VBADet.Finish = ConstantTable2.ConstantHashValue(0)
        VBADet.iter = ConstantTable2.ConstantHashValue(0)
        VBADet.Beta = ConstantTable2.ConstantKeyValue(0) - VBADet.Power
        VBADet.Old1 = ConstantTable2.ConstantKeyValue(9)
        VBADet.Old2 = ConstantTable2.ConstantKeyValue(9)
        ' The unrounded N1 and N2 are written to column J before the Select replaces them in the
        ' record with rounded sizes.
        vba1(ConstantTable2.ConstantHashValue(1), VBADet.J) = VBADet.N1
        vba1(ConstantTable2.ConstantHashValue(2), VBADet.J) = VBADet.N2

        ' UseR 0 rounds each input separately, UseR 1 scales rounded N1 by N2 (N1 = 20, N2 = 1.5
        ' gives Size2 = 30), and UseR 2 splits rounded N1 by the share N2 over entry 10. Any other
        ' UseR leaves Size1 and Size2 at their default of 0.
        Select Case VBADet.UseR
            Case 0
                Size1 = NumericHelpers.RoundHalfAway(VBADet.N1)
                If Size1 < ConstantTable2.ConstantKeyValue(0) Then
                    Size1 = ConstantTable2.ConstantKeyValue(0)
                End If
                Size2 = NumericHelpers.RoundHalfAway(VBADet.N2)
            Case 1
                Size1 = NumericHelpers.RoundHalfAway(VBADet.N1)
                If Size1 < ConstantTable2.ConstantKeyValue(0) Then
                    Size1 = ConstantTable2.ConstantKeyValue(0)
                End If
                Size = Size1 * VBADet.N2
                Size2 = Math.Abs(NumericHelpers.RoundHalfAway(Size))
            Case 2
                Size = NumericHelpers.RoundHalfAway(VBADet.N1) * VBADet.N2 / ConstantTable2.ConstantKeyValue(10)
                Size1 = Math.Abs(NumericHelpers.RoundHalfAway(Size))
                If Size1 < ConstantTable2.ConstantKeyValue(0) Then
                    Size1 = ConstantTable2.ConstantKeyValue(0)
                End If
                ' This uses the rounded N1, so Size2 is whole, and Math.Abs keeps it
                ' non-negative when Size1 is larger than N1.
                Size2 = Math.Abs(NumericHelpers.RoundHalfAway(VBADet.N1) - Size1)
        End Select

        ' N1 is already floored in each case, but N2 is floored only below, so under UseR 0 a
        ' small N2 is raised here.
        VBADet.N1 = Size1
        VBADet.N2 = Size2
        If VBADet.N2 < ConstantTable2.ConstantKeyValue(0) Then
            VBADet.N2 = ConstantTable2.ConstantKeyValue(0)
        End If
        vba1(ConstantTable2.ConstantHashValue(7), VBADet.J) = VBADet.Alpha
        vba1(ConstantTable2.ConstantHashValue(12), VBADet.J) = VBADet.Beta
    End Sub

    Private Sub VBA_P1_2Sample_Equivalence(ByRef P0 As Double, _
        ByRef Beta As Double, _
        ByRef VBADet As AdjustmentModels.BADetailType, _
        ByRef P2 As PowerTypes.P2Type, _
        ByRef P As PowerTypes.PassP2Type, _
        ByRef F1 As PASS_2025.PanelFrm)
        ' Purpose:  Obtain Power values

        Dim vba1(,) As Double

        ' PowerTrial is preset before the array is built, and both final branches set it again.
        VBADet.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        With VBADet
            ' ReDim takes upper bounds, so subtracting one gives ConstantHashValue(41) zero-based
            ' rows and ConstantHashValue(2) columns. Each call therefore starts from an all-zero
            ' array.
            ReDim vba1(ConstantTable2.ConstantHashValue(41) - 1, ConstantTable2.ConstantHashValue(2) - 1)
            ' The V1/P2 ratio is stored only when P2 exceeds entry 5, which prevents a division by
            ' a small or zero P2. Otherwise V1 itself is reset to entry 52 and its row stays at
            ' zero.
            If .P2 > ConstantTable2.ConstantKeyValue(5) Then
                vba1(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1)) = .V1 / .P2
            Else
                .V1 = ConstantTable2.ConstantKeyValue(52)
            End If
            vba1(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(1)) = .P2
            vba1(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(1)) = .Alpha
            vba1(ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(1)) = .Power
            vba1(ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(1)) = P0
            vba1(ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(1)) = Beta
            vba1(ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(1)) = .R0
            ' SetupSinglePower reads column ConstantHashValue(1) of the array and fills P2 and P,
            ' and the following lines read P2.P1H1.Ratio from it.
            PowerCalculator13.SetupSinglePower(.Finish, .iter, ConstantTable2.ConstantHashValue(1), .Old1, .Old2, P2, vba1, P)
            .R1 = P2.P1H1.Ratio
            ' The record's P1 overrides any P1H1.Value that the setup placed in P2.
            P2.P1H1.Value = .P1
            If .P2 > ConstantTable2.ConstantKeyValue(5) Then
                ' This uses the record's P0 field, not the P0 argument stored in row 15, and it
                ' repeats the P2 guard above.
                P2.P1H0.Ratio = .P0 / .P2
            End If
            ' Exact power runs only when the selected test's Active flag differs from entry 0.
            ' PowerTrial then becomes entry 0 minus that test's BetaTrial.
            If P.T(P.WhichTest).Active <> ConstantTable2.ConstantHashValue(0) Then
                PowerCalculator13.ComputeExactPower(P2, P, F1)
                .PowerTrial = ConstantTable2.ConstantKeyValue(0) - P.T(P.WhichTest).BetaTrial
            Else
                .PowerTrial = ConstantTable2.ConstantKeyValue(5)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Indx selects the direction: 0 maps Value to Size through Base, 1 copies Value to Size, and 2
    ''' maps Size back to Value. Any Parm other than ConstantHashValue(2) leaves the outputs
    ''' untouched once the marker checks pass.
    ''' </summary>
    Private Sub VBA_P2_2Sample_Equivalence(ByRef Indx As Integer, _
        ByRef Parm As Integer, _
        ByRef Value As Double, _
        ByRef Base As Double, _
        ByRef Size As Double, _
        ByRef Status As Integer)
        ' Purpose:  Convert between the parameter and its value.
        Dim Diff As Double

        ' Status is reset first, so a caller sees entry 0 unless a clamp below changes it.
        Status = ConstantTable2.ConstantHashValue(0)
        Select Case Indx
            Case 0
                ' The ConstantKeyValue(9) marker in Value is passed straight to Size.
                If Value = ConstantTable2.ConstantKeyValue(9) Then
                    Size = ConstantTable2.ConstantKeyValue(9)
                    Return
                End If
                If Parm = ConstantTable2.ConstantHashValue(2) Then
                    Diff = ConstantTable2.ConstantKeyValue(0) - Value
                    Size = Diff * Base
                    ' The two clamps run one after the other, so a Size already set by the first
                    ' is tested again by the second.
                    If Size <= ConstantTable2.ConstantKeyValue(5) Then
                        Size = ConstantTable2.ConstantKeyValue(29)
                        ' Value is recomputed from the clamped Size, so Size = (entry 0 − Value) ×
                        ' Base still holds on return.
                        Value = ConstantTable2.ConstantKeyValue(0) - Size / Base
                        Status = ConstantTable2.ConstantHashValue(1)
                    End If
                    If Size >= ConstantTable2.ConstantKeyValue(0) Then
                        Size = ConstantTable2.ConstantKeyValue(96)
                        Value = ConstantTable2.ConstantKeyValue(0) - Size / Base
                        Status = ConstantTable2.ConstantHashValue(2)
                    End If
                End If
            Case 1
                If Value = ConstantTable2.ConstantKeyValue(9) Then
                    Size = ConstantTable2.ConstantKeyValue(9)
                    Return
                End If
                If Parm = ConstantTable2.ConstantHashValue(2) Then
                    Size = Value
                End If
            Case 2
                ' Here the missing mark goes to the output, Value.
                If Base = ConstantTable2.ConstantKeyValue(9) Or Size = ConstantTable2.ConstantKeyValue(9) Then
                    Value = ConstantTable2.ConstantKeyValue(9)
                    Return
                End If
                If Parm = ConstantTable2.ConstantHashValue(2) Then
                    ' A Base equal to entry 5 yields the marker instead of dividing, and
                    ' otherwise, for example, Size 12 with Base 40 gives Value 0.3.
                    If Base = ConstantTable2.ConstantKeyValue(5) Then
                        Value = ConstantTable2.ConstantKeyValue(9)
                    Else
                        Value = Size / Base
                    End If
                End If
        End Select
    End Sub
End Module
