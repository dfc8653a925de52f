' Declares the records behind report building in the ArgumentPacker module: a large report
' description with its own copy routine, two small growable lists, a color setting and a set of
' markup tag names. AutoReportType holds titles, heading, bottom, footer and definition blocks,
' table cells and layout options. Its Clone gives back a copy with new arrays, so later edits to
' the arrays of one report leave the other report's arrays alone. FontSlots and KeyedEntryList
' grow their parallel arrays together with ReDim Preserve, so each list's arrays keep the same
' upper bound. The markup constants are plain strings reached through the structure name.
Imports System.Xml.Serialization
Imports Extreme.Numerics
Imports Extreme.Mathematics.Curves
Imports Extreme.Mathematics.Random
Imports System.Runtime

Partial Module ArgumentPacker


    ''' <summary>
    ''' Serializable lets the whole record, arrays included, go through .NET serialization. Because
    ''' this is a Structure, plain assignment already copies every scalar and string field, but both
    ''' copies then point at the same arrays; Clone exists to give the copy arrays of its own.
    ''' </summary>
    <Serializable> Public Structure AutoReportType
        Implements ICloneable

        Public ReportTitle As String
        Public TreeReportTitle As String
        Public TreeReportTitleAddText As String
        Public ReportSubTitle As String
        ''' <summary>
        ''' Each count is held apart from its array below, for example NumSubheadings1 with
        ''' Subheadings1. Nothing in this structure, Clone included, checks that a count matches its
        ''' array's length.
        ''' </summary>
        Public NumSubheadings1 As Integer
        Public NumSubheadings2 As Integer
        Public NumSubheadings3 As Integer
        Public NumSubheadings4 As Integer
        Public NumBottomInfos1 As Integer
        Public NumBottomInfos2 As Integer
        Public NumFooters1 As Integer
        Public NumFooters2 As Integer
        Public NumFooters3 As Integer
        Public NumFooters4 As Integer
        Public NumDefinitions As Integer
        ''' <summary>
        ''' Entries are typed Object, so text and numbers can sit in the same block. Clone copies
        ''' these arrays but not the objects held in them.
        ''' </summary>
        Public Subheadings1() As Object
        Public Subheadings2() As Object
        Public Subheadings3() As Object
        Public Subheadings4() As Object
        Public BottomInfo1() As Object
        Public BottomInfo2() As Object
        Public Footers1() As Object
        Public Footers2() As Object
        Public Footers3() As Object
        Public Footers4() As Object
        Public Definitions() As Object
        Public Subheading1WrapIndent As Integer
        Public Subheading2WrapIndent As Integer
        Public Subheading3WrapIndent As Integer
        Public Subheading4WrapIndent As Integer
        Public BottomInfo1WrapIndent As Integer
        Public BottomInfo2WrapIndent As Integer
        Public Footer1WrapIndent As Integer
        Public Footer2WrapIndent As Integer
        Public Footer3WrapIndent As Integer
        Public Footer4WrapIndent As Integer
        Public DefinitionWrapIndent As Integer
        ''' <summary>
        ''' Spacing factors are Single values: one for the table and one for each heading, bottom,
        ''' footer and definition block. FixedColumnSpacings is the only spacing setting held as an
        ''' array.
        ''' </summary>
        Public TableColumnSpacingMultFactor As Single
        Public FixedColumnSpacings() As Single
        Public Subheading1ColumnSpacingMultFactor As Single
        Public Subheading2ColumnSpacingMultFactor As Single
        Public Subheading3ColumnSpacingMultFactor As Single
        Public Subheading4ColumnSpacingMultFactor As Single
        Public BottomInfo1ColumnSpacingMultFactor As Single
        Public BottomInfo2ColumnSpacingMultFactor As Single
        Public Footer1ColumnSpacingMultFactor As Single
        Public Footer2ColumnSpacingMultFactor As Single
        Public Footer3ColumnSpacingMultFactor As Single
        Public Footer4ColumnSpacingMultFactor As Single
        Public DefinitionColumnSpacingMultFactor As Single
        ''' <summary>
        ''' Each Default…Justification value pairs with the per-column array of the same block
        ''' further down. The codes are plain integers, not an enum, so any value fits here.
        ''' </summary>
        Public DefaultSubheading1ColumnJustification As Integer
        Public DefaultSubheading2ColumnJustification As Integer
        Public DefaultSubheading3ColumnJustification As Integer
        Public DefaultSubheading4ColumnJustification As Integer
        Public DefaultBottomInfo1ColumnJustification As Integer
        Public DefaultBottomInfo2ColumnJustification As Integer
        Public DefaultFooter1ColumnJustification As Integer
        Public DefaultFooter2ColumnJustification As Integer
        Public DefaultFooter3ColumnJustification As Integer
        Public DefaultFooter4ColumnJustification As Integer
        Public Subheading1ColumnJustification() As Integer
        Public Subheading2ColumnJustification() As Integer
        Public Subheading3ColumnJustification() As Integer
        Public Subheading4ColumnJustification() As Integer
        Public BottomInfo1ColumnJustification() As Integer
        Public BottomInfo2ColumnJustification() As Integer
        Public Footer1ColumnJustification() As Integer
        Public Footer2ColumnJustification() As Integer
        Public Footer3ColumnJustification() As Integer
        Public Footer4ColumnJustification() As Integer
        ''' <summary>
        ''' DefaultColumnJustification and ColumnJustification are the table's own pair, kept apart
        ''' from the block settings above.
        ''' </summary>
        Public DefaultColumnJustification As Integer
        Public ColumnJustification() As Integer
        Public NumRows As Integer
        Public NumColumns As Integer
        Public NumColumnTitleRows As Integer
        ''' <summary>
        ''' ColumnTitles and TableData are two-dimensional. Nothing here ties their bounds to
        ''' NumColumnTitleRows, NumRows or NumColumns.
        ''' </summary>
        Public ColumnTitles(,) As Object
        Public TableData(,) As Object
        ''' <summary>
        ''' An enum field, so Clone copies it by value.
        ''' </summary>
        Public Precision As PASS_2025.Enums._Precision
        Public ReportTitleType As Integer
        Public DefaultAutoDecimalFormat As Integer
        Public AutoDecimalFormat() As Integer
        Public VariableDecimalsWithinColumns As Boolean
        Public LinesPerBlock As Integer
        Public DontRearrangeTitles As Boolean
        Public ConvertNumericStringsToDouble As Boolean
        Public KeepReportTogetherOnOnePage As Boolean
        Public LinesOnReportAdjustment As Integer
        Public DoNotFormatTaggedValues As Boolean
        Public NumExtraTableHorizontalLineSegments As Integer
        Public DontPrintFirstPageLine As Boolean
        Public DontPrintLastPageLine As Boolean
        Public HighlightedColumns() As Integer
        Public RotateTableColumnTitleValues() As String
        Public RotateTableNonColumnTitleValues() As String
        Public TableSubTitle As String
        Public FromMatPrint As Boolean
        Public WriteSubheadingsOnlyOnce As Boolean
        Public SubheadingWrapType As Integer
        Public BottomInfoWrapType As Integer
        Public FooterWrapType As Integer
        Public DefinitionsWrapType As Integer
        Public MaxFloatingTableWidthInches As Double
        Public BlockSize As Integer
        Public TextHold As String

        ''' <summary>
        ''' Although declared Friend, any caller can reach it through the ICloneable interface. The
        ''' result is a boxed AutoReportType, so callers unbox it with DirectCast(x.Clone(),
        ''' AutoReportType). Every field is copied by hand, so a field added to the structure stays
        ''' at its default in copies until a line for it is added here.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            ' Starts with every field at its default, so an array that is Nothing in the source
            ' stays Nothing in the copy instead of failing on Clone.
            Dim Copy As New AutoReportType
            ' Strings are immutable, so sharing the reference is enough for every string field.
            Copy.ReportTitle = ReportTitle
            Copy.TreeReportTitle = TreeReportTitle
            Copy.TreeReportTitleAddText = TreeReportTitleAddText
            Copy.ReportSubTitle = ReportSubTitle
            Copy.NumSubheadings1 = NumSubheadings1
            Copy.NumSubheadings2 = NumSubheadings2
            Copy.NumSubheadings3 = NumSubheadings3
            Copy.NumSubheadings4 = NumSubheadings4
            Copy.NumBottomInfos1 = NumBottomInfos1
            Copy.NumBottomInfos2 = NumBottomInfos2
            Copy.NumFooters1 = NumFooters1
            Copy.NumFooters2 = NumFooters2
            Copy.NumFooters3 = NumFooters3
            Copy.NumFooters4 = NumFooters4
            Copy.NumDefinitions = NumDefinitions
            ' Reads as (Subheadings1 Is Nothing) = False, because Is and = share precedence and
            ' group left to right. Array.Clone makes a new array of the same length but only a
            ' shallow copy. Replacing an element in one array leaves the other array untouched. A
            ' mutable object stored in an element, however, is shared by both.
            If Subheadings1 Is Nothing = False Then Copy.Subheadings1 = DirectCast(Subheadings1.Clone(), Object())
            If Subheadings2 Is Nothing = False Then Copy.Subheadings2 = DirectCast(Subheadings2.Clone(), Object())
            If Subheadings3 Is Nothing = False Then Copy.Subheadings3 = DirectCast(Subheadings3.Clone(), Object())
            If Subheadings4 Is Nothing = False Then Copy.Subheadings4 = DirectCast(Subheadings4.Clone(), Object())
            If BottomInfo1 Is Nothing = False Then Copy.BottomInfo1 = DirectCast(BottomInfo1.Clone(), Object())
            If BottomInfo2 Is Nothing = False Then Copy.BottomInfo2 = DirectCast(BottomInfo2.Clone(), Object())
            If Footers1 Is Nothing = False Then Copy.Footers1 = DirectCast(Footers1.Clone(), Object())
            If Footers2 Is Nothing = False Then Copy.Footers2 = DirectCast(Footers2.Clone(), Object())
            If Footers3 Is Nothing = False Then Copy.Footers3 = DirectCast(Footers3.Clone(), Object())
            If Footers4 Is Nothing = False Then Copy.Footers4 = DirectCast(Footers4.Clone(), Object())
            If Definitions Is Nothing = False Then Copy.Definitions = DirectCast(Definitions.Clone(), Object())
            Copy.Subheading1WrapIndent = Subheading1WrapIndent
            Copy.Subheading2WrapIndent = Subheading2WrapIndent
            Copy.Subheading3WrapIndent = Subheading3WrapIndent
            Copy.Subheading4WrapIndent = Subheading4WrapIndent
            Copy.BottomInfo1WrapIndent = BottomInfo1WrapIndent
            Copy.BottomInfo2WrapIndent = BottomInfo2WrapIndent
            Copy.Footer1WrapIndent = Footer1WrapIndent
            Copy.Footer2WrapIndent = Footer2WrapIndent
            Copy.Footer3WrapIndent = Footer3WrapIndent
            Copy.Footer4WrapIndent = Footer4WrapIndent
            Copy.DefinitionWrapIndent = DefinitionWrapIndent
            Copy.TableColumnSpacingMultFactor = TableColumnSpacingMultFactor
            ' Value-type arrays such as Single() and Integer() come out fully independent, because
            ' their elements are copied by value.
            If FixedColumnSpacings Is Nothing = False Then Copy.FixedColumnSpacings = DirectCast(FixedColumnSpacings.Clone(), Single())
            Copy.Subheading1ColumnSpacingMultFactor = Subheading1ColumnSpacingMultFactor
            Copy.Subheading2ColumnSpacingMultFactor = Subheading2ColumnSpacingMultFactor
            Copy.Subheading3ColumnSpacingMultFactor = Subheading3ColumnSpacingMultFactor
            Copy.Subheading4ColumnSpacingMultFactor = Subheading4ColumnSpacingMultFactor
            Copy.BottomInfo1ColumnSpacingMultFactor = BottomInfo1ColumnSpacingMultFactor
            Copy.BottomInfo2ColumnSpacingMultFactor = BottomInfo2ColumnSpacingMultFactor
            Copy.Footer1ColumnSpacingMultFactor = Footer1ColumnSpacingMultFactor
            Copy.Footer2ColumnSpacingMultFactor = Footer2ColumnSpacingMultFactor
            Copy.Footer3ColumnSpacingMultFactor = Footer3ColumnSpacingMultFactor
            Copy.Footer4ColumnSpacingMultFactor = Footer4ColumnSpacingMultFactor
            Copy.DefinitionColumnSpacingMultFactor = DefinitionColumnSpacingMultFactor
            Copy.DefaultSubheading1ColumnJustification = DefaultSubheading1ColumnJustification
            Copy.DefaultSubheading2ColumnJustification = DefaultSubheading2ColumnJustification
            Copy.DefaultSubheading3ColumnJustification = DefaultSubheading3ColumnJustification
            Copy.DefaultSubheading4ColumnJustification = DefaultSubheading4ColumnJustification
            Copy.DefaultBottomInfo1ColumnJustification = DefaultBottomInfo1ColumnJustification
            Copy.DefaultBottomInfo2ColumnJustification = DefaultBottomInfo2ColumnJustification
            Copy.DefaultFooter1ColumnJustification = DefaultFooter1ColumnJustification
            Copy.DefaultFooter2ColumnJustification = DefaultFooter2ColumnJustification
            Copy.DefaultFooter3ColumnJustification = DefaultFooter3ColumnJustification
            Copy.DefaultFooter4ColumnJustification = DefaultFooter4ColumnJustification
            If Subheading1ColumnJustification Is Nothing = False Then Copy.Subheading1ColumnJustification = DirectCast(Subheading1ColumnJustification.Clone(), Integer())
            If Subheading2ColumnJustification Is Nothing = False Then Copy.Subheading2ColumnJustification = DirectCast(Subheading2ColumnJustification.Clone(), Integer())
            If Subheading3ColumnJustification Is Nothing = False Then Copy.Subheading3ColumnJustification = DirectCast(Subheading3ColumnJustification.Clone(), Integer())
            If Subheading4ColumnJustification Is Nothing = False Then Copy.Subheading4ColumnJustification = DirectCast(Subheading4ColumnJustification.Clone(), Integer())
            If BottomInfo1ColumnJustification Is Nothing = False Then Copy.BottomInfo1ColumnJustification = DirectCast(BottomInfo1ColumnJustification.Clone(), Integer())
            If BottomInfo2ColumnJustification Is Nothing = False Then Copy.BottomInfo2ColumnJustification = DirectCast(BottomInfo2ColumnJustification.Clone(), Integer())
            If Footer1ColumnJustification Is Nothing = False Then Copy.Footer1ColumnJustification = DirectCast(Footer1ColumnJustification.Clone(), Integer())
            If Footer2ColumnJustification Is Nothing = False Then Copy.Footer2ColumnJustification = DirectCast(Footer2ColumnJustification.Clone(), Integer())
            If Footer3ColumnJustification Is Nothing = False Then Copy.Footer3ColumnJustification = DirectCast(Footer3ColumnJustification.Clone(), Integer())
            If Footer4ColumnJustification Is Nothing = False Then Copy.Footer4ColumnJustification = DirectCast(Footer4ColumnJustification.Clone(), Integer())
            Copy.DefaultColumnJustification = DefaultColumnJustification
            If ColumnJustification Is Nothing = False Then Copy.ColumnJustification = DirectCast(ColumnJustification.Clone(), Integer())
            Copy.NumRows = NumRows
            Copy.NumColumns = NumColumns
            Copy.NumColumnTitleRows = NumColumnTitleRows
            ' Clone on an Object(,) keeps both dimensions. For example, a 3 by 4 source gives a
            ' new 3 by 4 array holding the same twelve element references.
            If ColumnTitles Is Nothing = False Then Copy.ColumnTitles = DirectCast(ColumnTitles.Clone(), Object(,))
            If TableData Is Nothing = False Then Copy.TableData = DirectCast(TableData.Clone(), Object(,))
            Copy.Precision = Precision
            Copy.ReportTitleType = ReportTitleType
            Copy.DefaultAutoDecimalFormat = DefaultAutoDecimalFormat
            If AutoDecimalFormat Is Nothing = False Then Copy.AutoDecimalFormat = DirectCast(AutoDecimalFormat.Clone(), Integer())
            Copy.VariableDecimalsWithinColumns = VariableDecimalsWithinColumns
            Copy.LinesPerBlock = LinesPerBlock
            Copy.DontRearrangeTitles = DontRearrangeTitles
            Copy.ConvertNumericStringsToDouble = ConvertNumericStringsToDouble
            Copy.KeepReportTogetherOnOnePage = KeepReportTogetherOnOnePage
            Copy.LinesOnReportAdjustment = LinesOnReportAdjustment
            Copy.DoNotFormatTaggedValues = DoNotFormatTaggedValues
            Copy.NumExtraTableHorizontalLineSegments = NumExtraTableHorizontalLineSegments
            Copy.DontPrintFirstPageLine = DontPrintFirstPageLine
            Copy.DontPrintLastPageLine = DontPrintLastPageLine
            If HighlightedColumns Is Nothing = False Then Copy.HighlightedColumns = DirectCast(HighlightedColumns.Clone(), Integer())
            ' String arrays get a new array, while the strings themselves are shared. Since
            ' strings are immutable, that sharing cannot be observed.
            If RotateTableColumnTitleValues Is Nothing = False Then Copy.RotateTableColumnTitleValues = DirectCast(RotateTableColumnTitleValues.Clone(), String())
            If RotateTableNonColumnTitleValues Is Nothing = False Then Copy.RotateTableNonColumnTitleValues = DirectCast(RotateTableNonColumnTitleValues.Clone(), String())
            Copy.TableSubTitle = TableSubTitle
            Copy.FromMatPrint = FromMatPrint
            Copy.WriteSubheadingsOnlyOnce = WriteSubheadingsOnlyOnce
            Copy.SubheadingWrapType = SubheadingWrapType
            Copy.BottomInfoWrapType = BottomInfoWrapType
            Copy.FooterWrapType = FooterWrapType
            Copy.DefinitionsWrapType = DefinitionsWrapType
            Copy.MaxFloatingTableWidthInches = MaxFloatingTableWidthInches
            Copy.BlockSize = BlockSize
            Copy.TextHold = TextHold
            ' Returned as Object, which boxes the finished structure.
            Return Copy
        End Function


    End Structure


    ''' <summary>
    ''' Parallel arrays of font name, font size and a number, with one entry added per call to
    ''' Record.
    ''' </summary>
    Friend Structure FontSlots
        ''' <summary>
        ''' Index is the slot written last. It starts at the Integer default and moves forward by
        ''' ConstantHashValue(1) on each Record.
        ''' </summary>
        Public Index As Integer
        Public Values() As Double
        Public Names() As String
        Public Sizes() As Single

        ''' <summary>
        ''' Moves Index first, then grows all three arrays to an upper bound of Index plus
        ''' ConstantHashValue(1) minus one, with Preserve keeping earlier entries. The new entry is
        ''' then written at Index, which stays in range only while that step value is at least one.
        ''' Each call reallocates and copies all three arrays.
        ''' </summary>
        Friend Sub Record(ByVal ItemFont As Font, ByVal ItemValue As Double)
            Index += ConstantTable2.ConstantHashValue(1)
            ReDim Preserve Names(Index + ConstantTable2.ConstantHashValue(1) - 1)
            ReDim Preserve Sizes(Index + ConstantTable2.ConstantHashValue(1) - 1)
            ReDim Preserve Values(Index + ConstantTable2.ConstantHashValue(1) - 1)
            Names(Index) = ItemFont.Name
            ' Font.Size is measured in the font's own Unit, which is not necessarily points.
            Sizes(Index) = ItemFont.Size
            Values(Index) = ItemValue
        End Sub

    End Structure

    ''' <summary>
    ''' Text entries keyed by a pair of integers and held in three parallel arrays. A later entry
    ''' with the same key pair is merged into the stored one instead of taking a new slot.
    ''' </summary>
    Private Structure KeyedEntryList

        ''' <summary>
        ''' Count is the highest slot in use.
        ''' </summary>
        Public Count As Integer
        Public Texts() As String
        Public Keys1() As Integer
        Public Keys2() As Integer

        ''' <summary>
        ''' Resets Count and replaces all three arrays with new ones, which discards any earlier
        ''' entries. The new upper bound is ConstantHashValue(1) minus one.
        ''' </summary>
        Public Sub Initialize()

            Count = ConstantTable2.ConstantHashValue(0)
            ReDim Texts(ConstantTable2.ConstantHashValue(1) - 1)
            ReDim Keys1(ConstantTable2.ConstantHashValue(1) - 1)
            ReDim Keys2(ConstantTable2.ConstantHashValue(1) - 1)

        End Sub

        ''' <summary>
        ''' Searches slots ConstantHashValue(1) through Count in order for an exact match on both
        ''' keys. On a match, the new text goes in front of the stored text with a fixed separator
        ''' string between them. Otherwise the three values are appended as a new slot. For example,
        ''' adding "a" with keys (3, 4) and then "b" with (3, 4) leaves one entry reading "b", the
        ''' separator, then "a".
        ''' </summary>
        Public Sub AddOrMerge(ByVal Text As String, ByVal Key1 As Integer, ByVal Key2 As Integer)

            Dim LastIndex As Integer
            Dim i As Integer
            Dim Found As Integer = ConstantTable2.ConstantHashValue(0)

            LastIndex = Count
            i = ConstantTable2.ConstantHashValue(1)
            Do While i <= LastIndex
                ' And does not short-circuit, so both key arrays are indexed at every step, and
                ' each must reach at least Count.
                If Key1 = Keys1(i) And Key2 = Keys2(i) Then
                    Found = i
                    Exit Do
                End If
                i += ConstantTable2.ConstantHashValue(1)
            Loop

            ' Found keeps its starting value when no pair matches, so only an index above
            ' ConstantHashValue(0) counts as a hit.
            If Found > ConstantTable2.ConstantHashValue(0) Then
                Texts(Found) = Text & StringTable.GetString(2623193) & Texts(Found)
                Exit Sub
            End If

            Count += ConstantTable2.ConstantHashValue(1)
            ' All three arrays grow together to Count plus ConstantHashValue(1) minus one, so they
            ' keep the same upper bound.
            ReDim Preserve Texts(Count + ConstantTable2.ConstantHashValue(1) - 1)
            ReDim Preserve Keys1(Count + ConstantTable2.ConstantHashValue(1) - 1)
            ReDim Preserve Keys2(Count + ConstantTable2.ConstantHashValue(1) - 1)
            Keys1(Count) = Key1
            Keys2(Count) = Key2
            Texts(Count) = Text

        End Sub

    End Structure

    Public Structure ColorInfo
        Public Tint As Color
        Public Enabled As Boolean
        Public Offset As Long
    End Structure

    ''' <summary>
    ''' Tag names are held as Public Const strings, so they are reached as MarkupTags.Bold and so
    ''' on, with no instance needed.
    ''' </summary>
    Public Structure MarkupTags
        Public Const Title As String = "TITLE"
        Public Const TitleBlank As String = "TITLE_BLANK"
        Public Const TitleThinBlank As String = "TITLE_THINBLANK"
        Public Const ThinBlank As String = "THINBLANK"
        Public Const Bold As String = "BOLD"
        Public Const Underline As String = "UNDERLINE"
        Public Const Italics As String = "ITALICS"
        Public Const Color As String = "COLOR"
        Public Const NoHighlight As String = "NOHIGHLIGHT"
        Public Const Span As String = "SPAN"
        Public Const SpanNoLine As String = "SPAN_NOLINE"
        Public Const SpanShortLine As String = "SPAN_SHORTLINE"
        Public Const SpanAtLeastOneLine As String = "SPAN_ATLEASTONELINE"
        Public Const SpanNarrow As String = "SPAN_NARROW"
        Public Const SpanWide As String = "SPAN_WIDE"
        Public Const InLine As String = "INLINE"
        Public Const Floating As String = "FLOATING"
        Public Const Text As String = "TEXT"
        Public Const LinesInBlock As String = "LINESINBLOCK"
        Public Const Skip As String = "SKIP"
        Public Const Separator As String = "SEPARATOR"
        ''' <summary>
        ''' Abbreviated to "NS", unlike the tag values above it, which spell out the member name in
        ''' capitals.
        ''' </summary>
        Public Const NoSplit As String = "NS"
        ''' <summary>
        ''' A single box-drawing character rather than a tag name.
        ''' </summary>
        Public Const LineCharacter As String = "─"

        ''' <summary>
        ''' A Visual Basic Structure must declare at least one instance field, and constants do not
        ''' count, so this field lets the structure compile.
        ''' </summary>
        Private Unused As Boolean
    End Structure

End Module
