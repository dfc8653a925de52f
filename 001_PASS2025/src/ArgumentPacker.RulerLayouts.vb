' Fills a PassStructures.RulerType with tab-stop positions and matching style codes. There are six
' variants, and they differ only in how many caller-supplied position and alignment pairs reach
' the ruler. Every variant follows the same path: fold each position back once past
' ConstantKeyValue(11), set NumItems and size two fresh arrays from ConstantHashValue(48), scale
' positions by ConstantKeyValue(658) into whole-number stops, and offset alignments by
' ConstantHashValue(1). Slots beyond the supplied pairs get ConstantFloatValue(15) as position and
' ConstantHashValue(1) as style. The methods keep no state of their own and need no call order,
' and each call replaces the ruler's arrays outright.
Partial Friend Module ArgumentPacker

    ''' <summary>
    ''' Builds the single-stop layout: the first slot key takes position2 and alignment2, and every
    ''' other slot key written below gets the default position and style. ByRef lets NumItems and
    ''' the new arrays reach the caller's ruler variable even when RulerType is a value type.
    ''' </summary>
    Public Sub SetRulerLayout(ByRef ruler As PassStructures.RulerType, ByVal itemCount As Long, ByVal position1 As Double, ByVal position2 As Double, ByVal alignment1 As Integer, ByVal alignment2 As Integer)
        ' NumItems and both array sizes come from ConstantHashValue(48), whatever itemCount the
        ' caller passes. Because itemCount is ByVal, reassigning it here leaves the caller's
        ' variable untouched.
        itemCount = ConstantTable2.ConstantHashValue(48)
        ' A position is pulled back by ConstantKeyValue(11) only when it is strictly above that
        ' value, and only once. With T standing for that value, T + 0.25 becomes 0.25, T itself is
        ' kept, and 2T + 1 becomes T + 1, which is still above T. Negative positions pass through
        ' unchanged.
        If (position1 > ConstantTable2.ConstantKeyValue(11)) Then position1 -= ConstantTable2.ConstantKeyValue(11)
        ' position2 is folded before the scaling below reads it, so the stop is computed from the
        ' reduced value. Moving this fold after the scaling would store an unreduced stop.
        If (position2 > ConstantTable2.ConstantKeyValue(11)) Then position2 -= ConstantTable2.ConstantKeyValue(11)
        ' NumItems holds the same value that later serves as the last slot key,
        ' ConstantHashValue(48).
        ruler.NumItems = CInt(itemCount)
        ' The upper bound is itemCount + ConstantHashValue(1) - 1, so the array holds itemCount +
        ' ConstantHashValue(1) elements. A fresh array is created on every call, so arrays the
        ' caller kept from an earlier call retain their old contents.
        ruler.TabPositions = New Single((CInt(itemCount) + ConstantTable2.ConstantHashValue(1)) - 1) {}
        ' The folded position is multiplied by ConstantKeyValue(658) and rounded by CInt to the
        ' nearest whole number, with halves going to even: a product of 2.5 stores 2 and 3.5
        ' stores 4. The Integer then widens into the Single slot, so caller stops never carry a
        ' fraction. A product outside the Integer range makes CInt throw OverflowException before
        ' any style is written.
        ruler.TabPositions(ConstantTable2.ConstantHashValue(0)) = CInt(position2 * ConstantTable2.ConstantKeyValue(658))
        ' Slots not fed by an argument get ConstantFloatValue(15), stored directly as a Single
        ' without the CInt rounding applied to caller positions.
        ruler.TabPositions(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(15)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(8)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(6)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(24)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(25)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(4)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(3)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(31)) = ConstantTable2.ConstantFloatValue(15)
        ' This last slot key is the same ConstantHashValue(48) used for itemCount. It is in bounds
        ' only because the upper bound adds ConstantHashValue(1) - 1, so changing either lookup
        ' key without the other can raise IndexOutOfRangeException here.
        ruler.TabPositions(ConstantTable2.ConstantHashValue(48)) = ConstantTable2.ConstantFloatValue(15)
        ' Style is sized exactly like TabPositions and written with the same sequence of slot
        ' keys, so index i of Style describes the stop at index i of TabPositions. Both blocks
        ' must keep matching keys whenever slots are added or reordered.
        ruler.Style = New Integer((CInt(itemCount) + ConstantTable2.ConstantHashValue(1)) - 1) {}
        ' The alignment is shifted by ConstantHashValue(1) rather than stored raw, so an alignment
        ' of 0 yields the same code as the default slots below.
        ruler.Style(ConstantTable2.ConstantHashValue(0)) = alignment2 + ConstantTable2.ConstantHashValue(1)
        ' Default slots store ConstantHashValue(1) on its own, which is exactly the code a caller
        ' slot gets with alignment 0. Defaulted and zero-aligned stops therefore cannot be told
        ' apart in Style.
        ruler.Style(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(15)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(8)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(6)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(24)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(25)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(4)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(3)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(31)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(48)) = ConstantTable2.ConstantHashValue(1)
    End Sub

    ''' <summary>
    ''' Same flow as SetRulerLayout, but with two caller-driven slots: position2/alignment2 fill the
    ''' first slot key and position3/alignment3 the second. The remaining keys keep their defaults.
    ''' </summary>
    Public Sub SetRulerLayoutRotated(ByRef ruler As PassStructures.RulerType, ByVal itemCount As Long, ByVal position1 As Double, ByVal position2 As Double, ByVal position3 As Double, ByVal alignment1 As Integer, ByVal alignment2 As Integer, ByVal alignment3 As Integer)
        ' As in every variant, the slot count comes from ConstantHashValue(48). Adding position
        ' arguments never grows the arrays; it only turns default slots into caller slots.
        itemCount = ConstantTable2.ConstantHashValue(48)
        If (position1 > ConstantTable2.ConstantKeyValue(11)) Then position1 -= ConstantTable2.ConstantKeyValue(11)
        If (position2 > ConstantTable2.ConstantKeyValue(11)) Then position2 -= ConstantTable2.ConstantKeyValue(11)
        ' Each position is folded independently, so two positions on either side of the threshold
        ' can swap order after folding. For instance, T - 0.1 and T + 0.2 become T - 0.1 and 0.2.
        If (position3 > ConstantTable2.ConstantKeyValue(11)) Then position3 -= ConstantTable2.ConstantKeyValue(11)
        ruler.NumItems = CInt(itemCount)
        ruler.TabPositions = New Single((CInt(itemCount) + ConstantTable2.ConstantHashValue(1)) - 1) {}
        ruler.TabPositions(ConstantTable2.ConstantHashValue(0)) = CInt(position2 * ConstantTable2.ConstantKeyValue(658))
        ' The second slot key, ConstantHashValue(1), takes position3, scaled and rounded like
        ' position2, instead of the default it gets in SetRulerLayout.
        ruler.TabPositions(ConstantTable2.ConstantHashValue(1)) = CInt(position3 * ConstantTable2.ConstantKeyValue(658))
        ' From here down, the keys and default values match SetRulerLayout exactly.
        ruler.TabPositions(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(15)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(8)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(6)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(24)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(25)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(4)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(3)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(31)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(48)) = ConstantTable2.ConstantFloatValue(15)
        ' Style is rebuilt here too, sized from the same itemCount, so after a call completes both
        ' arrays have equal length.
        ruler.Style = New Integer((CInt(itemCount) + ConstantTable2.ConstantHashValue(1)) - 1) {}
        ruler.Style(ConstantTable2.ConstantHashValue(0)) = alignment2 + ConstantTable2.ConstantHashValue(1)
        ' alignment3 pairs with position3 at the same slot key. Keeping the two lists in step is
        ' what ties each stop to its style.
        ruler.Style(ConstantTable2.ConstantHashValue(1)) = alignment3 + ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(15)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(8)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(6)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(24)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(25)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(4)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(3)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(31)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(48)) = ConstantTable2.ConstantHashValue(1)
    End Sub

    ''' <summary>
    ''' Six caller slots: position2 through position7, with alignment2 through alignment7, fill the
    ''' ConstantHashValue lookups 0, 1, 2, 12, 7 and 15 in that order. The eight remaining keys take
    ''' defaults.
    ''' </summary>
    Public Sub SetRulerLayoutExtended(ByRef ruler As PassStructures.RulerType, ByVal itemCount As Long, ByVal position1 As Double, ByVal position2 As Double, ByVal position3 As Double, ByVal position4 As Double, ByVal position5 As Double, ByVal position6 As Double, ByVal position7 As Double, ByVal alignment1 As Integer, ByVal alignment2 As Integer, ByVal alignment3 As Integer, ByVal alignment4 As Integer, ByVal alignment5 As Integer, ByVal alignment6 As Integer, ByVal alignment7 As Integer)
        itemCount = ConstantTable2.ConstantHashValue(48)
        If (position1 > ConstantTable2.ConstantKeyValue(11)) Then position1 -= ConstantTable2.ConstantKeyValue(11)
        If (position2 > ConstantTable2.ConstantKeyValue(11)) Then position2 -= ConstantTable2.ConstantKeyValue(11)
        If (position3 > ConstantTable2.ConstantKeyValue(11)) Then position3 -= ConstantTable2.ConstantKeyValue(11)
        If (position4 > ConstantTable2.ConstantKeyValue(11)) Then position4 -= ConstantTable2.ConstantKeyValue(11)
        If (position5 > ConstantTable2.ConstantKeyValue(11)) Then position5 -= ConstantTable2.ConstantKeyValue(11)
        If (position6 > ConstantTable2.ConstantKeyValue(11)) Then position6 -= ConstantTable2.ConstantKeyValue(11)
        If (position7 > ConstantTable2.ConstantKeyValue(11)) Then position7 -= ConstantTable2.ConstantKeyValue(11)
        ruler.NumItems = CInt(itemCount)
        ruler.TabPositions = New Single((CInt(itemCount) + ConstantTable2.ConstantHashValue(1)) - 1) {}
        ruler.TabPositions(ConstantTable2.ConstantHashValue(0)) = CInt(position2 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(ConstantTable2.ConstantHashValue(1)) = CInt(position3 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(ConstantTable2.ConstantHashValue(2)) = CInt(position4 * ConstantTable2.ConstantKeyValue(658))
        ' Lookup arguments run 0, 1, 2, 12, 7, 15 rather than in numeric order, and the slot each
        ' yields is whatever ConstantTable2 returns. A new slot must reuse this same lookup
        ' sequence to line up with the other variants and with the Style block.
        ruler.TabPositions(ConstantTable2.ConstantHashValue(12)) = CInt(position5 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(ConstantTable2.ConstantHashValue(7)) = CInt(position6 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(ConstantTable2.ConstantHashValue(15)) = CInt(position7 * ConstantTable2.ConstantKeyValue(658))
        ' The first defaulted key in this variant is ConstantHashValue(8), and the default
        ' position block shrinks to eight assignments.
        ruler.TabPositions(ConstantTable2.ConstantHashValue(8)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(6)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(24)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(25)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(4)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(3)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(31)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(48)) = ConstantTable2.ConstantFloatValue(15)
        ruler.Style = New Integer((CInt(itemCount) + ConstantTable2.ConstantHashValue(1)) - 1) {}
        ruler.Style(ConstantTable2.ConstantHashValue(0)) = alignment2 + ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(1)) = alignment3 + ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(2)) = alignment4 + ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(12)) = alignment5 + ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(7)) = alignment6 + ConstantTable2.ConstantHashValue(1)
        ' alignment7 closes the caller-supplied styles. Its key, ConstantHashValue(15), matches
        ' the one position7 used above.
        ruler.Style(ConstantTable2.ConstantHashValue(15)) = alignment7 + ConstantTable2.ConstantHashValue(1)
        ' Default styles resume at the same key where default positions resumed,
        ' ConstantHashValue(8), so both arrays split between caller and default slots at one
        ' point.
        ruler.Style(ConstantTable2.ConstantHashValue(8)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(6)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(24)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(25)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(4)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(3)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(31)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(48)) = ConstantTable2.ConstantHashValue(1)
    End Sub

    ''' <summary>
    ''' Seven caller slots: position2 through position8 and alignment2 through alignment8 fill
    ''' lookups 0, 1, 2, 12, 7, 15 and 8. That is one more than SetRulerLayoutExtended, and the rest
    ''' default.
    ''' </summary>
    Public Sub SetRulerLayoutFull(ByRef ruler As PassStructures.RulerType, ByVal itemCount As Long, ByVal position1 As Double, ByVal position2 As Double, ByVal position3 As Double, ByVal position4 As Double, ByVal position5 As Double, ByVal position6 As Double, ByVal position7 As Double, ByVal position8 As Double, ByVal alignment1 As Integer, ByVal alignment2 As Integer, ByVal alignment3 As Integer, ByVal alignment4 As Integer, ByVal alignment5 As Integer, ByVal alignment6 As Integer, ByVal alignment7 As Integer, ByVal alignment8 As Integer)
        ' itemCount is again overwritten, so the arrays here are no larger than in the one-slot
        ' SetRulerLayout despite taking seven caller pairs.
        itemCount = ConstantTable2.ConstantHashValue(48)
        If (position1 > ConstantTable2.ConstantKeyValue(11)) Then position1 -= ConstantTable2.ConstantKeyValue(11)
        If (position2 > ConstantTable2.ConstantKeyValue(11)) Then position2 -= ConstantTable2.ConstantKeyValue(11)
        If (position3 > ConstantTable2.ConstantKeyValue(11)) Then position3 -= ConstantTable2.ConstantKeyValue(11)
        If (position4 > ConstantTable2.ConstantKeyValue(11)) Then position4 -= ConstantTable2.ConstantKeyValue(11)
        If (position5 > ConstantTable2.ConstantKeyValue(11)) Then position5 -= ConstantTable2.ConstantKeyValue(11)
        If (position6 > ConstantTable2.ConstantKeyValue(11)) Then position6 -= ConstantTable2.ConstantKeyValue(11)
        If (position7 > ConstantTable2.ConstantKeyValue(11)) Then position7 -= ConstantTable2.ConstantKeyValue(11)
        If (position8 > ConstantTable2.ConstantKeyValue(11)) Then position8 -= ConstantTable2.ConstantKeyValue(11)
        ruler.NumItems = CInt(itemCount)
        ruler.TabPositions = New Single((CInt(itemCount) + ConstantTable2.ConstantHashValue(1)) - 1) {}
        ruler.TabPositions(ConstantTable2.ConstantHashValue(0)) = CInt(position2 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(ConstantTable2.ConstantHashValue(1)) = CInt(position3 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(ConstantTable2.ConstantHashValue(2)) = CInt(position4 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(ConstantTable2.ConstantHashValue(12)) = CInt(position5 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(ConstantTable2.ConstantHashValue(7)) = CInt(position6 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(ConstantTable2.ConstantHashValue(15)) = CInt(position7 * ConstantTable2.ConstantKeyValue(658))
        ' position8 takes key ConstantHashValue(8), which was the first default position in
        ' SetRulerLayoutExtended.
        ruler.TabPositions(ConstantTable2.ConstantHashValue(8)) = CInt(position8 * ConstantTable2.ConstantKeyValue(658))
        ' Defaults now start at ConstantHashValue(6) and cover the last seven keys.
        ruler.TabPositions(ConstantTable2.ConstantHashValue(6)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(24)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(25)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(4)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(3)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(31)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(48)) = ConstantTable2.ConstantFloatValue(15)
        ruler.Style = New Integer((CInt(itemCount) + ConstantTable2.ConstantHashValue(1)) - 1) {}
        ruler.Style(ConstantTable2.ConstantHashValue(0)) = alignment2 + ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(1)) = alignment3 + ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(2)) = alignment4 + ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(12)) = alignment5 + ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(7)) = alignment6 + ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(15)) = alignment7 + ConstantTable2.ConstantHashValue(1)
        ' alignment8 pairs with position8 at ConstantHashValue(8), with the same
        ' ConstantHashValue(1) offset as every caller style.
        ruler.Style(ConstantTable2.ConstantHashValue(8)) = alignment8 + ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(6)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(24)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(25)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(4)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(3)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(31)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(48)) = ConstantTable2.ConstantHashValue(1)
    End Sub

    ''' <summary>
    ''' Eight caller slots: position2 through position9 with alignment2 through alignment9, reaching
    ''' lookup 6 in the shared key sequence. Six keys stay default.
    ''' </summary>
    Public Sub SetRulerLayoutWide(ByRef ruler As PassStructures.RulerType, ByVal itemCount As Long, ByVal position1 As Double, ByVal position2 As Double, ByVal position3 As Double, ByVal position4 As Double, ByVal position5 As Double, ByVal position6 As Double, ByVal position7 As Double, ByVal position8 As Double, ByVal position9 As Double, ByVal alignment1 As Integer, ByVal alignment2 As Integer, ByVal alignment3 As Integer, ByVal alignment4 As Integer, ByVal alignment5 As Integer, ByVal alignment6 As Integer, ByVal alignment7 As Integer, ByVal alignment8 As Integer, ByVal alignment9 As Integer)
        itemCount = ConstantTable2.ConstantHashValue(48)
        If (position1 > ConstantTable2.ConstantKeyValue(11)) Then position1 -= ConstantTable2.ConstantKeyValue(11)
        If (position2 > ConstantTable2.ConstantKeyValue(11)) Then position2 -= ConstantTable2.ConstantKeyValue(11)
        If (position3 > ConstantTable2.ConstantKeyValue(11)) Then position3 -= ConstantTable2.ConstantKeyValue(11)
        If (position4 > ConstantTable2.ConstantKeyValue(11)) Then position4 -= ConstantTable2.ConstantKeyValue(11)
        If (position5 > ConstantTable2.ConstantKeyValue(11)) Then position5 -= ConstantTable2.ConstantKeyValue(11)
        If (position6 > ConstantTable2.ConstantKeyValue(11)) Then position6 -= ConstantTable2.ConstantKeyValue(11)
        If (position7 > ConstantTable2.ConstantKeyValue(11)) Then position7 -= ConstantTable2.ConstantKeyValue(11)
        If (position8 > ConstantTable2.ConstantKeyValue(11)) Then position8 -= ConstantTable2.ConstantKeyValue(11)
        ' position9 is the last folded value here. Like every position, it is reduced at most once
        ' before scaling.
        If (position9 > ConstantTable2.ConstantKeyValue(11)) Then position9 -= ConstantTable2.ConstantKeyValue(11)
        ruler.NumItems = CInt(itemCount)
        ruler.TabPositions = New Single((CInt(itemCount) + ConstantTable2.ConstantHashValue(1)) - 1) {}
        ruler.TabPositions(ConstantTable2.ConstantHashValue(0)) = CInt(position2 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(ConstantTable2.ConstantHashValue(1)) = CInt(position3 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(ConstantTable2.ConstantHashValue(2)) = CInt(position4 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(ConstantTable2.ConstantHashValue(12)) = CInt(position5 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(ConstantTable2.ConstantHashValue(7)) = CInt(position6 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(ConstantTable2.ConstantHashValue(15)) = CInt(position7 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(ConstantTable2.ConstantHashValue(8)) = CInt(position8 * ConstantTable2.ConstantKeyValue(658))
        ' position9 lands at ConstantHashValue(6). The CInt rounding and the OverflowException on
        ' out-of-range products apply to this line as to every scaled stop.
        ruler.TabPositions(ConstantTable2.ConstantHashValue(6)) = CInt(position9 * ConstantTable2.ConstantKeyValue(658))
        ' Default positions begin at ConstantHashValue(24), six assignments before the end.
        ruler.TabPositions(ConstantTable2.ConstantHashValue(24)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(25)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(4)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(3)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(31)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(48)) = ConstantTable2.ConstantFloatValue(15)
        ruler.Style = New Integer((CInt(itemCount) + ConstantTable2.ConstantHashValue(1)) - 1) {}
        ruler.Style(ConstantTable2.ConstantHashValue(0)) = alignment2 + ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(1)) = alignment3 + ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(2)) = alignment4 + ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(12)) = alignment5 + ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(7)) = alignment6 + ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(15)) = alignment7 + ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(8)) = alignment8 + ConstantTable2.ConstantHashValue(1)
        ' alignment9 fills the ConstantHashValue(6) style, completing the eight caller pairs.
        ruler.Style(ConstantTable2.ConstantHashValue(6)) = alignment9 + ConstantTable2.ConstantHashValue(1)
        ' Default styles begin at the same key, ConstantHashValue(24), so the split between caller
        ' and default slots is identical in both arrays.
        ruler.Style(ConstantTable2.ConstantHashValue(24)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(25)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(4)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(3)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(31)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(48)) = ConstantTable2.ConstantHashValue(1)
    End Sub

    ''' <summary>
    ''' Ten caller slots: position2 through position11 with alignment2 through alignment11 fill
    ''' lookups 0, 1, 2, 12, 7, 15, 8, 6, 24 and 25. Only the last four keys default.
    ''' </summary>
    Public Sub SetRulerLayoutComplete(ByRef ruler As PassStructures.RulerType, ByVal itemCount As Long, ByVal position1 As Double, ByVal position2 As Double, ByVal position3 As Double, ByVal position4 As Double, ByVal position5 As Double, ByVal position6 As Double, ByVal position7 As Double, ByVal position8 As Double, ByVal position9 As Double, ByVal position10 As Double, ByVal position11 As Double, ByVal alignment1 As Integer, ByVal alignment2 As Integer, ByVal alignment3 As Integer, ByVal alignment4 As Integer, ByVal alignment5 As Integer, ByVal alignment6 As Integer, ByVal alignment7 As Integer, ByVal alignment8 As Integer, ByVal alignment9 As Integer, ByVal alignment10 As Integer, ByVal alignment11 As Integer)
        ' The same fixed size bounds this widest variant: ten caller slots plus four defaults
        ' cover every lookup key that SetRulerLayout writes.
        itemCount = ConstantTable2.ConstantHashValue(48)
        If (position1 > ConstantTable2.ConstantKeyValue(11)) Then position1 -= ConstantTable2.ConstantKeyValue(11)
        If (position2 > ConstantTable2.ConstantKeyValue(11)) Then position2 -= ConstantTable2.ConstantKeyValue(11)
        If (position3 > ConstantTable2.ConstantKeyValue(11)) Then position3 -= ConstantTable2.ConstantKeyValue(11)
        If (position4 > ConstantTable2.ConstantKeyValue(11)) Then position4 -= ConstantTable2.ConstantKeyValue(11)
        If (position5 > ConstantTable2.ConstantKeyValue(11)) Then position5 -= ConstantTable2.ConstantKeyValue(11)
        If (position6 > ConstantTable2.ConstantKeyValue(11)) Then position6 -= ConstantTable2.ConstantKeyValue(11)
        If (position7 > ConstantTable2.ConstantKeyValue(11)) Then position7 -= ConstantTable2.ConstantKeyValue(11)
        If (position8 > ConstantTable2.ConstantKeyValue(11)) Then position8 -= ConstantTable2.ConstantKeyValue(11)
        If (position9 > ConstantTable2.ConstantKeyValue(11)) Then position9 -= ConstantTable2.ConstantKeyValue(11)
        If (position10 > ConstantTable2.ConstantKeyValue(11)) Then position10 -= ConstantTable2.ConstantKeyValue(11)
        ' Every fold uses the same strict greater-than test, so a position equal to
        ' ConstantKeyValue(11) is never reduced.
        If (position11 > ConstantTable2.ConstantKeyValue(11)) Then position11 -= ConstantTable2.ConstantKeyValue(11)
        ruler.NumItems = CInt(itemCount)
        ruler.TabPositions = New Single((CInt(itemCount) + ConstantTable2.ConstantHashValue(1)) - 1) {}
        ruler.TabPositions(ConstantTable2.ConstantHashValue(0)) = CInt(position2 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(ConstantTable2.ConstantHashValue(1)) = CInt(position3 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(ConstantTable2.ConstantHashValue(2)) = CInt(position4 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(ConstantTable2.ConstantHashValue(12)) = CInt(position5 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(ConstantTable2.ConstantHashValue(7)) = CInt(position6 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(ConstantTable2.ConstantHashValue(15)) = CInt(position7 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(ConstantTable2.ConstantHashValue(8)) = CInt(position8 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(ConstantTable2.ConstantHashValue(6)) = CInt(position9 * ConstantTable2.ConstantKeyValue(658))
        ' position10 and position11 take keys ConstantHashValue(24) and ConstantHashValue(25), the
        ' first two keys that are defaults in SetRulerLayoutWide.
        ruler.TabPositions(ConstantTable2.ConstantHashValue(24)) = CInt(position10 * ConstantTable2.ConstantKeyValue(658))
        ruler.TabPositions(ConstantTable2.ConstantHashValue(25)) = CInt(position11 * ConstantTable2.ConstantKeyValue(658))
        ' Only four default positions remain, ending at the ConstantHashValue(48) key that also
        ' equals NumItems.
        ruler.TabPositions(ConstantTable2.ConstantHashValue(4)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(3)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(31)) = ConstantTable2.ConstantFloatValue(15)
        ruler.TabPositions(ConstantTable2.ConstantHashValue(48)) = ConstantTable2.ConstantFloatValue(15)
        ruler.Style = New Integer((CInt(itemCount) + ConstantTable2.ConstantHashValue(1)) - 1) {}
        ruler.Style(ConstantTable2.ConstantHashValue(0)) = alignment2 + ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(1)) = alignment3 + ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(2)) = alignment4 + ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(12)) = alignment5 + ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(7)) = alignment6 + ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(15)) = alignment7 + ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(8)) = alignment8 + ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(6)) = alignment9 + ConstantTable2.ConstantHashValue(1)
        ' alignment10 and alignment11 pair with position10 and position11 at lookups 24 and 25.
        ruler.Style(ConstantTable2.ConstantHashValue(24)) = alignment10 + ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(25)) = alignment11 + ConstantTable2.ConstantHashValue(1)
        ' The last four styles default to ConstantHashValue(1), matching the four default
        ' positions above, so Style and TabPositions still split at the same key.
        ruler.Style(ConstantTable2.ConstantHashValue(4)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(3)) = ConstantTable2.ConstantHashValue(1)
        ruler.Style(ConstantTable2.ConstantHashValue(31)) = ConstantTable2.ConstantHashValue(1)
        ' The final write uses the ConstantHashValue(48) key, the same bound-dependent slot as in
        ' every variant, so Style ends exactly where TabPositions ends.
        ruler.Style(ConstantTable2.ConstantHashValue(48)) = ConstantTable2.ConstantHashValue(1)
    End Sub

End Module
