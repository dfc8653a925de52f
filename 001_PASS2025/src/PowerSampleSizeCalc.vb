''' <summary>
''' Copies one column of a parameter grid into a detail record and offers helpers for taking a
''' minimum and choosing N from a difference. The three routines share no state apart from the ByRef
''' arguments the caller passes.
''' </summary>
Module PowerSampleSizeCalc
    Private Sub LoadDetailFromGrid(ByRef Ipt As Integer, ByRef I As Integer, ByRef Ik As Integer, ByRef Ns0 As Double, ByRef DEff As Double, ByRef Dtl As PowerTypes.MCcntlPropDetailType, ByRef Q As Double(,))
        Dim J As Integer
        Ipt = 0
        I = 0
        Ns0 = ConstantTable2.ConstantKeyValue(9)
        DEff = ConstantTable2.ConstantKeyValue(9)
        ' Rows 1 to 4 hold power, alpha, N and base N; rows 5 to MaxSets fill the matching PSet
        ' indices.
        Dtl.Power = Q(1, Ik)
        Dtl.Alpha = Q(2, Ik)
        Dtl.N = Q(3, Ik)
        Dtl.NBase = Q(4, Ik)
        ReDim Dtl.PSet(Dtl.MaxSets)
        For J = 5 To Dtl.MaxSets
            Dtl.PSet(J) = Q(J, Ik)
        Next
        Dtl.SD = Q(ConstantTable2.ConstantHashValue(26), Ik)
        Dtl.DU = Q(ConstantTable2.ConstantHashValue(68), Ik)
        Dtl.DL = Q(ConstantTable2.ConstantHashValue(102), Ik)
    End Sub

    Private Sub FindMinimum(ByRef X As Double(), ByRef N As Integer, ByRef XMin As Double)
        Dim J As Integer
        ' X(1) is skipped, so an N below 2 returns this starting constant.
        XMin = ConstantTable2.ConstantKeyValue(0)
        For J = 2 To N
            If X(J) < XMin Then XMin = X(J)
        Next
    End Sub

    Private Sub SetDifferenceRange(ByRef D0 As Integer, ByRef PX As Double, ByRef P As Double, ByRef N As Double)
        '  set range for differences
        Dim DD As Integer
        Dim DX As Double
        D0 = D0 + 1
        DD = D0
        ' Only the call that raises the caller's D0 to 1 takes this branch.
        If DD = 1 Then
            N = ConstantTable2.ConstantKeyValue(19)
            Exit Sub
        End If
        DX = P - PX
        ' In this case the caller's PX is changed to P, so the value passed in is altered.
        If DX <= ConstantTable2.ConstantKeyValue(0) Then
            PX = P
            DX = ConstantTable2.ConstantKeyValue(5)
        End If
        Select Case DX
            Case Is > ConstantTable2.ConstantKeyValue(42)
                N = Fix(PX + DX * ConstantTable2.ConstantKeyValue(43))
            Case Is > ConstantTable2.ConstantKeyValue(44)
                N = Fix(PX + DX * ConstantTable2.ConstantKeyValue(45))
            Case Is > ConstantTable2.ConstantKeyValue(46)
                N = Fix(PX + DX * ConstantTable2.ConstantKeyValue(47))
            Case Else
                N = Fix((PX + P) / ConstantTable2.ConstantKeyValue(8))
        End Select
    End Sub
End Module
