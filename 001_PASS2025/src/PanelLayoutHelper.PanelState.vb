Option Strict Off
Option Explicit On

Partial Module PanelLayoutHelper

    Partial Public Structure PanelState
        ''' <summary>Adds one item (Separator) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function AddWraparound(ByVal value1 As Integer) As String
            Return AddItem(KindSeparator, 0, "", "", New Integer() {value1})
        End Function

        ''' <summary>Keeps one copy of the page and cursor for RestoreBackup. With keepItems the item count is kept as well.</summary>
        Public Sub BackupPage(ByVal keepItems As Boolean)
            BackupFrame = CurrentFrame()
            BackupCount = If(keepItems, ItemCount, -1)
            HasBackup = True
        End Sub

        ''' <summary>The item count when the current page began.</summary>
        Public ReadOnly Property BaseIndex() As Integer
            Get
                Return BaseIndexValue
            End Get
        End Property

        ''' <summary>Puts the items that follow side by side on one row until the matching end call.</summary>
        Public Sub BeginColumn()
            RowOpen = True
            RowStartLeft = Left
        End Sub

        ''' <summary>Moves the items that follow one indent step to the right.</summary>
        Public Sub BeginFold()
            IndentLevel += 1
            Left = LeftMarginValue + IndentLevel * IndentStep
        End Sub

        ''' <summary>Opens a group; the items up to EndGroup carry its group number.</summary>
        Public Sub BeginGroup(Optional ByVal groupLeft As Integer = -1, Optional ByVal groupTop As Integer = -1, Optional ByVal groupWidth As Integer = -1)
            GroupDepth += 1
            If groupLeft >= 0 Then Left = groupLeft
            If groupTop >= 0 Then Top = groupTop
            If groupWidth >= 0 Then Width = groupWidth
            GroupIndex += 1
        End Sub

        ''' <summary>Moves the items that follow one indent step to the right.</summary>
        Public Sub BeginIndent()
            IndentLevel += 1
            Left = LeftMarginValue + IndentLevel * IndentStep
        End Sub

        ''' <summary>Moves the items that follow one indent step to the right.</summary>
        Public Sub BeginNest()
            IndentLevel += 1
            Left = LeftMarginValue + IndentLevel * IndentStep
        End Sub

        ''' <summary>Starts a page: size, number and visibility.</summary>
        Public Sub BeginPage(ByVal pageWidth As Integer, ByVal pageHeight As Integer, ByVal pageId As Integer, ByVal visible As Boolean)
            NewPageCore(pageWidth, pageHeight, pageId, visible)
        End Sub

        ''' <summary>Starts a page: size, number and visibility.</summary>
        Public Sub BeginPanel(ByVal pageWidth As Integer, ByVal pageHeight As Integer, ByVal pageId As Integer, ByVal visible As Boolean)
            NewPageCore(pageWidth, pageHeight, pageId, visible)
        End Sub

        ''' <summary>Puts the items that follow side by side on one row until the matching end call.</summary>
        Public Sub BeginRow()
            RowOpen = True
            RowStartLeft = Left
        End Sub

        ''' <summary>Puts the items that follow side by side on one row until the matching end call.</summary>
        Public Sub BeginRowAdd()
            RowOpen = True
            RowStartLeft = Left
        End Sub

        ''' <summary>Starts a section: a new page when a page number is given, otherwise a gap.</summary>
        Public Sub BeginSection(Optional ByVal pageWidth As Integer = 0, Optional ByVal pageHeight As Integer = 0, Optional ByVal pageId As Integer = -1, Optional ByVal visible As Boolean = True)
            If pageId >= 0 Then
                NewPageCore(pageWidth, pageHeight, pageId, visible)
            Else
                Top += Spacing
            End If
        End Sub

        ''' <summary>Starts a tab page.</summary>
        Public Sub BeginTab(ByVal tabIndex As Integer, ByVal pageId As Integer)
            TabBase = tabIndex
            PageIndex = pageId
            Top = TopMarginValue
            Left = LeftMarginValue
        End Sub

        ''' <summary>Adds one item (Button) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildAppendedButtonA(ByVal itemType As Enums._ButtonType, Optional ByVal caption As String = "", Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0, Optional ByVal value5 As Integer = 0, Optional ByVal value6 As Integer = 0, Optional ByVal text As String = "", Optional ByVal value7 As Integer = 0, Optional ByVal value8 As Integer = 0, Optional ByVal value9 As Integer = 0) As String
            If itemType = Enums._ButtonType.Check Then Return AddItem(KindCheck, CInt(itemType), caption, text, New Integer() {value1, value2, value3, value4, value5, value6, value7, value8, value9})
            Return AddItem(KindButton, CInt(itemType), caption, text, New Integer() {value1, value2, value3, value4, value5, value6, value7, value8, value9})
        End Function

        ''' <summary>Adds one item (Button) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildAppendedButtonB(ByVal itemType As Enums._ButtonType, Optional ByVal caption As String = "", Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0, Optional ByVal value5 As Integer = 0, Optional ByVal value6 As Integer = 0, Optional ByVal text As String = "", Optional ByVal value7 As Integer = 0, Optional ByVal value8 As Integer = 0, Optional ByVal value9 As Integer = 0) As String
            If itemType = Enums._ButtonType.Check Then Return AddItem(KindCheck, CInt(itemType), caption, text, New Integer() {value1, value2, value3, value4, value5, value6, value7, value8, value9})
            Return AddItem(KindButton, CInt(itemType), caption, text, New Integer() {value1, value2, value3, value4, value5, value6, value7, value8, value9})
        End Function

        ''' <summary>Adds one item (Button) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildBlankButton() As String
            Return AddItem(KindButton, 0, "", "", Nothing)
        End Function

        ''' <summary>Adds one item (Button) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildButtonAppend(ByVal itemType As Enums._ButtonType, Optional ByVal caption As String = "", Optional ByVal text As String = "", Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0, Optional ByVal value5 As Integer = 0, Optional ByVal extraText As String = "", Optional ByVal value6 As Integer = 0, Optional ByVal value7 As Integer = 0, Optional ByVal value8 As Integer = 0) As String
            If itemType = Enums._ButtonType.Check Then Return AddItem(KindCheck, CInt(itemType), caption, JoinTexts(text, extraText, HelpSeparator), New Integer() {value1, value2, value3, value4, value5, value6, value7, value8})
            Return AddItem(KindButton, CInt(itemType), caption, JoinTexts(text, extraText, HelpSeparator), New Integer() {value1, value2, value3, value4, value5, value6, value7, value8})
        End Function

        ''' <summary>Adds one item (Button) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildButtonBasic(ByVal itemType As Enums._ButtonType, Optional ByVal caption As String = "", Optional ByVal text As String = "", Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0) As String
            If itemType = Enums._ButtonType.Check Then Return AddItem(KindCheck, CInt(itemType), caption, text, New Integer() {value1, value2})
            Return AddItem(KindButton, CInt(itemType), caption, text, New Integer() {value1, value2})
        End Function

        ''' <summary>Adds one item (RangeText) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildButtonRangeBasic(ByVal itemType As Enums._ButtonType, Optional ByVal caption As String = "", Optional ByVal text As String = "", Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0) As String
            Return AddItem(KindRangeText, CInt(itemType), caption, text, New Integer() {value1, value2})
        End Function

        ''' <summary>Adds one item (Button) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildButtonSimple(ByVal itemType As Enums._ButtonType, Optional ByVal caption As String = "", Optional ByVal text As String = "", Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal extraText As String = "", Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0, Optional ByVal value5 As Integer = 0) As String
            If itemType = Enums._ButtonType.Check Then Return AddItem(KindCheck, CInt(itemType), caption, JoinTexts(text, extraText, HelpSeparator), New Integer() {value1, value2, value3, value4, value5})
            Return AddItem(KindButton, CInt(itemType), caption, JoinTexts(text, extraText, HelpSeparator), New Integer() {value1, value2, value3, value4, value5})
        End Function

        ''' <summary>Adds one item (Button) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildButtonWithHeight(ByVal itemType As Enums._ButtonType, Optional ByVal caption As String = "", Optional ByVal text As String = "", Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0) As String
            If itemType = Enums._ButtonType.Check Then Return AddItem(KindCheck, CInt(itemType), caption, text, New Integer() {value1, value2, value3})
            Return AddItem(KindButton, CInt(itemType), caption, text, New Integer() {value1, value2, value3})
        End Function

        ''' <summary>Adds one item (Heading) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildCaption(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0) As String
            Return AddItem(KindHeading, 0, caption, "", New Integer() {value1, value2, value3, value4})
        End Function

        ''' <summary>Adds one item (Check) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildCheckBox(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0) As String
            Return AddItem(KindCheck, 0, caption, "", New Integer() {value1, value2, value3, value4})
        End Function

        ''' <summary>Adds one item (Check) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildCheckColumn(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0) As String
            Return AddItem(KindCheck, 0, caption, "", New Integer() {value1, value2, value3, value4})
        End Function

        ''' <summary>Adds one item (Heading) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildColumnHeader(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0) As String
            Return AddItem(KindHeading, 0, caption, "", New Integer() {value1, value2, value3, value4})
        End Function

        ''' <summary>Adds one item (Button) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildDefaultButton() As String
            Return AddItem(KindButton, 0, "", "", Nothing)
        End Function

        ''' <summary>Adds one item (Separator) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildDivider() As String
            Return AddItem(KindSeparator, 0, "", "", Nothing)
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildFixedLabel(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0) As String
            Return AddItem(KindLabel, 0, caption, "", New Integer() {value1, value2, value3, value4})
        End Function

        ''' <summary>Text helper: the cleaned text, with extra appended. Used for the captions and help texts passed to the item builders.</summary>
        Public Function BuildFrameManager(ByVal text As String, Optional ByVal extra As String = "") As String
            Return CleanText(text) & extra
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildFrameText(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0) As String
            Return AddItem(KindLabel, 0, caption, "", New Integer() {value1, value2, value3, value4})
        End Function

        ''' <summary>Adds one item (Button) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildFullButtonBasic(ByVal itemType As Enums._ButtonType, Optional ByVal caption As String = "", Optional ByVal text As String = "") As String
            If itemType = Enums._ButtonType.Check Then Return AddItem(KindCheck, CInt(itemType), caption, text, Nothing)
            Return AddItem(KindButton, CInt(itemType), caption, text, Nothing)
        End Function

        ''' <summary>Adds one item (Button) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildFullButtonHeight(ByVal itemType As Enums._ButtonType, Optional ByVal caption As String = "", Optional ByVal text As String = "", Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0) As String
            If itemType = Enums._ButtonType.Check Then Return AddItem(KindCheck, CInt(itemType), caption, text, New Integer() {value1, value2, value3})
            Return AddItem(KindButton, CInt(itemType), caption, text, New Integer() {value1, value2, value3})
        End Function

        ''' <summary>Adds one item (Button) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildFullButtonSimple(ByVal itemType As Enums._ButtonType, Optional ByVal caption As String = "", Optional ByVal text As String = "", Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0, Optional ByVal value5 As Integer = 0) As String
            If itemType = Enums._ButtonType.Check Then Return AddItem(KindCheck, CInt(itemType), caption, text, New Integer() {value1, value2, value3, value4, value5})
            Return AddItem(KindButton, CInt(itemType), caption, text, New Integer() {value1, value2, value3, value4, value5})
        End Function

        ''' <summary>Adds one item (Button) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildFullButtonSize(ByVal itemType As Enums._ButtonType, Optional ByVal caption As String = "", Optional ByVal text As String = "", Optional ByVal value1 As Integer = 0) As String
            If itemType = Enums._ButtonType.Check Then Return AddItem(KindCheck, CInt(itemType), caption, text, New Integer() {value1})
            Return AddItem(KindButton, CInt(itemType), caption, text, New Integer() {value1})
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildGroupLabel() As String
            Return AddItem(KindLabel, 0, "", "", Nothing)
        End Function

        ''' <summary>Adds one item (List) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildGroupList() As String
            Return AddItem(KindList, 0, "", "", Nothing)
        End Function

        ''' <summary>Adds one item (Separator) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildGroupMarker(ByVal value1 As Integer) As String
            Return AddItem(KindSeparator, 0, "", "", New Integer() {value1})
        End Function

        ''' <summary>Text helper: the cleaned text, with extra appended. Used for the captions and help texts passed to the item builders.</summary>
        Public Function BuildHeaderText(ByVal text As String, Optional ByVal extra As String = "") As String
            Return CleanText(text) & extra
        End Function

        ''' <summary>Adds one item (Heading) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildHeadingButton() As String
            Return AddItem(KindHeading, 0, "", "", Nothing)
        End Function

        ''' <summary>Adds one item (Heading) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildHeadingButtonIndexed(ByVal value1 As Integer) As String
            Return AddItem(KindHeading, 0, "", "", New Integer() {value1})
        End Function

        ''' <summary>Adds one item (Button) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildIndexedButtonBasic() As String
            Return AddItem(KindButton, 0, "", "", Nothing)
        End Function

        ''' <summary>Adds one item (Button) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildIndexedButtonOffset(ByVal value1 As Integer, Optional ByVal value2 As Integer = 0) As String
            Return AddItem(KindButton, 0, "", "", New Integer() {value1, value2})
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildLabelA() As String
            Return AddItem(KindLabel, 0, "", "", Nothing)
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildLabelB() As String
            Return AddItem(KindLabel, 0, "", "", Nothing)
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildLabelBox(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0) As String
            Return AddItem(KindLabel, 0, caption, "", New Integer() {value1, value2, value3, value4})
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildLabelC() As String
            Return AddItem(KindLabel, 0, "", "", Nothing)
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildLabelForIndex(ByVal value1 As Integer) As String
            Return AddItem(KindLabel, 0, "", "", New Integer() {value1})
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildLabelPlain(ByVal caption As String) As String
            Return AddItem(KindLabel, 0, caption, "", Nothing)
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildLabelPositioned(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0) As String
            Return AddItem(KindLabel, 0, caption, "", New Integer() {value1, value2, value3, value4})
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildLabelSizedBasic(ByVal caption As String) As String
            Return AddItem(KindLabel, 0, caption, "", Nothing)
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildLabelSizedSimple(ByVal caption As String, Optional ByVal value1 As Integer = 0) As String
            Return AddItem(KindLabel, 0, caption, "", New Integer() {value1})
        End Function

        ''' <summary>Adds one item (Separator) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildLabelSpacer(ByVal value1 As Integer) As String
            Return AddItem(KindSeparator, 0, "", "", New Integer() {value1})
        End Function

        ''' <summary>Adds one item (RangeText) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildLabelSpin(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0) As String
            Return AddItem(KindRangeText, 0, caption, "", New Integer() {value1, value2, value3, value4})
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildLabelText(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0) As String
            Return AddItem(KindLabel, 0, caption, "", New Integer() {value1, value2, value3, value4})
        End Function

        ''' <summary>Adds one item (Label) with a text at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildLabelText(ByVal caption As String, ByVal value1 As Integer, ByVal value2 As Integer, ByVal text As String, Optional ByVal value3 As Integer = 0) As String
            Return AddItem(KindLabel, 0, caption, text, New Integer() {value1, value2, value3})
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildLabelTextBasic(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0) As String
            Return AddItem(KindLabel, 0, caption, "", New Integer() {value1, value2})
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildLabelTextOffset(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0) As String
            Return AddItem(KindLabel, 0, caption, "", New Integer() {value1, value2, value3})
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildLabelTextSimple(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal text As String = "") As String
            Return AddItem(KindLabel, 0, caption, text, New Integer() {value1, value2})
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildLabelWithCount(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0) As String
            Return AddItem(KindLabel, 0, caption, "", New Integer() {value1, value2})
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildLabelWithHeight(ByVal caption As String, Optional ByVal value1 As Integer = 0) As String
            Return AddItem(KindLabel, 0, caption, "", New Integer() {value1})
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildLabelWithSuffix(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal text As String = "", Optional ByVal value3 As Integer = 0) As String
            Return AddItem(KindLabel, 0, caption, text, New Integer() {value1, value2, value3})
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildLabelWithWidth(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0) As String
            Return AddItem(KindLabel, 0, caption, "", New Integer() {value1, value2, value3})
        End Function

        ''' <summary>Adds one item (List) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildList() As String
            Return AddItem(KindList, 0, "", "", Nothing)
        End Function

        ''' <summary>Adds one item (List) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildListText(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0) As String
            Return AddItem(KindList, 0, caption, "", New Integer() {value1, value2, value3, value4})
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildMessageFrame() As String
            Return AddItem(KindLabel, 0, "", "", Nothing)
        End Function

        ''' <summary>Adds one item (Memo) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildMultiLine() As String
            Return AddItem(KindMemo, 0, "", "", Nothing)
        End Function

        ''' <summary>Adds one item (Option) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildOption() As String
            Return AddItem(KindOption, 0, "", "", Nothing)
        End Function

        ''' <summary>Adds one item (Option) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildOptionBox() As String
            Return AddItem(KindOption, 0, "", "", Nothing)
        End Function

        ''' <summary>Text helper: the cleaned text, with extra appended. Used for the captions and help texts passed to the item builders.</summary>
        Public Function BuildOptionList(ByVal text As String, Optional ByVal extra As String = "") As String
            Return CleanText(text) & extra
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildPageLabel(ByVal value1 As Integer) As String
            Return AddItem(KindLabel, 0, "", "", New Integer() {value1})
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildPairText(ByVal caption As String, Optional ByVal text As String = "", Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0) As String
            Return AddItem(KindLabel, 0, caption, text, New Integer() {value1, value2})
        End Function

        ''' <summary>Adds one item (Heading) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildPanelHeader() As String
            Return AddItem(KindHeading, 0, "", "", Nothing)
        End Function

        ''' <summary>Adds one item (Button) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildPlainButton() As String
            Return AddItem(KindButton, 0, "", "", Nothing)
        End Function

        ''' <summary>Adds one item (Button) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildPlainButtonIndexed(ByVal value1 As Integer) As String
            Return AddItem(KindButton, 0, "", "", New Integer() {value1})
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildPopupFormEntry() As String
            Return AddItem(KindLabel, 0, "", "", Nothing)
        End Function

        ''' <summary>Adds one item (RangeText) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildRangeButton(ByVal itemType As Enums._RangeType, Optional ByVal caption As String = "", Optional ByVal text As String = "", Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0) As String
            Return AddItem(KindRangeText, CInt(itemType), caption, text, New Integer() {value1, value2})
        End Function

        ''' <summary>Adds one item (RangeText) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildRangeButtonIndexed(ByVal itemType As Enums._RangeType, Optional ByVal caption As String = "", Optional ByVal text As String = "", Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal extraText As String = "", Optional ByVal value3 As Integer = 0) As String
            Return AddItem(KindRangeText, CInt(itemType), caption, JoinTexts(text, extraText, HelpSeparator), New Integer() {value1, value2, value3})
        End Function

        ''' <summary>Adds one item (RangeText) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildRangeButtonText(ByVal itemType As Enums._RangeType, Optional ByVal caption As String = "", Optional ByVal text As String = "", Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal extraText As String = "", Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0, Optional ByVal value5 As Integer = 0) As String
            Return AddItem(KindRangeText, CInt(itemType), caption, JoinTexts(text, extraText, HelpSeparator), New Integer() {value1, value2, value3, value4, value5})
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildRangeLabel(ByVal itemType As Enums._RangeType, Optional ByVal caption As String = "", Optional ByVal text As String = "", Optional ByVal extraText As String = "", Optional ByVal value1 As Integer = 0) As String
            Return AddItem(KindLabel, CInt(itemType), caption, JoinTexts(text, extraText, HelpSeparator), New Integer() {value1})
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildRangeLabelBasic(ByVal value1 As Integer, Optional ByVal caption As String = "", Optional ByVal text As String = "") As String
            Return AddItem(KindLabel, 0, caption, text, New Integer() {value1})
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildRangeLabelSimple(ByVal value1 As Integer, Optional ByVal caption As String = "", Optional ByVal text As String = "") As String
            Return AddItem(KindLabel, 0, caption, text, New Integer() {value1})
        End Function

        ''' <summary>Adds one item (Table) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildRowAdd() As String
            Return AddItem(KindTable, 0, "", "", Nothing)
        End Function

        ''' <summary>Adds one item (Separator) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildSectionBreak() As String
            Return AddItem(KindSeparator, 0, "", "", Nothing)
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildSectionText(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0) As String
            Return AddItem(KindLabel, 0, caption, "", New Integer() {value1, value2, value3, value4})
        End Function

        ''' <summary>Adds one item (Separator) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildSeparator(Optional ByVal value1 As Integer = 0) As String
            Return AddItem(KindSeparator, 0, "", "", New Integer() {value1})
        End Function

        ''' <summary>Adds one item (Table) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildSheetColumn(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0) As String
            Return AddItem(KindTable, 0, caption, "", New Integer() {value1, value2, value3, value4})
        End Function

        ''' <summary>Adds one item (Button) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildSpacedButtonSimple(ByVal itemType As Enums._ButtonType, Optional ByVal caption As String = "", Optional ByVal text As String = "", Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0) As String
            If itemType = Enums._ButtonType.Check Then Return AddItem(KindCheck, CInt(itemType), caption, text, New Integer() {value1, value2, value3, value4})
            Return AddItem(KindButton, CInt(itemType), caption, text, New Integer() {value1, value2, value3, value4})
        End Function

        ''' <summary>Adds one item (Separator) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildSpacer(Optional ByVal value1 As Integer = 0) As String
            Return AddItem(KindSeparator, 0, "", "", New Integer() {value1})
        End Function

        ''' <summary>Adds one item (RangeText) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildSpinText(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0) As String
            Return AddItem(KindRangeText, 0, caption, "", New Integer() {value1, value2, value3, value4})
        End Function

        ''' <summary>Adds one item (RangeText) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildSpinner(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0) As String
            Return AddItem(KindRangeText, 0, caption, "", New Integer() {value1, value2, value3, value4})
        End Function

        ''' <summary>Adds one item (Table) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildSpread() As String
            Return AddItem(KindTable, 0, "", "", Nothing)
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildStatusText(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0) As String
            Return AddItem(KindLabel, 0, caption, "", New Integer() {value1, value2, value3, value4})
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildSubPanel() As String
            Return AddItem(KindLabel, 0, "", "", Nothing)
        End Function

        ''' <summary>Adds one item (Table) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildTable() As String
            Return AddItem(KindTable, 0, "", "", Nothing)
        End Function

        ''' <summary>Adds one item (RangeText) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildTextBox(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0) As String
            Return AddItem(KindRangeText, 0, caption, "", New Integer() {value1, value2, value3, value4})
        End Function

        ''' <summary>Adds one item (RangeText) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildTextEntry(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0) As String
            Return AddItem(KindRangeText, 0, caption, "", New Integer() {value1, value2, value3, value4})
        End Function

        ''' <summary>Adds one item (RangeText) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildTextItem(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0) As String
            Return AddItem(KindRangeText, 0, caption, "", New Integer() {value1, value2, value3, value4})
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildTextLine(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0) As String
            Return AddItem(KindLabel, 0, caption, "", New Integer() {value1, value2, value3, value4})
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildTextSpan(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0) As String
            Return AddItem(KindLabel, 0, caption, "", New Integer() {value1, value2, value3, value4})
        End Function

        ''' <summary>Adds one item (ToolButton) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildToolButton(ByVal itemType As Enums._ToolButton, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0) As String
            Return AddItem(KindToolButton, CInt(itemType), "", "", New Integer() {value1, value2})
        End Function

        ''' <summary>Adds one item (ToolButton) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildToolButtonBasic(ByVal itemType As Enums._ToolButton) As String
            Return AddItem(KindToolButton, CInt(itemType), "", "", Nothing)
        End Function

        ''' <summary>Adds one item (ToolButton) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildToolButtonFull(ByVal itemType As Enums._ToolButton, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0) As String
            Return AddItem(KindToolButton, CInt(itemType), "", "", New Integer() {value1, value2, value3, value4})
        End Function

        ''' <summary>Adds one item (ToolButton) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildToolButtonIndex(ByVal value1 As Integer) As String
            Return AddItem(KindToolButton, 0, "", "", New Integer() {value1})
        End Function

        ''' <summary>Adds one item (ToolButton) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildToolButtonSimple(ByVal itemType As Enums._ToolButton, Optional ByVal value1 As Integer = 0) As String
            Return AddItem(KindToolButton, CInt(itemType), "", "", New Integer() {value1})
        End Function

        ''' <summary>Adds one item (ToolButton) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildToolButtonSized(ByVal value1 As Integer, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0, Optional ByVal value5 As Integer = 0) As String
            Return AddItem(KindToolButton, 0, "", "", New Integer() {value1, value2, value3, value4, value5})
        End Function

        ''' <summary>Adds one item (Button) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildTypedButton(ByVal itemType As Enums._ButtonType, Optional ByVal caption As String = "", Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal text As String = "", Optional ByVal value4 As Integer = 0, Optional ByVal value5 As Integer = 0, Optional ByVal value6 As Integer = 0, Optional ByVal value7 As Integer = 0, Optional ByVal value8 As Integer = 0, Optional ByVal value9 As Integer = 0) As String
            If itemType = Enums._ButtonType.Check Then Return AddItem(KindCheck, CInt(itemType), caption, text, New Integer() {value1, value2, value3, value4, value5, value6, value7, value8, value9})
            Return AddItem(KindButton, CInt(itemType), caption, text, New Integer() {value1, value2, value3, value4, value5, value6, value7, value8, value9})
        End Function

        ''' <summary>Adds one item (Button) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildTypedButtonBasic(ByVal itemType As Enums._ButtonType, Optional ByVal caption As String = "", Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0) As String
            If itemType = Enums._ButtonType.Check Then Return AddItem(KindCheck, CInt(itemType), caption, "", New Integer() {value1, value2, value3})
            Return AddItem(KindButton, CInt(itemType), caption, "", New Integer() {value1, value2, value3})
        End Function

        ''' <summary>Adds one item (Button) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildTypedButtonHeight(ByVal itemType As Enums._ButtonType, Optional ByVal caption As String = "", Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal text As String = "", Optional ByVal value4 As Integer = 0) As String
            If itemType = Enums._ButtonType.Check Then Return AddItem(KindCheck, CInt(itemType), caption, text, New Integer() {value1, value2, value3, value4})
            Return AddItem(KindButton, CInt(itemType), caption, text, New Integer() {value1, value2, value3, value4})
        End Function

        ''' <summary>Adds one item (Button) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildTypedButtonLabel(ByVal itemType As Enums._ButtonType, Optional ByVal caption As String = "", Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal text As String = "") As String
            If itemType = Enums._ButtonType.Check Then Return AddItem(KindCheck, CInt(itemType), caption, text, New Integer() {value1, value2, value3})
            Return AddItem(KindButton, CInt(itemType), caption, text, New Integer() {value1, value2, value3})
        End Function

        ''' <summary>Adds one item (RangeText) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildTypedButtonRange(ByVal itemType As Enums._ButtonType, Optional ByVal caption As String = "", Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal text As String = "", Optional ByVal value4 As Integer = 0) As String
            Return AddItem(KindRangeText, CInt(itemType), caption, text, New Integer() {value1, value2, value3, value4})
        End Function

        ''' <summary>Adds one item (Button) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function BuildTypedButtonSimple(ByVal itemType As Enums._ButtonType, Optional ByVal caption As String = "", Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal text As String = "", Optional ByVal value4 As Integer = 0, Optional ByVal value5 As Integer = 0, Optional ByVal value6 As Integer = 0) As String
            If itemType = Enums._ButtonType.Check Then Return AddItem(KindCheck, CInt(itemType), caption, text, New Integer() {value1, value2, value3, value4, value5, value6})
            Return AddItem(KindButton, CInt(itemType), caption, text, New Integer() {value1, value2, value3, value4, value5, value6})
        End Function

        ''' <summary>Goes back to the top of the page.</summary>
        Public Sub ClearSection()
            Top = TopMarginValue
            Left = LeftMarginValue + IndentLevel * IndentStep
        End Sub

        ''' <summary>Closes the group opened by OpenGroup.</summary>
        Public Sub CloseGroup()
            If GroupDepth > 0 Then GroupDepth -= 1
        End Sub

        ''' <summary>The column left edge set by LayoutColumns or SetColumnRange.</summary>
        Public ReadOnly Property ColumnLeft() As Integer
            Get
                Return ColumnLeftValue
            End Get
        End Property

        ''' <summary>The column width set by LayoutColumns or SetColumnWidths.</summary>
        Public ReadOnly Property ColumnWidth() As Integer
            Get
                Return ColumnWidthValue
            End Get
        End Property

        ''' <summary>Text helper: the cleaned text, with extra appended. Used for the captions and help texts passed to the item builders.</summary>
        Public Function ComposeText(ByVal text As String, Optional ByVal extra As String = "") As String
            Return CleanText(text) & extra
        End Function

        ''' <summary>Sets the size of the fields that follow.</summary>
        Public Sub CreateField(ByVal fieldWidth As Integer, ByVal fieldHeight As Integer)
            Width = fieldWidth
            RowHeight = fieldHeight
        End Sub

        ''' <summary>The height of one row.</summary>
        Public ReadOnly Property CurrentHeight() As Integer
            Get
                Return RowHeight
            End Get
        End Property

        ''' <summary>The left edge where the next item goes.</summary>
        Public ReadOnly Property CurrentLeft() As Integer
            Get
                Return Left
            End Get
        End Property

        ''' <summary>The top of the row the next item goes into.</summary>
        Public ReadOnly Property CurrentTop() As Integer
            Get
                Return Top
            End Get
        End Property

        ''' <summary>The width an item gets when its call gives none.</summary>
        Public ReadOnly Property CurrentWidth() As Integer
            Get
                Return Width
            End Get
        End Property

        ''' <summary>Same as CurrentLeft.</summary>
        Public ReadOnly Property CursorLeft() As Integer
            Get
                Return Left
            End Get
        End Property

        ''' <summary>Same as CurrentWidth.</summary>
        Public ReadOnly Property CursorWidth() As Integer
            Get
                Return Width
            End Get
        End Property

        ''' <summary>Text helper: the cleaned text, with extra appended. Used for the captions and help texts passed to the item builders.</summary>
        Public Function DefaultText(ByVal text As String, Optional ByVal extra As String = "") As String
            Return CleanText(text) & extra
        End Function

        ''' <summary>Ends the row: the next item goes on a new row.</summary>
        Public Sub EndColumn()
            If RowOpen Then
                RowOpen = False
                Left = RowStartLeft
                Top += RowHeight + Spacing
            End If
        End Sub

        ''' <summary>Moves the items that follow one indent step back to the left.</summary>
        Public Sub EndFold()
            If IndentLevel > 0 Then IndentLevel -= 1
            Left = LeftMarginValue + IndentLevel * IndentStep
        End Sub

        ''' <summary>Closes the group opened by BeginGroup and returns its end marker.</summary>
        Public Function EndGroup() As String
            If GroupDepth > 0 Then GroupDepth -= 1
            Return AddItem(KindSeparator, 0, "", "", Nothing)
        End Function

        ''' <summary>Moves the items that follow one indent step back to the left.</summary>
        Public Sub EndIndent()
            If IndentLevel > 0 Then IndentLevel -= 1
            Left = LeftMarginValue + IndentLevel * IndentStep
        End Sub

        ''' <summary>Moves the items that follow one indent step back to the left.</summary>
        Public Sub EndNest()
            If IndentLevel > 0 Then IndentLevel -= 1
            Left = LeftMarginValue + IndentLevel * IndentStep
        End Sub

        ''' <summary>Ends the page.</summary>
        Public Sub EndPanel()
            Top = TopMarginValue
            Left = LeftMarginValue
        End Sub

        ''' <summary>Ends the pop-up panel.</summary>
        Public Sub EndPopupPanel()
            InPopup = False
            PopFrame()
        End Sub

        ''' <summary>Ends the row: the next item goes on a new row.</summary>
        Public Sub EndRow()
            If RowOpen Then
                RowOpen = False
                Left = RowStartLeft
                Top += RowHeight + Spacing
            End If
        End Sub

        ''' <summary>Ends the row: the next item goes on a new row.</summary>
        Public Sub EndRowAdd()
            If RowOpen Then
                RowOpen = False
                Left = RowStartLeft
                Top += RowHeight + Spacing
            End If
        End Sub

        ''' <summary>Adds one item (Check) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function FieldCB(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0) As String
            Return AddItem(KindCheck, 0, caption, "", New Integer() {value1, value2, value3, value4})
        End Function

        ''' <summary>Text helper: the cleaned text, with extra appended. Used for the captions and help texts passed to the item builders.</summary>
        Public Function FormatCaption(ByVal text As String, Optional ByVal extra As String = "") As String
            Return CleanText(text) & extra
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function FormatCell(ByVal value1 As Integer, Optional ByVal value2 As Integer = 0, Optional ByVal caption As String = "") As String
            Return AddItem(KindLabel, 0, caption, "", New Integer() {value1, value2})
        End Function

        ''' <summary>Adds one item (RangeText) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function FormatCellRange(ByVal value1 As Integer, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal caption As String = "", Optional ByVal value4 As Integer = 0) As String
            Return AddItem(KindRangeText, 0, caption, "", New Integer() {value1, value2, value3, value4})
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function FormatCellSimple(ByVal value1 As Integer, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal caption As String = "") As String
            Return AddItem(KindLabel, 0, caption, "", New Integer() {value1, value2, value3})
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function FormatCellText(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0) As String
            Return AddItem(KindLabel, 0, caption, "", New Integer() {value1, value2, value3, value4})
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function FormatCellWithValue(ByVal value1 As Integer, Optional ByVal value2 As Integer = 0, Optional ByVal caption As String = "", Optional ByVal value3 As Integer = 0) As String
            Return AddItem(KindLabel, 0, caption, "", New Integer() {value1, value2, value3})
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function FormatDefault() As String
            Return AddItem(KindLabel, 0, "", "", Nothing)
        End Function

        ''' <summary>Text helper: the cleaned text, with extra appended after ListSeparator when both are given. Used for the captions and help texts passed to the item builders.</summary>
        Public Function FormatItems(ByVal text As String, Optional ByVal extra As String = "") As String
            Return JoinTexts(CleanText(text), extra, ListSeparator)
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function FormatLink(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0) As String
            Return AddItem(KindLabel, 0, caption, "", New Integer() {value1, value2, value3, value4})
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function FormatPlain(ByVal caption As String) As String
            Return AddItem(KindLabel, 0, caption, "", Nothing)
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function FormatQuoted(ByVal caption As String, Optional ByVal value1 As Integer = 0) As String
            Return AddItem(KindLabel, 0, caption, "", New Integer() {value1})
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function FormatRaw(ByVal caption As String) As String
            Return AddItem(KindLabel, 0, caption, "", Nothing)
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function FormatSpan(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0) As String
            Return AddItem(KindLabel, 0, caption, "", New Integer() {value1, value2, value3, value4})
        End Function

        ''' <summary>Adds one item (Heading) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function FormatSubtitle(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0) As String
            Return AddItem(KindHeading, 0, caption, "", New Integer() {value1, value2, value3, value4})
        End Function

        ''' <summary>Text helper: the cleaned text, with extra appended. Used for the captions and help texts passed to the item builders.</summary>
        Public Function FormatText(ByVal text As String, Optional ByVal extra As String = "") As String
            Return CleanText(text) & extra
        End Function

        ''' <summary>Text helper: the cleaned text, with extra appended. Used for the captions and help texts passed to the item builders.</summary>
        Public Function FormatTip(ByVal text As String, Optional ByVal extra As String = "") As String
            Return CleanText(text) & extra
        End Function

        ''' <summary>Text helper: the cleaned text, with extra appended. Used for the captions and help texts passed to the item builders.</summary>
        Public Function FormatTitle(ByVal text As String, Optional ByVal extra As String = "") As String
            Return CleanText(text) & extra
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function FormatWithCount(ByVal caption As String, Optional ByVal value1 As Integer = 0) As String
            Return AddItem(KindLabel, 0, caption, "", New Integer() {value1})
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function FormatWithWidth(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0) As String
            Return AddItem(KindLabel, 0, caption, "", New Integer() {value1, value2})
        End Function

        ''' <summary>Text helper: the cleaned text, with extra appended. Used for the captions and help texts passed to the item builders.</summary>
        Public Function GetCaption(ByVal text As String, Optional ByVal extra As String = "") As String
            Return CleanText(text) & extra
        End Function

        ''' <summary>Adds one item (Label) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function GetDept() As String
            Return AddItem(KindLabel, 0, "", "", Nothing)
        End Function

        ''' <summary>Text helper: the cleaned text, with extra appended. Used for the captions and help texts passed to the item builders.</summary>
        Public Function GetFieldValue(ByVal text As String, Optional ByVal extra As String = "") As String
            Return CleanText(text) & extra
        End Function

        ''' <summary>Text helper: the cleaned text, with extra appended. Used for the captions and help texts passed to the item builders.</summary>
        Public Function GetKeyValue(ByVal text As String, Optional ByVal extra As String = "") As String
            Return CleanText(text) & extra
        End Function

        ''' <summary>Text helper: the cleaned text, with extra appended. Used for the captions and help texts passed to the item builders.</summary>
        Public Function GetSetting(ByVal text As String, Optional ByVal extra As String = "") As String
            Return CleanText(text) & extra
        End Function

        ''' <summary>Text helper: the cleaned text, with extra appended. Used for the captions and help texts passed to the item builders.</summary>
        Public Function GetText(ByVal text As String, Optional ByVal extra As String = "") As String
            Return CleanText(text) & extra
        End Function

        ''' <summary>Splits the page into a label half and a box half.</summary>
        Public Sub GridSpecificationsA()
            LabelWidth = PageWidth \ 2
            Width = PageWidth - LabelWidth - RightMarginValue
        End Sub

        ''' <summary>Gives a third of the page to the labels and the rest to the boxes.</summary>
        Public Sub GridSpecificationsB()
            LabelWidth = PageWidth \ 3
            Width = PageWidth - LabelWidth - RightMarginValue
        End Sub

        ''' <summary>Moves the items that follow one indent step to the right.</summary>
        Public Sub Indent()
            IndentLevel += 1
            Left = LeftMarginValue + IndentLevel * IndentStep
        End Sub

        ''' <summary>Moves the items that follow one indent step to the right.</summary>
        Public Sub IndentIn()
            IndentLevel += 1
            Left = LeftMarginValue + IndentLevel * IndentStep
        End Sub

        ''' <summary>Moves the items that follow one indent step back to the left.</summary>
        Public Sub IndentOut()
            If IndentLevel > 0 Then IndentLevel -= 1
            Left = LeftMarginValue + IndentLevel * IndentStep
        End Sub

        ''' <summary>Starts a page: size, number and visibility.</summary>
        Public Sub InitPage(ByVal pageWidth As Integer, ByVal pageHeight As Integer, ByVal pageId As Integer, ByVal visible As Boolean)
            NewPageCore(pageWidth, pageHeight, pageId, visible)
        End Sub

        ''' <summary>Starts a page: size, number and visibility.</summary>
        Public Sub InitPanel(ByVal pageWidth As Integer, ByVal pageHeight As Integer, ByVal pageId As Integer, ByVal visible As Boolean)
            NewPageCore(pageWidth, pageHeight, pageId, visible)
        End Sub

        ''' <summary>Starts a page: size, number and visibility.</summary>
        Public Sub InitializePage(ByVal pageWidth As Integer, ByVal pageHeight As Integer, ByVal pageId As Integer, ByVal visible As Boolean)
            NewPageCore(pageWidth, pageHeight, pageId, visible)
        End Sub

        ''' <summary>Text helper: the cleaned text, with extra appended after HelpSeparator when both are given. Used for the captions and help texts passed to the item builders.</summary>
        Public Function JoinHelpText(ByVal text As String, Optional ByVal extra As String = "") As String
            Return JoinTexts(CleanText(text), extra, HelpSeparator)
        End Function

        ''' <summary>Text helper: the cleaned text, with extra appended after ListSeparator when both are given. Used for the captions and help texts passed to the item builders.</summary>
        Public Function JoinItems(ByVal text As String, Optional ByVal extra As String = "") As String
            Return JoinTexts(CleanText(text), extra, ListSeparator)
        End Function

        ''' <summary>Starts a column at columnLeft, columnWidth wide, with the cursor at top.</summary>
        Public Sub LayoutColumns(ByVal columnLeft As Integer, ByVal columnWidth As Integer, ByVal rowTop As Integer)
            ColumnLeftValue = columnLeft
            ColumnWidthValue = columnWidth
            Left = columnLeft
            Width = columnWidth
            Top = rowTop
        End Sub

        ''' <summary>The left margin.</summary>
        Public ReadOnly Property LeftMargin() As Integer
            Get
                Return LeftMarginValue
            End Get
        End Property

        ''' <summary>Same as RowSpacing.</summary>
        Public ReadOnly Property LineGap() As Integer
            Get
                Return Spacing
            End Get
        End Property

        ''' <summary>Same as CurrentHeight.</summary>
        Public ReadOnly Property LineHeight() As Integer
            Get
                Return RowHeight
            End Get
        End Property

        ''' <summary>Text helper: the cleaned text, with extra appended. Used for the captions and help texts passed to the item builders.</summary>
        Public Function LookupText(ByVal text As String, Optional ByVal extra As String = "") As String
            Return CleanText(text) & extra
        End Function

        ''' <summary>Text helper: the cleaned text, with extra appended. Used for the captions and help texts passed to the item builders.</summary>
        Public Function LookupValue(ByVal text As String, Optional ByVal extra As String = "") As String
            Return CleanText(text) & extra
        End Function

        ''' <summary>Adds one item (Heading) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function MakeFooter(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0, Optional ByVal value5 As Integer = 0, Optional ByVal value6 As Integer = 0) As String
            Return AddItem(KindHeading, 0, caption, "", New Integer() {value1, value2, value3, value4, value5, value6})
        End Function

        ''' <summary>Adds one item (Heading) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function MakeHeader(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0, Optional ByVal value5 As Integer = 0, Optional ByVal value6 As Integer = 0) As String
            Return AddItem(KindHeading, 0, caption, "", New Integer() {value1, value2, value3, value4, value5, value6})
        End Function

        ''' <summary>Adds one item (Heading) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function MakeSubtitle(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0, Optional ByVal value5 As Integer = 0, Optional ByVal value6 As Integer = 0) As String
            Return AddItem(KindHeading, 0, caption, "", New Integer() {value1, value2, value3, value4, value5, value6})
        End Function

        ''' <summary>Adds one item (Heading) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function MakeTitle(ByVal caption As String, Optional ByVal value1 As Integer = 0, Optional ByVal value2 As Integer = 0, Optional ByVal value3 As Integer = 0, Optional ByVal value4 As Integer = 0, Optional ByVal value5 As Integer = 0, Optional ByVal value6 As Integer = 0) As String
            Return AddItem(KindHeading, 0, caption, "", New Integer() {value1, value2, value3, value4, value5, value6})
        End Function

        ''' <summary>Moves the cursor.</summary>
        Public Sub MoveTo(ByVal x As Integer, ByVal y As Integer)
            Left = x
            Top = y
        End Sub

        ''' <summary>Starts the next page with the same size.</summary>
        Public Sub NewPanel()
            NewPageCore(PageWidth, PageHeight, PageIndex + 1, PageVisible)
        End Sub

        ''' <summary>Opens a group; the items up to CloseGroup carry its group number.</summary>
        Public Sub OpenGroup()
            GroupDepth += 1
            GroupIndex += 1
        End Sub

        ''' <summary>Moves the items that follow one indent step back to the left.</summary>
        Public Sub Outdent()
            If IndentLevel > 0 Then IndentLevel -= 1
            Left = LeftMarginValue + IndentLevel * IndentStep
        End Sub

        ''' <summary>Puts the next button at (x, y).</summary>
        Public Sub PlaceNextButton(ByVal x As Integer, ByVal y As Integer)
            Left = x
            Top = y
        End Sub

        ''' <summary>Moves the items that follow one indent step back to the left.</summary>
        Public Sub PopIndent()
            If IndentLevel > 0 Then IndentLevel -= 1
            Left = LeftMarginValue + IndentLevel * IndentStep
        End Sub

        ''' <summary>The number of items built so far; the next item gets this position.</summary>
        Public ReadOnly Property Position() As Integer
            Get
                Return ItemCount
            End Get
        End Property

        ''' <summary>Moves the items that follow one indent step to the right.</summary>
        Public Sub PushIndent()
            IndentLevel += 1
            Left = LeftMarginValue + IndentLevel * IndentStep
        End Sub

        ''' <summary>Text helper: the cleaned text, with extra appended. Used for the captions and help texts passed to the item builders.</summary>
        Public Function ReadOption(ByVal text As String, Optional ByVal extra As String = "") As String
            Return CleanText(text) & extra
        End Function

        ''' <summary>Text helper: the cleaned text, with extra appended. Used for the captions and help texts passed to the item builders.</summary>
        Public Function ResolveCaption(ByVal text As String, Optional ByVal extra As String = "") As String
            Return CleanText(text) & extra
        End Function

        ''' <summary>Text helper: the cleaned text, with extra appended. Used for the captions and help texts passed to the item builders.</summary>
        Public Function ResolveText(ByVal text As String, Optional ByVal extra As String = "") As String
            Return CleanText(text) & extra
        End Function

        ''' <summary>Puts back the copy kept by BackupPage.</summary>
        Public Sub RestoreBackup(ByVal keepItems As Boolean)
            If HasBackup Then
                ApplyFrame(BackupFrame)
                If keepItems AndAlso BackupCount >= 0 Then ItemCount = BackupCount
            End If
        End Sub

        ''' <summary>Puts back the margins kept by SaveMargins.</summary>
        Public Sub RestoreMargins()
            SetMargins(SavedLeftMargin, SavedTopMargin)
        End Sub

        ''' <summary>Takes back the last SavePage.</summary>
        Public Sub RestorePage()
            PopFrame()
        End Sub

        ''' <summary>The right margin.</summary>
        Public ReadOnly Property RightMargin() As Integer
            Get
                Return RightMarginValue
            End Get
        End Property

        ''' <summary>The gap added below each row.</summary>
        Public ReadOnly Property RowSpacing() As Integer
            Get
                Return Spacing
            End Get
        End Property

        ''' <summary>Text helper: the cleaned text, with extra appended. Used for the captions and help texts passed to the item builders.</summary>
        Public Function S_Name(ByVal text As String, Optional ByVal extra As String = "") As String
            Return CleanText(text) & extra
        End Function

        ''' <summary>Keeps the margins for RestoreMargins.</summary>
        Public Sub SaveMargins()
            SavedLeftMargin = LeftMarginValue
            SavedTopMargin = TopMarginValue
        End Sub

        ''' <summary>Keeps the page, cursor and sizes on a stack for RestorePage.</summary>
        Public Sub SavePage()
            PushFrame()
        End Sub

        ''' <summary>Sets the current column.</summary>
        Public Sub SetColumnRange(ByVal columnLeft As Integer, ByVal columnWidth As Integer)
            ColumnLeftValue = columnLeft
            ColumnWidthValue = columnWidth
        End Sub

        ''' <summary>Sets the label width and the box width (and the box left edge when given).</summary>
        Public Sub SetColumnWidths(ByVal newLabelWidth As Integer, ByVal boxWidth As Integer, Optional ByVal boxLeftEdge As Integer = 0)
            LabelWidth = newLabelWidth
            Width = boxWidth
            If boxLeftEdge <> 0 Then BoxLeft = boxLeftEdge
        End Sub

        ''' <summary>Same as SetIndents.</summary>
        Public Sub SetIndent(ByVal stepWidth As Integer, ByVal level As Integer)
            SetIndents(stepWidth, level)
        End Sub

        ''' <summary>Sets the indent step and level.</summary>
        Public Sub SetIndents(ByVal stepWidth As Integer, ByVal level As Integer)
            IndentStep = stepWidth
            IndentLevel = level
            Left = LeftMarginValue + IndentLevel * IndentStep
        End Sub

        ''' <summary>Sets the size each item gets.</summary>
        Public Sub SetItemArea(ByVal areaWidth As Integer, ByVal areaHeight As Integer)
            Width = areaWidth
            RowHeight = areaHeight
        End Sub

        ''' <summary>Moves the cursor and sets the item width.</summary>
        Public Sub SetLayoutBounds(ByVal x As Integer, ByVal y As Integer, ByVal boundsWidth As Integer)
            Left = x
            Top = y
            Width = boundsWidth
        End Sub

        ''' <summary>Sets the left margin and moves the cursor to it.</summary>
        Public Sub SetLeftMargin(ByVal leftEdge As Integer)
            LeftMarginValue = leftEdge
            Left = leftEdge + IndentLevel * IndentStep
        End Sub

        ''' <summary>Sets the label width and the top of the headings that follow.</summary>
        Public Sub SetLocalHeads(ByVal newLabelWidth As Integer, ByVal headingTop As Integer)
            LabelWidth = newLabelWidth
            Top = headingTop
        End Sub

        ''' <summary>Sets the left and top margins and moves the cursor to them.</summary>
        Public Sub SetMargins(ByVal leftEdge As Integer, ByVal topEdge As Integer)
            LeftMarginValue = leftEdge
            TopMarginValue = topEdge
            Left = leftEdge + IndentLevel * IndentStep
            Top = topEdge
        End Sub

        ''' <summary>SetMargins with the left margin moved by offset.</summary>
        Public Sub SetMarginsOffset(ByVal leftEdge As Integer, ByVal topEdge As Integer, ByVal offset As Integer)
            SetMargins(leftEdge + offset, topEdge)
        End Sub

        ''' <summary>Moves the cursor by (dx, dy).</summary>
        Public Sub SetOffset(ByVal dx As Integer, ByVal dy As Integer)
            Left += dx
            Top += dy
        End Sub

        ''' <summary>Moves the cursor by (dx, dy).</summary>
        Public Sub SetOffsets(ByVal dx As Integer, ByVal dy As Integer)
            Left += dx
            Top += dy
        End Sub

        ''' <summary>Moves the margins and the cursor to (x, y).</summary>
        Public Sub SetOrigin(ByVal x As Integer, ByVal y As Integer)
            LeftMarginValue = x
            TopMarginValue = y
            Left = x
            Top = y
        End Sub

        ''' <summary>Same as SetSpacing.</summary>
        Public Sub SetPadding(ByVal rowGap As Integer, ByVal columnGap As Integer)
            SetSpacing(rowGap, columnGap)
        End Sub

        ''' <summary>Starts a page: size, number and visibility.</summary>
        Public Sub SetPageLayout(ByVal pageWidth As Integer, ByVal pageHeight As Integer, ByVal pageId As Integer, ByVal visible As Boolean)
            NewPageCore(pageWidth, pageHeight, pageId, visible)
        End Sub

        ''' <summary>Goes to page pageId at (x, y).</summary>
        Public Sub SetPageOffset(ByVal pageId As Integer, ByVal x As Integer, ByVal y As Integer)
            PageIndex = pageId
            Left = x
            Top = y
        End Sub

        ''' <summary>Sets the page size (and the page number when given).</summary>
        Public Sub SetPageSize(ByVal newWidth As Integer, ByVal newHeight As Integer, Optional ByVal pageId As Integer = -1)
            PageWidth = newWidth
            PageHeight = newHeight
            If pageId >= 0 Then PageIndex = pageId
        End Sub

        ''' <summary>Sets up the current page: size and visibility. Every screen calls it before its first item.</summary>
        Public Sub SetPageVisibility(ByVal pageWidth As Integer, ByVal pageHeight As Integer, ByVal visible As Boolean)
            NewPageCore(pageWidth, pageHeight, PageIndex, visible)
        End Sub

        ''' <summary>Starts a page: size, number and visibility.</summary>
        Public Sub SetPageVisibilityOffset(ByVal pageWidth As Integer, ByVal pageHeight As Integer, ByVal pageId As Integer, ByVal visible As Boolean)
            NewPageCore(pageWidth, pageHeight, pageId, visible)
        End Sub

        ''' <summary>Sets the page size.</summary>
        Public Sub SetPanelSize(ByVal panelWidth As Integer, ByVal panelHeight As Integer)
            PageWidth = panelWidth
            PageHeight = panelHeight
        End Sub

        ''' <summary>Reserves headerHeight at headerTop for a pop-up page header.</summary>
        Public Sub SetPopupPageHeader(ByVal headerHeight As Integer, ByVal headerTop As Integer)
            PopupHeaderHeight = headerHeight
            Top = headerTop + headerHeight
        End Sub

        ''' <summary>Sets the size of a pop-up page.</summary>
        Public Sub SetPopupPageLayout(ByVal newWidth As Integer, ByVal newHeight As Integer, ByVal rowTop As Integer)
            PageWidth = newWidth
            PageHeight = newHeight
            Top = rowTop
        End Sub

        ''' <summary>Moves the cursor.</summary>
        Public Sub SetPosition(ByVal x As Integer, ByVal y As Integer)
            Left = x
            Top = y
        End Sub

        ''' <summary>Sets the height of one row.</summary>
        Public Sub SetRowHeight(ByVal height As Integer)
            RowHeight = height
        End Sub

        ''' <summary>Sets the gap below each row and between items of one row.</summary>
        Public Sub SetSpacing(ByVal rowGap As Integer, ByVal columnGap As Integer)
            Spacing = rowGap
            ColumnGap = columnGap
        End Sub

        ''' <summary>Sets where a row wraps to and how wide it may get before it wraps.</summary>
        Public Sub SetWrap(ByVal wrapLeft As Integer, ByVal wrapWidth As Integer)
            WrapLeft = wrapLeft
            WrapWidth = wrapWidth
        End Sub

        ''' <summary>Moves the cursor and starts a new tab run at the next item.</summary>
        Public Sub SetXYTab(ByVal x As Integer, ByVal y As Integer)
            Left = x
            Top = y
            TabBase = ItemCount
        End Sub

        ''' <summary>Starts a page: size, number and visibility.</summary>
        Public Sub SetupPage(ByVal pageWidth As Integer, ByVal pageHeight As Integer, ByVal pageId As Integer, ByVal visible As Boolean)
            NewPageCore(pageWidth, pageHeight, pageId, visible)
        End Sub

        ''' <summary>Starts a page: size, number and visibility.</summary>
        Public Sub ShowPageAt(ByVal pageWidth As Integer, ByVal pageHeight As Integer, ByVal pageId As Integer, ByVal visible As Boolean)
            NewPageCore(pageWidth, pageHeight, pageId, visible)
        End Sub

        ''' <summary>Starts a pop-up panel; EndPopupPanel returns to where the page was.</summary>
        Public Sub StartPopupPanel()
            PushFrame()
            InPopup = True
            Top = TopMarginValue + PopupHeaderHeight
        End Sub

        ''' <summary>Adds one item (Heading) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function TextHeadingA() As String
            Return AddItem(KindHeading, 0, "", "", Nothing)
        End Function

        ''' <summary>Adds one item (Heading) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function TextHeadingB() As String
            Return AddItem(KindHeading, 0, "", "", Nothing)
        End Function

        ''' <summary>Adds one item (Heading) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function TextHeadingC() As String
            Return AddItem(KindHeading, 0, "", "", Nothing)
        End Function

        ''' <summary>Adds one item (Heading) at the cursor and returns its encoded record for the screen's item list.</summary>
        Public Function TextHeadingE() As String
            Return AddItem(KindHeading, 0, "", "", Nothing)
        End Function

        ''' <summary>Text helper: the cleaned text, with extra appended. Used for the captions and help texts passed to the item builders.</summary>
        Public Function TextString(ByVal text As String, Optional ByVal extra As String = "") As String
            Return CleanText(text) & extra
        End Function

        ''' <summary>Moves the items that follow one indent step back to the left.</summary>
        Public Sub Unindent()
            If IndentLevel > 0 Then IndentLevel -= 1
            Left = LeftMarginValue + IndentLevel * IndentStep
        End Sub

        ''' <summary>Text helper: the cleaned text, with extra appended after vbCrLf when both are given. Used for the captions and help texts passed to the item builders.</summary>
        Public Function WrapText(ByVal text As String, Optional ByVal extra As String = "") As String
            Return JoinTexts(CleanText(text), extra, vbCrLf)
        End Function

        ''' <summary>The page the next item goes on; a screen may step it back.</summary>
        Public Property ItemPage() As Integer
            Get
                Return PageIndex
            End Get
            Set(ByVal value As Integer)
                PageIndex = value
            End Set
        End Property

    End Structure

End Module
