Partial Module ChartRenderer
    ''' <summary>
    ''' Legend general parameters structure
    ''' </summary>
    ''' <remarks></remarks>
    Partial Public Structure LegendType2
        '
        Friend Function SerializeLegend() As String
            Dim tStr As String
            Dim k As Integer
            Dim n As Integer
            Dim s As Integer
            Dim r As Integer
            Dim str As String
            str = GlobalState.LegendSeparator
            tStr = Version.ToString
            tStr = tStr & str & Active.ToString
            tStr = tStr & str & ActiveOnlyIfMultiGroups.ToString
            tStr = tStr & str & EntryDirection.ToString
            ' The count goes out before its entries so a reader knows how many fields follow. Any
            ' parser of this string must consume the fields in exactly this order.
            tStr = tStr & str & NumEntryOrder.ToString
            ' The loop runs from 0 through NumEntryOrder inclusive, so EntryOrder needs at least
            ' NumEntryOrder + 1 elements. For example, NumEntryOrder = 2 writes the count and then
            ' three entries, EntryOrder(0) to EntryOrder(2), which is four fields in all.
            For k = 0 To NumEntryOrder
                tStr = tStr & str & EntryOrder(k).ToString
            Next k
            tStr = tStr & str & Fill.Serialize
            tStr = tStr & str & Frame.ToSettingString
            tStr = tStr & str & FrameAddEnds.Serialize
            tStr = tStr & str & Height.ToString
            tStr = tStr & str & Inside.ToString
            tStr = tStr & str & Label.ToDelimitedString
            tStr = tStr & str & Label2.ToDelimitedString
            tStr = tStr & str & MarginInsideBetweenColumns.ToString
            tStr = tStr & str & MarginInsideBetweenSymText.ToString
            ' Both margin arrays are written in index order 3, 0, 1, 2, not 0 to 3. A reader must
            ' assign them back in that same order.
            tStr = tStr & str & MarginInside(3).ToString
            tStr = tStr & str & MarginInside(0).ToString
            tStr = tStr & str & MarginInside(1).ToString
            tStr = tStr & str & MarginInside(2).ToString
            tStr = tStr & str & Margin(3).ToString
            tStr = tStr & str & Margin(0).ToString
            tStr = tStr & str & Margin(1).ToString
            tStr = tStr & str & Margin(2).ToString
            tStr = tStr & str & MarginBetweenRowSections.ToString
            tStr = tStr & str & NumGroups.ToString
            tStr = tStr & str & NumColumns.ToString
            tStr = tStr & str & Order.ToString
            tStr = tStr & str & Position.ToString
            tStr = tStr & str & ShiftH.ToString
            tStr = tStr & str & ShiftV.ToString
            tStr = tStr & str & ShowFrame.ToString
            tStr = tStr & str & ShowFill.ToString
            tStr = tStr & str & ShowGroups.ToString
            tStr = tStr & str & SpacingAfter.ToString
            tStr = tStr & str & SpacingBefore.ToString
            tStr = tStr & str & Transparency.ToString
            tStr = tStr & str & Width.ToString
            tStr = tStr & str & GLabColorSource.ToString
            tStr = tStr & str & GLabWidthSource.ToString
            tStr = tStr & str & NumGLab.ToString
            tStr = tStr & str & GLabTextSource.ToString
            tStr = tStr & str & GLabSymDisplayType.ToString
            tStr = tStr & str & GLabUseActualSymSize.ToString
            tStr = tStr & str & GLabLineDisplayType.ToString
            tStr = tStr & str & GLabLineSymSource.ToString
            tStr = tStr & str & VertSpacingType.ToString
            n = NumGLab
            ' NumGLab is an upper index, not a count. Each pass writes fourteen label fields plus
            ' GroupOrder(s), so GroupOrder must reach index NumGLab as well as GroupLabels.
            For s = 0 To n
                With GroupLabels(s)
                    tStr = tStr & str & .TxT.ToDelimitedString
                    tStr = tStr & str & .Title.ToDelimitedString
                    tStr = tStr & str & .CustomFont.ToString
                    tStr = tStr & str & .CustomLabel.ToString
                    tStr = tStr & str & .CustomLayout.ToString
                    tStr = tStr & str & .CustomTitle.ToString
                    tStr = tStr & str & .CustomSize.ToString
                    tStr = tStr & str & .Show.ToString
                    tStr = tStr & str & .Length.ToString
                    tStr = tStr & str & .Width.ToString
                    tStr = tStr & str & .SymbolSize.ToString
                    tStr = tStr & str & .NewColumn.ToString
                    tStr = tStr & str & .ShowVertSpace.ToString
                    tStr = tStr & str & .VerticalSpace.ToString
                    tStr = tStr & str & GroupOrder(s).ToString
                End With
            Next s
            tStr = tStr & str & NumTLab.ToString
            tStr = tStr & str & TLabColorSource.ToString
            tStr = tStr & str & TLabDisplayAsSquares.ToString
            tStr = tStr & str & TLabUseActualSymSize.ToString
            tStr = tStr & str & TLabWidthSource.ToString
            ' The field list here is not the same as for group labels. Title labels add
            ' CustomLength, CustomWidth, ShowByGroups, LabelOrder, CombiningText and ShowSymbols,
            ' and they have no group order.
            For r = 0 To NumTLab
                With TitleLabels(r)
                    tStr = tStr & str & .TxT.ToDelimitedString
                    tStr = tStr & str & .Title.ToDelimitedString
                    tStr = tStr & str & .CustomFont.ToString
                    tStr = tStr & str & .CustomLayout.ToString
                    tStr = tStr & str & .CustomTitle.ToString
                    tStr = tStr & str & .CustomLength.ToString
                    tStr = tStr & str & .CustomWidth.ToString
                    tStr = tStr & str & .Length.ToString
                    tStr = tStr & str & .Show.ToString
                    tStr = tStr & str & .ShowByGroups.ToString
                    tStr = tStr & str & .LabelOrder.ToString
                    ' CombiningText is appended as raw text, so a separator inside it would shift
                    ' every later field when the string is split.
                    tStr = tStr & str & .CombiningText
                    tStr = tStr & str & .ShowSymbols.ToString
                    tStr = tStr & str & .Width.ToString
                    tStr = tStr & str & .SymbolSize.ToString
                    tStr = tStr & str & .NewColumn.ToString
                    tStr = tStr & str & .ShowVertSpace.ToString
                    tStr = tStr & str & .VerticalSpace.ToString
                End With
            Next r
            tStr = tStr & str & NumVLab.ToString
            tStr = tStr & str & VLabColorSource.ToString
            tStr = tStr & str & VLabWidthSource.ToString
            ' Value labels carry RefLineLabel as raw text and have no symbol size. As with the
            ' other label groups, the loop covers indexes 0 through NumVLab.
            For r = 0 To NumVLab
                With ValueLabels2(r)
                    tStr = tStr & str & .TxT.ToDelimitedString
                    tStr = tStr & str & .Title.ToDelimitedString
                    tStr = tStr & str & .CustomFont.ToString
                    tStr = tStr & str & .CustomLayout.ToString
                    tStr = tStr & str & .CustomTitle.ToString
                    tStr = tStr & str & .CustomLength.ToString
                    tStr = tStr & str & .CustomWidth.ToString
                    tStr = tStr & str & .Length.ToString
                    tStr = tStr & str & .Show.ToString
                    tStr = tStr & str & .Width.ToString
                    ' RefLineLabel is written as is, so it must not contain the legend separator.
                    tStr = tStr & str & .RefLineLabel
                    tStr = tStr & str & .NewColumn.ToString
                    tStr = tStr & str & .ShowVertSpace.ToString
                    tStr = tStr & str & .VerticalSpace.ToString
                End With
            Next r
            tStr = tStr & str & NumSLab.ToString
            tStr = tStr & str & SLabColorSource.ToString
            tStr = tStr & str & SLabDisplayAsSquares.ToString
            tStr = tStr & str & SLabUseActualSymSize.ToString
            ' Series labels are the last block in the string. Anything added after them does not
            ' change the position of earlier fields.
            For r = 0 To NumSLab
                With SeriesLabels(r)
                    tStr = tStr & str & .TxT.ToDelimitedString
                    tStr = tStr & str & .Title.ToDelimitedString
                    tStr = tStr & str & .CustomFont.ToString
                    tStr = tStr & str & .CustomLayout.ToString
                    tStr = tStr & str & .CustomTitle.ToString
                    tStr = tStr & str & .CustomSize.ToString
                    tStr = tStr & str & .Show.ToString
                    tStr = tStr & str & .SymbolSize.ToString
                    tStr = tStr & str & .NewColumn.ToString
                    tStr = tStr & str & .ShowVertSpace.ToString
                    tStr = tStr & str & .VerticalSpace.ToString
                End With
            Next r
            Return tStr
        End Function
    End Structure
    ''' <summary>
    ''' Legend entry visual dimension's structure
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> _
    Public Structure LegendEntryStructure2
        Implements ICloneable
        Dim Height As Single
        Dim TitleHeight As Single
        Dim TitleWidth As Single
        Dim MaxHeight As Single
        Dim MaxTitleHeight As Single
        Dim WidthText As Single
        Dim WidthSymbol As Single
        Dim WidthEntry As Single
        Dim Vert As Single
        Dim Hort As Single
        Dim HortText As Single
        Dim HortSymbol As Single
        Dim SymbolSpace As Single
        Dim VerticalSpace As Integer
        ''' <summary>
        ''' Every member is a value type, so copying them field by field produces an independent
        ''' copy.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim Entry As New LegendEntryStructure2
            Entry.Height = Me.Height
            Entry.TitleHeight = Me.TitleHeight
            Entry.TitleWidth = Me.TitleWidth
            Entry.MaxHeight = Me.MaxHeight
            Entry.MaxTitleHeight = Me.MaxTitleHeight
            Entry.WidthText = Me.WidthText
            Entry.WidthSymbol = Me.WidthSymbol
            Entry.WidthEntry = Me.WidthEntry
            Entry.Vert = Me.Vert
            Entry.Hort = Me.Hort
            Entry.HortText = Me.HortText
            Entry.HortSymbol = Me.HortSymbol
            Entry.SymbolSpace = Me.SymbolSpace
            Entry.VerticalSpace = Me.VerticalSpace
            Return Entry
        End Function
    End Structure
    <Serializable()> _
    Public Structure Line1Type2
        Implements ICloneable
        Dim Version As Integer
        Dim Active As Integer
        Dim Line As LineGroupsStructure2
        Dim LineAddEnds As LineAddEndsType2
        Dim Txt As String
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim MVar As New Line1Type2
            MVar.Version = Me.Version
            MVar.Active = Me.Active
            ' Line and LineAddEnds are copied through their own Clone. Txt is a string and cannot
            ' be changed in place.
            MVar.Line = Me.Line.Clone
            MVar.LineAddEnds = Me.LineAddEnds.Clone
            MVar.Txt = Txt
            Return MVar
        End Function
        '
        Friend Sub ParseLine(ByVal A As String)
            Dim S() As String = {"TextBoxProp"}
            Dim N As Integer
            ' The saved text is used only when DlmCnt reports more than 3. Fields are read
            ' starting at S(1), in the same order SerializeLine writes them.
            If DelimitedTextParser.DlmCnt(A, GlobalState.LineSeparator, S) > 3 Then
                N = 0
                N += 1
                Version = CInt(ShapeDataIo.ParseNumericOrDefault(S(N)))
                N += 1
                Active = CInt(ShapeDataIo.ParseNumericOrDefault(S(N)))
                N += 1
                Line.ParseGroups(S(N))
                N += 1
                LineAddEnds.ParseAddEnds(S(N))
                N += 1
                Txt = S(N)
            Else
                ' When the text is too short, every member is set to a fixed default. The add-ends
                ' settings are zeroed one by one instead of being parsed.
                Version = 0
                Active = 0
                Line.ParseGroups(StringTable.GetString(1348706))
                ' Txt gets an empty string rather than Nothing, because SerializeLine calls
                ' Txt.ToString.
                Txt = ""
                With LineAddEnds
                    .Active = 0
                    .AddToEnd = 0
                    .AddToStart = 0
                End With
            End If
        End Sub
        '
        Friend Function SerializeLine() As String
            Dim str As String
            str = GlobalState.LineSeparator
            ' The field order is Version, Active, Line, LineAddEnds, Txt, and it must match
            ' ParseLine. Txt comes last and must not be Nothing.
            Return Version.ToString & str & Me.Active.ToString & str & Line.ToSettingString & str & LineAddEnds.Serialize & str & _
                Txt.ToString
        End Function
    End Structure
    ''' <summary>
    ''' Titles parameters structure
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> _
    Public Structure TitlesStructure2
        Implements ICloneable
        Dim Version As Integer
        Dim DataPoint As TextLineStructure2
        Dim NumComments As Integer
        Dim Title1() As TextLineStructure2
        Dim Title2() As TextLineStructure2
        Dim Comments() As TextLineStructure2
        ''' <summary>
        ''' This is a deep copy. Each title and comment array is rebuilt with the same upper bound
        ''' and its elements are cloned. An array that is Nothing stays Nothing in the copy.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim MVar As New TitlesStructure2
            Dim M As Integer
            Dim UB As Integer
            MVar.Version = Me.Version
            MVar.DataPoint = Me.DataPoint.Clone
            MVar.NumComments = Me.NumComments
            If Not Me.Title1 Is Nothing Then
                UB = Me.Title1.GetUpperBound(0)
                ReDim MVar.Title1(UB)
                For M = 0 To UB
                    MVar.Title1(M) = Me.Title1(M).Clone
                Next M
            End If
            If Not Me.Title2 Is Nothing Then
                UB = Me.Title2.GetUpperBound(0)
                ReDim MVar.Title2(UB)
                For M = 0 To UB
                    MVar.Title2(M) = Me.Title2(M).Clone
                Next M
            End If
            If Not Me.Comments Is Nothing Then
                UB = Me.Comments.GetUpperBound(0)
                ReDim MVar.Comments(UB)
                For M = 0 To UB
                    MVar.Comments(M) = Me.Comments(M).Clone
                Next M
            End If
            Return MVar
        End Function
        '
        Friend Sub ResetTitles()
            Dim K As Integer
            ' There are four title slots, 0 to 3, each with its own arrays allocated. Comments are
            ' left untouched here.
            ReDim Title1(3)
            ReDim Title2(3)
            DataPoint.AllocateArrays()
            For K = 0 To 3
                Title1(K).AllocateArrays()
                Title2(K).AllocateArrays()
            Next K
        End Sub
        '
        Friend Sub ParseTitles(ByVal A As String)
            Dim S() As String = {"TitlesProp"}
            Dim K As Integer
            Dim N As Integer
            Dim M As Integer
            K = DelimitedTextParser.DlmCnt(A, GlobalState.TitlesSeparator, S)
            ' The title arrays are sized before the branch, so both the parsed path and the
            ' default path fill slots 0 to 3.
            ReDim Title1(3)
            ReDim Title2(3)
            ' Eleven fixed fields come first: Version, DataPoint, eight titles and NumComments.
            ' The saved text therefore needs more than 10 fields for it to be used.
            If K > 10 Then
                N = 0
                N += 1
                Version = CInt(ShapeDataIo.ParseNumericOrDefault(S(N)))
                N += 1
                DataPoint.LoadFromString(S(N))
                N += 1
                Title1(0).LoadFromString(S(N))
                N += 1
                Title2(0).LoadFromString(S(N))
                N += 1
                Title1(1).LoadFromString(S(N))
                N += 1
                Title2(1).LoadFromString(S(N))
                N += 1
                ' Titles are read in slot order 0, 1, 3, 2, in Title1/Title2 pairs, which matches
                ' SerializeTitles.
                Title1(3).LoadFromString(S(N))
                N += 1
                Title2(3).LoadFromString(S(N))
                N += 1
                Title1(2).LoadFromString(S(N))
                N += 1
                Title2(2).LoadFromString(S(N))
                N += 1
                NumComments = CInt(ShapeDataIo.ParseNumericOrDefault(S(N)))
                ' Comments are 1-based and index 0 is never filled. With NumComments = 0 the array
                ' has one element and no comment is read. With NumComments = 2, fields S(12) and
                ' S(13) are read.
                ReDim Comments(NumComments)
                For M = 1 To NumComments
                    N += 1
                    Comments(M).LoadFromString(S(N))
                Next M
            Else
                Version = 0
                DataPoint.LoadFromString(StringTable.GetString(1371183))
                Title1(0).LoadFromString(StringTable.GetString(1371183))
                Title2(0).LoadFromString(StringTable.GetString(1371183))
                Title1(1).LoadFromString(StringTable.GetString(1371183))
                Title2(1).LoadFromString(StringTable.GetString(1371183))
                Title1(3).LoadFromString(StringTable.GetString(1371183))
                Title2(3).LoadFromString(StringTable.GetString(1371183))
                Title1(2).LoadFromString(StringTable.GetString(1371183))
                Title2(2).LoadFromString(StringTable.GetString(1371183))
                ' The default keeps one comment, at index 1, loaded with the same default text as
                ' the titles.
                NumComments = 1
                ReDim Comments(1)
                Comments(1).LoadFromString(StringTable.GetString(1371183))
            End If
        End Sub
        '
        Friend Function SerializeTitles() As String
            Dim Tstr As String
            Dim K As Integer
            Dim str As String
            Dim UB As Integer
            str = GlobalState.TitlesSeparator
            With Me
                Tstr = .Version.ToString
                Tstr = Tstr & str & .DataPoint.ToDelimitedString
                ' Title1 and Title2 must already hold at least four elements, from ResetTitles or
                ' ParseTitles, or these lookups fail.
                Tstr = Tstr & str & .Title1(0).ToDelimitedString
                Tstr = Tstr & str & .Title2(0).ToDelimitedString
                Tstr = Tstr & str & .Title1(1).ToDelimitedString
                Tstr = Tstr & str & .Title2(1).ToDelimitedString
                Tstr = Tstr & str & .Title1(3).ToDelimitedString
                Tstr = Tstr & str & .Title2(3).ToDelimitedString
                Tstr = Tstr & str & .Title1(2).ToDelimitedString
                Tstr = Tstr & str & .Title2(2).ToDelimitedString
                Tstr = Tstr & str & .NumComments.ToString
                UB = .NumComments
                ' Only Comments(1) through Comments(NumComments) are written, so the Comments
                ' array must reach index NumComments. For example, NumComments = 2 gives 11 + 2 =
                ' 13 fields.
                For K = 1 To UB
                    Tstr = Tstr & str & .Comments(K).ToDelimitedString
                Next K
            End With
            Return Tstr
        End Function
    End Structure
    ''' <summary>
    ''' Pen general parameters structure
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> _
    Partial Public Structure PenType2
        Implements ICloneable
        Dim Version As Integer
        Dim Color As Integer
        Dim ColorX As System.Drawing.Color
        Dim Pattern As Integer
        Dim Pen As Integer
        Dim Width As Integer
        Dim PenX As Integer
        ''' <summary>
        ''' All members are value types, including System.Drawing.Color, so this field-by-field copy
        ''' shares nothing with the source.
        ''' </summary>
        Public Function Clone() As Object Implements System.ICloneable.Clone
            Dim MVar As New PenType2
            MVar.Version = Me.Version
            MVar.Color = Me.Color
            MVar.ColorX = Me.ColorX
            MVar.Pattern = Me.Pattern
            MVar.Pen = Me.Pen
            MVar.Width = Me.Width
            MVar.PenX = Me.PenX
            Return MVar
        End Function
    End Structure
    '
End Module
