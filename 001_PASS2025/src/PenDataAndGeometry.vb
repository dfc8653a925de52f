''' <summary>
''' Reads a list of numbers from a text line into a caller's storage array, and supplies geometry
''' helpers for pen strokes: sine and cosine of a scaled angle, clamping and flag selection, cap
''' presets, and bounding boxes of extended line segments. ApplyPenCapPreset maps a cap type number
''' to a fixed set of ConstantTable2 entries and writes them into a PenCapAdjStructure through
''' SetPenCapValues. ComputeJoinPoints then reads the ExtraWidth and ExtraLength of a start and an
''' end structure. It calls ComputeOffsetIntersection once per end to move each endpoint along the
''' segment's line, then boxes the corners found across the stroke at each extended end. A caller
''' therefore fills both cap structures before asking for the bounds, and neither module keeps any
''' state of its own between calls.
''' </summary>
Module PenDataLoader

    ''' <summary>
    ''' Passes lcLine and the text from StringTable.GetString(2527042) to ParseValuesAfterKeyword,
    ''' with ConstantKeyValue(9) and ConstantKeyValue(207) as further arguments. It then hands the
    ''' result to WindowHelpers.CollectNonZeroValues together with lnPos and StorageArray. Both of
    ''' those are ByRef, so any change made there to the position or the array reaches this method's
    ''' caller.
    ''' </summary>
    Public Sub ReadPenData(ByVal lcLine As String, ByRef lnPos As Integer, ByRef StorageArray() As Double)

        Dim values() As Double = Nothing
        Dim count As Integer
        Dim lcWork As String = ""

        ' count starts at ConstantHashValue(0), the same value the guard below treats as nothing
        ' parsed, so a count that comes back unchanged triggers the early return.
        count = ConstantTable2.ConstantHashValue(0)
        ' values and lcWork go into the parser empty, together with count; after the call only
        ' count decides whether values is read at all.
        DelimitedTextParser.ParseValuesAfterKeyword(lcLine, StringTable.GetString(2527042), _
                                                    ConstantTable2.ConstantKeyValue(9), ConstantTable2.ConstantKeyValue(207), _
                                                    count, values, lcWork)
        ' Returns without touching lnPos or StorageArray when count is at or below
        ' ConstantHashValue(0), so values is never passed on when the parse reported no count.
        If count <= ConstantTable2.ConstantHashValue(0) Then
            Return
        End If
        WindowHelpers.CollectNonZeroValues(count, values, lnPos, StorageArray)
    End Sub

End Module

''' <summary>
''' No member here keeps state between calls; each one works only from its arguments, values read
''' from ConstantTable2 and the helper calls shown.
''' </summary>
Module PenGeometry

    ''' <summary>
    ''' Math.Cos expects radians, so the angle is first divided by ConstantKeyValue(229) and
    ''' multiplied by ConstantKeyValue(228). SineDegrees applies the same scaling, so changing
    ''' either constant changes all four overloads at once.
    ''' </summary>
    Public Function CosineDegrees(ByVal BeDegrees As Double) As Double
        Return Math.Cos(BeDegrees / ConstantTable2.ConstantKeyValue(229) * ConstantTable2.ConstantKeyValue(228))
    End Function
    ''' <summary>
    ''' In VB the / operator always yields a floating result, so the Integer overload does no
    ''' integer division: an input of 45 is divided as 45.0 and gives the same result as the Double
    ''' overload.
    ''' </summary>
    Public Function CosineDegrees(ByVal BeDegrees As Integer) As Double
        Return Math.Cos(BeDegrees / ConstantTable2.ConstantKeyValue(229) * ConstantTable2.ConstantKeyValue(228))
    End Function
    ''' <summary>
    ''' Uses exactly the same angle scaling as CosineDegrees, so for any input the squares of the
    ''' two results sum to 1 within rounding, which callers pairing them rely on.
    ''' </summary>
    Public Function SineDegrees(ByVal BeDegrees As Double) As Double
        Return Math.Sin(BeDegrees / ConstantTable2.ConstantKeyValue(229) * ConstantTable2.ConstantKeyValue(228))
    End Function
    Public Function SineDegrees(ByVal BeDegrees As Integer) As Double
        Return Math.Sin(BeDegrees / ConstantTable2.ConstantKeyValue(229) * ConstantTable2.ConstantKeyValue(228))
    End Function
    ''' <summary>
    ''' Returns ReA for flag 0 and ReB for flag ConstantHashValue(1). A flag matching neither case
    ''' falls through the Select with ReT still at its Single default of 0, so the result is 0
    ''' rather than either input.
    ''' </summary>
    Public Function SelectFloatByFlag(ByVal ReVa As Integer, ByVal ReA As Single, ByVal ReB As Single) As Single
        Dim ReT As Single
        Select Case ReVa
            Case 0
                ReT = ReA
            Case ConstantTable2.ConstantHashValue(1)
                ReT = ReB
        End Select
        Return ReT
    End Function

    ''' <summary>
    ''' Applies the low bound before the high bound, so Vala = 12, LoL = 0, HiL = 10 gives 10, and
    ''' Vala = -3 gives 0. When LoL exceeds HiL the result always ends at HiL, because the high
    ''' check runs last.
    ''' </summary>
    Public Function ClampFloat(ByVal Vala As Single, ByVal LoL As Single, ByVal HiL As Single) As Single

        'limits "Vala" between "LoL" and "HiL"
        ClampFloat = Vala
        If ClampFloat < LoL Then ClampFloat = LoL
        If ClampFloat > HiL Then ClampFloat = HiL

    End Function
    ''' <summary>
    ''' Cases 0 and 1 share one rule and cases 2 and 3 share another. A ValA outside 0 to 3 matches
    ''' no case and returns the function's default of 0.
    ''' </summary>
    Public Function ResolveCapSize(ByVal ValA As Integer, ByVal ValB As Integer) As Single
        Select Case ValA
            Case 0
                ' For ValA 0 or 1, ValB is kept only when it is strictly above
                ' ConstantHashValue(1); an equal or smaller value falls back to
                ' ConstantFloatValue(0).
                If ValB > ConstantTable2.ConstantHashValue(1) Then
                    ResolveCapSize = ValB
                Else
                    ResolveCapSize = ConstantTable2.ConstantFloatValue(0)
                End If
            Case 1
                If ValB > ConstantTable2.ConstantHashValue(1) Then
                    ResolveCapSize = ValB
                Else
                    ResolveCapSize = ConstantTable2.ConstantFloatValue(0)
                End If
            Case 3
                ' For ValA 2 or 3 the test is reversed and uses ConstantHashValue(2). A ValB at or
                ' below it is replaced by ConstantFloatValue(3), and larger values pass through
                ' converted to Single.
                If ValB <= ConstantTable2.ConstantHashValue(2) Then
                    ResolveCapSize = ConstantTable2.ConstantFloatValue(3)
                Else
                    ResolveCapSize = ValB
                End If
            Case 2
                If ValB <= ConstantTable2.ConstantHashValue(2) Then
                    ResolveCapSize = ConstantTable2.ConstantFloatValue(3)
                Else
                    ResolveCapSize = ValB
                End If
        End Select

    End Function

    ''' <summary>
    ''' Turns a start and an extent into a low and a high value; startValue and extent are ByRef but
    ''' only read. If both exceed ConstantFloatValue(15), low is the start and high is start plus
    ''' extent, e.g. 3 and 4 give 3 and 7. If only the start exceeds it, both outputs equal the
    ''' start. Otherwise the outputs are ConstantFloatValue(15) and extent when extent exceeds
    ''' ConstantKeyValue(5), and ConstantFloatValue(15) for both when it does not.
    ''' </summary>
    Public Sub ComputeBoundsCorners(ByRef startValue As Single, ByRef extent As Single, _
                                    ByRef lowValue As Single, ByRef highValue As Single)
        If startValue > ConstantTable2.ConstantFloatValue(15) Then
            If extent > ConstantTable2.ConstantFloatValue(15) Then
                lowValue = startValue
                highValue = startValue + extent
                Return
            End If
            lowValue = startValue
            highValue = startValue
            Return
        End If
        If extent > ConstantTable2.ConstantKeyValue(5) Then
            lowValue = ConstantTable2.ConstantFloatValue(15)
            highValue = extent
            Return
        End If
        lowValue = ConstantTable2.ConstantFloatValue(15)
        highValue = ConstantTable2.ConstantFloatValue(15)
    End Sub

    ''' <summary>
    ''' Holds the cap settings for one end of a stroke, filled by SetPenCapValues; ComputeJoinPoints
    ''' reads only ExtraWidth and ExtraLength from it. Marked Serializable, so renaming or
    ''' reordering its fields can affect data already serialized with it.
    ''' </summary>
    <Serializable>
    Public Structure PenCapAdjStructure
        Dim CapWidth As Single
        Dim CapLength As Single
        ''' <summary>
        ''' Set by ApplyPenCapPreset to ConstantHashValue(0) for type 0, and to
        ''' ConstantHashValue(1), (2) or (12) for the other types.
        ''' </summary>
        Dim LCType As Integer
        ''' <summary>
        ''' ComputeJoinPoints multiplies this by the stroke offset to get the distance its end is
        ''' moved along the segment's line.
        ''' </summary>
        Dim ExtraLength As Single
        ''' <summary>
        ''' ComputeJoinPoints compares this between the two ends; the larger value, times the line
        ''' width, becomes the offset that sets both the extension distance and the half-width.
        ''' </summary>
        Dim ExtraWidth As Single
    End Structure

    ''' <summary>
    ''' Fills PCA with one of 41 fixed presets chosen by PenCapType 0 to 40; a type outside that
    ''' range leaves PCA exactly as the caller passed it. Every row goes through SetPenCapValues,
    ''' whose argument order is LCType, CapWidth, CapLength, ExtraWidth, ExtraLength. That differs
    ''' from the structure's field order, so check each argument's position when editing a row.
    ''' </summary>
    Public Sub ApplyPenCapPreset(ByVal PenCapType As Integer, ByRef PCA As PenCapAdjStructure, _
                                 ByVal LineBeginSW As Integer)

        Select Case PenCapType
            ' Type 0 has a single row and ignores LineBeginSW. For every other type, LineBeginSW
            ' equal to ConstantHashValue(1) selects the first row of the pair, and any other value
            ' selects the second.
            Case 0
                SetPenCapValues(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(15), PCA)
            ' Types 1 to 10 share LCType ConstantHashValue(1) and ExtraWidth
            ' ConstantFloatValue(15). The first row uses ConstantFloatValue(15) as CapLength,
            ' while the second uses ConstantFloatValue(30) for types 1 to 5 and
            ' ConstantFloatValue(35) for types 6 to 10.
            Case 1
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(29), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(15), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(29), ConstantTable2.ConstantFloatValue(30), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(2), PCA)
                End If
            Case 2
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(16), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(15), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(16), ConstantTable2.ConstantFloatValue(30), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(2), PCA)
                End If
            Case 3
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(31), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(15), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(31), ConstantTable2.ConstantFloatValue(30), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(2), PCA)
                End If
            Case 4
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(32), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(15), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(32), ConstantTable2.ConstantFloatValue(30), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(2), PCA)
                End If
            Case 5
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(33), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(15), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(33), ConstantTable2.ConstantFloatValue(30), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(34), PCA)
                End If
            Case 6
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(34), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(0), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(34), ConstantTable2.ConstantFloatValue(35), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(0), PCA)
                End If
            Case 7
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(29), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(0), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(29), ConstantTable2.ConstantFloatValue(35), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(0), PCA)
                End If
            Case 8
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(36), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(0), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(36), ConstantTable2.ConstantFloatValue(35), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(0), PCA)
                End If
            Case 9
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(16), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(0), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(16), ConstantTable2.ConstantFloatValue(35), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(0), PCA)
                End If
            Case 10
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(37), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(15), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(37), ConstantTable2.ConstantFloatValue(35), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(38), PCA)
                End If
            ' Types 11 to 15 use ConstantFloatValue(39) as CapLength in both rows. LineBeginSW
            ' therefore changes only ExtraLength here, from ConstantFloatValue(0) to
            ' ConstantFloatValue(40), and type 15 passes the same values in both rows.
            Case 11
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(3), ConstantTable2.ConstantFloatValue(39), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(0), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(3), ConstantTable2.ConstantFloatValue(39), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(40), PCA)
                End If
            Case 12
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(20), ConstantTable2.ConstantFloatValue(39), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(0), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(20), ConstantTable2.ConstantFloatValue(39), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(40), PCA)
                End If
            Case 13
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(29), ConstantTable2.ConstantFloatValue(39), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(0), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(29), ConstantTable2.ConstantFloatValue(39), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(40), PCA)
                End If
            Case 14
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(41), ConstantTable2.ConstantFloatValue(39), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(0), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(41), ConstantTable2.ConstantFloatValue(39), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(40), PCA)
                End If
            Case 15
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(42), ConstantTable2.ConstantFloatValue(39), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(0), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(42), ConstantTable2.ConstantFloatValue(39), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(0), PCA)
                End If
            ' Types 16 to 19 pass identical rows for both values of LineBeginSW. They use LCType
            ' ConstantHashValue(2) for type 16 and ConstantHashValue(12) for types 17 to 19.
            Case 16
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantFloatValue(3), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(15), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantFloatValue(3), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(15), PCA)
                End If
            Case 17
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantFloatValue(20), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(15), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantFloatValue(20), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(15), PCA)
                End If
            Case 18
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantFloatValue(43), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(15), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantFloatValue(43), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(15), PCA)
                End If
            Case 19
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantFloatValue(42), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(15), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantFloatValue(42), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(15), PCA)
                End If
            ' In types 20 to 25 the two rows differ only in ExtraWidth: ConstantFloatValue(2) in
            ' the first row and ConstantFloatValue(0) in the second, except type 24, whose second
            ' row uses ConstantFloatValue(38).
            Case 20
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantFloatValue(44), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(2), ConstantTable2.ConstantFloatValue(15), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantFloatValue(44), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(0), ConstantTable2.ConstantFloatValue(15), PCA)
                End If
            Case 21
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantFloatValue(45), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(2), ConstantTable2.ConstantFloatValue(15), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantFloatValue(45), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(0), ConstantTable2.ConstantFloatValue(15), PCA)
                End If
            Case 22
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantFloatValue(3), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(2), ConstantTable2.ConstantFloatValue(15), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantFloatValue(3), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(0), ConstantTable2.ConstantFloatValue(15), PCA)
                End If
            Case 23
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantFloatValue(20), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(2), ConstantTable2.ConstantFloatValue(15), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantFloatValue(20), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(0), ConstantTable2.ConstantFloatValue(15), PCA)
                End If
            Case 24
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantFloatValue(29), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(2), ConstantTable2.ConstantFloatValue(15), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantFloatValue(29), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(38), ConstantTable2.ConstantFloatValue(15), PCA)
                End If
            Case 25
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantFloatValue(41), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(2), ConstantTable2.ConstantFloatValue(15), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantFloatValue(41), ConstantTable2.ConstantFloatValue(15), ConstantTable2.ConstantFloatValue(0), ConstantTable2.ConstantFloatValue(15), PCA)
                End If
            ' Types 26 to 30 keep CapLength and ExtraLength at ConstantFloatValue(2) and vary
            ' ExtraWidth; both rows are the same for types 26 and 28.
            Case 26
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(20), ConstantTable2.ConstantFloatValue(2), ConstantTable2.ConstantFloatValue(3), ConstantTable2.ConstantFloatValue(2), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(20), ConstantTable2.ConstantFloatValue(2), ConstantTable2.ConstantFloatValue(3), ConstantTable2.ConstantFloatValue(2), PCA)
                End If
            Case 27
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(42), ConstantTable2.ConstantFloatValue(2), ConstantTable2.ConstantFloatValue(46), ConstantTable2.ConstantFloatValue(2), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(42), ConstantTable2.ConstantFloatValue(2), ConstantTable2.ConstantFloatValue(47), ConstantTable2.ConstantFloatValue(2), PCA)
                End If
            Case 28
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(6), ConstantTable2.ConstantFloatValue(2), ConstantTable2.ConstantFloatValue(41), ConstantTable2.ConstantFloatValue(2), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(6), ConstantTable2.ConstantFloatValue(2), ConstantTable2.ConstantFloatValue(41), ConstantTable2.ConstantFloatValue(2), PCA)
                End If
            Case 29
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(25), ConstantTable2.ConstantFloatValue(2), ConstantTable2.ConstantFloatValue(42), ConstantTable2.ConstantFloatValue(2), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(25), ConstantTable2.ConstantFloatValue(2), ConstantTable2.ConstantFloatValue(48), ConstantTable2.ConstantFloatValue(2), PCA)
                End If
            Case 30
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(24), ConstantTable2.ConstantFloatValue(2), ConstantTable2.ConstantFloatValue(49), ConstantTable2.ConstantFloatValue(2), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantFloatValue(24), ConstantTable2.ConstantFloatValue(2), ConstantTable2.ConstantFloatValue(5), ConstantTable2.ConstantFloatValue(2), PCA)
                End If
            ' In types 31 to 40 every row passes the same table entry for ExtraWidth and
            ' ExtraLength. LCType is ConstantHashValue(2) for types 31 and 36 and
            ' ConstantHashValue(12) for the rest. The first rows of types 32 and 37 match, as do
            ' those of types 33 and 38.
            Case 31
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantFloatValue(50), ConstantTable2.ConstantFloatValue(30), ConstantTable2.ConstantFloatValue(51), ConstantTable2.ConstantFloatValue(51), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantFloatValue(50), ConstantTable2.ConstantFloatValue(30), ConstantTable2.ConstantFloatValue(0), ConstantTable2.ConstantFloatValue(0), PCA)
                End If
            Case 32
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantFloatValue(20), ConstantTable2.ConstantFloatValue(52), ConstantTable2.ConstantFloatValue(3), ConstantTable2.ConstantFloatValue(3), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantFloatValue(20), ConstantTable2.ConstantFloatValue(50), ConstantTable2.ConstantFloatValue(50), ConstantTable2.ConstantFloatValue(50), PCA)
                End If
            Case 33
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantFloatValue(43), ConstantTable2.ConstantFloatValue(53), ConstantTable2.ConstantFloatValue(54), ConstantTable2.ConstantFloatValue(54), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantFloatValue(43), ConstantTable2.ConstantFloatValue(34), ConstantTable2.ConstantFloatValue(3), ConstantTable2.ConstantFloatValue(3), PCA)
                End If
            Case 34
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantFloatValue(42), ConstantTable2.ConstantFloatValue(36), ConstantTable2.ConstantFloatValue(47), ConstantTable2.ConstantFloatValue(47), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantFloatValue(42), ConstantTable2.ConstantFloatValue(20), ConstantTable2.ConstantFloatValue(55), ConstantTable2.ConstantFloatValue(55), PCA)
                End If
            Case 35
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantFloatValue(56), ConstantTable2.ConstantFloatValue(43), ConstantTable2.ConstantFloatValue(57), ConstantTable2.ConstantFloatValue(57), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantFloatValue(56), ConstantTable2.ConstantFloatValue(58), ConstantTable2.ConstantFloatValue(34), ConstantTable2.ConstantFloatValue(34), PCA)
                End If
            Case 36
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantFloatValue(3), ConstantTable2.ConstantFloatValue(59), ConstantTable2.ConstantFloatValue(51), ConstantTable2.ConstantFloatValue(51), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantFloatValue(3), ConstantTable2.ConstantFloatValue(60), ConstantTable2.ConstantFloatValue(0), ConstantTable2.ConstantFloatValue(0), PCA)
                End If
            Case 37
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantFloatValue(20), ConstantTable2.ConstantFloatValue(52), ConstantTable2.ConstantFloatValue(3), ConstantTable2.ConstantFloatValue(3), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantFloatValue(20), ConstantTable2.ConstantFloatValue(50), ConstantTable2.ConstantFloatValue(60), ConstantTable2.ConstantFloatValue(60), PCA)
                End If
            Case 38
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantFloatValue(43), ConstantTable2.ConstantFloatValue(53), ConstantTable2.ConstantFloatValue(54), ConstantTable2.ConstantFloatValue(54), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantFloatValue(43), ConstantTable2.ConstantFloatValue(34), ConstantTable2.ConstantFloatValue(39), ConstantTable2.ConstantFloatValue(39), PCA)
                End If
            Case 39
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantFloatValue(42), ConstantTable2.ConstantFloatValue(36), ConstantTable2.ConstantFloatValue(61), ConstantTable2.ConstantFloatValue(61), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantFloatValue(42), ConstantTable2.ConstantFloatValue(20), ConstantTable2.ConstantFloatValue(62), ConstantTable2.ConstantFloatValue(62), PCA)
                End If
            Case 40
                If LineBeginSW = ConstantTable2.ConstantHashValue(1) Then
                    SetPenCapValues(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantFloatValue(56), ConstantTable2.ConstantFloatValue(43), ConstantTable2.ConstantFloatValue(54), ConstantTable2.ConstantFloatValue(54), PCA)
                Else
                    SetPenCapValues(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantFloatValue(56), ConstantTable2.ConstantFloatValue(58), ConstantTable2.ConstantFloatValue(55), ConstantTable2.ConstantFloatValue(55), PCA)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Returns Tickmark.Length only when the tick is active and its Position passes
    ''' PlotDrawingHelpers.IsBetween for ConstantHashValue(0) to ConstantHashValue(2). Every other tick
    ''' contributes ConstantHashValue(0).
    ''' </summary>
    Public Function GetTickmarkLength(ByVal Tickmark As ChartModel.TickmarkStructure) As Integer
        Dim TickLength As Integer = ConstantTable2.ConstantHashValue(0)
        ' Active is tested against ConstantHashValue(0) as a number, so any other value counts as
        ' active.
        If Tickmark.Active <> ConstantTable2.ConstantHashValue(0) Then
            If PlotDrawingHelpers.IsBetween(Tickmark.Position, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2)) Then
                TickLength = Tickmark.Length
            End If
        End If
        Return TickLength
    End Function

    ''' <summary>
    ''' Moves the point (X, Y) along the line through (X, Y) and (Z, N) and returns the new x in CB
    ''' and the new y in CL. Vertical and horizontal lines are handled directly. Otherwise it writes
    ''' the line as y = M x + B, forms a quadratic in x from M, B, X, Y and A, and lets
    ''' ModelCalculations.SolveQuadraticSingle supply two candidate x values.
    ''' </summary>
    Sub ComputeOffsetIntersection(ByVal X As Single, ByVal Y As Single, ByVal Z As Single, _
                                  ByVal N As Single, ByVal A As Single, _
                                  ByRef CB As Single, ByRef CL As Single)
        Dim M As Single, B As Single, C As Single
        Dim D As Single, E As Single
        Dim Root1 As Single, Root2 As Single

        ' A distance at or below ConstantFloatValue(15) returns the point unchanged, so a caller
        ' whose ExtraLength product is that small gets the original endpoint back.
        If A <= ConstantTable2.ConstantFloatValue(15) Then
            CB = X
            CL = Y
            Exit Sub
        End If
        ' X = Z would make Z - X zero in the slope below, so vertical lines are handled here: x
        ' stays and y moves A away from N. For example, X = Z = 5, Y = 0, N = 10, A = 2 gives CB =
        ' 5, CL = -2. If Y also equals N, the else branch moves y up by A.
        If X = Z Then
            CB = X
            If Y < N Then
                CL = Y - A
            Else
                CL = Y + A
            End If
            Exit Sub
        End If
        ' Horizontal lines keep y and move x by A away from Z; for example, X = 4, Z = 9, A = 1
        ' gives CB = 3 and CL = Y.
        If Y = N Then
            CL = Y
            If X < Z Then
                CB = X - A
            Else
                CB = X + A
            End If
            Exit Sub
        End If
        ' M and B describe the line through both points, and E, C and D are the coefficients built
        ' from them. They reach the solver in the order E, C, D, which any change to these
        ' formulas must keep.
        M = (N - Y) / (Z - X)
        B = Y - M * X
        E = M * M + ConstantTable2.ConstantFloatValue(0)
        D = X * X + Y * Y - B * Y * ConstantTable2.ConstantFloatValue(3) + B * B - A * A
        C = (M * B - M * Y - X) * ConstantTable2.ConstantFloatValue(3)
        ModelCalculations.SolveQuadraticSingle(E, C, D, Root1, Root2)
        ' A root equal to ConstantKeyValue(9) is treated as no usable solution. In that case each
        ' coordinate is moved by the full A away from the other point, applying the axis-case rule
        ' to both axes at once.
        If Root1 = ConstantTable2.ConstantKeyValue(9) Or Root2 = ConstantTable2.ConstantKeyValue(9) Then
            If X < Z Then
                CB = X - A
            Else
                CB = X + A
            End If
            If Y < N Then
                CL = Y - A
            Else
                CL = Y + A
            End If
            Exit Sub
        End If
        ' The choice favours the root on the far side of X from Z. When X > Z, Root1 is taken if
        ' it is at or beyond X and Root2 otherwise; the mirror test applies when X <= Z.
        If X > Z Then
            If X <= Root1 Then
                CB = Root1
            Else
                CB = Root2
            End If
        Else
            If X >= Root1 Then
                CB = Root1
            Else
                CB = Root2
            End If
        End If
        ' CL comes from the line equation, so in this branch the returned point always lies on the
        ' line through the two input points.
        CL = B + M * CB
    End Sub

    ''' <summary>
    ''' Computes the axis-aligned box of a stroked segment after both ends are extended by their cap
    ''' structures. It extends each endpoint with ComputeOffsetIntersection, finds the corner points
    ''' across the stroke at each extended end, and returns the minimum and maximum of those
    ''' corners. All four outputs are written on every path.
    ''' </summary>
    Public Sub ComputeJoinPoints(ByVal startX As Single, ByVal startY As Single, ByVal endX As Single, ByVal endY As Single, _
                                 ByVal lineWidth As Single, ByRef startCap As PenCapAdjStructure, ByRef endCap As PenCapAdjStructure, _
                                 ByRef minX As Single, ByRef maxX As Single, ByRef minY As Single, ByRef maxY As Single)
        Dim startOffsetX As Single, endOffsetX As Single, startOffsetY As Single, endOffsetY As Single
        Dim intercept As Single, coefA As Single, coefB As Single, coefC As Single
        Dim root1 As Single, root2 As Single
        Dim x1 As Single, x2 As Single, halfWidth As Single
        Dim y1 As Single, y2 As Single
        Dim x3 As Single, x4 As Single, y3 As Single, y4 As Single
        Dim slope As Single
        Dim offset As Single

        ' The larger ExtraWidth of the two ends sets offset. When the start's ExtraWidth wins but
        ' is not above ConstantFloatValue(15), plain lineWidth is used instead. The end's
        ' ExtraWidth is used without that check, since it is known to exceed the start's. For
        ' example, ExtraWidths 1 and 2 with lineWidth 3 give offset 6.
        If startCap.ExtraWidth >= endCap.ExtraWidth Then
            If startCap.ExtraWidth <= ConstantTable2.ConstantFloatValue(15) Then
                offset = lineWidth
            Else
                offset = startCap.ExtraWidth * lineWidth
            End If
        Else
            offset = endCap.ExtraWidth * lineWidth
        End If
        ' Each end is moved away from the other end by its own ExtraLength times offset. The start
        ' call passes the end point as the reference, and the second call swaps the two points.
        ComputeOffsetIntersection(startX, startY, endX, endY, startCap.ExtraLength * offset, startOffsetX, startOffsetY)
        ' halfWidth is offset divided by ConstantFloatValue(3), and it is the distance used across
        ' the stroke at both ends.
        halfWidth = offset / ConstantTable2.ConstantFloatValue(3)
        ComputeOffsetIntersection(endX, endY, startX, startY, endCap.ExtraLength * offset, endOffsetX, endOffsetY)

        ' Equal extended x values mean a vertical segment. The box then spans x plus and minus
        ' halfWidth and the two end y values, and it is returned directly without the quadratic. A
        ' segment that collapses to one point is caught here first.
        If startOffsetX = endOffsetX Then
            x1 = startOffsetX + halfWidth
            x2 = startOffsetX - halfWidth
            y1 = startOffsetY
            y2 = endOffsetY
            If x1 < x2 Then
                minX = x1
                maxX = x2
            Else
                minX = x2
                maxX = x1
            End If
            If startOffsetY < endOffsetY Then
                minY = startOffsetY
                maxY = endOffsetY
                Return
            End If
            minY = endOffsetY
            maxY = startOffsetY
            Return
        End If

        ' The horizontal counterpart: the box spans y plus and minus halfWidth and the two
        ' extended x values.
        If startOffsetY = endOffsetY Then
            y1 = startOffsetY + halfWidth
            y2 = startOffsetY - halfWidth
            x1 = startOffsetX
            x2 = endOffsetX
            If y1 < y2 Then
                minY = y1
                maxY = y2
            Else
                minY = y2
                maxY = y1
            End If
            If startOffsetX < endOffsetX Then
                minX = startOffsetX
                maxX = endOffsetX
                Return
            End If
            minX = endOffsetX
            maxX = startOffsetX
            Return
        End If

        ' This slope is the negative reciprocal of the segment's own slope, so the lines built
        ' below run perpendicular to the segment through each extended end. The two tests above
        ' guarantee the denominator is nonzero here.
        slope = (endOffsetX - startOffsetX) / (startOffsetY - endOffsetY)

        intercept = startOffsetY - slope * startOffsetX
        coefA = slope * slope + ConstantTable2.ConstantFloatValue(0)
        ' Uses the same coefficient pattern as ComputeOffsetIntersection, centred on the extended
        ' start with halfWidth as the distance; coefB and coefC are assigned in the opposite order
        ' for the end, which does not change the result.
        coefB = ConstantTable2.ConstantFloatValue(3) * (slope * intercept - startOffsetY * slope - startOffsetX)
        coefC = startOffsetX * startOffsetX + startOffsetY * startOffsetY - ConstantTable2.ConstantFloatValue(3) * startOffsetY * intercept + intercept * intercept - halfWidth * halfWidth
        ModelCalculations.SolveQuadraticSingle(coefA, coefB, coefC, root1, root2)
        ' Both roots must differ from ConstantKeyValue(9) to be used. Otherwise both start corners
        ' collapse onto the extended start point, so the box still contains that point.
        If (If(root1 = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And _
           (If(root2 = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
            x1 = root1
            y1 = intercept + slope * x1
            x2 = root2
            y2 = intercept + slope * x2
        Else
            x1 = startOffsetX
            x2 = startOffsetX
            y1 = startOffsetY
            y2 = startOffsetY
        End If

        ' The same perpendicular slope is reused at the end because both ends lie on one segment;
        ' only the intercept is recomputed through the extended end point.
        intercept = endOffsetY - slope * endOffsetX
        coefA = slope * slope + ConstantTable2.ConstantFloatValue(0)
        coefC = endOffsetX * endOffsetX + endOffsetY * endOffsetY - ConstantTable2.ConstantFloatValue(3) * endOffsetY * intercept + intercept * intercept - halfWidth * halfWidth
        coefB = ConstantTable2.ConstantFloatValue(3) * (slope * intercept - endOffsetY * slope - endOffsetX)
        ModelCalculations.SolveQuadraticSingle(coefA, coefB, coefC, root1, root2)
        If (If(root1 = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) And _
           (If(root2 = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0)) Then
            x3 = root1
            y3 = intercept + slope * x3
            x4 = root2
            y4 = intercept + slope * x4
        Else
            x3 = endOffsetX
            x4 = endOffsetX
            y3 = endOffsetY
            y4 = endOffsetY
        End If

        ' The box takes the extremes of all four corners, so it does not depend on which side of
        ' the segment each root falls.
        minX = NumericHelpers.MinOfFourFloats(x1, x2, x3, x4)
        minY = NumericHelpers.MinOfFourFloats(y1, y2, y3, y4)
        maxX = NumericHelpers.MaxOfFourFloats(x1, x2, x3, x4)
        maxY = NumericHelpers.MaxOfFourFloats(y1, y2, y3, y4)
    End Sub

    ''' <summary>
    ''' Copies each argument into the field of the same name. AA is ByRef, so the caller's structure
    ''' itself receives the values rather than a copy.
    ''' </summary>
    Public Sub SetPenCapValues(ByVal LCType As Integer, ByVal CapWidth As Single, ByVal CapLength As Single, _
                               ByVal ExtraWidth As Single, ByVal ExtraLength As Single, ByRef AA As PenCapAdjStructure)
        'Sets the parameters for an individual line end-cap type
        AA.CapWidth = CapWidth
        AA.LCType = LCType
        AA.ExtraWidth = ExtraWidth
        AA.CapLength = CapLength
        AA.ExtraLength = ExtraLength
    End Sub

End Module
