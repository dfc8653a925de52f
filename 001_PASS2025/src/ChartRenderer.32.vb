Partial Module ChartRenderer

    Partial Public Structure BorderDotPlotType2
        Implements ICloneable

        ''' <summary>
        ''' Fields are read in a fixed order starting at index 1. Fewer fields than the threshold
        ''' reset everything through ApplyDotPlotDefaults.
        ''' </summary>
        Friend Sub ParseDotPlotText(ByVal Sin As String)
            Dim Bsid() As String = {StringTable.atpd(1351594)}
            Dim D As Integer

            If DelimitedTextParser.anvm(Sin, GlobalState.ajzk, Bsid) > ConstantTable2.ConstantHashValue(68) Then
                D = 0
                D = D + 1
                Version = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                Active = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                ' DotColorSource comes before DotFill here, unlike the declaration order.
                ' FormatDotPlotText writes the same order, and the two must change together.
                DotColorSource = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                DotFill.rbu(Bsid(D))
                D = D + 1
                DotTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                DotSize = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                DotStyle = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                Fill.rbu(Bsid(D))
                D = D + 1
                FillTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                Frame.ParseGroups(Bsid(D))
                D = D + 1
                FrameAddEnds.ParseAddEnds(Bsid(D))
                D = D + 1
                GroupType = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                MarginInside = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                MarginOutside = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                Position = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                ShowFill = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                ShowFrame = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                Space = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                VertHort = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                Width = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
            Else
                ApplyDotPlotDefaults(1)
            End If

        End Sub

        ''' <summary>
        ''' Each nested structure writes itself as a single field, and its text must not contain
        ''' this separator.
        ''' </summary>
        Friend Function FormatDotPlotText() As String
            Dim S As String = GlobalState.ajzk
            Return Version.ToString & S & Active.ToString & S & DotColorSource.ToString & S & DotFill.Serialize & S & DotTransparency.ToString & S & DotSize.ToString & S & DotStyle.ToString & S & Fill.Serialize & S & FillTransparency.ToString & S & Frame.ToSettingString & S & FrameAddEnds.Serialize & S & GroupType.ToString & S & MarginInside.ToString & S & MarginOutside.ToString & S & Position.ToString & S & ShowFill.ToString & S & ShowFrame.ToString & S & Space.ToString & S & VertHort.ToString & S & Width.ToString

        End Function

    End Structure

    <Serializable()> _
    Public Structure DataLimitsType2
        Implements ICloneable
        Dim Version As Integer
        Dim Custom As Integer
        Dim NumGroups As Integer
        Dim NumSubGroups As Integer
        Dim NumPointsPerGroup As Integer
        Dim YMin As Double
        Dim YMax As Double
        Dim XMin As Double
        Dim XMax As Double
        Dim YIntsOnly As Integer
        Dim XIntsOnly As Integer

        ''' <summary>
        ''' Every field is a value type, so copying each member gives a fully independent copy.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim Temp As New DataLimitsType2
            With Temp
                .Version = Version
                .YMax = YMax
                .NumGroups = NumGroups
                .NumPointsPerGroup = NumPointsPerGroup
                .YMin = YMin
                .XMax = XMax
                .Custom = Custom
                .XMin = XMin
                .YIntsOnly = YIntsOnly
                .XIntsOnly = XIntsOnly
                .NumSubGroups = NumSubGroups
            End With
            Return Temp
        End Function

        ''' <summary>
        ''' Fields are read from index 1 in the order FormatLimitsText writes them. Too few fields
        ''' load the defaults below.
        ''' </summary>
        Friend Sub ParseLimitsText(ByVal Sin As String)
            Dim Bsid() As String = {StringTable.atpd(1351657)}
            Dim D As Integer

            If DelimitedTextParser.anvm(Sin, GlobalState.ajxm, Bsid) > ConstantTable2.ConstantHashValue(24) Then
                D = 0
                D = D + 1
                Version = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                ' Counts pass through Double before CInt, so a fractional count is rounded to
                ' even. For example, 2.5 becomes 2 and 3.5 becomes 4.
                NumGroups = CInt(CDbl(ShapeDataIo.ParseNumericOrDefault(Bsid(D))))
                D = D + 1
                NumSubGroups = CInt(CDbl(ShapeDataIo.ParseNumericOrDefault(Bsid(D))))
                D = D + 1
                NumPointsPerGroup = CInt(CDbl(ShapeDataIo.ParseNumericOrDefault(Bsid(D))))
                D = D + 1
                XMin = CDbl(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                XMax = CDbl(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                XIntsOnly = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                YMin = CDbl(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                YMax = CDbl(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                YIntsOnly = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
                D = D + 1
                Custom = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(D)))
            Else
                ' The defaults are three groups with one subgroup, and the same range on both axes
                ' with non-integer ticks allowed.
                Version = 0
                NumGroups = 3
                NumSubGroups = 1
                NumPointsPerGroup = ConstantTable2.ConstantHashValue(65)
                Custom = 0
                XMin = ConstantTable2.ConstantKeyValue(5)
                XMax = ConstantTable2.ConstantKeyValue(10)
                XIntsOnly = 0
                YMin = ConstantTable2.ConstantKeyValue(5)
                YMax = ConstantTable2.ConstantKeyValue(10)
                YIntsOnly = 0
            End If

        End Sub

        ''' <summary>
        ''' The order is Version, the three counts, the X range and flag, the Y range and flag, then
        ''' Custom. It must match ParseLimitsText.
        ''' </summary>
        Friend Function FormatLimitsText() As String
            Dim S As String = GlobalState.ajxm
            Return Version.ToString & S & NumGroups.ToString & S & NumSubGroups.ToString & S & NumPointsPerGroup.ToString & S & XMin.ToString & S & XMax.ToString & S & XIntsOnly.ToString & S & YMin.ToString & S & YMax.ToString & S & YIntsOnly.ToString & S & Custom.ToString

        End Function

    End Structure

    <Serializable()> _
    Public Structure SymbolGroupsStructure2
        Implements ICloneable
        Dim Version As Integer
        Dim FormatSource As Integer
        Dim Group() As SymbolStructure2
        Dim Grp As Integer
        Dim RadiusPctMin As Integer
        Dim RadiusPctMax As Integer
        Dim NumGroups As Integer
        Dim NumRefs As Integer
        Dim Ref() As SymbolRefStructure2
        Dim ShowSymbols As Integer
        Dim ShowRadiusPct As Integer
        Dim Value() As String

        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim Temp As New SymbolGroupsStructure2
            With Temp
                .Version = Version
                .FormatSource = FormatSource
                ' Arrays are copied element by element so the clone shares no symbol data with
                ' this instance. A Nothing array stays Nothing in the copy.
                If Group Is Nothing = False Then
                    Dim S As Integer = Group.GetUpperBound(0)
                    .Group = New SymbolStructure2(S) {}
                    Dim D As Integer
                    For D = 0 To S
                        .Group(D) = CType(Group(D).Clone, SymbolStructure2)
                    Next D
                End If
                .Grp = Grp
                .RadiusPctMin = RadiusPctMin
                .RadiusPctMax = RadiusPctMax
                .NumGroups = NumGroups
                .NumRefs = NumRefs
                If Ref Is Nothing = False Then
                    Dim S As Integer = Ref.GetUpperBound(0)
                    .Ref = New SymbolRefStructure2(S) {}
                    Dim D As Integer
                    For D = 0 To S
                        .Ref(D) = CType(Ref(D).Clone, SymbolRefStructure2)
                    Next D
                End If
                .ShowSymbols = ShowSymbols
                .ShowRadiusPct = ShowRadiusPct
                ' String elements cannot change, so a shallow array copy is enough here.
                If Value Is Nothing = False Then
                    .Value = CType(Value.Clone, String())
                End If
            End With
            Return Temp
        End Function

        Friend Sub SetAllValues(ByVal ShowSymb As Integer, ByVal Grp As Integer, ByVal FormSour As Integer, ByVal NumRefs As Integer, ByVal Colr As System.Drawing.Color, ByVal Wid As Single, ByVal DefSymb As Integer, ByVal RadPctMin As Integer, ByVal RadPctMax As Integer)
            Dim I As Integer
            Version = 0

            ' The field is always reset to 0. The Grp parameter only picks the branch below.
            Me.Grp = 0
            FormatSource = FormSour
            ShowSymbols = ShowSymb
            RadiusPctMin = ConstantTable2.ConstantHashValue(141)
            ' For any other Grp value, NumGroups and RadiusPctMax keep whatever they held before.
            Select Case Grp
                Case 1
                    NumGroups = 1
                Case ConstantTable2.ConstantHashValue(149)
                    RadiusPctMax = ConstantTable2.ConstantHashValue(309)
                    NumGroups = GlobalState.ajto
            End Select

            Me.NumRefs = NumRefs
            ReDim Group(NumGroups)
            ReDim Value(NumGroups)
            ReDim Ref(Me.NumRefs)
            Dim S As Integer = NumGroups
            For I = 0 To S
                Value(I) = ""
                ' GlobalState.ajtu.Symbols needs at least NumGroups + 1 entries. Each one is
                ' cloned so that later edits do not reach the shared symbols.
                Group(I) = CType(GlobalState.ajtu.Symbols(I).Clone, SymbolStructure2)
            Next I
            If Me.NumRefs > 0 Then
                S = Me.NumRefs
                ' References start at 1, matching how they are serialized.
                For I = 1 To S
                    Ref(I).Active = 0
                    Ref(I).LocationX = ""
                    Ref(I).LocationY = ""
                Next I
            End If
        End Sub

        Friend Sub ParseSymbolGroupsText(ByVal Sin As String)
            Dim Bsid() As String = {StringTable.atpd(1349865)}
            Dim D, K As Integer
            Dim S As Integer
            Dim N As Integer = DelimitedTextParser.anvm(Sin, GlobalState.ajyt, Bsid)
            Dim Fits As Boolean = False
            ' Bsid(2) and Bsid(3) hold the group and reference counts, so both must exist before
            ' they are read.
            If N > 3 AndAlso Bsid.GetUpperBound(0) >= 3 Then
                Dim NG As Integer = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(2)))
                Dim NR As Integer = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(3)))
                ' The last field read sits at index 3 + 2*(NG+1) + 3*NR + 4 = 2*NG + 3*NR + 9, so
                ' this keeps every read below in range. For example, NG = 2 and NR = 1 need an
                ' upper bound of at least 16. Long arithmetic keeps huge counts from overflowing
                ' Integer.
                Fits = NG >= -1 AndAlso NR >= -1 AndAlso 2L * NG + 3L * Math.Max(NR, 0) + 9 <= Bsid.GetUpperBound(0)
            End If
            ' Too few fields or negative counts below -1 give one default symbol group and one
            ' inactive reference instead of a partial read.
            If Not Fits Then
                Version = 0
                NumGroups = 1
                NumRefs = 1
                ShowSymbols = 1
                RadiusPctMax = ConstantTable2.ConstantHashValue(309)
                RadiusPctMin = ConstantTable2.ConstantHashValue(141)
                FormatSource = 2
                ReDim Group(NumGroups)
                ReDim Value(NumGroups)
                ReDim Ref(NumRefs)
                S = NumGroups
                For D = 0 To S
                    Group(D).ParseSymbol(StringTable.atpd(1349858))
                Next D
                For D = 0 To NumGroups
                    Value(D) = ""
                Next D
                For D = 1 To NumRefs
                    Ref(D).Active = 0
                    Ref(D).LocationX = ""
                    Ref(D).LocationY = ""
                Next D
                Exit Sub
            End If

            ' Fields are read from index 1 upward, so element 0 is never used.
            K = 0
            K = K + 1
            Version = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(K)))
            K = K + 1
            NumGroups = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(K)))
            K = K + 1
            NumRefs = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(K)))
            ' Group and Value are zero-based with NumGroups + 1 entries. A count of -1 gives empty
            ' arrays.
            ReDim Group(NumGroups)
            ReDim Value(NumGroups)
            S = NumGroups
            For D = 0 To S
                K = K + 1
                Group(D).ParseSymbol(Bsid(K))
            Next D
            For D = 0 To NumGroups
                K = K + 1
                Value(D) = Bsid(K)
            Next D
            ' Ref is one-based, and entry 0 stays at its default. Each reference takes three
            ' fields: active flag, X location, Y location.
            ReDim Ref(NumRefs)
            For D = 1 To NumRefs
                K = K + 1
                Ref(D).Active = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(K)))
                K = K + 1
                Ref(D).LocationX = Bsid(K)
                K = K + 1
                Ref(D).LocationY = Bsid(K)
            Next D
            K = K + 1
            ShowSymbols = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(K)))
            K = K + 1
            FormatSource = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(K)))
            K = K + 1
            RadiusPctMax = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(K)))
            K = K + 1
            RadiusPctMin = CInt(ShapeDataIo.ParseNumericOrDefault(Bsid(K)))

        End Sub

        ''' <summary>
        ''' The field order must match ParseSymbolGroupsText exactly: version, counts, symbols,
        ''' values, references, then the four trailing settings.
        ''' </summary>
        Friend Function FormatSymbolGroupsText() As String
            Dim S As String = GlobalState.ajyt
            Dim Temp As String = Version.ToString
            Dim D As Integer
            ' NumGroups is recomputed from the Group array, so Group must not be Nothing. Value
            ' must hold at least as many entries as Group.
            NumGroups = Group.Count() - 1
            Temp = Temp & S & NumGroups.ToString
            Temp = Temp & S & NumRefs.ToString
            Dim O As Integer = NumGroups
            For D = 0 To O
                Temp = Temp & S & Group(D).SerializeSymbol
            Next D
            ' Value and location strings are written as they stand, so they must not contain the
            ' separator, or reading back will shift every later field.
            For D = 0 To NumGroups
                Temp = Temp & S & Value(D)
            Next D
            ' Ref needs at least NumRefs + 1 entries, because index 0 is skipped here just as in
            ' ParseSymbolGroupsText.
            For D = 1 To NumRefs
                Temp = Temp & S & Ref(D).Active.ToString
                Temp = Temp & S & Ref(D).LocationX
                Temp = Temp & S & Ref(D).LocationY
            Next D
            Temp = Temp & S & ShowSymbols.ToString
            Temp = Temp & S & FormatSource.ToString
            Temp = Temp & S & RadiusPctMax.ToString
            Temp = Temp & S & RadiusPctMin.ToString
            Return Temp
        End Function

    End Structure

    <Serializable()> _
    Public Structure SymbolRefStructure2 : Implements ICloneable
        Dim Active As Integer
        Dim Valid As Integer
        Dim LocationX As String
        Dim LocationY As String

        ''' <summary>
        ''' Valid is copied here, although it is never saved to or read from text.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim Temp As New SymbolRefStructure2
            Temp.Active = Active
            Temp.Valid = Valid
            Temp.LocationY = LocationY
            Temp.LocationX = LocationX
            Return Temp
        End Function

    End Structure

End Module
