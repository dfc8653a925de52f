' Applies to PowerRMedian the same preparation that PowerMean performs in
' AsymptoticPowerEvaluator, with different table keys and step order. [Event] gets its iteration
' fields reset, a default Alpha when Alpha is at or below a threshold, Power derived from Beta,
' and EVal's sign chosen from TestType and HighMeans. Temp is then rebuilt from [Event], its
' inputs go into column Temp.J of CRTs, and Temp.N is spread over Temp.Ns when COType is 0.
' Control runs through two XOR-driven state loops in that order.
Imports System.Math

Module ExactPowerEvaluator

    Private Enum ExactStepKind

        Begin = 0

        Reset = 1

        Ratio = 2

        Means = 3

        VarianceStep = 4

        Effect = 5

        N = 6

        Bounds = 7

        Alpha = 8

        Power = 9

        Finish = 10

        Store = 11

        Emit = 12

    End Enum

    ''' <summary>
    ''' Relies on CRTs having a column Temp.J. [Event] is modified in place and Temp is overwritten.
    ''' </summary>
    Private Sub PowerRMedian(ByRef [Event] As AdjustmentModels.PASSEquivRType, ByRef Temp As AdjustmentModels.PASSEquivRType, ByRef CRTs As Double(,))

        Dim Stage As Integer
        Dim State As Integer
        Dim DoDistribute As Boolean

        [Event].Old1 = ConstantTable2.ConstantKeyValue(9)

        ' Stage and State are seeded separately. State picks reseed, run-stage or advance, and
        ' Stage picks which of Old2, iter, Finish or the Alpha check runs next.
        Stage = ConstantTable2.ConstantHashValue(86)
        State = 31
        Do
            State = State Xor ConstantTable2.ConstantHashValue(271)
            Select Case State
                Case 174
                    Stage = ConstantTable2.ConstantHashValue(86)
                    State = 31
                Case 175
                    Select Case Stage
                        Case 184
                            [Event].Old2 = ConstantTable2.ConstantKeyValue(9)
                            Stage = ConstantTable2.ConstantHashValue(65)
                            Stage = Stage Xor ConstantTable2.ConstantHashValue(271)
                            State = ConstantTable2.ConstantHashValue(0)
                        Case 185
                            ' An Alpha above the threshold ends the loop here and skips any stage
                            ' still to come. Otherwise the following stage replaces Alpha with the
                            ' default and exits.
                            If Not ([Event].Alpha <= ConstantTable2.ConstantKeyValue(5)) Then Exit Do
                            Stage = 19
                            Stage = Stage Xor ConstantTable2.ConstantHashValue(271)
                            State = ConstantTable2.ConstantHashValue(0)
                        Case 186
                            [Event].iter = ConstantTable2.ConstantHashValue(0)
                            Stage = 22
                            Stage = Stage Xor ConstantTable2.ConstantHashValue(271)
                            State = ConstantTable2.ConstantHashValue(0)
                        Case 187
                            [Event].Finish = ConstantTable2.ConstantHashValue(0)
                            Stage = 21
                            Stage = Stage Xor ConstantTable2.ConstantHashValue(271)
                            State = ConstantTable2.ConstantHashValue(0)
                        Case 188
                            [Event].Alpha = ConstantTable2.ConstantKeyValue(55)
                            Exit Do
                        ' An unknown Stage value does not end the loop; it pushes State to another
                        ' value and the XOR dispatch continues.
                        Case Else
                            State = 1
                    End Select
                Case 176
                    Stage = Stage Xor ConstantTable2.ConstantHashValue(271)
                    State = ConstantTable2.ConstantHashValue(0)
                Case Else
                    State = ConstantTable2.ConstantHashValue(0)
            End Select
        Loop

        [Event].BetaTrial = [Event].Beta
        [Event].Power = ConstantTable2.ConstantKeyValue(0) - [Event].Beta
        ' TestType 0 with HighMeans 0, or TestType nonzero with HighMeans nonzero, gives a
        ' negative EVal; the other two pairings give a positive one. For example, EVal -0.3 with
        ' TestType 0 and HighMeans 1 becomes 0.3.
        If [Event].TestType = 0 Then
            If [Event].HighMeans = 0 Then
                [Event].EVal = -Abs([Event].EVal)
            Else
                [Event].EVal = Abs([Event].EVal)
            End If
        Else
            If [Event].HighMeans = 0 Then
                [Event].EVal = Abs([Event].EVal)
            Else
                [Event].EVal = -Abs([Event].EVal)
            End If
        End If

        ' Temp is rebuilt after the sign rule, so it and [Event] agree on EVal, Alpha and Power.
        Temp = CType(WindowHelpers.DeepCopy([Event]), AdjustmentModels.PASSEquivRType)

        ' Writes a table constant, EVal, Alpha, Beta, COV, N and TMean into separate rows of
        ' column Temp.J. Which of these are written before a COType 0 exit depends on the order in
        ' which the XOR sequence visits them.
        State = ConstantTable2.ConstantHashValue(107)
        Do
            State = State Xor ConstantTable2.ConstantHashValue(218)
            Select Case State
                Case 180
                    CRTs(ConstantTable2.ConstantHashValue(1), Temp.J) = ConstantTable2.ConstantKeyValue(5)
                    State = 17
                Case 181
                    CRTs(ConstantTable2.ConstantHashValue(7), Temp.J) = Temp.EVal
                    State = 16
                Case 182
                    CRTs(ConstantTable2.ConstantHashValue(24), Temp.J) = Temp.Alpha
                    State = ConstantTable2.ConstantHashValue(102)
                Case 183
                    CRTs(ConstantTable2.ConstantHashValue(25), Temp.J) = Temp.Beta
                    State = 19
                Case 184
                    CRTs(ConstantTable2.ConstantHashValue(12), Temp.J) = Temp.COV
                    State = 31
                Case 185
                    ' This test is the only place DoDistribute becomes True. Case 188 is the other
                    ' exit and clears it.
                    If [Event].COType = 0 Then
                        DoDistribute = True
                        Exit Do
                    End If
                    State = 22
                Case 186
                    CRTs(ConstantTable2.ConstantHashValue(8), Temp.J) = Temp.N
                    State = 28
                Case 187
                    CRTs(ConstantTable2.ConstantHashValue(2), Temp.J) = Temp.TMean
                    State = 18
                Case 188
                    DoDistribute = False
                    Exit Do
                Case Else
                    State = ConstantTable2.ConstantHashValue(107)
            End Select
        Loop

        ' Per-group sizes in Temp.Ns are recomputed from Temp.N only for COType 0.
        If DoDistribute Then
            NumericHelpers.DistributeAmount(Temp.NumNs, Temp.N, Temp.Ns)
        End If

    End Sub

End Module
