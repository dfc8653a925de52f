' Fills the drop-down item images of split and drop-down buttons with previews drawn from gallery
' collections in GlobalState, and loads named settings into the line and gradient entries of those
' collections. Each painter styles the button, configures its DDWT window with a title, texts,
' item size and layout values, and then draws two collections back to back into DDWT.B: the first
' fills slots from key 1 up to its count, and the second is shifted past that count. The
' split-button and drop-down-button routines come in matching pairs that differ only in the style
' call and the texts, so a change to one usually belongs in its twin. All of them read and write
' shared GlobalState, so the entries they draw must be filled first. A serializable structure of
' change flags closes the module.
Imports GALVITRO

Partial Module ChartRenderer
    ''' <summary>
    ''' Reads a gradient setting and parses it into the caller's variable, so theGradient comes back
    ''' holding the parsed result. Because all three parameters are ByRef, title and prompt are
    ''' passed on by reference to ReadSetting as well.
    ''' </summary>
    Public Sub ApplyGradientSafely(ByRef title As String, ByRef prompt As String, ByRef theGradient As GradientStructure)
        Try
            ' ReadSetting gets a leading key-0 value, the title and prompt, a default text and a
            ' trailing key-451 value, and its result goes straight into ParseGradient. A failure
            ' in either the read or the parse lands in the Catch below.
            theGradient.ParseGradient(MeasureHelper.ReadSetting(ConstantTable2.ConstantHashValue(0), title, prompt, StringTable.GetString(1511021), ConstantTable2.ConstantHashValue(451)))
        Catch eee As Exception
            ' The fallback parse runs outside the Try, so if this fixed text fails to parse as
            ' well, the exception reaches the caller. It also parses into the same variable, so it
            ' acts on whatever the first attempt left there.
            theGradient.ParseGradient(StringTable.GetString(1511048))
        End Try
    End Sub
    ''' <summary>
    ''' Sets the style of each entry in GlobalState.GallerySymbols.Markers. The refresh routines below draw
    ''' their previews from these entries, so they show these styles only if this runs first.
    ''' </summary>
    Sub InitializeButtonMap()
        With GlobalState.GallerySymbols
            ' This is the only entry styled with ApplyStyle and two arguments; every other entry
            ' below goes through ApplyStyleWithSize with three. Entries are addressed by lookup
            ' keys, not in sequence. If two keys ever resolve to the same index, the later call
            ' overwrites the earlier style.
            .Markers(ConstantTable2.ConstantHashValue(1)).ApplyStyle(ConstantTable2.ConstantHashValue(629), ConstantTable2.ConstantHashValue(3462))
            ' This call and the ones through the key-3462 run below share key 161 as their first
            ' argument, and the second and third arguments vary per entry. The later blocks group
            ' entries by first arguments 242, 628, 3491 and 3492, ten entries each.
            .Markers(ConstantTable2.ConstantHashValue(2)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(3483), ConstantTable2.ConstantHashValue(3462))
            .Markers(ConstantTable2.ConstantHashValue(12)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(3471), ConstantTable2.ConstantHashValue(3463))
            .Markers(ConstantTable2.ConstantHashValue(7)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(3472), ConstantTable2.ConstantHashValue(3464))
            .Markers(ConstantTable2.ConstantHashValue(15)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(3473), ConstantTable2.ConstantHashValue(3465))
            .Markers(ConstantTable2.ConstantHashValue(8)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(3474), ConstantTable2.ConstantHashValue(3466))
            .Markers(ConstantTable2.ConstantHashValue(6)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(3484), ConstantTable2.ConstantHashValue(3467))
            .Markers(ConstantTable2.ConstantHashValue(24)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(3475), ConstantTable2.ConstantHashValue(3468))
            .Markers(ConstantTable2.ConstantHashValue(25)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(3476), ConstantTable2.ConstantHashValue(3469))
            .Markers(ConstantTable2.ConstantHashValue(4)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(3485), ConstantTable2.ConstantHashValue(3470))
            .Markers(ConstantTable2.ConstantHashValue(3)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(3486), ConstantTable2.ConstantHashValue(3483))
            .Markers(ConstantTable2.ConstantHashValue(31)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(3487), ConstantTable2.ConstantHashValue(3462))
            .Markers(ConstantTable2.ConstantHashValue(48)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(3463), ConstantTable2.ConstantHashValue(3477))
            .Markers(ConstantTable2.ConstantHashValue(18)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(3464), ConstantTable2.ConstantHashValue(3478))
            .Markers(ConstantTable2.ConstantHashValue(67)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(3465), ConstantTable2.ConstantHashValue(3479))
            .Markers(ConstantTable2.ConstantHashValue(26)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(3466), ConstantTable2.ConstantHashValue(3480))
            .Markers(ConstantTable2.ConstantHashValue(68)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(3467), ConstantTable2.ConstantHashValue(3488))
            .Markers(ConstantTable2.ConstantHashValue(64)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(3468), ConstantTable2.ConstantHashValue(3481))
            .Markers(ConstantTable2.ConstantHashValue(121)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(3469), ConstantTable2.ConstantHashValue(3482))
            .Markers(ConstantTable2.ConstantHashValue(65)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(3470), ConstantTable2.ConstantHashValue(3489))
            .Markers(ConstantTable2.ConstantHashValue(41)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(3490), ConstantTable2.ConstantHashValue(3487))
            ' From here to the end of the key-161 group, the third argument stays key 3462. The
            ' second argument walks the key sequence 3462, 3477 to 3480, 3488, 3481, 3482, 3489,
            ' the same sequence the later groups use as their third argument.
            .Markers(ConstantTable2.ConstantHashValue(120)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(3462), ConstantTable2.ConstantHashValue(3462))
            .Markers(ConstantTable2.ConstantHashValue(86)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(3477), ConstantTable2.ConstantHashValue(3462))
            .Markers(ConstantTable2.ConstantHashValue(87)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(3478), ConstantTable2.ConstantHashValue(3462))
            .Markers(ConstantTable2.ConstantHashValue(88)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(3479), ConstantTable2.ConstantHashValue(3462))
            .Markers(ConstantTable2.ConstantHashValue(66)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(3480), ConstantTable2.ConstantHashValue(3462))
            .Markers(ConstantTable2.ConstantHashValue(458)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(3488), ConstantTable2.ConstantHashValue(3462))
            .Markers(ConstantTable2.ConstantHashValue(30)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(3481), ConstantTable2.ConstantHashValue(3462))
            .Markers(ConstantTable2.ConstantHashValue(102)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(3482), ConstantTable2.ConstantHashValue(3462))
            .Markers(ConstantTable2.ConstantHashValue(107)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(3489), ConstantTable2.ConstantHashValue(3462))
            ' In this group and the next three, the second argument steps through keys 3461 to
            ' 3470 in order. The third argument repeats the cycle 3487, 3462, 3477, 3478, 3479,
            ' 3480, 3488, 3481, 3482, 3489, so entries in the same position of each group get the
            ' same second and third arguments.
            .Markers(ConstantTable2.ConstantHashValue(9)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(242), ConstantTable2.ConstantHashValue(3461), ConstantTable2.ConstantHashValue(3487))
            .Markers(ConstantTable2.ConstantHashValue(112)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(242), ConstantTable2.ConstantHashValue(3462), ConstantTable2.ConstantHashValue(3462))
            .Markers(ConstantTable2.ConstantHashValue(10)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(242), ConstantTable2.ConstantHashValue(3463), ConstantTable2.ConstantHashValue(3477))
            .Markers(ConstantTable2.ConstantHashValue(113)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(242), ConstantTable2.ConstantHashValue(3464), ConstantTable2.ConstantHashValue(3478))
            .Markers(ConstantTable2.ConstantHashValue(19)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(242), ConstantTable2.ConstantHashValue(3465), ConstantTable2.ConstantHashValue(3479))
            .Markers(ConstantTable2.ConstantHashValue(20)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(242), ConstantTable2.ConstantHashValue(3466), ConstantTable2.ConstantHashValue(3480))
            .Markers(ConstantTable2.ConstantHashValue(22)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(242), ConstantTable2.ConstantHashValue(3467), ConstantTable2.ConstantHashValue(3488))
            .Markers(ConstantTable2.ConstantHashValue(23)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(242), ConstantTable2.ConstantHashValue(3468), ConstantTable2.ConstantHashValue(3481))
            .Markers(ConstantTable2.ConstantHashValue(21)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(242), ConstantTable2.ConstantHashValue(3469), ConstantTable2.ConstantHashValue(3482))
            .Markers(ConstantTable2.ConstantHashValue(147)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(242), ConstantTable2.ConstantHashValue(3470), ConstantTable2.ConstantHashValue(3489))
            .Markers(ConstantTable2.ConstantHashValue(110)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(628), ConstantTable2.ConstantHashValue(3461), ConstantTable2.ConstantHashValue(3487))
            .Markers(ConstantTable2.ConstantHashValue(213)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(628), ConstantTable2.ConstantHashValue(3462), ConstantTable2.ConstantHashValue(3462))
            .Markers(ConstantTable2.ConstantHashValue(111)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(628), ConstantTable2.ConstantHashValue(3463), ConstantTable2.ConstantHashValue(3477))
            .Markers(ConstantTable2.ConstantHashValue(118)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(628), ConstantTable2.ConstantHashValue(3464), ConstantTable2.ConstantHashValue(3478))
            .Markers(ConstantTable2.ConstantHashValue(108)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(628), ConstantTable2.ConstantHashValue(3465), ConstantTable2.ConstantHashValue(3479))
            .Markers(ConstantTable2.ConstantHashValue(109)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(628), ConstantTable2.ConstantHashValue(3466), ConstantTable2.ConstantHashValue(3480))
            .Markers(ConstantTable2.ConstantHashValue(27)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(628), ConstantTable2.ConstantHashValue(3467), ConstantTable2.ConstantHashValue(3488))
            .Markers(ConstantTable2.ConstantHashValue(114)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(628), ConstantTable2.ConstantHashValue(3468), ConstantTable2.ConstantHashValue(3481))
            .Markers(ConstantTable2.ConstantHashValue(119)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(628), ConstantTable2.ConstantHashValue(3469), ConstantTable2.ConstantHashValue(3482))
            .Markers(ConstantTable2.ConstantHashValue(32)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(628), ConstantTable2.ConstantHashValue(3470), ConstantTable2.ConstantHashValue(3489))
            .Markers(ConstantTable2.ConstantHashValue(33)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(3491), ConstantTable2.ConstantHashValue(3461), ConstantTable2.ConstantHashValue(3487))
            .Markers(ConstantTable2.ConstantHashValue(94)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(3491), ConstantTable2.ConstantHashValue(3462), ConstantTable2.ConstantHashValue(3462))
            .Markers(ConstantTable2.ConstantHashValue(5)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(3491), ConstantTable2.ConstantHashValue(3463), ConstantTable2.ConstantHashValue(3477))
            .Markers(ConstantTable2.ConstantHashValue(97)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(3491), ConstantTable2.ConstantHashValue(3464), ConstantTable2.ConstantHashValue(3478))
            .Markers(ConstantTable2.ConstantHashValue(95)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(3491), ConstantTable2.ConstantHashValue(3465), ConstantTable2.ConstantHashValue(3479))
            .Markers(ConstantTable2.ConstantHashValue(258)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(3491), ConstantTable2.ConstantHashValue(3466), ConstantTable2.ConstantHashValue(3480))
            .Markers(ConstantTable2.ConstantHashValue(170)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(3491), ConstantTable2.ConstantHashValue(3467), ConstantTable2.ConstantHashValue(3488))
            .Markers(ConstantTable2.ConstantHashValue(103)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(3491), ConstantTable2.ConstantHashValue(3468), ConstantTable2.ConstantHashValue(3481))
            .Markers(ConstantTable2.ConstantHashValue(101)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(3491), ConstantTable2.ConstantHashValue(3469), ConstantTable2.ConstantHashValue(3482))
            .Markers(ConstantTable2.ConstantHashValue(206)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(3491), ConstantTable2.ConstantHashValue(3470), ConstantTable2.ConstantHashValue(3489))
            ' The key-3492 group follows the same pattern, except that its first entry takes key
            ' 3483 as the third argument where the other groups take 3487.
            .Markers(ConstantTable2.ConstantHashValue(648)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(3492), ConstantTable2.ConstantHashValue(3461), ConstantTable2.ConstantHashValue(3483))
            .Markers(ConstantTable2.ConstantHashValue(90)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(3492), ConstantTable2.ConstantHashValue(3462), ConstantTable2.ConstantHashValue(3462))
            .Markers(ConstantTable2.ConstantHashValue(91)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(3492), ConstantTable2.ConstantHashValue(3463), ConstantTable2.ConstantHashValue(3477))
            .Markers(ConstantTable2.ConstantHashValue(92)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(3492), ConstantTable2.ConstantHashValue(3464), ConstantTable2.ConstantHashValue(3478))
            .Markers(ConstantTable2.ConstantHashValue(146)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(3492), ConstantTable2.ConstantHashValue(3465), ConstantTable2.ConstantHashValue(3479))
            .Markers(ConstantTable2.ConstantHashValue(248)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(3492), ConstantTable2.ConstantHashValue(3466), ConstantTable2.ConstantHashValue(3480))
            .Markers(ConstantTable2.ConstantHashValue(251)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(3492), ConstantTable2.ConstantHashValue(3467), ConstantTable2.ConstantHashValue(3488))
            .Markers(ConstantTable2.ConstantHashValue(214)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(3492), ConstantTable2.ConstantHashValue(3468), ConstantTable2.ConstantHashValue(3481))
            .Markers(ConstantTable2.ConstantHashValue(279)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(3492), ConstantTable2.ConstantHashValue(3469), ConstantTable2.ConstantHashValue(3482))
            .Markers(ConstantTable2.ConstantHashValue(89)).ApplyStyleWithSize(ConstantTable2.ConstantHashValue(3492), ConstantTable2.ConstantHashValue(3470), ConstantTable2.ConstantHashValue(3489))
        End With
    End Sub
    ''' <summary>
    ''' Styles the split button, sets up its drop-down window, then draws a preview for each marker
    ''' and after them each symbol. The button's DDWT must already hold at least Index + Total2
    ''' items, or the second loop indexes past the end of B.
    ''' </summary>
    Sub RefreshSplitButtonImages(ByRef button As SplitButton)
        ButtonImages.ApplySplitButtonStyle(button)
        ' The window gets a key-98 and a key-4 value, three texts, four key-66 values, two key-6
        ' values, a ContentAlignment and two FontStyles, all converted from lookup keys. The
        ' drawing loops run after this call, so they work on the window this call has just
        ' configured.
        ButtonImages.ConfigureWindow(button.DDWT, ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(4), StringTable.GetString(1507619), StringTable.GetString(1507594), StringTable.GetString(1508162), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(6), CType(ConstantTable2.ConstantHashValue(26), ContentAlignment), ConstantTable2.ConstantHashValue(0), CType(ConstantTable2.ConstantHashValue(1), FontStyle), CType(ConstantTable2.ConstantHashValue(1), FontStyle))
        ' Index serves here as the last marker slot and also as the offset where the symbols
        ' begin. The For bound is evaluated once, so reading it into a local changes nothing about
        ' the loop.
        Dim LastCategory As Integer = GlobalState.GallerySymbols.Index
        For i As Integer = ConstantTable2.ConstantHashValue(1) To LastCategory Step ConstantTable2.ConstantHashValue(1)
            ' Marker i goes into item i, so marker slots start at key 1, and the item's Image is
            ' handed to RenderSymbolByKind as its target along with a key-0 kind value.
            RenderSymbolByKind(ConstantTable2.ConstantHashValue(0), GlobalState.GallerySymbols.Markers(i), button.DDWT.B(i).Image)
        Next
        For i As Integer = ConstantTable2.ConstantHashValue(1) To GlobalState.GallerySymbols.Total2 Step ConstantTable2.ConstantHashValue(1)
            ' Symbols are offset by the marker count. With Index = 40, symbol i is drawn into B(40
            ' + i), right after the last marker slot, so the two galleries never overlap. Index is
            ' read on every pass, not from LastCategory.
            RenderSymbolByKind(ConstantTable2.ConstantHashValue(0), GlobalState.GallerySymbols.Symbols(i), button.DDWT.B(GlobalState.GallerySymbols.Index + i).Image)
        Next
    End Sub
    ''' <summary>
    ''' Same steps as RefreshSplitButtonImages, for a DropDownButton: only the style call and the
    ''' three window texts differ. The same B-length precondition of Index + Total2 items holds.
    ''' </summary>
    Sub RefreshDropDownButtonImages(ByRef button As DropDownButton)
        ButtonImages.ApplyDropDownButtonStyle(button)
        ' The layout values match the split-button version, so both buttons get the same window
        ' geometry and only their texts differ.
        ButtonImages.ConfigureWindow(button.DDWT, ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(4), StringTable.GetString(1514682), StringTable.GetString(1513814), StringTable.GetString(1513892), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(6), CType(ConstantTable2.ConstantHashValue(26), ContentAlignment), ConstantTable2.ConstantHashValue(0), CType(ConstantTable2.ConstantHashValue(1), FontStyle), CType(ConstantTable2.ConstantHashValue(1), FontStyle))
        Dim LastCategory As Integer = GlobalState.GallerySymbols.Index
        For i As Integer = ConstantTable2.ConstantHashValue(1) To LastCategory Step ConstantTable2.ConstantHashValue(1)
            RenderSymbolByKind(ConstantTable2.ConstantHashValue(0), GlobalState.GallerySymbols.Markers(i), button.DDWT.B(i).Image)
        Next
        For i As Integer = ConstantTable2.ConstantHashValue(1) To GlobalState.GallerySymbols.Total2 Step ConstantTable2.ConstantHashValue(1)
            RenderSymbolByKind(ConstantTable2.ConstantHashValue(0), GlobalState.GallerySymbols.Symbols(i), button.DDWT.B(GlobalState.GallerySymbols.Index + i).Image)
        Next
    End Sub
    ''' <summary>
    ''' Applies a setting to each entry of GlobalState.GalleryLines.Lines, up to GlobalState.LineEntryInfo.LinesInUse.
    ''' Lines must therefore have at least that many entries.
    ''' </summary>
    Sub LoadShapeNames()
        ' The caption is reassigned to the same fixed text on every pass, so declaring it outside
        ' the loop only keeps the last value after the loop ends.
        Dim MyLineCaption As String = Nothing
        For i As Integer = ConstantTable2.ConstantHashValue(1) To GlobalState.LineEntryInfo.LinesInUse Step ConstantTable2.ConstantHashValue(1)
            ' Str puts a leading space before a non-negative number, which Trim removes. For i =
            ' 3, Str gives " 3" and Trim gives "3", so the name is the fixed prefix followed
            ' directly by "3".
            Dim MyLineName As String = StringTable.GetString(1512595) + Trim(Str(i))
            MyLineCaption = StringTable.GetString(1512703)
            ' Each line entry gets its own numbered name but the same caption. The loop runs to
            ' LinesInUse, not to any count stored in GalleryLines itself.
            ApplyLineSetting(MyLineCaption, MyLineName, GlobalState.GalleryLines.Lines(i))
        Next
    End Sub
    ''' <summary>
    ''' Flag keys 0 and 12 rebuild the gallery and redraw the shadow items. Any other flag only
    ''' recomputes the sizes. ModeIncludes then decides whether the line items are redrawn.
    ''' </summary>
    Sub DrawSplitButtonLayout(ByVal ReSizeInsertionFlag As Integer, ByRef button As SplitButton)
        ' The width, thickness and height start as unscaled lookup values. The window setup uses
        ' these raw sizes, and only the drawing calls get the scaled ones.
        Dim ItemWidth As Integer = ConstantTable2.ConstantHashValue(18)
        Dim Thickness As Integer = ConstantTable2.ConstantHashValue(2)
        Dim ItemHeight As Integer = ConstantTable2.ConstantHashValue(206)
        ' The test uses Or, which in VB does not short-circuit, so both comparisons run. The
        ' comparisons are cheap and have no side effects, so this does not change the result.
        If ReSizeInsertionFlag = ConstantTable2.ConstantHashValue(0) Or ReSizeInsertionFlag = ConstantTable2.ConstantHashValue(12) Then
            ButtonImages.ApplySplitButtonStyle(button)
            ' The window's item size is the raw width and height plus key 1, set before scaling.
            ' The third text is passed only when the flag equals the literal 0, so a flag matching
            ' key 12 gets an empty string there.
            ButtonImages.ConfigureWindow(button.DDWT, ConstantTable2.ConstantHashValue(309), ConstantTable2.ConstantHashValue(4), StringTable.GetString(1512643), StringTable.GetString(1512745), If(ReSizeInsertionFlag = 0, StringTable.GetString(1512770), ""), ItemWidth + ConstantTable2.ConstantHashValue(1), ItemHeight + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(6), CType(ConstantTable2.ConstantHashValue(26), ContentAlignment), ConstantTable2.ConstantHashValue(0), CType(ConstantTable2.ConstantHashValue(1), FontStyle), CType(ConstantTable2.ConstantHashValue(1), FontStyle))
            ' Width and height both go through ScaleX with the same key-0 argument. Thickness is
            ' never scaled, so the stroke keeps its raw value while the items grow or shrink.
            ItemWidth = MeasureHelper.ScaleX(ItemWidth, ConstantTable2.ConstantHashValue(0))
            ItemHeight = MeasureHelper.ScaleX(ItemHeight, ConstantTable2.ConstantHashValue(0))
            ' Shadow entry i is drawn into item i, so shadow slots run from key 1 up to LineCount.
            For i As Integer = ConstantTable2.ConstantHashValue(1) To GlobalState.GalleryLines.LineCount Step ConstantTable2.ConstantHashValue(1)
                ButtonImages.DrawSegmentImage(ItemWidth, ItemHeight, Thickness, Color.LightGray, ConstantTable2.ConstantHashValue(1), GlobalState.GalleryLines.Shadows(i), button.DDWT.B(i).Image)
            Next
        Else
            ' Both branches must scale the sizes, because the line-drawing block below uses
            ' ItemWidth and ItemHeight whichever branch ran. Without this, a resize-only call
            ' would draw line items at the raw size.
            ItemWidth = MeasureHelper.ScaleX(ItemWidth, ConstantTable2.ConstantHashValue(0))
            ItemHeight = MeasureHelper.ScaleX(ItemHeight, ConstantTable2.ConstantHashValue(0))
        End If
        ' ModeIncludes gets the flag followed by keys 0, 12 and 1, and its result alone decides
        ' whether the line items are redrawn. It is independent of the branch above, so a resize
        ' can redraw lines without rebuilding the window.
        If ButtonImages.ModeIncludes(ReSizeInsertionFlag, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(1)) Then
            For i As Integer = ConstantTable2.ConstantHashValue(1) To GlobalState.GalleryLines.Version2 Step ConstantTable2.ConstantHashValue(1)
                ' Lines are drawn after the shadow slots. With LineCount = 12, line i goes into
                ' B(12 + i), so B needs at least LineCount + Version2 items. Version2, not
                ' LinesInUse, bounds this loop.
                ButtonImages.DrawSegmentImage(ItemWidth, ItemHeight, Thickness, Color.LightGray, ConstantTable2.ConstantHashValue(1), GlobalState.GalleryLines.Lines(i), button.DDWT.B(GlobalState.GalleryLines.LineCount + i).Image)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Mirrors DrawSplitButtonLayout for a DropDownButton, with the same flag handling, sizes and
    ''' slot layout. Only the style call and the window texts differ.
    ''' </summary>
    Sub DrawDropDownButtonLayout(ByVal ReSizeInsertionFlag As Integer, ByRef button As DropDownButton)
        Dim ItemWidth As Integer = ConstantTable2.ConstantHashValue(18)
        Dim Thickness As Integer = ConstantTable2.ConstantHashValue(2)
        Dim ItemHeight As Integer = ConstantTable2.ConstantHashValue(206)
        If ReSizeInsertionFlag = ConstantTable2.ConstantHashValue(0) Or ReSizeInsertionFlag = ConstantTable2.ConstantHashValue(12) Then
            ButtonImages.ApplyDropDownButtonStyle(button)
            ' As in the split version, the third text depends on the flag being literally 0, and
            ' the window item size is the raw size plus key 1.
            ButtonImages.ConfigureWindow(button.DDWT, ConstantTable2.ConstantHashValue(309), ConstantTable2.ConstantHashValue(4), StringTable.GetString(1512947), StringTable.GetString(1512920), If(ReSizeInsertionFlag = 0, StringTable.GetString(1513051), ""), ItemWidth + ConstantTable2.ConstantHashValue(1), ItemHeight + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(6), CType(ConstantTable2.ConstantHashValue(26), ContentAlignment), ConstantTable2.ConstantHashValue(0), CType(ConstantTable2.ConstantHashValue(1), FontStyle), CType(ConstantTable2.ConstantHashValue(1), FontStyle))
            ItemWidth = MeasureHelper.ScaleX(ItemWidth, ConstantTable2.ConstantHashValue(0))
            ItemHeight = MeasureHelper.ScaleX(ItemHeight, ConstantTable2.ConstantHashValue(0))
            For i As Integer = ConstantTable2.ConstantHashValue(1) To GlobalState.GalleryLines.LineCount Step ConstantTable2.ConstantHashValue(1)
                ButtonImages.DrawSegmentImage(ItemWidth, ItemHeight, Thickness, Color.LightGray, ConstantTable2.ConstantHashValue(1), GlobalState.GalleryLines.Shadows(i), button.DDWT.B(i).Image)
            Next
        Else
            ' This scaling is needed for the same reason as in the split version: the line loop
            ' below always uses the scaled sizes.
            ItemWidth = MeasureHelper.ScaleX(ItemWidth, ConstantTable2.ConstantHashValue(0))
            ItemHeight = MeasureHelper.ScaleX(ItemHeight, ConstantTable2.ConstantHashValue(0))
        End If
        If ButtonImages.ModeIncludes(ReSizeInsertionFlag, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(1)) Then
            For i As Integer = ConstantTable2.ConstantHashValue(1) To GlobalState.GalleryLines.Version2 Step ConstantTable2.ConstantHashValue(1)
                ' Line entries again start right after the LineCount shadow slots in B.
                ButtonImages.DrawSegmentImage(ItemWidth, ItemHeight, Thickness, Color.LightGray, ConstantTable2.ConstantHashValue(1), GlobalState.GalleryLines.Lines(i), button.DDWT.B(GlobalState.GalleryLines.LineCount + i).Image)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Draws fill previews and then label previews into square items on the split button's
    ''' drop-down. The window is always rebuilt here, with no flag to skip it.
    ''' </summary>
    Sub PaintSplitButtonIcons(ByRef button As SplitButton)
        Dim ItemWidth As Integer = ConstantTable2.ConstantHashValue(88)
        ButtonImages.ApplySplitButtonStyle(button)
        ' The height is copied from the width before either is scaled, so the items start square,
        ' and both then go through the same ScaleX call.
        Dim ItemHeight As Integer = ItemWidth
        ' The window gets the raw square size plus key 1 per side, matching the convention of the
        ' layout routines above.
        ButtonImages.ConfigureWindow(button.DDWT, ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(4), StringTable.GetString(1513097), StringTable.GetString(1513202), StringTable.GetString(1513162), ItemWidth + ConstantTable2.ConstantHashValue(1), ItemHeight + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(6), CType(ConstantTable2.ConstantHashValue(26), ContentAlignment), ConstantTable2.ConstantHashValue(0), CType(ConstantTable2.ConstantHashValue(1), FontStyle), CType(ConstantTable2.ConstantHashValue(1), FontStyle))
        ItemWidth = MeasureHelper.ScaleX(ItemWidth, ConstantTable2.ConstantHashValue(0))
        ItemHeight = MeasureHelper.ScaleX(ItemHeight, ConstantTable2.ConstantHashValue(0))
        ' Fill i goes into item i. MaxIndex marks the last fill slot and is also the offset for
        ' the labels.
        For i As Integer = ConstantTable2.ConstantHashValue(1) To GlobalState.ShapeResources.MaxIndex Step ConstantTable2.ConstantHashValue(1)
            ButtonImages.DrawStateImage(ConstantTable2.ConstantHashValue(1), ItemWidth, ItemHeight, Color.LightGray, GlobalState.ShapeResources.Fills(i), button.DDWT.B(i).Image)
        Next
        For i As Integer = ConstantTable2.ConstantHashValue(1) To GlobalState.ShapeResources.MaxCount2 Step ConstantTable2.ConstantHashValue(1)
            ' Labels follow the fills. With MaxIndex = 20, label i lands in B(20 + i), so B must
            ' hold at least MaxIndex + MaxCount2 items.
            ButtonImages.DrawStateImage(ConstantTable2.ConstantHashValue(1), ItemWidth, ItemHeight, Color.LightGray, GlobalState.ShapeResources.Labels2(i), button.DDWT.B(GlobalState.ShapeResources.MaxIndex + i).Image)
        Next
    End Sub
    ''' <summary>
    ''' DropDownButton twin of PaintSplitButtonIcons, with the same square sizing and
    ''' fill-then-label slot layout. Only the style call and the window texts differ.
    ''' </summary>
    Sub PaintDropDownButtonIcons(ByRef button As DropDownButton)
        Dim ItemWidth As Integer = ConstantTable2.ConstantHashValue(88)
        ButtonImages.ApplyDropDownButtonStyle(button)
        Dim ItemHeight As Integer = ItemWidth
        ButtonImages.ConfigureWindow(button.DDWT, ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(4), StringTable.GetString(1513275), StringTable.GetString(1513269), StringTable.GetString(1513229), ItemWidth + ConstantTable2.ConstantHashValue(1), ItemHeight + ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(66), ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(6), CType(ConstantTable2.ConstantHashValue(26), ContentAlignment), ConstantTable2.ConstantHashValue(0), CType(ConstantTable2.ConstantHashValue(1), FontStyle), CType(ConstantTable2.ConstantHashValue(1), FontStyle))
        ItemWidth = MeasureHelper.ScaleX(ItemWidth, ConstantTable2.ConstantHashValue(0))
        ItemHeight = MeasureHelper.ScaleX(ItemHeight, ConstantTable2.ConstantHashValue(0))
        ' Fill slots run from key 1 to MaxIndex, and the label loop below is offset by the same
        ' MaxIndex.
        For i As Integer = ConstantTable2.ConstantHashValue(1) To GlobalState.ShapeResources.MaxIndex Step ConstantTable2.ConstantHashValue(1)
            ButtonImages.DrawStateImage(ConstantTable2.ConstantHashValue(1), ItemWidth, ItemHeight, Color.LightGray, GlobalState.ShapeResources.Fills(i), button.DDWT.B(i).Image)
        Next
        For i As Integer = ConstantTable2.ConstantHashValue(1) To GlobalState.ShapeResources.MaxCount2 Step ConstantTable2.ConstantHashValue(1)
            ButtonImages.DrawStateImage(ConstantTable2.ConstantHashValue(1), ItemWidth, ItemHeight, Color.LightGray, GlobalState.ShapeResources.Labels2(i), button.DDWT.B(GlobalState.ShapeResources.MaxIndex + i).Image)
        Next
    End Sub
    ''' <summary>
    ''' Loads named gradient records into GlobalState.GalleryGradients.Gradients. Only the kind equal to key 1
    ''' has a case; any other RecordKind does nothing.
    ''' </summary>
    Sub LoadShapeRecords(ByVal RecordKind As Integer)
        ' The Case value is looked up at run time, which VB allows in Select Case, so the match
        ' depends on what key 1 resolves to, not on a literal.
        Select Case RecordKind
            Case ConstantTable2.ConstantHashValue(1)
                ' The loop bound is Version3, so Gradients must have at least that many entries.
                For i As Integer = ConstantTable2.ConstantHashValue(1) To GlobalState.GalleryGradients.Version3 Step ConstantTable2.ConstantHashValue(1)
                    Dim MyCaption As String = StringTable.GetString(1513299)
                    ' Trim(Str(i)) drops the leading space Str adds. For i = 7 the name becomes
                    ' the fixed prefix plus "7", so each gradient record gets a distinct numbered
                    ' name under a shared caption.
                    Dim MyName As String = StringTable.GetString(1513392) + Trim(Str(i))
                    ' Each pass hands the shared caption, the numbered name and gradient entry i
                    ' to qya.
                    qya(MyCaption, MyName, GlobalState.GalleryGradients.Gradients(i))
                Next
        End Select
    End Sub

    <Serializable>
    Partial Friend Structure LineChangeAllStructure
        Implements ICloneable
        ''' <summary>
        ''' The structure is marked Serializable, so every field type, including
        ''' LineGroupsStructure and LineAddEndsType, must be serializable too. Otherwise binary
        ''' serialization of a value throws.
        ''' </summary>
        Public Initialized As Boolean
        ''' <summary>
        ''' In a default value (New with no arguments, or Nothing) every Boolean here is False and
        ''' FillChangeType is 0, so a fresh value reports no flag set and Initialized reads False.
        ''' </summary>
        Public FillActive As Boolean
        Public TransparencyActive As Boolean
        Public WidthActive As Boolean
        Public StyleActive As Boolean
        Public ExtensionsActive As Boolean
        ''' <summary>
        ''' Nothing in the structure limits this value's range or ties it to FillActive; any Integer
        ''' can be stored.
        ''' </summary>
        Public FillChangeType As Integer
        ''' <summary>
        ''' Assigning a LineChangeAllStructure copies this field by value only if
        ''' LineGroupsStructure is itself a structure. If it is a class, both copies share one
        ''' object, and a change through one shows in the other.
        ''' </summary>
        Public Line As LineGroupsStructure
        ''' <summary>
        ''' The same copy rule applies here: LineAddEndsType is copied only if it is a value type,
        ''' otherwise both copies refer to the same instance.
        ''' </summary>
        Public LineAddEnds As LineAddEndsType
    End Structure
End Module
