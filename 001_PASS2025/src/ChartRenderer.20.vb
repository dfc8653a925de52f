Partial Friend Module ChartRenderer
    Partial Friend Structure LineChangeAllStructure
        Implements ICloneable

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
                ' Assigning the structure directly would copy only the reference to the Group
                ' array, so the copy and the original would share line entries. Cloning keeps them
                ' apart.
                .Line = CType(Me.Line.Clone, LineGroupsStructure2)
                .LineAddEnds = CType(Me.LineAddEnds.Clone, LineAddEndsType2)
            End With
            Return LineChangeAll
        End Function

    End Structure

    <Serializable()> _
    Public Structure LineAddEndsType2
        Implements ICloneable
        Dim Version As Integer
        Dim Active As Integer
        Dim AddToStart As Integer
        Dim AddToEnd As Integer

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim LineAddEnds As New LineAddEndsType2
            With LineAddEnds
                .Version = Me.Version
                .AddToEnd = Me.AddToEnd
                .Active = Me.Active
                .AddToStart = Me.AddToStart
            End With
            Return LineAddEnds
        End Function

        Friend Sub SetActive(ByVal Active As Integer)
            ' Turning extensions on or off also clears both added lengths.
            Me.Version = 0
            Me.Active = Active
            Me.AddToEnd = 0
            Me.AddToStart = 0
        End Sub

        Friend Sub ParseAddEnds(ByVal LineAddEnds As String)
            Dim Values() As String = {vbNullString}
            ' Fewer than four fields resets every value to zero, so an empty or short string gives
            ' an inactive extension with no added length. Reads start at Values(1), not Values(0).
            If DelimitedTextParser.ParseString(LineAddEnds, GlobalState.AddEndsDelimiter, Values) <= 3 Then
                Me.Version = 0
                Me.Active = 0
                Me.AddToStart = 0
                Me.AddToEnd = 0
                Exit Sub
            End If
            Dim i As Integer = 0
            i += 1
            Me.Version = CInt(ShapeDataIo.ParseNumericOrDefault(Values(i)))
            i += 1
            Me.Active = CInt(ShapeDataIo.ParseNumericOrDefault(Values(i)))
            i += 1
            Me.AddToStart = CInt(ShapeDataIo.ParseNumericOrDefault(Values(i)))
            i += 1
            Me.AddToEnd = CInt(ShapeDataIo.ParseNumericOrDefault(Values(i)))
        End Sub

        Friend Function Serialize() As String
            Dim Delimiter As String = GlobalState.AddEndsDelimiter
            ' The field order here must match the read order in ParseAddEnds: Version, Active,
            ' AddToStart, AddToEnd.
            Return Me.Version.ToString & Delimiter & Me.Active.ToString & Delimiter & Me.AddToStart.ToString & Delimiter & Me.AddToEnd.ToString
        End Function
    End Structure

    <Serializable()> _
    Public Structure LineGroupsStructure2
        Implements ICloneable
        Dim Version As Integer
        Dim Active As Integer
        Dim NumGroups As Integer
        Dim GroupIndex As Integer
        Dim FormatSource As Integer
        Dim Group() As LineStructure
        Dim DisplayOrientation As Integer

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim FirstDim As Integer, UpperBound As Integer
            Dim LineGroups As New LineGroupsStructure2
            With LineGroups
                .Version = Me.Version
                .NumGroups = Me.NumGroups
                .FormatSource = Me.FormatSource
                .GroupIndex = Me.GroupIndex
                .Active = Me.Active
                ' A Nothing Group array stays Nothing in the copy rather than becoming an empty
                ' array.
                If Me.Group IsNot Nothing Then
                    UpperBound = Me.Group.GetUpperBound(0)
                    ReDim .Group(UpperBound)
                    For FirstDim = 0 To UpperBound
                        .Group(FirstDim) = CType(Me.Group(FirstDim).Clone, LineStructure)
                    Next
                End If
                .DisplayOrientation = Me.DisplayOrientation
            End With
            Return LineGroups
        End Function

        Friend Sub SetLineGroups(ByVal Active As Integer, ByVal LineDir As PASS_2025.Enums._LineDirection, ByVal Grp As Integer, ByVal clr As System.Drawing.Color)
            Dim Version As Integer = 0
            Dim NumGroups As Integer = 0
            Dim DisplayUnits As Integer = 1
            InitializeGroups(Active, 0, CInt(LineDir), Version, NumGroups, DisplayUnits, Grp, clr)
        End Sub

        Friend Sub InitializeGroups(ByVal Active As Integer, ByVal FormatSource As Integer, ByVal Orientation As Integer, ByVal Version As Integer, ByVal NumGroups As Integer, ByVal DisplayUnits As Integer, ByVal Grp As Integer, ByVal clr As System.Drawing.Color)
            Dim j As Integer
            Me.Version = 0
            Me.NumGroups = GlobalState.DefaultLineGroupCount
            Me.GroupIndex = 0
            Me.FormatSource = FormatSource
            Me.DisplayOrientation = Orientation
            ' Active = 1 keeps only Group(0). Any other value uses the default group count.
            Select Case Active
                Case 1
                    Me.NumGroups = 0
            End Select
            ReDim Me.Group(Me.NumGroups)
            ' Entry 0 takes its style from the arguments. The Version and NumGroups passed on here
            ' are the parameters, not the fields just reset above.
            Me.Group(0).ReadLineStyle(Version, NumGroups, DisplayUnits, Grp, clr)
            ' Entries 1 to NumGroups are copied from the shared border line set by index, so that
            ' set needs at least NumGroups + 1 entries.
            For j = 1 To Me.NumGroups
                Me.Group(j) = CType(GlobalState.glLineGroupsBorder.Lines(j).Clone, LineStructure)
            Next j
        End Sub

        Friend Sub ParseGroups(ByVal LineGroups As String)
            Dim Values() As String = {vbNullString}
            ' An empty or one-field string falls back to the default single group in light grey.
            If DelimitedTextParser.ParseString(LineGroups, GlobalState.LineGroupsDelimiter, Values) <= 1 Then
                SetLineGroups(149, PASS_2025.Enums._LineDirection.NotSpecified, 1, System.Drawing.Color.LightGray)
                Exit Sub
            End If
            Dim i As Integer = 0
            i += 1
            Version = CInt(ShapeDataIo.ParseNumericOrDefault(Values(i)))
            i += 1
            Active = CInt(ShapeDataIo.ParseNumericOrDefault(Values(i)))
            i += 1
            NumGroups = CInt(ShapeDataIo.ParseNumericOrDefault(Values(i)))
            ' A stored count of 1 becomes 0, so only Group(0) is kept.
            If NumGroups = 1 Then NumGroups = 0
            ' Group runs from 0 to NumGroups, which is NumGroups + 1 entries. For example,
            ' NumGroups = 3 gives four line entries after the five header fields.
            ReDim Group(NumGroups)
            i += 1
            FormatSource = CInt(ShapeDataIo.ParseNumericOrDefault(Values(i)))
            i += 1
            DisplayOrientation = CInt(ShapeDataIo.ParseNumericOrDefault(Values(i)))
            Dim FirstDim As Integer
            For FirstDim = 0 To NumGroups
                ' A missing or unreadable line entry gets a plain light-grey default, so the
                ' remaining entries still load.
                Try
                    i += 1
                    Group(FirstDim).ParseLine(Values(i))
                Catch ex As Exception
                    Group(FirstDim).ReadLineStyle(0, 0, 0, 1, System.Drawing.Color.LightGray)
                End Try
            Next FirstDim
        End Sub

        Friend Function ToSettingString() As String
            Dim LineGroups As String
            Dim Delimiter As String = GlobalState.LineGroupsDelimiter
            Dim i As Integer
            LineGroups = Me.Version.ToString
            LineGroups &= Delimiter & Me.Active.ToString
            LineGroups &= Delimiter & Me.NumGroups.ToString
            LineGroups &= Delimiter & Me.FormatSource.ToString
            LineGroups &= Delimiter & Me.DisplayOrientation.ToString
            ' This writes NumGroups + 1 line entries, matching what ParseGroups reads back.
            For i = 0 To Me.NumGroups
                LineGroups &= Delimiter & Me.Group(i).LineStr()
            Next
            Return LineGroups
        End Function
    End Structure

    <Serializable()> _
    Partial Public Structure GradientStructure2
        Implements ICloneable
        Dim Version As Integer
        Dim PointCount As Integer
        ''' <summary>
        ''' Color and Position are used from index 1 to PointCount. Index 0 is allocated but unused.
        ''' </summary>
        Dim Color() As System.Drawing.Color
        Dim Position() As Single

        Friend Sub ParseGradient(ByVal Grad As String)
            Dim Values() As String = {vbNullString}
            If DelimitedTextParser.ParseString(Grad, GlobalState.GradientDelimiter, Values) <= 1 Then
                SetSingleColor(System.Drawing.Color.White)
                Exit Sub
            End If
            Dim i As Integer = 0
            i += 1
            Me.Version = CInt(ShapeDataIo.ParseNumericOrDefault(Values(i)))
            i += 1
            Me.PointCount = CInt(ShapeDataIo.ParseNumericOrDefault(Values(i)))
            ' A count below 1 gives a single white point. Serializing a gradient with PointCount =
            ' 0 writes only Version, which also reads back as white.
            If Me.PointCount < 1 Then
                SetSingleColor(System.Drawing.Color.White)
                Exit Sub
            End If
            ReDim Me.Position(Me.PointCount)
            ReDim Me.Color(Me.PointCount)
            Dim FirstDim As Integer
            For FirstDim = 1 To Me.PointCount
                i += 1
                Me.Position(FirstDim) = CSng(ShapeDataIo.ParseNumericOrDefault(Values(i)))
                i += 1
                ' Colours are stored as ARGB integers. A named colour comes back as a plain ARGB
                ' colour, so Color equality with the original can fail even though the shade is
                ' the same.
                Me.Color(FirstDim) = System.Drawing.Color.FromArgb(CInt(ShapeDataIo.ParseNumericOrDefault(Values(i))))
            Next FirstDim
        End Sub

        Friend Function ToSettingString() As String
            Dim Gradient As String
            Dim Delimiter As String = GlobalState.GradientDelimiter
            Dim FirstDim As Integer
            Gradient = Me.Version.ToString
            ' The layout is Version, PointCount, then a Position and ARGB pair for each point. For
            ' example, two points give six fields.
            If Me.PointCount > 0 Then
                Gradient &= Delimiter & Me.PointCount.ToString
                For FirstDim = 1 To Me.PointCount
                    Gradient &= Delimiter & Me.Position(FirstDim).ToString
                    Gradient &= Delimiter & Me.Color(FirstDim).ToArgb.ToString
                Next FirstDim
            End If
            Return Gradient
        End Function

        Public Function Clone() As Object Implements ICloneable.Clone
            Dim FirstDim As Integer, UpperBound As Integer
            Dim Tmp As New GradientStructure2
            With Tmp
                .Version = Me.Version
                .PointCount = Me.PointCount
                ' Both arrays are copied into new storage so that changes to the copy do not reach
                ' the original.
                If Me.Color IsNot Nothing Then
                    UpperBound = Me.Color.GetUpperBound(0)
                    ReDim .Color(UpperBound)
                    For FirstDim = 0 To UpperBound
                        .Color(FirstDim) = Me.Color(FirstDim)
                    Next FirstDim
                End If
                If Me.Position IsNot Nothing Then .Position = CType(Me.Position.Clone, Single())
            End With
            Return Tmp
        End Function

        Friend Sub SetSingleColor(ByVal clr As System.Drawing.Color)
            Me.Version = 0
            Me.PointCount = 1
            ReDim Me.Position(Me.PointCount)
            ReDim Me.Color(Me.PointCount)
            Me.Color(1) = clr
            Me.Position(1) = 1
        End Sub

        Friend Sub SetArgbColors(ByVal Argb1 As Integer, ByVal Argb2 As Integer)
            Me.Version = 0
            Me.PointCount = 2
            ReDim Me.Position(Me.PointCount)
            ReDim Me.Color(Me.PointCount)
            Me.Color(1) = System.Drawing.Color.FromArgb(Argb1)
            ' The first colour sits at position 1 and the second at position 0, so the gradient
            ' runs from Argb2 at 0 to Argb1 at 1.
            Me.Position(1) = CSng(1)
            Me.Position(2) = CSng(0)
            Me.Color(2) = System.Drawing.Color.FromArgb(Argb2)
        End Sub

        Friend Sub SetEndColors(ByVal Color1 As System.Drawing.Color, ByVal Color2 As System.Drawing.Color)
            Me.Version = 0
            Me.PointCount = 2
            ReDim Me.Position(Me.PointCount)
            ReDim Me.Color(Me.PointCount)
            Me.Color(1) = Color1
            ' As in SetArgbColors, Color1 is placed at position 1 and Color2 at position 0.
            Me.Position(1) = CSng(1)
            Me.Position(2) = CSng(0)
            Me.Color(2) = Color2
        End Sub
    End Structure
End Module
