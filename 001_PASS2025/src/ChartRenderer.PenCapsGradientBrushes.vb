' Sets up line-cap geometry and builds gradient fill brushes for chart drawing. ApplyPenCapSetting
' maps a line-cap style code and a frame type to a cap kind and four size factors, and writes them
' into a PenCapAdjStructure2 through SetPenCapParameters. ComputeJoinPoints later reads the
' ExtraWidth and ExtraLength of two such structures to size an axis-aligned box around a capped
' segment. The three brush builders share one pattern: they derive geometry from a FillStructure,
' fill a ColorBlend sized from the gradient's point count, assign it as the brush's interpolation
' colours, and return a clone while disposing the temporaries. Fixed numeric parameters are read
' from ConstantTable2 lookups rather than written inline, so editing one table entry changes every
' branch that reads it.
Imports System.Drawing.Drawing2D

Partial Module ChartRenderer

    ''' <summary>
    ''' Fills MinPenWidthAdjStruct according to LCType (0 to 40) and to whether FrameType equals
    ''' ConstantHashValue(1). The struct is passed ByRef, so the caller's variable is updated in
    ''' place. An LCType outside 0 to 40 matches no Case and leaves the struct exactly as it came
    ''' in, so a reused struct keeps whatever values it already held.
    ''' </summary>
    Public Sub ApplyPenCapSetting(ByVal LCType As Integer, ByRef MinPenWidthAdjStruct As PenCapAdjStructure2, ByVal FrameType As Integer)
        With MinPenWidthAdjStruct
            ' Every call passes its values in a fixed order: cap kind, CapWidth, CapLength,
            ' ExtraWidth, ExtraLength, then the target struct. For example, LCType 3 with a
            ' non-matching FrameType sets cap kind ConstantHashValue(1), CapWidth
            ' ConstantSingleValue(31), CapLength ConstantSingleValue(30), ExtraWidth
            ' ConstantSingleValue(15) and ExtraLength ConstantSingleValue(2).
            Select Case LCType
                Case 0
                    ' Style 0 is the only style that ignores FrameType and the only one that uses
                    ' cap kind ConstantHashValue(0). It puts ConstantSingleValue(15) in all four
                    ' size slots.
                    SetPenCapParameters(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(15), MinPenWidthAdjStruct)
                Case 1
                    ' Styles 1 to 10 share cap kind ConstantHashValue(1). On the matching frame
                    ' their CapLength is ConstantSingleValue(15). Otherwise it is
                    ' ConstantSingleValue(30) for styles 1 to 5 and ConstantSingleValue(35) for
                    ' styles 6 to 10, while CapWidth is what varies from style to style.
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(29), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(15), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(29), ConstantTable2.ConstantSingleValue(30), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(2), MinPenWidthAdjStruct)
                    End If
                Case 2
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(16), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(15), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(16), ConstantTable2.ConstantSingleValue(30), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(2), MinPenWidthAdjStruct)
                    End If
                Case 3
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(31), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(15), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(31), ConstantTable2.ConstantSingleValue(30), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(2), MinPenWidthAdjStruct)
                    End If
                Case 4
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(32), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(15), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(32), ConstantTable2.ConstantSingleValue(30), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(2), MinPenWidthAdjStruct)
                    End If
                Case 5
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(33), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(15), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(33), ConstantTable2.ConstantSingleValue(30), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(34), MinPenWidthAdjStruct)
                    End If
                Case 6
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        ' For styles 6 to 9, ExtraLength is ConstantSingleValue(0) on both frame
                        ' types. Styles 1 to 5 and 10 instead use ConstantSingleValue(15) on the
                        ' matching frame and a per-style value otherwise.
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(34), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(0), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(34), ConstantTable2.ConstantSingleValue(35), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(0), MinPenWidthAdjStruct)
                    End If
                Case 7
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(29), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(0), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(29), ConstantTable2.ConstantSingleValue(35), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(0), MinPenWidthAdjStruct)
                    End If
                Case 8
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(36), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(0), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(36), ConstantTable2.ConstantSingleValue(35), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(0), MinPenWidthAdjStruct)
                    End If
                Case 9
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(16), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(0), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(16), ConstantTable2.ConstantSingleValue(35), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(0), MinPenWidthAdjStruct)
                    End If
                Case 10
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(37), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(15), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(37), ConstantTable2.ConstantSingleValue(35), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(38), MinPenWidthAdjStruct)
                    End If
                Case 11
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        ' Styles 11 to 15 use CapLength ConstantSingleValue(39) on both frame
                        ' types. The frame changes only ExtraLength: ConstantSingleValue(0) when
                        ' matching and ConstantSingleValue(40) otherwise. The exception is style
                        ' 15, whose two branches pass the same values.
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(3), ConstantTable2.ConstantSingleValue(39), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(0), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(3), ConstantTable2.ConstantSingleValue(39), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(40), MinPenWidthAdjStruct)
                    End If
                Case 12
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(20), ConstantTable2.ConstantSingleValue(39), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(0), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(20), ConstantTable2.ConstantSingleValue(39), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(40), MinPenWidthAdjStruct)
                    End If
                Case 13
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(29), ConstantTable2.ConstantSingleValue(39), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(0), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(29), ConstantTable2.ConstantSingleValue(39), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(40), MinPenWidthAdjStruct)
                    End If
                Case 14
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(41), ConstantTable2.ConstantSingleValue(39), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(0), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(41), ConstantTable2.ConstantSingleValue(39), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(40), MinPenWidthAdjStruct)
                    End If
                Case 15
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(42), ConstantTable2.ConstantSingleValue(39), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(0), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(42), ConstantTable2.ConstantSingleValue(39), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(0), MinPenWidthAdjStruct)
                    End If
                Case 16
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        ' Styles 16 to 19 pass identical arguments in both branches, so FrameType
                        ' has no effect on them. Style 16 uses cap kind ConstantHashValue(2), and
                        ' styles 17 to 25 use ConstantHashValue(12).
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantSingleValue(3), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(15), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantSingleValue(3), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(15), MinPenWidthAdjStruct)
                    End If
                Case 17
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantSingleValue(20), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(15), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantSingleValue(20), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(15), MinPenWidthAdjStruct)
                    End If
                Case 18
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantSingleValue(43), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(15), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantSingleValue(43), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(15), MinPenWidthAdjStruct)
                    End If
                Case 19
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantSingleValue(42), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(15), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantSingleValue(42), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(15), MinPenWidthAdjStruct)
                    End If
                Case 20
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        ' For styles 20 to 25 the frame changes only ExtraWidth. It is
                        ' ConstantSingleValue(2) on the matching frame and ConstantSingleValue(0)
                        ' otherwise, except for style 24, which uses ConstantSingleValue(38)
                        ' there.
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantSingleValue(44), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(15), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantSingleValue(44), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(0), ConstantTable2.ConstantSingleValue(15), MinPenWidthAdjStruct)
                    End If
                Case 21
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantSingleValue(45), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(15), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantSingleValue(45), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(0), ConstantTable2.ConstantSingleValue(15), MinPenWidthAdjStruct)
                    End If
                Case 22
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantSingleValue(3), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(15), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantSingleValue(3), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(0), ConstantTable2.ConstantSingleValue(15), MinPenWidthAdjStruct)
                    End If
                Case 23
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantSingleValue(20), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(15), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantSingleValue(20), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(0), ConstantTable2.ConstantSingleValue(15), MinPenWidthAdjStruct)
                    End If
                Case 24
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantSingleValue(29), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(15), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantSingleValue(29), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(38), ConstantTable2.ConstantSingleValue(15), MinPenWidthAdjStruct)
                    End If
                Case 25
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantSingleValue(41), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(15), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantSingleValue(41), ConstantTable2.ConstantSingleValue(15), ConstantTable2.ConstantSingleValue(0), ConstantTable2.ConstantSingleValue(15), MinPenWidthAdjStruct)
                    End If
                Case 26
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        ' Styles 26 to 30 return to cap kind ConstantHashValue(1) with CapLength
                        ' and ExtraLength both ConstantSingleValue(2), and vary only CapWidth and
                        ' ExtraWidth. Styles 26 and 28 pass the same values for both frame types.
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(20), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(3), ConstantTable2.ConstantSingleValue(2), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(20), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(3), ConstantTable2.ConstantSingleValue(2), MinPenWidthAdjStruct)
                    End If
                Case 27
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(42), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(46), ConstantTable2.ConstantSingleValue(2), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(42), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(47), ConstantTable2.ConstantSingleValue(2), MinPenWidthAdjStruct)
                    End If
                Case 28
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(6), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(41), ConstantTable2.ConstantSingleValue(2), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(6), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(41), ConstantTable2.ConstantSingleValue(2), MinPenWidthAdjStruct)
                    End If
                Case 29
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(25), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(42), ConstantTable2.ConstantSingleValue(2), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(25), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(48), ConstantTable2.ConstantSingleValue(2), MinPenWidthAdjStruct)
                    End If
                Case 30
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(24), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(49), ConstantTable2.ConstantSingleValue(2), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantSingleValue(24), ConstantTable2.ConstantSingleValue(2), ConstantTable2.ConstantSingleValue(5), ConstantTable2.ConstantSingleValue(2), MinPenWidthAdjStruct)
                    End If
                Case 31
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        ' In every call for styles 31 to 40, ExtraWidth and ExtraLength receive
                        ' the same table value as each other. Styles 31 and 36 use cap kind
                        ' ConstantHashValue(2) and the others use ConstantHashValue(12). Style 31
                        ' keeps CapLength ConstantSingleValue(30) on both frames.
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantSingleValue(50), ConstantTable2.ConstantSingleValue(30), ConstantTable2.ConstantSingleValue(51), ConstantTable2.ConstantSingleValue(51), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantSingleValue(50), ConstantTable2.ConstantSingleValue(30), ConstantTable2.ConstantSingleValue(0), ConstantTable2.ConstantSingleValue(0), MinPenWidthAdjStruct)
                    End If
                Case 32
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantSingleValue(20), ConstantTable2.ConstantSingleValue(52), ConstantTable2.ConstantSingleValue(3), ConstantTable2.ConstantSingleValue(3), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantSingleValue(20), ConstantTable2.ConstantSingleValue(50), ConstantTable2.ConstantSingleValue(50), ConstantTable2.ConstantSingleValue(50), MinPenWidthAdjStruct)
                    End If
                Case 33
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantSingleValue(43), ConstantTable2.ConstantSingleValue(53), ConstantTable2.ConstantSingleValue(54), ConstantTable2.ConstantSingleValue(54), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantSingleValue(43), ConstantTable2.ConstantSingleValue(34), ConstantTable2.ConstantSingleValue(3), ConstantTable2.ConstantSingleValue(3), MinPenWidthAdjStruct)
                    End If
                Case 34
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantSingleValue(42), ConstantTable2.ConstantSingleValue(36), ConstantTable2.ConstantSingleValue(47), ConstantTable2.ConstantSingleValue(47), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantSingleValue(42), ConstantTable2.ConstantSingleValue(20), ConstantTable2.ConstantSingleValue(55), ConstantTable2.ConstantSingleValue(55), MinPenWidthAdjStruct)
                    End If
                Case 35
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantSingleValue(56), ConstantTable2.ConstantSingleValue(43), ConstantTable2.ConstantSingleValue(57), ConstantTable2.ConstantSingleValue(57), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantSingleValue(56), ConstantTable2.ConstantSingleValue(58), ConstantTable2.ConstantSingleValue(34), ConstantTable2.ConstantSingleValue(34), MinPenWidthAdjStruct)
                    End If
                Case 36
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantSingleValue(3), ConstantTable2.ConstantSingleValue(59), ConstantTable2.ConstantSingleValue(51), ConstantTable2.ConstantSingleValue(51), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantSingleValue(3), ConstantTable2.ConstantSingleValue(60), ConstantTable2.ConstantSingleValue(0), ConstantTable2.ConstantSingleValue(0), MinPenWidthAdjStruct)
                    End If
                Case 37
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        ' Styles 37 to 40 repeat the cap kind, CapWidth and CapLength of styles 32
                        ' to 35 one for one. They differ only in the shared ExtraWidth/ExtraLength
                        ' pair, so a size change meant for both groups has to be made in both
                        ' places.
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantSingleValue(20), ConstantTable2.ConstantSingleValue(52), ConstantTable2.ConstantSingleValue(3), ConstantTable2.ConstantSingleValue(3), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantSingleValue(20), ConstantTable2.ConstantSingleValue(50), ConstantTable2.ConstantSingleValue(60), ConstantTable2.ConstantSingleValue(60), MinPenWidthAdjStruct)
                    End If
                Case 38
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantSingleValue(43), ConstantTable2.ConstantSingleValue(53), ConstantTable2.ConstantSingleValue(54), ConstantTable2.ConstantSingleValue(54), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantSingleValue(43), ConstantTable2.ConstantSingleValue(34), ConstantTable2.ConstantSingleValue(39), ConstantTable2.ConstantSingleValue(39), MinPenWidthAdjStruct)
                    End If
                Case 39
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantSingleValue(42), ConstantTable2.ConstantSingleValue(36), ConstantTable2.ConstantSingleValue(61), ConstantTable2.ConstantSingleValue(61), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantSingleValue(42), ConstantTable2.ConstantSingleValue(20), ConstantTable2.ConstantSingleValue(62), ConstantTable2.ConstantSingleValue(62), MinPenWidthAdjStruct)
                    End If
                Case 40
                    If FrameType = ConstantTable2.ConstantHashValue(1) Then
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantSingleValue(56), ConstantTable2.ConstantSingleValue(43), ConstantTable2.ConstantSingleValue(54), ConstantTable2.ConstantSingleValue(54), MinPenWidthAdjStruct)
                    Else
                        SetPenCapParameters(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantSingleValue(56), ConstantTable2.ConstantSingleValue(58), ConstantTable2.ConstantSingleValue(55), ConstantTable2.ConstantSingleValue(55), MinPenWidthAdjStruct)
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Builds a linear gradient brush for Fill1 whose colour stops come from BuildColorBlend, keyed
    ''' by LCType. It matches CreateLinearGradientBrush step for step except for that blend call, so
    ''' geometry changes must be made in both methods. The finished brush is returned through
    ''' FillBrush, and the caller then owns it.
    ''' </summary>
    Public Sub FitLinearGradientBrush(ByVal LCType As Integer, ByRef Fill1 As FillStructure, ByRef FillBrush As Brush)
        Dim GradientBrush As LinearGradientBrush
        Dim Gb As ColorBlend
        ' RectangleF is a structure, so R1 is a copy and the adjustments below do not alter
        ' Fill1.Bounds.
        Dim R1 As RectangleF = Fill1.Bounds
        ' Both the Y shift here and the height reduction on the next line use
        ' ConstantSingleValue(63), so editing that one entry moves both at once.
        R1.Y = R1.Y - ConstantTable2.ConstantSingleValue(63)
        ' A height smaller than the ConstantSingleValue(63) reduction gives a negative difference,
        ' which Math.Abs turns positive. MaxDouble then raises the result to at least
        ' ConstantKeyValue(53), which keeps the brush rectangle from collapsing when the bounds
        ' are empty or inverted.
        R1.Height = CSng(NumericHelpers.MaxDouble(Math.Abs(R1.Height - ConstantTable2.ConstantSingleValue(63)), ConstantTable2.ConstantKeyValue(53)))
        ' The width gets the same treatment without any offset: a negative width becomes positive
        ' and is raised to at least ConstantKeyValue(53), because LinearGradientBrush rejects a
        ' rectangle with zero width or height.
        R1.Width = CSng(NumericHelpers.MaxDouble(Math.Abs(R1.Width), ConstantTable2.ConstantKeyValue(53)))
        ' Blue and Yellow are only starting colours, because assigning InterpolationColors below
        ' replaces them with the blend. The angle is ConstantSingleValue(17) minus Fill1.Angle, so
        ' increasing Fill1.Angle turns the gradient the opposite way to the brush's own clockwise
        ' angle.
        GradientBrush = New LinearGradientBrush(R1, Color.Blue, Color.Yellow, ConstantTable2.ConstantSingleValue(17) - Fill1.Angle)
        ' The ColorBlend constructor sizes both its Colors and Positions arrays to this count,
        ' which is ConstantHashValue(2) more than the gradient's PointCount. BuildColorBlend
        ' therefore fills a blend of fixed length with room for the extra entries.
        Gb = New ColorBlend(Fill1.Gradient.PointCount + ConstantTable2.ConstantHashValue(2))
        BuildColorBlend(LCType, Gb, Fill1)
        ' The blend is assigned only after it is completely filled, so the brush takes the
        ' finished stops.
        GradientBrush.InterpolationColors = Gb
        ' Clone gives the caller a separate brush, so disposing the local one next leaves
        ' FillBrush usable. Any brush FillBrush held before is replaced here without being
        ' disposed.
        FillBrush = CType(GradientBrush.Clone, Brush)
        GradientBrush.Dispose()
    End Sub

    ''' <summary>
    ''' Uses the same rectangle adjustment, angle, blend sizing and clone-then-dispose handling as
    ''' FitLinearGradientBrush. It takes no LCType, so the line-cap style cannot influence this
    ''' blend.
    ''' </summary>
    Public Sub CreateLinearGradientBrush(ByRef Fill1 As FillStructure, ByRef FillBrush As Brush)
        Dim GradientBrush As LinearGradientBrush
        Dim Gb As ColorBlend
        Dim R1 As RectangleF = Fill1.Bounds
        R1.Y = R1.Y - ConstantTable2.ConstantSingleValue(63)
        R1.Height = CSng(NumericHelpers.MaxDouble(Math.Abs(R1.Height - ConstantTable2.ConstantSingleValue(63)), ConstantTable2.ConstantKeyValue(53)))
        R1.Width = CSng(NumericHelpers.MaxDouble(Math.Abs(R1.Width), ConstantTable2.ConstantKeyValue(53)))
        GradientBrush = New LinearGradientBrush(R1, Color.Blue, Color.Yellow, ConstantTable2.ConstantSingleValue(17) - Fill1.Angle)
        Gb = New ColorBlend(Fill1.Gradient.PointCount + ConstantTable2.ConstantHashValue(2))
        ' SortGradientBlend fills Gb from Fill1 alone. It is the only step that differs from
        ' FitLinearGradientBrush.
        SortGradientBlend(Gb, Fill1)
        GradientBrush.InterpolationColors = Gb
        FillBrush = CType(GradientBrush.Clone, Brush)
        GradientBrush.Dispose()
    End Sub

    ''' <summary>
    ''' Builds a path gradient brush. It picks an outline from Fill1.GradientType and
    ''' Fill1.LineWidth, traces it into a GraphicsPath, centres the brush on Fill1.AbsCenter, and
    ''' fills the stops with BuildColorBlend keyed by NewLCType. Fill1 is ByRef and is changed here:
    ''' X and Y get new arrays and Nodes is set, and code reading Fill1 afterwards sees these
    ''' values.
    ''' </summary>
    Public Sub CreatePathGradientBrush(ByVal NewLCType As Integer, ByVal FrameType As Integer, ByRef Fill1 As FillStructure, ByRef FillBrush As Brush)
        Dim Center As New PointF
        Dim Gb6 As ColorBlend
        Dim GradientPath As GraphicsPath
        Dim PathBrush As PathGradientBrush
        ' Both coordinate arrays are replaced with new zero-filled arrays of ConstantHashValue(25)
        ' elements, with an upper bound of ConstantHashValue(25) - 1. Earlier contents are
        ' discarded before Fill1 reaches the path builders.
        Fill1.X = New Single(ConstantTable2.ConstantHashValue(25) - 1) {}
        Fill1.Y = New Single(ConstantTable2.ConstantHashValue(25) - 1) {}
        GradientPath = New GraphicsPath
        ' Nodes starts at ConstantHashValue(0) and keeps that value whenever an ellipse branch
        ' runs. Only the radial branches overwrite it, and they do so before calling
        ' BuildRadialPath, so the count is already in Fill1 when that method receives it.
        Fill1.Nodes = ConstantTable2.ConstantHashValue(0)
        ' GradientType is shifted down by ConstantHashValue(1) before matching against cases 0 to
        ' 6. Cases 0 to 5 choose between an ellipse and a radial path, and case 6 always uses the
        ' ellipse.
        Select Case Fill1.GradientType - ConstantTable2.ConstantHashValue(1)
            Case 0
                ' Whenever LineWidth equals ConstantHashValue(1), shapes 0 to 5 all make the same
                ' ellipse call with ConstantSingleValue(62) as the alternative value, so the
                ' shapes differ only on their radial branches.
                If Fill1.LineWidth = ConstantTable2.ConstantHashValue(1) Then
                    ' SelectFloatByFlag receives FrameType together with ConstantSingleValue(0)
                    ' and a per-shape value. Its result is the only way FrameType reaches either
                    ' path builder.
                    DrawGradientEllipse(Fill1, PenGeometry.SelectFloatByFlag(FrameType, ConstantTable2.ConstantSingleValue(0), ConstantTable2.ConstantSingleValue(62)), GradientPath)
                Else
                    ' Each radial shape sets its own node count and its own second value for
                    ' SelectFloatByFlag. Shape 0 uses ConstantHashValue(12) with
                    ' ConstantSingleValue(61); 1 uses index 7 with 34; 2 uses 15 with 64; 3 uses 8
                    ' with 64; 4 uses 6 with 3; 5 uses 24 with 59.
                    Fill1.Nodes = ConstantTable2.ConstantHashValue(12)
                    BuildRadialPath(Fill1, PenGeometry.SelectFloatByFlag(FrameType, ConstantTable2.ConstantSingleValue(0), ConstantTable2.ConstantSingleValue(61)), GradientPath)
                End If
            Case 1
                If Fill1.LineWidth = ConstantTable2.ConstantHashValue(1) Then
                    DrawGradientEllipse(Fill1, PenGeometry.SelectFloatByFlag(FrameType, ConstantTable2.ConstantSingleValue(0), ConstantTable2.ConstantSingleValue(62)), GradientPath)
                Else
                    Fill1.Nodes = ConstantTable2.ConstantHashValue(7)
                    BuildRadialPath(Fill1, PenGeometry.SelectFloatByFlag(FrameType, ConstantTable2.ConstantSingleValue(0), ConstantTable2.ConstantSingleValue(34)), GradientPath)
                End If
            Case 2
                If Fill1.LineWidth = ConstantTable2.ConstantHashValue(1) Then
                    DrawGradientEllipse(Fill1, PenGeometry.SelectFloatByFlag(FrameType, ConstantTable2.ConstantSingleValue(0), ConstantTable2.ConstantSingleValue(62)), GradientPath)
                Else
                    Fill1.Nodes = ConstantTable2.ConstantHashValue(15)
                    BuildRadialPath(Fill1, PenGeometry.SelectFloatByFlag(FrameType, ConstantTable2.ConstantSingleValue(0), ConstantTable2.ConstantSingleValue(64)), GradientPath)
                End If
            Case 3
                If Fill1.LineWidth = ConstantTable2.ConstantHashValue(1) Then
                    DrawGradientEllipse(Fill1, PenGeometry.SelectFloatByFlag(FrameType, ConstantTable2.ConstantSingleValue(0), ConstantTable2.ConstantSingleValue(62)), GradientPath)
                Else
                    Fill1.Nodes = ConstantTable2.ConstantHashValue(8)
                    BuildRadialPath(Fill1, PenGeometry.SelectFloatByFlag(FrameType, ConstantTable2.ConstantSingleValue(0), ConstantTable2.ConstantSingleValue(64)), GradientPath)
                End If
            Case 4
                If Fill1.LineWidth = ConstantTable2.ConstantHashValue(1) Then
                    DrawGradientEllipse(Fill1, PenGeometry.SelectFloatByFlag(FrameType, ConstantTable2.ConstantSingleValue(0), ConstantTable2.ConstantSingleValue(62)), GradientPath)
                Else
                    Fill1.Nodes = ConstantTable2.ConstantHashValue(6)
                    BuildRadialPath(Fill1, PenGeometry.SelectFloatByFlag(FrameType, ConstantTable2.ConstantSingleValue(0), ConstantTable2.ConstantSingleValue(3)), GradientPath)
                End If
            Case 5
                If Fill1.LineWidth = ConstantTable2.ConstantHashValue(1) Then
                    DrawGradientEllipse(Fill1, PenGeometry.SelectFloatByFlag(FrameType, ConstantTable2.ConstantSingleValue(0), ConstantTable2.ConstantSingleValue(62)), GradientPath)
                Else
                    Fill1.Nodes = ConstantTable2.ConstantHashValue(24)
                    BuildRadialPath(Fill1, PenGeometry.SelectFloatByFlag(FrameType, ConstantTable2.ConstantSingleValue(0), ConstantTable2.ConstantSingleValue(59)), GradientPath)
                End If
            Case 6
                DrawGradientEllipse(Fill1, PenGeometry.SelectFloatByFlag(FrameType, ConstantTable2.ConstantSingleValue(0), ConstantTable2.ConstantSingleValue(62)), GradientPath)
        End Select
        ' The brush is built from the path as it stands at this point, so every figure must
        ' already be in GradientPath.
        PathBrush = New PathGradientBrush(GradientPath)
        ' CenterPoint is set from the stored Fill1.AbsCenter rather than left at the centre the
        ' brush works out from the path. The gradient's focus therefore follows Fill1 even when
        ' that point lies away from the shape's middle.
        Center = Fill1.AbsCenter
        PathBrush.CenterPoint = Center
        ' The blend is sized the same way as in the linear brushes: gradient point count plus
        ' ConstantHashValue(2) entries.
        Gb6 = New ColorBlend(Fill1.Gradient.PointCount + ConstantTable2.ConstantHashValue(2))
        BuildColorBlend(NewLCType, Gb6, Fill1)
        PathBrush.InterpolationColors = Gb6
        ' The caller receives the clone. The temporary brush is disposed next and the path last,
        ' after the brush built from it has already been cloned.
        FillBrush = CType(PathBrush.Clone, Brush)
        PathBrush.Dispose()
        GradientPath.Dispose()
    End Sub

    ''' <summary>
    ''' Computes an axis-aligned box, xMin to xMax and yMin to yMax, around the segment from (x1,
    ''' y1) to (x2, y2), widened for the caps described by pc at the first end and Pc2 at the
    ''' second. Each end is first offset with ComputeOffsetIntersection, then the box takes in
    ''' points beside each offset end found on the perpendicular through it. Only the four box
    ''' outputs are written, although pc and Pc2 are passed ByRef.
    ''' </summary>
    Public Sub ComputeJoinPoints(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal Pen_Width As Single, ByRef pc As PenCapAdjStructure2, ByRef Pc2 As PenCapAdjStructure2, ByRef xMin As Single, ByRef xMax As Single, ByRef yMin As Single, ByRef yMax As Single)
        Dim MMWidth As Single
        ' The effective width MMWidth comes from the struct with the larger ExtraWidth, with pc
        ' winning ties. If pc wins and its ExtraWidth is at most ConstantSingleValue(15), plain
        ' Pen_Width is used; Pc2 has no such threshold. Example: pc.ExtraWidth 1, Pc2.ExtraWidth 3
        ' and Pen_Width 2 take the outer Else, so MMWidth = 3 * 2 = 6.
        If pc.ExtraWidth >= Pc2.ExtraWidth Then
            If pc.ExtraWidth <= ConstantTable2.ConstantSingleValue(15) Then
                MMWidth = Pen_Width
            Else
                MMWidth = pc.ExtraWidth * Pen_Width
            End If
        Else
            MMWidth = Pc2.ExtraWidth * Pen_Width
        End If
        Dim tnx1, tny1, tnx2, tny2, tnw, tnv, tn, tnl, tnc, root1, root2, m As Single
        Dim tcx11, tsy11, tcx12, tsy12, tcx21, tsy21, tcx22, tsy22 As Single
        ' Each end uses its own struct's ExtraLength scaled by MMWidth. The second call swaps the
        ' point order so it works from the second end's side. From here on, the offset points
        ' (tnx1, tny1) and (tnx2, tny2) replace the raw endpoints.
        PenGeometry.ComputeOffsetIntersection(x1, y1, x2, y2, pc.ExtraLength * MMWidth, tnx1, tny1)
        PenGeometry.ComputeOffsetIntersection(x2, y2, x1, y1, Pc2.ExtraLength * MMWidth, tnx2, tny2)
        ' m is MMWidth divided by ConstantSingleValue(3). It is the spread used by both
        ' axis-aligned shortcuts and, as m*m, in the constant term of both quadratics.
        m = MMWidth / ConstantTable2.ConstantSingleValue(3)
        ' When the offset ends share an x, the box spreads x by m either side and spans y between
        ' the two ends. Example: tnx1 = tnx2 = 5, tny1 = 7, tny2 = 1 and m = 2 give xMin 3, xMax
        ' 7, yMin 1 and yMax 7.
        If tnx1 = tnx2 Then
            tcx11 = tnx1 + m
            tcx12 = tnx1 - m
            tsy11 = tny1
            tsy12 = tny2
            If tcx11 < tcx12 Then
                xMin = tcx11
                xMax = tcx12
            Else
                xMin = tcx12
                xMax = tcx11
            End If
            If tny1 < tny2 Then
                yMin = tny1
                yMax = tny2
            Else
                yMin = tny2
                yMax = tny1
            End If
            Exit Sub
        End If
        ' When the offset ends share a y, the denominator of tnw below would be zero, so this
        ' branch must run before that division. Example: tny1 = tny2 = 4, tnx1 = 6, tnx2 = 0 and m
        ' = 1 give yMin 3, yMax 5, xMin 0 and xMax 6.
        If tny1 = tny2 Then
            tsy11 = tny1 + m
            tsy12 = tny1 - m
            tcx11 = tnx1
            tcx12 = tnx2
            If tsy11 < tsy12 Then
                yMin = tsy11
                yMax = tsy12
            Else
                yMin = tsy12
                yMax = tsy11
            End If
            If tnx1 < tnx2 Then
                xMin = tnx1
                xMax = tnx2
            Else
                xMin = tnx2
                xMax = tnx1
            End If
            Exit Sub
        End If
        ' tnw is the negative reciprocal of the segment's slope, which makes it the slope of the
        ' perpendicular; both early exits guarantee a nonzero denominator. Example: ends (0, 0)
        ' and (4, 2) give tnw = 4 / (0 - 2) = -2, and since the segment's slope is 0.5, the
        ' product is -1.
        tnw = (tnx2 - tnx1) / (tny1 - tny2)

        ' tnv is the intercept that makes the line y = tnv + tnw*x pass through the first offset
        ' end. The roots found below are x values on this line.
        tnv = tny1 - tnw * tnx1
        ' tn, tnl and tnc are the three coefficients passed to SolveQuadraticSingle. They are
        ' built from the line (tnw, tnv), the first offset end and m, and m appears only in the
        ' -m*m term of tnc, so a wider cap changes only the constant term.
        tn = tnw * tnw + ConstantTable2.ConstantSingleValue(0)
        tnl = ConstantTable2.ConstantSingleValue(3) * (tnw * tnv - tny1 * tnw - tnx1)
        tnc = tnx1 * tnx1 + tny1 * tny1 - ConstantTable2.ConstantSingleValue(3) * tny1 * tnv + tnv * tnv - m * m
        ' root1 and root2 come back through ByRef arguments and are overwritten again for the
        ' second end below.
        ModelCalculations.SolveQuadraticSingle(tn, tnl, tnc, root1, root2)
        ' The roots are used only when neither equals ConstantKeyValue(9), the value the solver's
        ' results are checked against. Each x that is used gets its y from the same perpendicular
        ' line, giving two points beside the first end. And is the non-short-circuit operator, so
        ' both flag comparisons are evaluated.
        If If(root1 = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0) And If(root2 = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
            tcx11 = root1
            tsy11 = tnv + tnw * tcx11
            tcx12 = root2
            tsy12 = tnv + tnw * tcx12
        Else
            ' If either root equals ConstantKeyValue(9), both points collapse onto the first
            ' offset end, and that end adds no spread to the box.
            tcx11 = tnx1
            tcx12 = tnx1
            tsy11 = tny1
            tsy12 = tny1
        End If

        ' The second end reuses tnw, so its points lie on a line parallel to the first. Only tnv
        ' is recomputed, through (tnx2, tny2), and the coefficient formulas repeat with the second
        ' end's coordinates.
        tnv = tny2 - tnw * tnx2
        tn = tnw * tnw + ConstantTable2.ConstantSingleValue(0)
        tnl = ConstantTable2.ConstantSingleValue(3) * (tnw * tnv - tny2 * tnw - tnx2)
        tnc = tnx2 * tnx2 + tny2 * tny2 - ConstantTable2.ConstantSingleValue(3) * tny2 * tnv + tnv * tnv - m * m
        ModelCalculations.SolveQuadraticSingle(tn, tnl, tnc, root1, root2)
        ' This is the same ConstantKeyValue(9) check for the second end. On failure both of its
        ' points collapse onto (tnx2, tny2).
        If If(root1 = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0) And If(root2 = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
            tcx21 = root1
            tsy21 = tnv + tnw * tcx21
            tcx22 = root2
            tsy22 = tnv + tnw * tcx22
        Else
            tcx21 = tnx2
            tcx22 = tnx2
            tsy21 = tny2
            tsy22 = tny2
        End If

        ' The box is the minimum and maximum over the four x values and the four y values, so it
        ' covers both ends whichever way the segment runs. Example: x values 1, -1, 5 and 3 give
        ' xMin -1 and xMax 5.
        xMin = NumericHelpers.MinOfFourFloats(tcx11, tcx12, tcx21, tcx22)
        yMin = NumericHelpers.MinOfFourFloats(tsy11, tsy12, tsy21, tsy22)
        xMax = NumericHelpers.MaxOfFourFloats(tcx11, tcx12, tcx21, tcx22)
        yMax = NumericHelpers.MaxOfFourFloats(tsy11, tsy12, tsy21, tsy22)
    End Sub

    ''' <summary>
    ''' Copies the five values into Pcas2 field by field; the assignment order does not matter
    ''' because each field is set independently. All 81 calls in ApplyPenCapSetting pass arguments
    ''' positionally in the order kind, CapWidth, CapLength, ExtraWidth, ExtraLength. Reordering
    ''' these parameters would therefore silently move values into different fields.
    ''' </summary>
    Public Sub SetPenCapParameters(ByVal lineCapType As Integer, ByVal capWidth As Single, ByVal capLength As Single, ByVal extraWidth As Single, ByVal extraLength As Single, ByRef Pcas2 As PenCapAdjStructure2)
        Pcas2.CapWidth = capWidth
        Pcas2.CapLength = capLength
        Pcas2.LCType = lineCapType
        Pcas2.ExtraLength = extraLength
        Pcas2.ExtraWidth = extraWidth
    End Sub

End Module
