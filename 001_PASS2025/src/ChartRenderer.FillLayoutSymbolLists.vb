' Builds a fixed table of seventy numbered fill styles and twenty fill settings read through
' ApplyFillSetting, packs up to eight coordinate pairs into one flat Single array, and makes
' copies of symbol-change settings and symbol lists. FillLayout.Initialize must run before Fills
' or Labels2 are read, because it sets the bounds and then sizes both arrays. Most fill colours
' come from ConstantTable2.ConstantHashValue keys that run in blocks of ten, so that each block of
' fills follows the same key order. The two Clone methods return boxed structures, and each copies
' its nested symbols through their own Clone.
Partial Module ChartRenderer

    ''' <summary>
    ''' Holds the fill table: Fills is filled in place by Initialize, and Labels2 is filled from
    ''' stored settings.
    ''' </summary>
    Public Structure FillLayout
        Friend Sub Initialize()
            Dim Key As String
            Dim Section As String
            Dim i As Integer

            ' Both bounds are set before the ReDims below. ReDim takes an upper bound, so Fills
            ' gets 71 slots (0 to 70) and Labels2 gets 21 slots (0 to 20). Slot 0 of each array is
            ' never assigned here.
            MaxIndex = 70
            MaxCount2 = 20
            ReDim Fills(MaxIndex)
            ReDim Labels2(MaxCount2)
            ' Fill 1 is the only entry that is reset rather than given a colour.
            Fills(1).Reset()

            ' Fills 2 to 30 are single-colour fills. Their keys are not in index order; for
            ' example, fill 7 uses 3484 while fill 8 uses 3475.
            Fills(2).SetSolid(ConstantTable2.ConstantHashValue(3497))
            Fills(3).SetSolid(ConstantTable2.ConstantHashValue(3471))
            Fills(4).SetSolid(ConstantTable2.ConstantHashValue(3472))
            Fills(5).SetSolid(ConstantTable2.ConstantHashValue(3473))

            Fills(6).SetSolid(ConstantTable2.ConstantHashValue(3474))
            Fills(7).SetSolid(ConstantTable2.ConstantHashValue(3484))
            Fills(8).SetSolid(ConstantTable2.ConstantHashValue(3475))
            Fills(9).SetSolid(ConstantTable2.ConstantHashValue(3476))

            Fills(10).SetSolid(ConstantTable2.ConstantHashValue(3485))
            ' Fill 11 passes the literal -1 instead of a table key.
            Fills(11).SetSolid(-1)
            Fills(12).SetSolid(ConstantTable2.ConstantHashValue(3498))
            Fills(13).SetSolid(ConstantTable2.ConstantHashValue(3463))

            ' Fills 13 to 20 use keys 3463 to 3470, which the pattern, pattern-colour and gradient
            ' blocks below also use.
            Fills(14).SetSolid(ConstantTable2.ConstantHashValue(3464))
            Fills(15).SetSolid(ConstantTable2.ConstantHashValue(3465))
            Fills(16).SetSolid(ConstantTable2.ConstantHashValue(3466))
            Fills(17).SetSolid(ConstantTable2.ConstantHashValue(3467))

            Fills(18).SetSolid(ConstantTable2.ConstantHashValue(3468))
            Fills(19).SetSolid(ConstantTable2.ConstantHashValue(3469))
            Fills(20).SetSolid(ConstantTable2.ConstantHashValue(3470))
            Fills(21).SetSolid(ConstantTable2.ConstantHashValue(3499))

            ' Fill 22 is the only entry set from a System.Drawing.Color rather than from a key or
            ' -1.
            Fills(22).SetColor(System.Drawing.Color.Black)
            Fills(23).SetSolid(ConstantTable2.ConstantHashValue(3477))
            Fills(24).SetSolid(ConstantTable2.ConstantHashValue(3478))
            Fills(25).SetSolid(ConstantTable2.ConstantHashValue(3479))

            Fills(26).SetSolid(ConstantTable2.ConstantHashValue(3480))
            Fills(27).SetSolid(ConstantTable2.ConstantHashValue(3488))
            Fills(28).SetSolid(ConstantTable2.ConstantHashValue(3481))
            Fills(29).SetSolid(ConstantTable2.ConstantHashValue(3482))

            Fills(30).SetSolid(ConstantTable2.ConstantHashValue(3489))
            ' Fills 31 to 40 are patterns with -1 as the second argument. Fill n uses key 3430 +
            ' n, so Fills(35) gets key 3465.
            Fills(31).SetPattern(ConstantTable2.ConstantHashValue(3461), -1)
            Fills(32).SetPattern(ConstantTable2.ConstantHashValue(3462), -1)
            Fills(33).SetPattern(ConstantTable2.ConstantHashValue(3463), -1)

            Fills(34).SetPattern(ConstantTable2.ConstantHashValue(3464), -1)
            Fills(35).SetPattern(ConstantTable2.ConstantHashValue(3465), -1)
            Fills(36).SetPattern(ConstantTable2.ConstantHashValue(3466), -1)
            Fills(37).SetPattern(ConstantTable2.ConstantHashValue(3467), -1)

            Fills(38).SetPattern(ConstantTable2.ConstantHashValue(3468), -1)
            Fills(39).SetPattern(ConstantTable2.ConstantHashValue(3469), -1)
            Fills(40).SetPattern(ConstantTable2.ConstantHashValue(3470), -1)
            ' Fills 41 to 50 pass the same key as the first and third argument. Fill n uses key
            ' 3420 + n, so Fills(45) gets 3465 twice.
            Fills(41).SetPatternColors(ConstantTable2.ConstantHashValue(3461), -1, ConstantTable2.ConstantHashValue(3461))

            Fills(42).SetPatternColors(ConstantTable2.ConstantHashValue(3462), -1, ConstantTable2.ConstantHashValue(3462))
            Fills(43).SetPatternColors(ConstantTable2.ConstantHashValue(3463), -1, ConstantTable2.ConstantHashValue(3463))
            Fills(44).SetPatternColors(ConstantTable2.ConstantHashValue(3464), -1, ConstantTable2.ConstantHashValue(3464))
            Fills(45).SetPatternColors(ConstantTable2.ConstantHashValue(3465), -1, ConstantTable2.ConstantHashValue(3465))

            Fills(46).SetPatternColors(ConstantTable2.ConstantHashValue(3466), -1, ConstantTable2.ConstantHashValue(3466))
            Fills(47).SetPatternColors(ConstantTable2.ConstantHashValue(3467), -1, ConstantTable2.ConstantHashValue(3467))
            Fills(48).SetPatternColors(ConstantTable2.ConstantHashValue(3468), -1, ConstantTable2.ConstantHashValue(3468))
            Fills(49).SetPatternColors(ConstantTable2.ConstantHashValue(3469), -1, ConstantTable2.ConstantHashValue(3469))

            Fills(50).SetPatternColors(ConstantTable2.ConstantHashValue(3470), -1, ConstantTable2.ConstantHashValue(3470))
            ' Fills 51 to 60 share a first argument of 7, the single values 15, 12 and 12, and a
            ' trailing -1. Only the key changes, as 3410 + n, so Fills(55) gets 3465.
            Fills(51).SetGradient(7, ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(12), ConstantTable2.ConstantSingleValue(12), ConstantTable2.ConstantHashValue(3461), -1)
            Fills(52).SetGradient(7, ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(12), ConstantTable2.ConstantSingleValue(12), ConstantTable2.ConstantHashValue(3462), -1)
            Fills(53).SetGradient(7, ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(12), ConstantTable2.ConstantSingleValue(12), ConstantTable2.ConstantHashValue(3463), -1)

            Fills(54).SetGradient(7, ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(12), ConstantTable2.ConstantSingleValue(12), ConstantTable2.ConstantHashValue(3464), -1)
            Fills(55).SetGradient(7, ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(12), ConstantTable2.ConstantSingleValue(12), ConstantTable2.ConstantHashValue(3465), -1)
            Fills(56).SetGradient(7, ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(12), ConstantTable2.ConstantSingleValue(12), ConstantTable2.ConstantHashValue(3466), -1)
            Fills(57).SetGradient(7, ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(12), ConstantTable2.ConstantSingleValue(12), ConstantTable2.ConstantHashValue(3467), -1)

            Fills(58).SetGradient(7, ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(12), ConstantTable2.ConstantSingleValue(12), ConstantTable2.ConstantHashValue(3468), -1)
            Fills(59).SetGradient(7, ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(12), ConstantTable2.ConstantSingleValue(12), ConstantTable2.ConstantHashValue(3469), -1)
            Fills(60).SetGradient(7, ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(12), ConstantTable2.ConstantSingleValue(12), ConstantTable2.ConstantHashValue(3470), -1)
            ' Fills 61 to 65 each take one single value and six keys. Fills 64 and 65 alternate
            ' between two keys, three times each.
            Fills(61).SetMultiGradient(ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantHashValue(3471), ConstantTable2.ConstantHashValue(3472), ConstantTable2.ConstantHashValue(3473), ConstantTable2.ConstantHashValue(3474), ConstantTable2.ConstantHashValue(3475), ConstantTable2.ConstantHashValue(3476))

            Fills(62).SetMultiGradient(ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantHashValue(3463), ConstantTable2.ConstantHashValue(3464), ConstantTable2.ConstantHashValue(3465), ConstantTable2.ConstantHashValue(3466), ConstantTable2.ConstantHashValue(3468), ConstantTable2.ConstantHashValue(3469))
            Fills(63).SetMultiGradient(ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantHashValue(3477), ConstantTable2.ConstantHashValue(3478), ConstantTable2.ConstantHashValue(3479), ConstantTable2.ConstantHashValue(3480), ConstantTable2.ConstantHashValue(3481), ConstantTable2.ConstantHashValue(3482))
            Fills(64).SetMultiGradient(ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantHashValue(3463), ConstantTable2.ConstantHashValue(3465), ConstantTable2.ConstantHashValue(3463), ConstantTable2.ConstantHashValue(3465), ConstantTable2.ConstantHashValue(3463), ConstantTable2.ConstantHashValue(3465))
            Fills(65).SetMultiGradient(ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantHashValue(3468), ConstantTable2.ConstantHashValue(3465), ConstantTable2.ConstantHashValue(3468), ConstantTable2.ConstantHashValue(3465), ConstantTable2.ConstantHashValue(3468), ConstantTable2.ConstantHashValue(3465))

            ' Fills 66 to 69 all use key 3462 and differ only in the first argument (2 or 0) and
            ' the first single value (15, 28, 27 or 28).
            Fills(66).SetGradient(2, ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(12), ConstantTable2.ConstantSingleValue(12), ConstantTable2.ConstantHashValue(3462), -1)
            Fills(67).SetGradient(2, ConstantTable2.ConstantSingleValue(28), ConstantTable2.ConstantSingleValue(12), ConstantTable2.ConstantSingleValue(12), ConstantTable2.ConstantHashValue(3462), -1)
            Fills(68).SetGradient(0, ConstantTable2.ConstantSingleValue(27), ConstantTable2.ConstantSingleValue(12), ConstantTable2.ConstantSingleValue(12), ConstantTable2.ConstantHashValue(3462), -1)
            Fills(69).SetGradient(0, ConstantTable2.ConstantSingleValue(28), ConstantTable2.ConstantSingleValue(12), ConstantTable2.ConstantSingleValue(12), ConstantTable2.ConstantHashValue(3462), -1)

            ' Fill 70 has the same arguments as fill 52 with the last two swapped: -1 comes first
            ' and key 3462 comes last.
            Fills(70).SetGradient(7, ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(12), ConstantTable2.ConstantSingleValue(12), -1, ConstantTable2.ConstantHashValue(3462))

            ' Fills Labels2(1) to Labels2(20) from one section. Each key is a fixed table string
            ' followed by the index; for i = 7 the key ends in "7".
            For i = 1 To MaxCount2
                Key = StringTable.GetString(1348089) & Trim(CStr(i))
                Section = StringTable.GetString(1348085)
                ApplyFillSetting(Section, Key, Labels2(i))
            Next
        End Sub
        ''' <summary>
        ''' Upper bound of Fills, and the highest fill index that Initialize assigns.
        ''' </summary>
        Public MaxIndex As Integer
        ''' <summary>
        ''' Upper bound of Labels2, and the last index of the settings loop.
        ''' </summary>
        Public MaxCount2 As Integer
        Public Labels2() As FillStructure
        Public Fills() As FillStructure
    End Structure

    ''' <summary>
    ''' Holds coordinates as one flat array of alternating X and Y values, with Size4 giving twice
    ''' the number of points.
    ''' </summary>
    Public Structure GradientRow
        ''' <summary>
        ''' Copies the first Count (X, Y) pairs into Values4 in the order X1, Y1, X2, Y2 and so on,
        ''' and ignores the remaining arguments. For example, Count = 3 gives six values, X1 to Y3,
        ''' and Size4 = 6. Count values from 0 to 8 are handled.
        ''' </summary>
        Friend Sub BuildValues(ByVal Count As Integer, ByVal X1 As Single, ByVal Y1 As Single, ByVal X2 As Single, ByVal Y2 As Single, ByVal X3 As Single, ByVal Y3 As Single, _
                               ByVal X4 As Single, ByVal Y4 As Single, ByVal X5 As Single, ByVal Y5 As Single, ByVal X6 As Single, ByVal Y6 As Single, ByVal X7 As Single, _
                               ByVal Y7 As Single, ByVal X8 As Single, ByVal Y8 As Single)
            ' Size4 is set before the Select. A Count outside 0 to 8 matches no case, so it still
            ' changes Size4 (for example, 9 gives 18) while Values4 keeps its previous array.
            Size4 = Count + Count

            Select Case Count
                Case 0
                    ' With Count 0, Size4 is 0, so ReDim leaves a single zeroed element rather
                    ' than an empty array. Size4 then no longer equals the array length.
                    ReDim Values4(Size4)
                Case 1
                    Dim aPolygonArray(1) As Single
                    aPolygonArray(0) = X1
                    aPolygonArray(1) = Y1
                    ' Each case builds a new local array and points Values4 at it, so any array
                    ' from an earlier call is not written over.
                    Values4 = aPolygonArray
                Case 2
                    Dim aPolygonArray(3) As Single
                    aPolygonArray(0) = X1
                    aPolygonArray(1) = Y1
                    aPolygonArray(2) = X2
                    aPolygonArray(3) = Y2
                    Values4 = aPolygonArray
                Case 3
                    Dim aPolygonArray(5) As Single
                    aPolygonArray(0) = X1
                    aPolygonArray(1) = Y1
                    aPolygonArray(2) = X2
                    aPolygonArray(3) = Y2
                    aPolygonArray(4) = X3
                    aPolygonArray(5) = Y3
                    Values4 = aPolygonArray
                Case 4
                    Dim aPolygonArray(7) As Single
                    aPolygonArray(0) = X1
                    aPolygonArray(1) = Y1
                    aPolygonArray(2) = X2
                    aPolygonArray(3) = Y2
                    aPolygonArray(4) = X3
                    aPolygonArray(5) = Y3
                    aPolygonArray(6) = X4
                    aPolygonArray(7) = Y4
                    Values4 = aPolygonArray
                Case 5
                    Dim aPolygonArray(9) As Single
                    aPolygonArray(0) = X1
                    aPolygonArray(1) = Y1
                    aPolygonArray(2) = X2
                    aPolygonArray(3) = Y2
                    aPolygonArray(4) = X3
                    aPolygonArray(5) = Y3
                    aPolygonArray(6) = X4
                    aPolygonArray(7) = Y4
                    aPolygonArray(8) = X5
                    aPolygonArray(9) = Y5
                    Values4 = aPolygonArray
                Case 6
                    Dim aPolygonArray(11) As Single
                    aPolygonArray(0) = X1
                    aPolygonArray(1) = Y1
                    aPolygonArray(2) = X2
                    aPolygonArray(3) = Y2
                    aPolygonArray(4) = X3
                    aPolygonArray(5) = Y3
                    aPolygonArray(6) = X4
                    aPolygonArray(7) = Y4
                    aPolygonArray(8) = X5
                    aPolygonArray(9) = Y5
                    aPolygonArray(10) = X6
                    aPolygonArray(11) = Y6
                    Values4 = aPolygonArray
                Case 7
                    Dim aPolygonArray(13) As Single
                    aPolygonArray(0) = X1
                    aPolygonArray(1) = Y1
                    aPolygonArray(2) = X2
                    aPolygonArray(3) = Y2
                    aPolygonArray(4) = X3
                    aPolygonArray(5) = Y3
                    aPolygonArray(6) = X4
                    aPolygonArray(7) = Y4
                    aPolygonArray(8) = X5
                    aPolygonArray(9) = Y5
                    aPolygonArray(10) = X6
                    aPolygonArray(11) = Y6
                    aPolygonArray(12) = X7
                    aPolygonArray(13) = Y7
                    Values4 = aPolygonArray
                Case 8
                    Dim aPolygonArray(15) As Single
                    aPolygonArray(0) = X1
                    aPolygonArray(1) = Y1
                    aPolygonArray(2) = X2
                    aPolygonArray(3) = Y2
                    aPolygonArray(4) = X3
                    aPolygonArray(5) = Y3
                    aPolygonArray(6) = X4
                    aPolygonArray(7) = Y4
                    aPolygonArray(8) = X5
                    aPolygonArray(9) = Y5
                    aPolygonArray(10) = X6
                    aPolygonArray(11) = Y6
                    aPolygonArray(12) = X7
                    aPolygonArray(13) = Y7
                    aPolygonArray(14) = X8
                    aPolygonArray(15) = Y8
                    Values4 = aPolygonArray
            End Select

        End Sub
        ''' <summary>
        ''' Twice the requested point count, even when Values4 was not replaced.
        ''' </summary>
        Public Size4 As Integer
        Public Values4() As Single
    End Structure

    ''' <summary>
    ''' Flags that mark which symbol properties are active, together with a fill change type and the
    ''' symbol that carries the values. It can be serialized and copied through ICloneable.
    ''' </summary>
    <Serializable()> _
    Friend Structure SymbolChangeAllStructure
        Implements System.ICloneable

        ''' <summary>
        ''' Copied by Clone together with the other fields. Nothing shown here sets it.
        ''' </summary>
        Public Initialized As Boolean

        Public SymbolShapeActive As Boolean
        Public SymbolFillActive As Boolean
        Public SymbolTransparencyActive As Boolean
        Public SymbolSizeActive As Boolean
        Public BorderWidthActive As Boolean
        Public BorderColorActive As Boolean
        Public BorderTransparencyActive As Boolean


        Public FillChangeType As Integer

        Public Symbol As SymbolStructure


#Region "Clone"

        ''' <summary>
        ''' Copies all nine scalar fields by value and replaces Symbol with the result of
        ''' Symbol.Clone, so the copy's symbol is a separate object. The result is boxed as Object,
        ''' so callers must convert it back to SymbolChangeAllStructure.
        ''' </summary>
        Friend Shadows Function Clone() As Object Implements System.ICloneable.Clone
            ' A local structure starts with default field values, and every field is assigned
            ' below before it is returned.
            Dim NewStructure As SymbolChangeAllStructure
            NewStructure.Initialized = Initialized
            NewStructure.SymbolShapeActive = SymbolShapeActive
            NewStructure.SymbolTransparencyActive = SymbolTransparencyActive
            NewStructure.BorderTransparencyActive = BorderTransparencyActive
            NewStructure.SymbolFillActive = SymbolFillActive
            NewStructure.FillChangeType = FillChangeType
            NewStructure.BorderColorActive = BorderColorActive
            NewStructure.BorderWidthActive = BorderWidthActive
            NewStructure.SymbolSizeActive = SymbolSizeActive
            Dim TempClone As Object
            Dim NewClone As SymbolStructure
            TempClone = Symbol.Clone
            ' If Symbol.Clone returns Nothing, a newly constructed SymbolStructure is stored in
            ' the copy in its place.
            If TempClone Is Nothing Then
                NewClone = New SymbolStructure
            Else
                ' CType throws InvalidCastException if Symbol.Clone returns an object that is not
                ' a SymbolStructure.
                NewClone = CType(TempClone, SymbolStructure)
            End If
            NewStructure.Symbol = NewClone
            Return NewStructure

        End Function
#End Region

    End Structure

    Partial Public Structure SymbolList
        Implements System.ICloneable
        ''' <summary>
        ''' Copied as-is by Clone.
        ''' </summary>
        Public Mode As Integer
        ''' <summary>
        ''' Upper bound of Symbols, not the element count. For example, 3 means four symbols, at
        ''' indices 0 to 3.
        ''' </summary>
        Public Count5 As Integer
        Public Symbols() As SymbolStructure

        ''' <summary>
        ''' Makes a new Symbols array of Count5 + 1 slots and fills it with clones of each source
        ''' element. The copy therefore shares no array with the original. Symbols must have at
        ''' least Count5 + 1 elements, or the loop throws IndexOutOfRangeException.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim NewList As SymbolList
            Dim i As Integer
            NewList.Mode = Mode
            NewList.Count5 = Count5
            ' When Count5 is -1, ReDim makes an empty array and the loop below does not run.
            ReDim NewList.Symbols(NewList.Count5)
            For i = 0 To NewList.Count5
                ' Each element is cloned and converted back, so a clone of a type other than
                ' SymbolStructure throws here.
                NewList.Symbols(i) = CType(Symbols(i).Clone, SymbolStructure)
            Next
            Return NewList
        End Function
    End Structure

End Module
