' Normalises a PASSEquivRType record before a power calculation and records its inputs in a
' results table. PowerMean resets the iteration fields of [Event] and applies a default Alpha when
' Alpha is at or below a table threshold. It then derives Power from Beta, fixes the sign of EVal
' and rebuilds Temp from [Event]. Temp's values go into column Temp.J of CRTs, and when COType is
' 0 Temp.N is spread over Temp.Ns. Both loops are XOR-driven state machines: each pass XORs State
' with a table key, the result picks the step, and an unmatched result reseeds State.
Imports System.Math

Module AsymptoticPowerEvaluator

    Private Enum AsymptoticStepKind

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
    ''' [Event] is changed in place and Temp is replaced wholesale. CRTs must already be large
    ''' enough for column Temp.J and for every row index written below.
    ''' </summary>
    Private Sub PowerMean(ByRef [Event] As AdjustmentModels.PASSEquivRType, ByRef Temp As AdjustmentModels.PASSEquivRType, ByRef CRTs As Double(,))

        Dim Stage As Integer
        Dim State As Integer
        Dim DoDistribute As Boolean

        ' Old1 is set outside the loop, so it holds this value on every exit path. Old2, iter and
        ' Finish are set only by the stages the loop reaches.
        [Event].Old1 = ConstantTable2.ConstantKeyValue(9)

        Stage = ConstantTable2.ConstantHashValue(30)
        State = 27
        ' Case 182 runs the field-setting step chosen by Stage, and case 183 XORs Stage with the
        ' same key each stage pre-applies to its successor. A Stage no step matches, or a State no
        ' case matches, moves State on instead of leaving the loop.
        Do
            State = State Xor ConstantTable2.ConstantHashValue(50)
            Select Case State
                Case 181
                    Stage = ConstantTable2.ConstantHashValue(30)
                    State = 27
                Case 182
                    Select Case Stage
                        Case 170
                            [Event].Old2 = ConstantTable2.ConstantKeyValue(9)
                            Stage = 26
                            Stage = Stage Xor ConstantTable2.ConstantHashValue(681)
                            State = ConstantTable2.ConstantHashValue(66)
                        Case 171
                            [Event].iter = ConstantTable2.ConstantHashValue(0)
                            Stage = ConstantTable2.ConstantHashValue(458)
                            Stage = Stage Xor ConstantTable2.ConstantHashValue(681)
                            State = ConstantTable2.ConstantHashValue(66)
                        Case 172
                            [Event].Finish = ConstantTable2.ConstantHashValue(0)
                            Stage = 29
                            Stage = Stage Xor ConstantTable2.ConstantHashValue(681)
                            State = ConstantTable2.ConstantHashValue(66)
                        Case 173
                            ' Leaving the loop here keeps an Alpha above the threshold untouched
                            ' and skips any stage ordered after this one. At or below the
                            ' threshold, the next stage substitutes the default and ends the loop.
                            If Not ([Event].Alpha <= ConstantTable2.ConstantKeyValue(5)) Then Exit Do
                            Stage = 24
                            Stage = Stage Xor ConstantTable2.ConstantHashValue(681)
                            State = ConstantTable2.ConstantHashValue(66)
                        Case 174
                            [Event].Alpha = ConstantTable2.ConstantKeyValue(55)
                            Exit Do
                        Case Else
                            State = 25
                    End Select
                Case 183
                    Stage = Stage Xor ConstantTable2.ConstantHashValue(681)
                    State = ConstantTable2.ConstantHashValue(66)
                Case Else
                    State = ConstantTable2.ConstantHashValue(66)
            End Select
        Loop

        ' BetaTrial starts from the requested Beta, and Power is taken as a table constant minus
        ' Beta.
        [Event].BetaTrial = [Event].Beta
        [Event].Power = ConstantTable2.ConstantKeyValue(0) - [Event].Beta
        ' Only the sign of EVal changes. It becomes negative when TestType and HighMeans are both
        ' 0 or both nonzero, and positive otherwise. For example, TestType 0, HighMeans 0 and EVal
        ' 0.2 give -0.2, while TestType 1 with HighMeans 0 gives 0.2.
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

        ' Temp is built after the Alpha default and the sign change, so the writes below see both.
        Temp = CType(WindowHelpers.DeepCopy([Event]), AdjustmentModels.PASSEquivRType)

        ' Each step writes one Temp value (COV, EVal, N, Beta, TMean, Alpha or a table constant)
        ' into its own row of column Temp.J. A step the sequence places after the COType check is
        ' skipped when COType is 0.
        State = SampleSizeCalculator2.SelectConstant(78)
        Do
            State = State Xor ConstantTable2.ConstantHashValue(218)
            Select Case State
                Case -177
                    CRTs(ConstantTable2.ConstantHashValue(12), Temp.J) = Temp.COV
                    State = -6
                Case -176
                    CRTs(ConstantTable2.ConstantHashValue(7), Temp.J) = Temp.EVal
                    State = -5
                Case -175
                    CRTs(ConstantTable2.ConstantHashValue(8), Temp.J) = Temp.N
                    State = -4
                Case -174
                    CRTs(ConstantTable2.ConstantHashValue(25), Temp.J) = Temp.Beta
                    State = Support.ValueSource.SeedKey(80)
                Case -173
                    CRTs(ConstantTable2.ConstantHashValue(1), Temp.J) = ConstantTable2.ConstantKeyValue(5)
                    State = -2
                Case -172
                    CRTs(ConstantTable2.ConstantHashValue(2), Temp.J) = Temp.TMean
                    State = -27
                Case -171
                    ' COType 0 ends the loop with DoDistribute set. Any other COType lets the
                    ' sequence carry on to the step that clears it.
                    If [Event].COType = 0 Then
                        DoDistribute = True
                        Exit Do
                    End If
                    State = -3
                Case -170
                    CRTs(ConstantTable2.ConstantHashValue(24), Temp.J) = Temp.Alpha
                    State = -8
                Case -169
                    DoDistribute = False
                    Exit Do
                Case Else
                    State = SampleSizeCalculator2.SelectConstant(78)
            End Select
        Loop

        ' Temp.Ns is filled from Temp.N and Temp.NumNs only on the COType 0 path; other types
        ' leave Temp.Ns unchanged here.
        If DoDistribute Then
            NumericHelpers.DistributeAmount(Temp.NumNs, Temp.N, Temp.Ns)
        End If

    End Sub

End Module
