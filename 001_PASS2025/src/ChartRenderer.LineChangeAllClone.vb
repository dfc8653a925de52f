' Copies a LineChangeAllStructure by assigning its flag and fill-type fields directly, while Line
' and LineAddEnds are copied through their own Clone methods.
Partial Friend Module ChartRenderer
    Partial Friend Structure LineChangeAllStructure
        Implements ICloneable

        ''' <summary>
        ''' ICloneable fixes the return type as Object, so callers must cast the result back to
        ''' LineChangeAllStructure.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim LineChangeAll As New LineChangeAllStructure
            With LineChangeAll
                .Initialized = Me.Initialized
                .ExtensionsActive = Me.ExtensionsActive
                .StyleActive = Me.StyleActive
                .WidthActive = Me.WidthActive
                .TransparencyActive = Me.TransparencyActive
                .FillChangeType = Me.FillChangeType
                .FillActive = Me.FillActive
                ' Clone returns Object, so CType converts it back and throws if the runtime type
                ' does not match.
                .Line = CType(Me.Line.Clone, LineGroupsStructure)
                .LineAddEnds = CType(Me.LineAddEnds.Clone, LineAddEndsType)
            End With
            Return LineChangeAll
        End Function

    End Structure

End Module
