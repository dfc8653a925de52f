''' <summary>
''' Fills one Simons detail record from column Col of the AC matrix: Finish and Iter are reset, P0,
''' Pr, Ni and G are read from fixed rows, and whichever of P1 or Diff was not entered is derived
''' from the other.
''' </summary>
Module DetailLoader
    Private Sub LoadSimonsDetail(ByVal Col As Integer, ByRef Detail As PowerTypes.SimonsBestDetailType, ByRef AC As Double(,))
        Dim InputType As Integer

        Detail.Finish = ConstantTable2.ConstantHashValue(0)
        Detail.Iter = ConstantTable2.ConstantHashValue(0)
        Detail.P0 = AC(ConstantTable2.ConstantHashValue(1), Col)
        Detail.Pr = AC(ConstantTable2.ConstantHashValue(15), Col)
        InputType = Detail.P1InputType

        ' Either case leaves P1 = P0 + Diff, e.g. P0 0.2 with Diff 0.15 gives P1 0.35; any other
        ' P1InputType keeps both unchanged.
        Select Case InputType
            Case 0
                Detail.Diff = AC(ConstantTable2.ConstantHashValue(2), Col)
                Detail.P1 = Detail.P0 + Detail.Diff
            Case ConstantTable2.ConstantHashValue(1)
                Detail.P1 = AC(ConstantTable2.ConstantHashValue(2), Col)
                Detail.Diff = Detail.P1 - Detail.P0
        End Select

        Detail.Ni = AC(ConstantTable2.ConstantHashValue(7), Col)
        Detail.G = CInt(AC(ConstantTable2.ConstantHashValue(12), Col))
        Detail.Nt = Detail.G * Detail.Ni
        Detail.Old1 = ConstantTable2.ConstantKeyValue(9)
        Detail.Old2 = ConstantTable2.ConstantKeyValue(9)
    End Sub

    Private Enum SimonsDetailField As Integer
        Start = 0
        P0 = 1
        D = 2
        G = 3
        Iterations = 4
        Ceiling = 5
        Total = 6
    End Enum
End Module
