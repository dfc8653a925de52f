' Fills a caller-supplied string array with layout strings for two panel groups and reads stored
' panel values back out. Both build methods run the same pipeline: slot indices and numeric
' arguments come from ConstantTable2.ConstantHashValue, captions and help fragments come from
' StringTable.GetString, and every string is produced by a builder method on the shared PanelState
' passed ByRef. Calls on that panel run strictly in source order, and BuildSecondaryButtons calls
' Unindent on it partway through. ReadPanelValue picks a slot in panelObjects by selector and mode
' and reads the first element of that slot's ValueArray. In mode 1 it mostly builds a caption by
' appending a fixed string; otherwise it returns the raw value.
Imports PASS_2025.Enums

Partial Module ButtonSetLoader

    ''' <summary>
    ''' Fills slots of buttons with the layout strings for the first panel group. Each slot is
    ''' chosen by an ConstantHashValue lookup, and a later assignment to a slot already written replaces it.
    ''' </summary>
    Public Sub BuildButtons(ByRef buttons() As String, ByRef panel As PanelLayoutHelper.PanelState, ByRef itemIndex As Integer, ByRef itemCount As Integer)
        Dim toolHeight As Integer
        Dim part1, part2, part3, part4, part5, part6, part7, part8, part9, helpText As String
        ' Read once and reused by all three height-bound rows below, so one change here moves all
        ' of them together.
        Dim rowHeight As Integer = ConstantTable2.ConstantHashValue(137)
        toolHeight = ConstantTable2.ConstantHashValue(1232)
        ' The group header is built with FormatRaw. BuildSecondaryButtons uses FormatPlain for its
        ' header instead.
        buttons(ConstantTable2.ConstantHashValue(1326)) = panel.FormatRaw(StringTable.GetString(2713592))
        ' The same tool button arguments (btm8, toolHeight, ConstantHashValue(2198)) are repeated
        ' in BuildSecondaryButtons, which writes them to a different slot.
        buttons(ConstantTable2.ConstantHashValue(634)) = panel.BuildToolButton(_ToolButton.btm8, toolHeight, ConstantTable2.ConstantHashValue(2198))
        ' The nine parts are joined in the order listed and passed through ComposeText as one help text.
        ' Changing the order changes the text shown.
        part1 = StringTable.GetString(2688773)
        part2 = StringTable.GetString(2688773)
        part3 = StringTable.GetString(2688773)
        part4 = StringTable.GetString(2688773)
        part5 = StringTable.GetString(2688773)
        part6 = StringTable.GetString(2713428)
        part7 = StringTable.GetString(2713428)
        part8 = StringTable.GetString(2713490)
        part9 = StringTable.GetString(2713282)
        ' ComposeText receives the whole concatenation at once, with an empty second argument, the
        ' same way as every other ComposeText call here.
        helpText = panel.ComposeText(part1 & part2 & part3 & part4 & part5 & part6 & part7 & part8 & part9, "")
        ' The composed helpText is used only by this Command row; the numeric arguments after it
        ' are either looked up or passed as literal zeros.
        buttons(ConstantTable2.ConstantHashValue(1358)) = panel.BuildTypedButtonSimple(_ButtonType.Command, StringTable.GetString(2713411), 0, ConstantTable2.ConstantHashValue(3945), ConstantTable2.ConstantHashValue(3946), helpText, ConstantTable2.ConstantHashValue(353), 0, 0)
        ' Slot 7 is addressed by a literal rather than through ConstantHashValue.
        buttons(7) = panel.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(111), _RangeType), StringTable.GetString(2713159), StringTable.GetString(2713326), ConstantTable2.ConstantHashValue(2902), ConstantTable2.ConstantHashValue(3947), "", 0, 0, 0)
        ' These three rows are all type 4 and share rowHeight. They differ only in captions and
        ' the two ConstantHashValue arguments.
        buttons(ConstantTable2.ConstantHashValue(10)) = panel.BuildButtonWithHeight(_ButtonType.CommandButton, StringTable.GetString(2713566), StringTable.GetString(2711609), ConstantTable2.ConstantHashValue(3948), ConstantTable2.ConstantHashValue(1950), rowHeight)
        buttons(ConstantTable2.ConstantHashValue(22)) = panel.BuildButtonWithHeight(_ButtonType.CommandButton, StringTable.GetString(2688939), StringTable.GetString(2692412), ConstantTable2.ConstantHashValue(3949), ConstantTable2.ConstantHashValue(1951), rowHeight)
        buttons(ConstantTable2.ConstantHashValue(20)) = panel.BuildButtonWithHeight(_ButtonType.CommandButton, StringTable.GetString(2713047), StringTable.GetString(2713095), ConstantTable2.ConstantHashValue(3950), ConstantTable2.ConstantHashValue(1963), rowHeight)
        ' The Check row goes through BuildSpacedButtonSimple and, unlike the three rows above,
        ' does not receive rowHeight.
        buttons(ConstantTable2.ConstantHashValue(338)) = panel.BuildSpacedButtonSimple(_ButtonType.Check, StringTable.GetString(2713373), StringTable.GetString(2713438), ConstantTable2.ConstantHashValue(1274), 0, 0, 0)
    End Sub

    ''' <summary>
    ''' Builds the second panel group into buttons in one fixed order. Most of it is a repeating
    ''' block: a box row built with boxCaption, then a help text from ComposeText, then a link row
    ''' built with linkCaption, then that block's own rows.
    ''' </summary>
    Public Sub BuildSecondaryButtons(ByRef buttons() As String, ByRef panel As PanelLayoutHelper.PanelState, ByRef itemIndex As Integer, ByRef itemCount As Integer)
        Dim toolHeight, linkOffset As Integer
        Dim linkCaption, boxCaption, part1, part2, part3, part4, part5, part6, part7, part8, summaryHelp, detailHelp As String
        Dim helpA, helpB, helpC, helpD As String
        Dim spacing As Integer
        ' These lookups run once, before any slot is written, and their results are reused by many
        ' rows below. linkCaption feeds all five link rows and boxCaption feeds all five box rows.
        Dim rowHeight As Integer = ConstantTable2.ConstantHashValue(137)
        toolHeight = ConstantTable2.ConstantHashValue(1232)
        ' linkOffset takes the argument position that holds ConstantHashValue(353) and
        ' ConstantHashValue(297) in the summary Command rows, and it is used only by the link
        ' rows.
        linkOffset = ConstantTable2.ConstantHashValue(316)
        linkCaption = StringTable.GetString(2705871)
        boxCaption = StringTable.GetString(2717217)
        buttons(ConstantTable2.ConstantHashValue(339)) = panel.FormatPlain(StringTable.GetString(2717399))
        buttons(ConstantTable2.ConstantHashValue(34)) = panel.BuildToolButton(_ToolButton.btm8, toolHeight, ConstantTable2.ConstantHashValue(2198))
        part1 = StringTable.GetString(2710909)
        part2 = StringTable.GetString(2710872)
        part3 = StringTable.GetString(2710848)
        part4 = StringTable.GetString(2718592)
        part5 = StringTable.GetString(2718681)
        part6 = StringTable.GetString(2718659)
        part7 = StringTable.GetString(2730425)
        part8 = StringTable.GetString(2730393)
        ' Eight parts are joined here, not nine as in BuildButtons. The result is used only by the
        ' Command row that follows.
        summaryHelp = panel.ComposeText(part1 & part2 & part3 & part4 & part5 & part6 & part7 & part8, "")
        buttons(ConstantTable2.ConstantHashValue(45)) = panel.BuildTypedButtonSimple(_ButtonType.Command, StringTable.GetString(2716784), 0, ConstantTable2.ConstantHashValue(3951), ConstantTable2.ConstantHashValue(1964), summaryHelp, ConstantTable2.ConstantHashValue(297), 0, 0)
        buttons(ConstantTable2.ConstantHashValue(212)) = panel.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(279), _RangeType), StringTable.GetString(2716772), StringTable.GetString(2716737), ConstantTable2.ConstantHashValue(1257), ConstantTable2.ConstantHashValue(1965), "", 0, 0, 0)
        ' Each link row gets its own help text (detailHelp, helpA to helpD), even though its
        ' caption and numeric arguments are identical to the other link rows.
        detailHelp = panel.ComposeText(StringTable.GetString(2716742), "")
        buttons(ConstantTable2.ConstantHashValue(340)) = panel.BuildTypedButtonSimple(_ButtonType.Command, linkCaption, 0, ConstantTable2.ConstantHashValue(3952), ConstantTable2.ConstantHashValue(1968), detailHelp, linkOffset, 0, 0)
        ' These four rows take the same two ConstantHashValue arguments and rowHeight.
        buttons(ConstantTable2.ConstantHashValue(17)) = panel.BuildButtonSimple(_ButtonType.CommandButton, StringTable.GetString(2704153), StringTable.GetString(2704244), ConstantTable2.ConstantHashValue(3953), ConstantTable2.ConstantHashValue(3954), "", rowHeight, 0, 0)
        buttons(ConstantTable2.ConstantHashValue(135)) = panel.BuildButtonSimple(_ButtonType.CommandButton, StringTable.GetString(2710832), StringTable.GetString(2710797), ConstantTable2.ConstantHashValue(3953), ConstantTable2.ConstantHashValue(3954), "", rowHeight, 0, 0)
        ' The second caption reuses string 2704244 from the first row of this group; only the
        ' first caption differs.
        buttons(ConstantTable2.ConstantHashValue(138)) = panel.BuildButtonSimple(_ButtonType.CommandButton, StringTable.GetString(2710966), StringTable.GetString(2704244), ConstantTable2.ConstantHashValue(3953), ConstantTable2.ConstantHashValue(3954), "", rowHeight, 0, 0)
        buttons(ConstantTable2.ConstantHashValue(328)) = panel.BuildButtonSimple(_ButtonType.CommandButton, StringTable.GetString(2711532), StringTable.GetString(2711493), ConstantTable2.ConstantHashValue(3953), ConstantTable2.ConstantHashValue(3954), "", rowHeight, 0, 0)
        ' This is the first of five box rows. Each has the same arguments and differs only in its
        ' target slot.
        buttons(ConstantTable2.ConstantHashValue(38)) = panel.BuildButtonWithHeight(_ButtonType.CommandButton, boxCaption, StringTable.GetString(2718557), ConstantTable2.ConstantHashValue(3955), ConstantTable2.ConstantHashValue(3956), rowHeight)
        helpA = panel.ComposeText(StringTable.GetString(2717126), "")
        buttons(ConstantTable2.ConstantHashValue(47)) = panel.BuildTypedButtonSimple(_ButtonType.Command, linkCaption, 0, ConstantTable2.ConstantHashValue(3952), ConstantTable2.ConstantHashValue(1968), helpA, linkOffset, 0, 0)
        ' spacing is copied from rowHeight and is then passed by all eight ToggleButton rows, so
        ' those rows track rowHeight.
        spacing = rowHeight
        ' This is the first group of four type-5 rows. They share spacing and ConstantHashValue(1244).
        buttons(ConstantTable2.ConstantHashValue(82)) = panel.BuildButtonSimple(_ButtonType.ToggleButton, StringTable.GetString(2717444), StringTable.GetString(2711554), ConstantTable2.ConstantHashValue(1257), ConstantTable2.ConstantHashValue(1244), "", spacing, 0, 0)
        buttons(ConstantTable2.ConstantHashValue(303)) = panel.BuildButtonSimple(_ButtonType.ToggleButton, StringTable.GetString(2717509), StringTable.GetString(2716964), ConstantTable2.ConstantHashValue(1257), ConstantTable2.ConstantHashValue(1244), "", spacing, 0, 0)
        buttons(ConstantTable2.ConstantHashValue(816)) = panel.BuildButtonSimple(_ButtonType.ToggleButton, StringTable.GetString(2717607), StringTable.GetString(2711554), ConstantTable2.ConstantHashValue(1257), ConstantTable2.ConstantHashValue(1244), "", spacing, 0, 0)
        buttons(ConstantTable2.ConstantHashValue(817)) = panel.BuildButtonSimple(_ButtonType.ToggleButton, StringTable.GetString(2716899), StringTable.GetString(2716964), ConstantTable2.ConstantHashValue(1257), ConstantTable2.ConstantHashValue(1244), "", spacing, 0, 0)
        ' This is the only Unindent call. It sits after the first group and before the second box, so
        ' moving it changes which builds run before and after it.
        panel.Unindent()
        ' This second box row repeats the first one's arguments, but it is built after Unindent
        ' has been called on the panel.
        buttons(ConstantTable2.ConstantHashValue(105)) = panel.BuildButtonWithHeight(_ButtonType.CommandButton, boxCaption, StringTable.GetString(2718557), ConstantTable2.ConstantHashValue(3955), ConstantTable2.ConstantHashValue(3956), rowHeight)
        helpB = panel.ComposeText(StringTable.GetString(2717465), "")
        buttons(ConstantTable2.ConstantHashValue(524)) = panel.BuildTypedButtonSimple(_ButtonType.Command, linkCaption, 0, ConstantTable2.ConstantHashValue(3952), ConstantTable2.ConstantHashValue(1968), helpB, linkOffset, 0, 0)
        ' Same captions and help pairs as the first group, but the first and third rows use
        ' ConstantHashValue(1961) and the second and fourth use ConstantHashValue(3957).
        buttons(ConstantTable2.ConstantHashValue(76)) = panel.BuildButtonSimple(_ButtonType.ToggleButton, StringTable.GetString(2717444), StringTable.GetString(2711554), ConstantTable2.ConstantHashValue(1257), ConstantTable2.ConstantHashValue(1961), "", spacing, 0, 0)
        buttons(ConstantTable2.ConstantHashValue(674)) = panel.BuildButtonSimple(_ButtonType.ToggleButton, StringTable.GetString(2717509), StringTable.GetString(2716964), ConstantTable2.ConstantHashValue(1257), ConstantTable2.ConstantHashValue(3957), "", spacing, 0, 0)
        buttons(ConstantTable2.ConstantHashValue(80)) = panel.BuildButtonSimple(_ButtonType.ToggleButton, StringTable.GetString(2717607), StringTable.GetString(2711554), ConstantTable2.ConstantHashValue(1257), ConstantTable2.ConstantHashValue(1961), "", spacing, 0, 0)
        buttons(ConstantTable2.ConstantHashValue(81)) = panel.BuildButtonSimple(_ButtonType.ToggleButton, StringTable.GetString(2716899), StringTable.GetString(2716964), ConstantTable2.ConstantHashValue(1257), ConstantTable2.ConstantHashValue(3957), "", spacing, 0, 0)
        ' This third block's rows, unlike the toggle groups, pass 0 in the height position.
        buttons(ConstantTable2.ConstantHashValue(767)) = panel.BuildButtonWithHeight(_ButtonType.CommandButton, boxCaption, StringTable.GetString(2718557), ConstantTable2.ConstantHashValue(3955), ConstantTable2.ConstantHashValue(3956), rowHeight)
        helpC = panel.ComposeText(StringTable.GetString(2706292), "")
        buttons(ConstantTable2.ConstantHashValue(220)) = panel.BuildTypedButtonSimple(_ButtonType.Command, linkCaption, 0, ConstantTable2.ConstantHashValue(3952), ConstantTable2.ConstantHashValue(1968), helpC, linkOffset, 0, 0)
        ' The two Command rows share second caption 2734672 and ConstantHashValue(3958). Only
        ' their first caption and slot differ.
        buttons(ConstantTable2.ConstantHashValue(36)) = panel.BuildButtonSimple(_ButtonType.CommandButton, StringTable.GetString(2730450), StringTable.GetString(2734672), ConstantTable2.ConstantHashValue(1257), ConstantTable2.ConstantHashValue(3958), "", 0, 0, 0)
        buttons(ConstantTable2.ConstantHashValue(40)) = panel.BuildButtonSimple(_ButtonType.CommandButton, StringTable.GetString(2734770), StringTable.GetString(2734672), ConstantTable2.ConstantHashValue(1257), ConstantTable2.ConstantHashValue(3958), "", 0, 0, 0)
        buttons(ConstantTable2.ConstantHashValue(505)) = panel.BuildButtonWithHeight(_ButtonType.CommandButton, boxCaption, StringTable.GetString(2718557), ConstantTable2.ConstantHashValue(3955), ConstantTable2.ConstantHashValue(3956), rowHeight)
        helpD = panel.ComposeText(StringTable.GetString(2717086), "")
        buttons(ConstantTable2.ConstantHashValue(209)) = panel.BuildTypedButtonSimple(_ButtonType.Command, linkCaption, 0, ConstantTable2.ConstantHashValue(3952), ConstantTable2.ConstantHashValue(1968), helpD, linkOffset, 0, 0)
        ' These two Check rows share second caption 2711554 and ConstantHashValue(3959).
        buttons(ConstantTable2.ConstantHashValue(37)) = panel.BuildSpacedButtonSimple(_ButtonType.Check, StringTable.GetString(2717152), StringTable.GetString(2711554), ConstantTable2.ConstantHashValue(3959), 0, 0, 0)
        buttons(ConstantTable2.ConstantHashValue(39)) = panel.BuildSpacedButtonSimple(_ButtonType.Check, StringTable.GetString(2711596), StringTable.GetString(2711554), ConstantTable2.ConstantHashValue(3959), 0, 0, 0)
        ' The last box row is not followed by a ComposeText or link row. A single Check row built
        ' with ConstantHashValue(1271) closes the method.
        buttons(ConstantTable2.ConstantHashValue(215)) = panel.BuildButtonWithHeight(_ButtonType.CommandButton, boxCaption, StringTable.GetString(2718557), ConstantTable2.ConstantHashValue(3955), ConstantTable2.ConstantHashValue(3956), rowHeight)
        buttons(ConstantTable2.ConstantHashValue(190)) = panel.BuildSpacedButtonSimple(_ButtonType.Check, StringTable.GetString(2718636), StringTable.GetString(2718602), ConstantTable2.ConstantHashValue(1271), 0, 0, 0)
    End Sub

    ''' <summary>
    ''' Each call writes at most one of caption or value and leaves the other ByRef argument as the
    ''' caller passed it. A selector outside 0 to 7 writes neither, in either mode. Only
    ''' ValueArray(0) is ever read.
    ''' </summary>
    Friend Sub ReadPanelValue(ByRef caption As String, ByRef value As String, selector As Integer, mode As Integer, panelObjects() As PassStructures.PanelObjType)
        ' Only mode 1 builds captions. Every other mode value, including 0 and negatives, takes
        ' the Else branch, which writes only value.
        If mode = 1 Then
            Select Case selector
                Case 0
                    caption = panelObjects(ConstantTable2.ConstantHashValue(527)).ValueArray(0) & StringTable.GetString(2735050)
                Case 1
                    ' Selector 1 is the only mode 1 case that writes value instead of caption,
                    ' returning the unsuffixed slot value.
                    value = panelObjects(ConstantTable2.ConstantHashValue(527)).ValueArray(0)
                Case 2
                    caption = panelObjects(ConstantTable2.ConstantHashValue(527)).ValueArray(0) & StringTable.GetString(2735040)
                Case 3
                    ' Selectors 3 and 4 read slot ConstantHashValue(11) in both modes; the other
                    ' selectors in mode 1 read ConstantHashValue(527).
                    caption = panelObjects(ConstantTable2.ConstantHashValue(11)).ValueArray(0) & StringTable.GetString(2723415)
                Case 4
                    caption = panelObjects(ConstantTable2.ConstantHashValue(11)).ValueArray(0) & StringTable.GetString(2723808)
                Case 5
                    ' Selectors 5 and 6 produce identical captions: same slot and same suffix
                    ' 2723782.
                    caption = panelObjects(ConstantTable2.ConstantHashValue(527)).ValueArray(0) & StringTable.GetString(2723782)
                Case 6
                    caption = panelObjects(ConstantTable2.ConstantHashValue(527)).ValueArray(0) & StringTable.GetString(2723782)
                Case 7
                    caption = panelObjects(ConstantTable2.ConstantHashValue(527)).ValueArray(0) & StringTable.GetString(2722295)
            End Select
        Else
            ' Some selectors read a different slot here than in mode 1: selector 2 uses ConstantHashValue(49),
            ' and selectors 6 and 7 use ConstantHashValue(526).
            Select Case selector
                Case 0
                    value = panelObjects(ConstantTable2.ConstantHashValue(527)).ValueArray(0)
                Case 1
                    value = panelObjects(ConstantTable2.ConstantHashValue(527)).ValueArray(0)
                Case 2
                    value = panelObjects(ConstantTable2.ConstantHashValue(49)).ValueArray(0)
                Case 3
                    value = panelObjects(ConstantTable2.ConstantHashValue(11)).ValueArray(0)
                Case 4
                    value = panelObjects(ConstantTable2.ConstantHashValue(11)).ValueArray(0)
                Case 5
                    value = panelObjects(ConstantTable2.ConstantHashValue(527)).ValueArray(0)
                Case 6
                    value = panelObjects(ConstantTable2.ConstantHashValue(526)).ValueArray(0)
                Case 7
                    value = panelObjects(ConstantTable2.ConstantHashValue(526)).ValueArray(0)
            End Select
        End If
    End Sub

End Module
