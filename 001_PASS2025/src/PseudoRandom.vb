' Generates pseudo-random numbers from a table of Integer state words that is regenerated in one
' batch whenever the read index reaches the table's length, then hands out one tempered word per
' call. Shifts and masks run in Double arithmetic through ShiftBits, LgXorEqual, FW and FWR, which
' convert between Integer words and Doubles. ReseedState fills the table from a seed, NextRawValue
' produces words, and the other public functions scale them.
Partial Module PseudoRandom
    ''' <summary>
    ''' Index of the next word to hand out. ReseedState also uses it as its loop counter, leaving it
    ''' just past that loop's bound for NextRawValue's threshold checks.
    ''' </summary>
    Private RndIndex As Integer
    Private UseSeed As Boolean
    Private RndX As Double
    Private MRU As Integer() = New Integer(ConstantTable2.ConstantHashValue(1164) - 1) {}
    Private MRS As Integer() = New Integer(ConstantTable2.ConstantHashValue(2) - 1) {}

    Public Sub ReseedState(ByVal dSeed As Double)
        Dim d As Double
        If Not UseSeed Then InitSeed(ConstantTable2.ConstantKeyValue(5))

        Dim b As Integer = ConstantTable2.ConstantHashValue(1)
        d = dSeed
        If d < ConstantTable2.ConstantKeyValue(5) Then
            dSeed = -dSeed
            b = ConstantTable2.ConstantHashValue(0)
        ElseIf d = ConstantTable2.ConstantKeyValue(5) Then
            dSeed = ConstantTable2.ConstantKeyValue(0)
        End If

        ' The early exit needs b to differ from the value given to negated seeds, so a repeated
        ' seed returns at once only when it was not negated.
        If b <> ConstantTable2.ConstantHashValue(0) AndAlso RndX = dSeed Then Exit Sub

        RndX = dSeed
        ' When integer and floating division of the seed disagree, the seed is scaled and
        ' truncated to a whole number.
        If CLng(dSeed) \ ConstantTable2.ConstantHashValue(1) <> dSeed / ConstantTable2.ConstantKeyValue(0) Then dSeed = Int(dSeed * ConstantTable2.ConstantKeyValue(10))
        ' LgXorEqual mode 0 is a bitwise And, so the first word is the masked seed and each later
        ' word is its predecessor times a multiplier, masked the same way.
        MRU(ConstantTable2.ConstantHashValue(0)) = FWR(CDbl(LgXorEqual(dSeed, ConstantTable2.ConstantKeyValue(660), ConstantTable2.ConstantHashValue(0))))

        For RndIndex = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(1160)
            MRU(RndIndex) = FWR(CDbl(LgXorEqual(ConstantTable2.ConstantKeyValue(661) * FW(MRU(RndIndex - ConstantTable2.ConstantHashValue(1))), ConstantTable2.ConstantKeyValue(660), ConstantTable2.ConstantHashValue(0))))
        Next RndIndex

    End Sub

    Public Function GetTimeSeed() As Double
        GetTimeSeed = Now.ToOADate * ConstantTable2.ConstantKeyValue(19) + DateAndTime.Timer * ConstantTable2.ConstantKeyValue(10)
    End Function

    Public Function NextRawValue() As Double
        Dim X1 As Double, i As Integer, j As Integer, k As Integer

        If Not UseSeed Then InitSeed(ConstantTable2.ConstantKeyValue(5))

        ' At the table's length the whole table is regenerated before a word is returned. At a
        ' second threshold it is first reseeded from the clock.
        If RndIndex >= ConstantTable2.ConstantHashValue(1164) Then
            If RndIndex >= ConstantTable2.ConstantHashValue(1166) Then ReseedState(GetTimeSeed())

            j = ConstantTable2.ConstantHashValue(887)

            For i = ConstantTable2.ConstantHashValue(0) To j - ConstantTable2.ConstantHashValue(1)
                ' Each word merges bits of words i and i+1 through two masks, shifts them, and
                ' Xors the result with a word a fixed distance ahead and with an MRS entry picked
                ' by masking k.
                k = MRU(i) And ConstantTable2.ConstantHashValue(3199) Or MRU(i + ConstantTable2.ConstantHashValue(1)) And ConstantTable2.ConstantHashValue(3459)
                MRU(i) = MRU(i + ConstantTable2.ConstantHashValue(224)) Xor FWR(ShiftBits(FW(k), ConstantTable2.ConstantKeyValue(0))) Xor MRS(k And ConstantTable2.ConstantHashValue(1))
            Next i

            ' The second pass uses another offset, and the last word pairs with word 0 because it
            ' has no successor.
            For i = j To ConstantTable2.ConstantHashValue(1157)
                k = MRU(i) And ConstantTable2.ConstantHashValue(3199) Or MRU(i + ConstantTable2.ConstantHashValue(1)) And ConstantTable2.ConstantHashValue(3459)
                MRU(i) = MRU(i + ConstantTable2.ConstantHashValue(4715)) Xor FWR(ShiftBits(FW(k), ConstantTable2.ConstantKeyValue(0))) Xor MRS(k And ConstantTable2.ConstantHashValue(1))
            Next i

            k = MRU(ConstantTable2.ConstantHashValue(1160)) And ConstantTable2.ConstantHashValue(3199) Or MRU(ConstantTable2.ConstantHashValue(0)) And ConstantTable2.ConstantHashValue(3459)
            MRU(ConstantTable2.ConstantHashValue(1160)) = MRU(ConstantTable2.ConstantHashValue(3201)) Xor FWR(ShiftBits(FW(k), ConstantTable2.ConstantKeyValue(0))) Xor MRS(k And ConstantTable2.ConstantHashValue(1))
            RndIndex = ConstantTable2.ConstantHashValue(0)
        End If

        k = MRU(RndIndex)
        ' Four shift-and-Xor tempering steps, two of them masked, mix the stored word's bits
        ' before FW returns it as a Double.
        k = k Xor FWR(ShiftBits(FW(k), ConstantTable2.ConstantKeyValue(662)))
        k = k Xor (FWR(ShiftBits(FW(k), ConstantTable2.ConstantKeyValue(663))) And ConstantTable2.ConstantHashValue(4716))
        k = k Xor (FWR(ShiftBits(FW(k), ConstantTable2.ConstantKeyValue(664))) And ConstantTable2.ConstantHashValue(4717))
        k = k Xor FWR(ShiftBits(FW(k), ConstantTable2.ConstantKeyValue(334)))
        RndIndex = RndIndex + ConstantTable2.ConstantHashValue(1)
        X1 = FW(k)
        NextRawValue = X1

    End Function

    Public Function NextUnitValue() As Double
        NextUnitValue = NextRawValue() / ConstantTable2.ConstantKeyValue(665)
    End Function

    Public Function NextIntInRange(ByVal i1 As Integer, ByVal i2 As Integer) As Integer
        ' For a unit value u, the result is i1 + Int((i2 - i1 + c) * u), where c is the added
        ' constant.
        NextIntInRange = CInt(Int((i2 + ConstantTable2.ConstantHashValue(1) - i1) * NextUnitValue()) + i1)
    End Function

    Private Function ShiftBits(ByVal lDBL As Double, ByVal rDBL As Double) As Double
        ' When rDBL's sign matches a constant, the shift divides by a power and truncates.
        ' Otherwise it multiplies and masks the product through LgXorEqual.
        If Math.Sign(rDBL) = ConstantTable2.ConstantHashValue(1) Then
            ShiftBits = Int(lDBL / ConstantTable2.ConstantKeyValue(8) ^ Math.Abs(rDBL))
        Else
            ShiftBits = CDbl(LgXorEqual(lDBL * ConstantTable2.ConstantKeyValue(8) ^ Math.Abs(rDBL), ConstantTable2.ConstantKeyValue(660), ConstantTable2.ConstantHashValue(0)))
        End If
    End Function

    Private Function LgXorEqual(ByVal lX As Double, ByVal rx As Double, ByVal iXOR As Integer) As Object
        ' Operands at or above the modulus are reduced to their remainder, and values over a
        ' second threshold are shifted down so that CInt can hold them.
        If lX >= ConstantTable2.ConstantKeyValue(665) Then
            lX = (lX / ConstantTable2.ConstantKeyValue(665) - Int(lX / ConstantTable2.ConstantKeyValue(665))) * ConstantTable2.ConstantKeyValue(665)
        End If
        If rx >= ConstantTable2.ConstantKeyValue(665) Then
            rx = (rx / ConstantTable2.ConstantKeyValue(665) - Int(rx / ConstantTable2.ConstantKeyValue(665))) * ConstantTable2.ConstantKeyValue(665)
        End If

        Dim X1 As Integer, X2 As Integer
        If lX >= ConstantTable2.ConstantKeyValue(666) Then
            X1 = CInt(lX - ConstantTable2.ConstantKeyValue(665))
        Else
            X1 = CInt(lX)
        End If

        If rx >= ConstantTable2.ConstantKeyValue(666) Then
            X2 = CInt(rx - ConstantTable2.ConstantKeyValue(665))
        Else
            X2 = CInt(rx)
        End If

        ' 0 selects And, the constant-matched value selects Or, and anything else selects Xor.
        Select Case iXOR
            Case 0
                X1 = X1 And X2
            Case ConstantTable2.ConstantHashValue(1)
                X1 = X1 Or X2
            Case Else
                X1 = X1 Xor X2
        End Select

        LgXorEqual = (X1 And ConstantTable2.ConstantHashValue(4526)) + (((X1 And ConstantTable2.ConstantHashValue(4718)) \ ConstantTable2.ConstantHashValue(3174)) And ConstantTable2.ConstantHashValue(4526)) * ConstantTable2.ConstantKeyValue(667)

    End Function

    Public Function NextFloat() As Single
        NextFloat = CSng(NextUnitValue())
    End Function

    Private Function FWR(ByVal lX As Double) As Integer
        lX = Int(lX)
        If lX >= ConstantTable2.ConstantKeyValue(666) Then
            FWR = CInt(lX - ConstantTable2.ConstantKeyValue(665))
        Else
            FWR = CInt(lX)
        End If
    End Function

    Private Function FW(ByVal lgX As Integer) As Double
        FW = (lgX And ConstantTable2.ConstantHashValue(4526)) + (((lgX And ConstantTable2.ConstantHashValue(4718)) \ ConstantTable2.ConstantHashValue(3174)) And ConstantTable2.ConstantHashValue(4526)) * ConstantTable2.ConstantKeyValue(667)
    End Function

End Module
