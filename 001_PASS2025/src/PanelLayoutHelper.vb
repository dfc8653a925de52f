Option Strict Off
Option Explicit On

''' <summary>
''' Builds the input screens of the procedures and keeps their settings files. A screen module fills
''' a String array with one encoded record per item through the builder calls of PanelState; a
''' Layout call then turns every non-empty entry of that array into a PanelObjType record in
''' PanelState.Items, at the same index, for PanelFrm to read back. The second half of the module
''' saves, loads and resets the field values (PanelObjType.ValueArray) of a procedure.
''' </summary>
Partial Module PanelLayoutHelper

    ' Item kinds, numbered as PanelFrm.BuildPanelRow numbers its row kinds.
    Friend Const KindMemo As Integer = 0
    Friend Const KindList As Integer = 1
    Friend Const KindCheck As Integer = 2
    Friend Const KindRangeText As Integer = 5
    Friend Const KindLabel As Integer = 6
    Friend Const KindToolButton As Integer = 17
    Friend Const KindButton As Integer = 24
    Friend Const KindOption As Integer = 25
    Friend Const KindTable As Integer = 33
    Friend Const KindHeading As Integer = 36
    Friend Const KindSeparator As Integer = 37

    ''' <summary>Separates the fields of one encoded item record.</summary>
    Friend Const ItemSeparator As String = vbTab
    ''' <summary>Separates the numbers at the end of an item record.</summary>
    Friend Const NumberSeparator As String = ","
    ''' <summary>Separates a caption from its help text.</summary>
    Friend Const HelpSeparator As String = "|"
    ''' <summary>Separates the entries of a list text.</summary>
    Friend Const ListSeparator As String = ";"

    ' Sizes used while a screen has set none of its own.
    Private Const DefaultRowHeight As Integer = 20
    Private Const DefaultWidth As Integer = 100
    Private Const DefaultIndentStep As Integer = 12

    ' Positions of the fields in an encoded item record.
    Private Const FieldKind As Integer = 0
    Private Const FieldSubType As Integer = 1
    Private Const FieldPage As Integer = 2
    Private Const FieldLeft As Integer = 3
    Private Const FieldTop As Integer = 4
    Private Const FieldWidth As Integer = 5
    Private Const FieldHeight As Integer = 6
    Private Const FieldGroup As Integer = 7
    Private Const FieldPosition As Integer = 8
    Private Const FieldCaption As Integer = 9
    Private Const FieldText As Integer = 10
    Private Const FieldNumbers As Integer = 11
    Private Const FieldCount As Integer = 12

    ''' <summary>
    ''' Sizes a screen sets field by field before a LayoutPanelA/B/C or LayoutGridC call. Fields that
    ''' are not set stay 0, and 0 means "keep what the PanelState already has".
    ''' </summary>
    Public Structure StyleMetrics
        Public Width As Integer
        Public Height As Integer
        Public LabelWidth As Integer
        Public ControlWidth As Integer
        Public Margin As Integer
        Public Spacing As Integer
        Public Offset1 As Integer
        Public Offset2 As Integer
        Public Offset3 As Integer
        Public Offset4 As Integer
        Public BaseOffset As Integer
        Public Padding1 As Integer
        Public ExtraPadding As Integer
        Public Inset1 As Integer
        Public Inset3 As Integer
        Public Inset5 As Integer
        Public Inset7 As Integer
        Public Padding2 As Integer
        Public Padding3 As Integer
        Public Padding4 As Integer
        Public Gap1 As Integer
        Public Gap3 As Integer
        Public Gap4 As Integer
        Public Tint2 As Integer
        Public Tint3 As Integer
        Public Tint4 As Integer
        Public Tint5 As Integer
        Public Tint6 As Integer
        Public Shade As Integer
        Public Shade1 As Integer
        Public anma As Integer
        Public anmb As Integer
        Public anmd As Integer
        Public anme As Integer
        Public anml As Integer
        Public anmm As Integer
        Public anmr As Integer
        Public anms As Integer
        Public anmt As Integer
        Public anmu As Integer
    End Structure

    ''' <summary>
    ''' Sizes for LayoutWithStyle. This is not the LayoutMetrics module (screen scaling): callers
    ''' always write it as PanelLayoutHelper.LayoutMetrics.
    ''' </summary>
    Public Structure LayoutMetrics
        Public Width As Integer
        Public RightMargin As Integer
        Public RowHeight As Integer
        Public Indent As Integer
        Public LeftMargin As Integer
        Public StartIndex As Integer
        Public anll As Integer
    End Structure

    ''' <summary>Margins for LayoutWithSpacing; only the ones a screen sets are declared.</summary>
    Public Structure SpacingMetrics
        Public Margin1 As Integer
        Public Margin4 As Integer
        Public Margin5 As Integer
        Public Margin6 As Integer
        Public Margin7 As Integer
        Public Margin8 As Integer
        Public Margin9 As Integer
        Public Margin10 As Integer
        Public Margin14 As Integer
        Public Margin16 As Integer
        Public Margin17 As Integer
        Public Margin18 As Integer
        Public Margin19 As Integer
        Public Margin20 As Integer
        Public Margin21 As Integer
        Public Margin24 As Integer
        Public Margin25 As Integer
        Public Margin26 As Integer
        Public Margin34 As Integer
        Public Margin35 As Integer
        Public Margin36 As Integer
        Public Margin37 As Integer
        Public Margin38 As Integer
        Public Margin39 As Integer
        Public Margin40 As Integer
        Public Margin41 As Integer
        Public Margin42 As Integer
        Public Margin43 As Integer
    End Structure

    ''' <summary>
    ''' The screen-definition builder. It keeps a cursor (page, left, top, sizes, indent, group) and
    ''' the records the Layout calls produce. It is a Structure, so the screen modules take it ByRef;
    ''' Items and the frame stack are arrays and are shared when the structure is copied.
    ''' </summary>
    Partial Public Structure PanelState
        ''' <summary>The laid-out records, indexed like the screen's item array.</summary>
        Public Items() As PassStructures.PanelObjType
        ''' <summary>The highest index Items holds a record for.</summary>
        Public NumItems As Integer
        ''' <summary>Number of items built so far (the position of the next one).</summary>
        Public ItemCount As Integer
        Public PageIndex As Integer
        Public PageWidth As Integer
        Public PageHeight As Integer
        Public PageVisible As Boolean
        Public Left As Integer
        Public Top As Integer
        Public Width As Integer
        Public RowHeight As Integer
        Public Spacing As Integer
        Public ColumnGap As Integer
        Public LabelWidth As Integer
        Public BoxLeft As Integer
        Public LeftMarginValue As Integer
        Public TopMarginValue As Integer
        Public RightMarginValue As Integer
        Public SavedLeftMargin As Integer
        Public SavedTopMargin As Integer
        Public ColumnLeftValue As Integer
        Public ColumnWidthValue As Integer
        Public IndentLevel As Integer
        Public IndentStep As Integer
        Public WrapLeft As Integer
        Public WrapWidth As Integer
        Public TabBase As Integer
        Public BaseIndexValue As Integer
        Public GroupDepth As Integer
        Public GroupIndex As Integer
        Public RowOpen As Boolean
        Public RowStartLeft As Integer
        Public InPopup As Boolean
        Public PopupHeaderHeight As Integer
        Public HasBackup As Boolean
        Public BackupFrame() As Integer
        Public BackupCount As Integer
        Private _frames As Integer()()
        Private _frameCount As Integer

        ''' <summary>The record laid out at index, or an empty record when there is none.</summary>
        Public Function Item(ByVal index As Integer) As PassStructures.PanelObjType
            If Items Is Nothing OrElse index < 0 OrElse index > Items.GetUpperBound(0) Then
                Return New PassStructures.PanelObjType
            End If
            Return Items(index)
        End Function

        ''' <summary>Starts page pageId: size, visibility, cursor at the margins.</summary>
        Private Sub NewPageCore(ByVal pageWidth As Integer, ByVal pageHeight As Integer, ByVal pageId As Integer, ByVal visible As Boolean)
            Me.PageWidth = pageWidth
            Me.PageHeight = pageHeight
            PageIndex = pageId
            PageVisible = visible
            BaseIndexValue = ItemCount
            IndentLevel = 0
            RowOpen = False
            Left = LeftMarginValue
            Top = TopMarginValue
        End Sub

        Private Function CurrentFrame() As Integer()
            Return New Integer() {PageIndex, Left, Top, Width, RowHeight, LeftMarginValue, TopMarginValue, IndentLevel, PageWidth, PageHeight, If(PageVisible, 1, 0)}
        End Function

        Private Sub ApplyFrame(ByVal frame() As Integer)
            If frame Is Nothing Then Return
            PageIndex = frame(0)
            Left = frame(1)
            Top = frame(2)
            Width = frame(3)
            RowHeight = frame(4)
            LeftMarginValue = frame(5)
            TopMarginValue = frame(6)
            IndentLevel = frame(7)
            PageWidth = frame(8)
            PageHeight = frame(9)
            PageVisible = frame(10) <> 0
        End Sub

        Private Sub PushFrame()
            If _frames Is Nothing Then ReDim _frames(7)
            If _frameCount > _frames.GetUpperBound(0) Then ReDim Preserve _frames(_frameCount * 2)
            _frames(_frameCount) = CurrentFrame()
            _frameCount += 1
        End Sub

        Private Sub PopFrame()
            If _frameCount = 0 Then Return
            _frameCount -= 1
            ApplyFrame(_frames(_frameCount))
            _frames(_frameCount) = Nothing
        End Sub

        ''' <summary>
        ''' Encodes one item at the cursor and moves the cursor on: along the row inside
        ''' BeginRow/EndRow, otherwise down one row. The record is what the screen stores in its
        ''' item array; the Layout calls decode it.
        ''' </summary>
        Private Function AddItem(ByVal kind As Integer, ByVal subType As Integer, ByVal caption As String, ByVal text As String, ByVal numbers() As Integer) As String
            Dim itemWidth As Integer = If(Width > 0, Width, DefaultWidth)
            Dim itemHeight As Integer = If(RowHeight > 0, RowHeight, DefaultRowHeight)
            Dim fields(FieldCount - 1) As String
            fields(FieldKind) = CStr(kind)
            fields(FieldSubType) = CStr(subType)
            fields(FieldPage) = CStr(PageIndex)
            fields(FieldLeft) = CStr(Left)
            fields(FieldTop) = CStr(Top)
            fields(FieldWidth) = CStr(itemWidth)
            fields(FieldHeight) = CStr(itemHeight)
            fields(FieldGroup) = CStr(If(GroupDepth > 0, GroupIndex, 0))
            fields(FieldPosition) = CStr(ItemCount)
            fields(FieldCaption) = EscapeField(caption)
            fields(FieldText) = EscapeField(text)
            If numbers Is Nothing Then
                fields(FieldNumbers) = ""
            Else
                fields(FieldNumbers) = String.Join(NumberSeparator, Array.ConvertAll(numbers, Function(n) CStr(n)))
            End If
            ItemCount += 1
            If RowOpen Then
                Left += itemWidth + ColumnGap
            ElseIf kind <> KindSeparator OrElse numbers Is Nothing Then
                Top += itemHeight + Spacing
            Else
                ' A separator or spacer with a size moves the cursor by that size.
                Top += numbers(0)
            End If
            Return String.Join(ItemSeparator, fields)
        End Function

        ''' <summary>Nothing becomes an empty string and the surrounding blanks go.</summary>
        Private Shared Function TidyText(ByVal text As String) As String
            If text Is Nothing Then Return ""
            Return text.Trim()
        End Function

        ''' <summary>
        ''' Same as TidyText; the text helpers of PanelState call it as CleanText. The module's
        ''' CleanText (file-name safe) is a different function.
        ''' </summary>
        Private Shared Function CleanText(ByVal text As String) As String
            Return TidyText(text)
        End Function

        ''' <summary>first and second joined by separator, or whichever of them is not empty.</summary>
        Private Shared Function JoinTexts(ByVal first As String, ByVal second As String, ByVal separator As String) As String
            first = TidyText(first)
            second = TidyText(second)
            If first.Length = 0 Then Return second
            If second.Length = 0 Then Return first
            Return first & separator & second
        End Function
    End Structure

    ''' <summary>Tabs and line breaks in a caption would break the record; they become blanks.</summary>
    Private Function EscapeField(ByVal text As String) As String
        If text Is Nothing Then Return ""
        Return text.Replace(vbTab, " ").Replace(vbCr, " ").Replace(vbLf, " ")
    End Function

    ''' <summary>Integer value of a record field; anything unreadable gives 0.</summary>
    Private Function FieldNumber(ByVal fields() As String, ByVal index As Integer) As Integer
        Dim result As Integer
        If fields Is Nothing OrElse index > fields.GetUpperBound(0) Then Return 0
        Integer.TryParse(fields(index), result)
        Return result
    End Function

    ''' <summary>
    ''' Decodes one item record into a PanelObjType. Returns False for an empty or foreign entry.
    ''' </summary>
    Friend Function DecodeItem(ByVal record As String, ByVal index As Integer, ByRef result As PassStructures.PanelObjType) As Boolean
        If String.IsNullOrEmpty(record) Then Return False
        Dim fields() As String = record.Split(New String() {ItemSeparator}, StringSplitOptions.None)
        If fields.Length <> FieldCount Then Return False
        result = New PassStructures.PanelObjType
        result.Type = FieldNumber(fields, FieldKind)
        result.NumControls = 1
        result.ControlType = New Integer() {FieldNumber(fields, FieldSubType)}
        If result.Type = KindRangeText Then
            result.RangeType = CType(FieldNumber(fields, FieldSubType), Enums._RangeType)
        End If
        result.Page = FieldNumber(fields, FieldPage)
        result.LeftEdge = FieldNumber(fields, FieldLeft)
        result.Top = FieldNumber(fields, FieldTop)
        result.Width = FieldNumber(fields, FieldWidth)
        result.Height = FieldNumber(fields, FieldHeight)
        result.ChildType = FieldNumber(fields, FieldGroup)
        result.TabIndex = index
        result.LblCaption = fields(FieldCaption)
        result.LblCaptionOut = fields(FieldCaption)
        result.LblFlag = CShort(If(fields(FieldCaption).Length > 0, 1, 0))
        result.Tag = fields(FieldText)
        Dim numbers() As String = If(fields(FieldNumbers).Length = 0, New String() {}, fields(FieldNumbers).Split(NumberSeparator(0)))
        result.NumDefinitions = numbers.Length
        ReDim result.DataArray(numbers.Length)
        For n As Integer = 0 To numbers.Length - 1
            result.DataArray(n) = FieldNumber(numbers, n)
        Next
        ' The value starts empty; the settings file or the user fills it.
        result.ValueArray = New Object() {""}
        result.Enabled = 1
        result.Disabled = 0
        Return True
    End Function

    ''' <summary>
    ''' The common part of every Layout call: each non-empty entry of items becomes a record in
    ''' panel.Items at the same index, with the box width, label width and left edge of the layout
    ''' (0 keeps what the item was built with). With columns above 1 the items are put in a grid of
    ''' that many columns, each cellWidth wide.
    ''' </summary>
    Private Sub ApplyLayout(ByVal style As Integer, ByRef items() As String, ByRef panel As PanelState, ByVal boxWidth As Integer, ByVal columns As Integer, ByVal labelWidth As Integer, ByVal leftMargin As Integer, ByVal rowHeight As Integer, ByVal firstIndex As Integer)
        If items Is Nothing Then Return
        Dim upper As Integer = items.GetUpperBound(0)
        If panel.Items Is Nothing Then
            ReDim panel.Items(upper)
        ElseIf panel.Items.GetUpperBound(0) < upper Then
            ReDim Preserve panel.Items(upper)
        End If
        Dim cell As Integer = 0
        For index As Integer = Math.Max(firstIndex, 0) To upper
            ' An entry an earlier Layout call of the screen laid out keeps that layout.
            If panel.Items(index).ControlType IsNot Nothing Then Continue For
            Dim record As PassStructures.PanelObjType = Nothing
            If Not DecodeItem(items(index), index, record) Then Continue For
            record.PlotSubType = style
            If boxWidth > 0 Then record.Width = boxWidth
            If labelWidth > 0 Then record.LblWidth = labelWidth Else record.LblWidth = panel.LabelWidth
            If rowHeight > 0 Then record.Height = rowHeight
            If leftMargin > 0 Then record.LeftEdge2 = leftMargin Else record.LeftEdge2 = record.LeftEdge
            If columns > 1 Then
                record.LeftEdge = record.LeftEdge2 + (cell Mod columns) * (record.Width + panel.ColumnGap)
                record.CurrentOption = cell \ columns
                cell += 1
            ElseIf leftMargin > 0 Then
                ' One column: the row starts at the layout's margin, as the grid's first column does.
                record.LeftEdge = record.LeftEdge2
            End If
            panel.Items(index) = record
            If index > panel.NumItems Then panel.NumItems = index
        Next
    End Sub

    ''' <summary>Lays out the items with the sizes the builder calls gave them.</summary>
    Public Sub LayoutDefault(ByVal style As Integer, ByRef items() As String, ByRef panel As PanelState)
        ApplyLayout(style, items, panel, 0, 1, 0, 0, 0, 0)
    End Sub

    ''' <summary>Lays out the items with one box width.</summary>
    Public Sub LayoutPanel(ByVal style As Integer, ByRef items() As String, ByRef panel As PanelState, ByVal boxWidth As Integer)
        ApplyLayout(style, items, panel, boxWidth, 1, 0, 0, 0, 0)
    End Sub

    ''' <summary>Applies the set fields of a StyleMetrics to the panel before a layout.</summary>
    Private Sub ApplyStyle(ByRef metrics As StyleMetrics, ByRef panel As PanelState)
        If metrics.LabelWidth > 0 Then panel.LabelWidth = metrics.LabelWidth
        If metrics.Height > 0 Then panel.RowHeight = metrics.Height
        If metrics.Spacing > 0 Then panel.Spacing = metrics.Spacing
        If metrics.Margin > 0 Then panel.LeftMarginValue = metrics.Margin
    End Sub

    Private Function StyleWidth(ByRef metrics As StyleMetrics, ByVal boxWidth As Integer) As Integer
        If metrics.ControlWidth > 0 Then Return metrics.ControlWidth
        If metrics.Width > 0 Then Return metrics.Width
        Return boxWidth
    End Function

    ''' <summary>Lays out the items with the sizes of metrics and one box width.</summary>
    Public Sub LayoutPanelA(ByVal style As Integer, ByRef metrics As StyleMetrics, ByRef items() As String, ByRef panel As PanelState, ByVal boxWidth As Integer)
        ApplyStyle(metrics, panel)
        ApplyLayout(style, items, panel, StyleWidth(metrics, boxWidth), 1, metrics.LabelWidth, metrics.Margin + metrics.Inset1, metrics.Height, 0)
    End Sub

    ''' <summary>As LayoutPanelA; the label column starts at the metrics' second offset.</summary>
    Public Sub LayoutPanelB(ByVal style As Integer, ByRef metrics As StyleMetrics, ByRef items() As String, ByRef panel As PanelState, ByVal boxWidth As Integer)
        ApplyStyle(metrics, panel)
        ApplyLayout(style, items, panel, StyleWidth(metrics, boxWidth), 1, metrics.LabelWidth, metrics.Margin + metrics.Offset2, metrics.Height, 0)
    End Sub

    ''' <summary>As LayoutPanelA; the label column starts at the metrics' third offset.</summary>
    Public Sub LayoutPanelC(ByVal style As Integer, ByRef metrics As StyleMetrics, ByRef items() As String, ByRef panel As PanelState, ByVal boxWidth As Integer)
        ApplyStyle(metrics, panel)
        ApplyLayout(style, items, panel, StyleWidth(metrics, boxWidth), 1, metrics.LabelWidth, metrics.Margin + metrics.Offset3, metrics.Height, 0)
    End Sub

    ''' <summary>Lays out the items in a grid of columns cells, each cellWidth wide.</summary>
    Public Sub LayoutGridA(ByVal style As Integer, ByRef items() As String, ByRef panel As PanelState, ByVal cellWidth As Integer, ByVal columns As Integer)
        ApplyLayout(style, items, panel, cellWidth, columns, 0, 0, 0, 0)
    End Sub

    ''' <summary>Same as LayoutGridA.</summary>
    Public Sub LayoutGridB(ByVal style As Integer, ByRef items() As String, ByRef panel As PanelState, ByVal cellWidth As Integer, ByVal columns As Integer)
        ApplyLayout(style, items, panel, cellWidth, columns, 0, 0, 0, 0)
    End Sub

    ''' <summary>LayoutGridA with the sizes of metrics.</summary>
    Public Sub LayoutGridC(ByVal style As Integer, ByRef metrics As StyleMetrics, ByRef items() As String, ByRef panel As PanelState, ByVal cellWidth As Integer, ByVal columns As Integer)
        ApplyStyle(metrics, panel)
        ApplyLayout(style, items, panel, StyleWidth(metrics, cellWidth), columns, metrics.LabelWidth, metrics.Margin, metrics.Height, 0)
    End Sub

    ''' <summary>
    ''' Lays out the items from metrics.StartIndex on with the width, margins, indent and row height
    ''' of metrics.
    ''' </summary>
    Public Sub LayoutWithStyle(ByVal style As Integer, ByRef metrics As LayoutMetrics, ByRef items() As String, ByRef panel As PanelState)
        If metrics.RightMargin > 0 Then panel.RightMarginValue = metrics.RightMargin
        If metrics.RowHeight > 0 Then panel.RowHeight = metrics.RowHeight
        ApplyLayout(style, items, panel, metrics.Width, 1, 0, metrics.LeftMargin + metrics.Indent, metrics.RowHeight, metrics.StartIndex)
    End Sub

    ''' <summary>
    ''' Lays out a captioned block: the caption and help text become the panel's first heading
    ''' (index 0 when it is free), then the items are laid out in columns.
    ''' </summary>
    Public Sub LayoutWithSpacing(ByVal caption As String, ByVal helpText As String, ByVal style As Integer, ByRef spacing As SpacingMetrics, ByRef items() As String, ByRef panel As PanelState, ByVal cellWidth As Integer, ByVal columns As Integer)
        Dim headed As Boolean = False
        If items IsNot Nothing AndAlso items.Length > 0 AndAlso String.IsNullOrEmpty(items(0)) Then
            items(0) = panel.MakeHeader(caption, 0, 0, 0)
            headed = True
        End If
        ApplyLayout(style, items, panel, cellWidth, Math.Max(columns, 1), 0, spacing.Margin1, 0, 0)
        If headed Then panel.Items(0).Tag = helpText
    End Sub

End Module
