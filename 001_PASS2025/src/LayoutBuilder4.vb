Imports PASS_2025.ConstantTable2
Imports PASS_2025.Enums

''' <summary>
''' Module members are Shared, so nothing survives from one build to the next. Each call starts only
''' from its arguments, and its results leave through the ByRef arguments and the calls it makes on
''' panel. Friend keeps the module visible only inside its own assembly. Every visible text is
''' fetched through StringTable.GetString by numeric id, and every index, size and position goes
''' through ConstantHashValue. The numbers written in the body are therefore lookup keys, not the
''' values the panel finally receives, and two equal keys always name the same value.
''' </summary>
Friend Module LayoutBuilder4
    ''' <summary>
    ''' Fills the input panel for the procedure given by layoutCode: sets caption and lastIndex,
    ''' replaces cells with a new array, and fills its entries through panel. Entries are placed by
    ''' index, and every index written in a branch must not exceed the upper bound set by that
    ''' branch's ReDim, or an IndexOutOfRangeException stops the build part way with cells only
    ''' partly filled. cells must be ByRef because ReDim creates a new array that the caller has to
    ''' receive. layoutCode is ByRef but never assigned here, so the caller's value is never
    ''' changed. An unrecognised code returns before any ReDim, so caption, lastIndex and cells keep
    ''' whatever the caller passed in.
    ''' </summary>
    Public Sub BuildPanelLayout(ByRef layoutCode As Integer, ByRef caption As String, ByRef lastIndex As Integer, ByRef cells() As String, ByRef panel As PanelLayoutHelper.PanelState)
        ' part1 to part4 start as Nothing because the offset-8 stage loop can join them before
        ' every one has been assigned. String.Concat treats a Nothing element as empty text, so an
        ' unassigned part contributes nothing instead of throwing. part5 needs no initial value
        ' because its only read comes right after its assignment.
        Dim part1 As String = Nothing
        ' part2 has two writers, the stages with labels -171 and -161, and two readers: the
        ' 15-slot join in the stage with label -169 and the 6-slot join in the stage with label
        ' -166. The 6-slot join in the stage with label -158 leaves part2 out. Changing part2
        ' therefore never alters the button text that the -158 stage builds, whatever order the
        ' chain runs in.
        Dim part2 As String = Nothing
        ' part3 is written by the stages with labels -169, -163 and -161, and all three joins read
        ' it. In the join of the stage with label -158 it sits in the second part position rather
        ' than the third, because part2 is dropped there. The same value can therefore land at a
        ' different place in the text, depending on which join reads it.
        Dim part3 As String = Nothing
        ' part4 is written only by the stages with labels -161 and -158. The -158 stage assigns it
        ' just before its own join, so that join always uses a fresh value, whatever ran before.
        ' Only the join in the stage with label -166 depends on the chain having passed through
        ' -161 first.
        Dim part4 As String = Nothing
        Dim part5 As String
        ' joined holds one join result at a time. Each of the three joining stages writes it and
        ' reads it back inside the same Case block, so no value travels from one stage to another
        ' through this variable. A stage that read it without writing it first would get whatever
        ' the most recent join left there.
        Dim joined As String
        ' leftPart and rightPart are used only in sections 1 to 7. Each of those sections loads
        ' them from the same two text ids and joins them around text id 2923412, the same
        ' separator id that the offset-8 joins insert between their parts. Sections 8 and 9 and
        ' both stage loops never touch these two variables.
        Dim leftPart As String
        ' rightPart always ends the joined header text, because String.Concat keeps its arguments
        ' in the order given. Swapping the two names in a String.Concat call would reverse the two
        ' halves of every section header built from them.
        Dim rightPart As String
        ' Only the offset-7 stage loop uses metrics. Its fields are assigned in different stages
        ' and read once, by LayoutWithStyle, so a field counts only if the stage that assigns it
        ' runs before the stage that makes that call.
        Dim metrics As PanelLayoutHelper.LayoutMetrics
        ' selector is a copy taken for the dispatch below, while the section bodies test
        ' layoutCode itself. Neither is assigned after this line, so the two hold the same value
        ' throughout.
        Dim selector As Integer = layoutCode
        ' section keeps 0 only on paths that return early. Every path that reaches the final
        ' Select sets it to a value from 1 to 9, and 0 has no arm there.
        Dim section As Integer = 0

        ' Codes up to ConstantHashValue(2673) are routed by the two offset tables. Only larger
        ' codes are compared with the three section-9 codes, so a section-9 code is reached only
        ' when it is greater than ConstantHashValue(2673); a smaller one would be routed by the
        ' tables instead.
        If selector <= ConstantHashValue(2673) Then
            ' The first table covers consecutive codes starting at ConstantHashValue(149). Offsets
            ' 0 to 6 choose sections 1 to 7, while offsets 7 and 8 are built inline here and
            ' return without reaching the final Select. A code below ConstantHashValue(149) gives
            ' a negative offset and, like any offset above 8, falls through to the second table.
            Select Case selector - ConstantHashValue(149)
                ' Offsets 0 to 6 map straight onto sections, as section = offset + 1. Were
                ' ConstantHashValue(149) equal to 100, code 100 would pick section 1, code 103
                ' section 4 and code 106 section 7, while codes 107 and 108 would be built by the
                ' two inline loops below. The offset-0 code is ConstantHashValue(149) itself. That
                ' is why section 1's inner Selects can recognise that code by testing against the
                ' same call.
                Case 0
                    section = 1
                ' In this table each code gets its own section, one code per offset. In the second
                ' table further down, codes are taken in pairs, so two neighbouring codes there
                ' share a section instead of landing in neighbouring ones.
                Case 1
                    section = 2
                Case 2
                    section = 3
                Case 3
                    section = 4
                Case 4
                    section = 5
                Case 5
                    section = 6
                Case 6
                    section = 7
                Case 7
                    ' The offset-7 layout shares its caption with every other section. caption is
                    ' set before the stage loop, so it is already in place even though lastIndex
                    ' and cells are set later, inside the loop.
                    caption = StringTable.GetString(2923383)
                    ' The starting value comes from TrialBoundsThree.GetCaseValue(97). Case Else
                    ' reloads this same value, so a value that matches no label restarts the
                    ' sequence and runs the earlier stages again.
                    Dim stage As Integer = TrialBoundsThree.GetCaseValue(97)
                    ' Each pass XORs the stored value with ConstantHashValue(49) before matching,
                    ' so the value a stage assigns is not the label it runs next: the next label
                    ' is the assigned value Xor ConstantHashValue(49). Since XOR undoes itself,
                    ' sending control to label L means assigning L Xor ConstantHashValue(49). For
                    ' example, were the mask 3, assigning -16 would reach label -13. The order of
                    ' the Case arms in the text is not the order they run in; only this chain of
                    ' values sets it.
                    Do
                        ' Both stage loops fetch their mask from ConstantHashValue on every pass
                        ' instead of keeping it in a local variable. The chain of labels therefore
                        ' stays consistent only while that call returns the same value every time
                        ' it is given the same argument. A mask that changed between passes would
                        ' send each next value to a different label.
                        stage = stage Xor ConstantHashValue(49)
                        ' Each arm fills a few entries and picks the next value. The arm with the
                        ' Return is the only way out of the loop.
                        Select Case stage
                            ' The offset-7 loop has 22 labels, -182 to -161. Every
                            ' BuildFullButtonBasic call in the method casts ConstantHashValue(7)
                            ' to _ButtonType, as the call after next does. BuildFullButtonSize,
                            ' used here at ConstantHashValue(2), switches between
                            ' ConstantHashValue(7) and ConstantHashValue(1) from layout to layout.
                            ' The button type therefore follows from the builder used only for
                            ' BuildFullButtonBasic.
                            Case -182
                                cells(ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetString(3143092))
                                ' The last argument of BuildFullButtonSize is
                                ' ConstantHashValue(149), the same value the first table
                                ' subtracts. That is only a shared number; nothing here links the
                                ' two uses.
                                cells(ConstantHashValue(2)) = panel.BuildFullButtonSize(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3143146), StringTable.GetString(3143115), ConstantHashValue(149))
                                ' In this layout index ConstantHashValue(8) holds a plain button.
                                ' Sections 1 to 9 and the offset-8 loop fill that index with a
                                ' BuildRangeButton entry, so the kind of control found at
                                ' ConstantHashValue(8) depends on which layout built the array.
                                cells(ConstantHashValue(8)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3143220), StringTable.GetString(3143298))
                                stage = -1
                            ' Stage -181 sets RightMargin and RowHeight itself and leaves Width to
                            ' the stage with label -163. It then passes metrics to LayoutWithStyle
                            ' together with ConstantHashValue(7), the same number every
                            ' BuildFullButtonBasic call casts to _ButtonType. metrics is never
                            ' created with New: its fields are written one at a time, and
                            ' LayoutWithStyle is the only call that ever receives it.
                            Case -181
                                metrics.RightMargin = ConstantHashValue(499)
                                metrics.RowHeight = ConstantHashValue(816)
                                ' LayoutWithStyle sees cells only as filled by the stages that
                                ' have already run. Entries added by later stages, and a
                                ' metrics.Width assigned in a stage that has not yet run, are not
                                ' there when it is called.
                                PanelLayoutHelper.LayoutWithStyle(ConstantHashValue(7), metrics, cells, panel)
                                stage = -16
                            ' Stage -180 sets margins with ConstantHashValue(98) and
                            ' ConstantHashValue(206), the pair section 3 sets before its footers.
                            ' It then builds one footer and writes text id 2935160 at
                            ' ConstantHashValue(121). Sections 1 to 7, section 9 and the offset-8
                            ' loop all put that same text at that same index. In the straight
                            ' sections it is the entry built just before SavePage.
                            Case -180
                                panel.SetMargins(ConstantHashValue(98), ConstantHashValue(206))
                                ' MakeFooter and MakeTitle take the same arguments except the
                                ' fourth, which is ConstantHashValue(219) for footers and
                                ' ConstantHashValue(211) for titles. This holds for every call in
                                ' the method.
                                cells(ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(3143441), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                                cells(ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(2935160))
                                stage = -26
                            Case -179
                                ' This SavePage and the RestorePage in the stage with label -162
                                ' pair up only through the stage chain. Rewiring the next-values
                                ' so that one of them is skipped, or runs twice after a restart,
                                ' leaves the pair unbalanced.
                                panel.SavePage()
                                panel.SetMargins(ConstantHashValue(472), ConstantHashValue(309))
                                ' This button is built after SetMargins with
                                ' ConstantHashValue(472) and ConstantHashValue(309), and before
                                ' the RestorePage stage. Moving it to another stage changes which
                                ' of those calls precede it.
                                cells(ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3143565), StringTable.GetString(2935389))
                                stage = -9
                            ' Stage -178 builds the title at ConstantHashValue(65) from text id
                            ' 3143441. That is the text the stage with label -180 gives its footer
                            ' at ConstantHashValue(41), so the title and the footer show one
                            ' label. TextHeadingC goes to ConstantHashValue(136), as in sections 8
                            ' and 9. Sections 1 to 7 put it at ConstantHashValue(215) and the
                            ' offset-8 loop at ConstantHashValue(505).
                            Case -178
                                cells(ConstantHashValue(27)) = panel.BuildLabelB()
                                cells(ConstantHashValue(136)) = panel.TextHeadingC()
                                cells(ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(3143441), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                                stage = -13
                            ' Stage -177 places a FormatRaw entry immediately before the tool
                            ' button. Every BuildToolButtonBasic call in the method follows a
                            ' FormatRaw call in this way, and each one casts ConstantHashValue(8)
                            ' to _ToolButton. Only the tool button's index varies:
                            ' ConstantHashValue(4) here, ConstantHashValue(329) in the offset-8
                            ' loop, and ConstantHashValue(117) in sections 4 to 9. Sections 1 to 3
                            ' build no tool button.
                            Case -177
                                cells(ConstantHashValue(12)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3141808), StringTable.GetString(3135022))
                                cells(ConstantHashValue(299)) = panel.FormatRaw(StringTable.GetString(3040044))
                                ' CType to _ToolButton, like CType to _ButtonType and _RangeType
                                ' elsewhere, accepts any Integer. It does not check that the value
                                ' names a defined member of the enum.
                                cells(ConstantHashValue(4)) = panel.BuildToolButtonBasic(CType(ConstantHashValue(8), _ToolButton))
                                stage = -2
                            ' Stage -176 builds three buttons. The texts at ConstantHashValue(60),
                            ' ids 3135160 and 3071082, are the pair the offset-8 loop also puts at
                            ' ConstantHashValue(60), and that sections 8 and 9 put at
                            ' ConstantHashValue(55). The next value is computed rather than
                            ' written here. A change inside ShapeFrm2.ComputeSelectorCode can
                            ' therefore reroute every stage after this one without any edit to
                            ' this file.
                            Case -176
                                cells(ConstantHashValue(60)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3135160), StringTable.GetString(3071082))
                                cells(ConstantHashValue(57)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3135376), StringTable.GetString(3135372))
                                cells(ConstantHashValue(56)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3135479), StringTable.GetString(3133621))
                                ' The next value here comes from
                                ' ShapeFrm2.ComputeSelectorCode(119) instead of a literal, so this
                                ' link of the chain cannot be followed from this file. The value
                                ' is still XORed at the top of the loop like any other.
                                stage = PASS_2025.ShapeFrm2.ComputeSelectorCode(119)
                            ' Stage -175 runs the grid layout, then a MoveTo, then TextHeadingE at
                            ' ConstantHashValue(64). That sequence repeats in every layout of the
                            ' method: a layout call, a MoveTo, then TextHeadingE at
                            ' ConstantHashValue(64). In sections 1 to 9 the layout call is
                            ' LayoutPanel. Keeping the three in one stage means no other stage's
                            ' entries can run between them.
                            Case -175
                                ' LayoutGridB receives cells with only the entries from stages
                                ' already run. Anything filled by a later stage is still Nothing
                                ' when the call is made.
                                PanelLayoutHelper.LayoutGridB(ConstantHashValue(5163), cells, panel, ConstantHashValue(85), ConstantHashValue(7))
                                panel.MoveTo(ConstantHashValue(218), ConstantHashValue(191))
                                cells(ConstantHashValue(64)) = panel.TextHeadingE()
                                stage = -25
                            ' Stage -174 builds its header at ConstantHashValue(1), the index
                            ' sections 8 and 9 also use for theirs, while sections 1 to 7 use
                            ' ConstantHashValue(44). FormatCell takes three arguments, one fewer
                            ' than FormatCellWithValue and FormatCellRange, and this is the only
                            ' place it is called.
                            Case -174
                                ' The content passed to FormatCell goes through panel.ComposeText with an
                                ' empty second argument, the same pattern used for the header text
                                ' in every section.
                                cells(ConstantHashValue(1)) = panel.FormatCell(ConstantHashValue(2), ConstantHashValue(3272), panel.ComposeText(StringTable.GetString(3133646), ""))
                                ' Text ids 3133771 and 2948232 here are the same ones sections 8
                                ' and 9 write at ConstantHashValue(395) and
                                ' ConstantHashValue(298). Sections 1 to 7 write 2948232 at
                                ' ConstantHashValue(34). The text stays the same across layouts
                                ' while its index changes, so a lookup by index finds different
                                ' texts in different layouts.
                                cells(ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetString(3133771))
                                cells(ConstantHashValue(295)) = panel.FormatPlain(StringTable.GetString(2948232))
                                stage = -15
                            ' Stage -173 moves with ConstantHashValue(218) as its first argument.
                            ' The MoveTo that comes before this same pair of entries elsewhere
                            ' takes ConstantHashValue(338) in sections 1 to 7,
                            ' ConstantHashValue(98) in section 8, ConstantHashValue(203) in
                            ' section 9, and ConstantHashValue(37) in the offset-8 loop. In every
                            ' case ConstantHashValue(206) is the second argument.
                            Case -173
                                panel.MoveTo(ConstantHashValue(218), ConstantHashValue(206))
                                cells(ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetString(2946148))
                                ' BuildLabelTextBasic with text id 2936585, ConstantHashValue(1)
                                ' and ConstantHashValue(207) fills index ConstantHashValue(3) in
                                ' every layout of the method. It always comes right after a
                                ' FormatPlain of text id 2946148. Only that FormatPlain's index
                                ' changes: ConstantHashValue(304) here and in sections 8 and 9,
                                ' ConstantHashValue(523) in sections 1 to 7, and
                                ' ConstantHashValue(38) in the offset-8 loop.
                                cells(ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(2936585), ConstantHashValue(1), ConstantHashValue(207))
                                stage = -4
                            ' Stage -172 builds a range button at ConstantHashValue(15). Sections
                            ' 1 to 7 also put a range button at that index, but with type
                            ' ConstantHashValue(7) instead of ConstantHashValue(458). The stage
                            ' then writes the FormatPlain 2947430 and FormatRaw 3138278 pair,
                            ' which section 8 places at ConstantHashValue(282) and
                            ' ConstantHashValue(296).
                            Case -172
                                cells(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), StringTable.GetString(3159528), StringTable.GetString(3159577), ConstantHashValue(806), ConstantHashValue(5048))
                                cells(ConstantHashValue(282)) = panel.FormatPlain(StringTable.GetString(2947430))
                                cells(ConstantHashValue(298)) = panel.FormatRaw(StringTable.GetString(3138278))
                                stage = -28
                            ' Stage -171 gives index ConstantHashValue(25) a range button of type
                            ' ConstantHashValue(19). That is the type sections 4 to 9 and the
                            ' offset-8 loop use at index ConstantHashValue(7). Its
                            ' BuildFullButtonSize at ConstantHashValue(173) ends with
                            ' ConstantHashValue(32), a last argument that no other
                            ' BuildFullButtonSize call in the method passes.
                            Case -171
                                cells(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), StringTable.GetString(3159718), StringTable.GetString(2947994), ConstantHashValue(805), ConstantHashValue(3419))
                                cells(ConstantHashValue(180)) = panel.FormatRaw(StringTable.GetString(3159858))
                                cells(ConstantHashValue(173)) = panel.BuildFullButtonSize(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3159836), StringTable.GetString(3159830), ConstantHashValue(32))
                                stage = -14
                            Case -170
                                ' This stage sizes cells, and ReDim without Preserve discards
                                ' every entry written by stages that ran earlier. So the chain
                                ' must reach this stage before any stage that fills cells, or
                                ' those entries are lost.
                                lastIndex = ConstantHashValue(42)
                                ' The ReDim bound is an upper index, not a count: the new array
                                ' holds one element more than lastIndex + ConstantHashValue(1) -
                                ' 1. If ConstantHashValue(1) returned 1, a lastIndex of 40 would
                                ' give indices 0 to 40, which is 41 entries.
                                ReDim cells(lastIndex + ConstantHashValue(1) - 1)
                                ' ConstantHashValue(1) <> 0 turns the Integer into the Boolean
                                ' last argument: True whenever that value is non-zero. Every
                                ' SetPageVisibility and BeginPage call in the method passes this
                                ' same expression, and ConstantHashValue(160) as its second
                                ' argument. Only the first argument, ConstantHashValue(3173) here,
                                ' tells one layout's page call apart from another's.
                                panel.SetPageVisibility(ConstantHashValue(3173), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                                stage = -7
                            Case -169
                                ' Here index ConstantHashValue(16) gets a BuildLabelTextBasic
                                ' entry, text id 3159917 with last argument
                                ' ConstantHashValue(305). The straight sections fill
                                ' ConstantHashValue(16) from BuildLabelA and pass it to
                                ' BuildLabelForIndex. In this loop that label pair uses
                                ' ConstantHashValue(109) instead, which leaves
                                ' ConstantHashValue(16) for this entry.
                                cells(ConstantHashValue(16)) = panel.BuildLabelTextBasic(StringTable.GetString(3159917), ConstantHashValue(1), ConstantHashValue(305))
                                ' BuildLabelForIndex is given ConstantHashValue(109), the same
                                ' index that the stage with label -163 fills from panel.BuildLabelA. The
                                ' two indices must stay equal. Indent here and Unindent in that stage
                                ' surround the pair, just as they do in the straight-line
                                ' sections.
                                cells(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(109))
                                panel.Indent()
                                stage = -10
                            ' Stage -168 writes text id 2934822 at ConstantHashValue(307), the
                            ' index sections 8 and 9 also use. Sections 1 to 7 use
                            ' ConstantHashValue(105) and the offset-8 loop ConstantHashValue(215).
                            ' In every layout this entry comes directly before the
                            ' BuildFullButtonHeight at ConstantHashValue(48). Moving either one to
                            ' another stage would let entries from other stages fall between them.
                            Case -168
                                cells(ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetString(3159894), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                                cells(ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetString(2934822))
                                ' BuildFullButtonHeight with these exact arguments fills index
                                ' ConstantHashValue(48) in every layout of this method.
                                cells(ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), StringTable.GetString(2934861), StringTable.GetString(2935039), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                                stage = -6
                            ' Stage -167 writes index ConstantHashValue(42), the same number the
                            ' stage with label -170 stores in lastIndex. So this FormatPlain entry
                            ' sits at the array's top index whenever the ReDim bound equals
                            ' lastIndex, and it fits only while that bound is not below lastIndex.
                            Case -167
                                cells(ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantHashValue(631), _RangeType), StringTable.GetString(3158099), StringTable.GetString(3149774), ConstantHashValue(3027), ConstantHashValue(41))
                                cells(ConstantHashValue(42)) = panel.FormatPlain(StringTable.GetString(3147834))
                                cells(ConstantHashValue(7)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3147806), StringTable.GetString(3148244))
                                stage = -8
                            ' Stage -166 reuses the argument lists section 8 writes at
                            ' ConstantHashValue(25) and ConstantHashValue(24), but shifts both
                            ' down, to ConstantHashValue(24) and ConstantHashValue(6). Index
                            ' ConstantHashValue(24) therefore holds the type-ConstantHashValue(3)
                            ' range button in this layout. Sections 1 to 8 and the offset-8 loop
                            ' hold the type-ConstantHashValue(4) one there.
                            Case -166
                                cells(ConstantHashValue(287)) = panel.FormatPlain(StringTable.GetString(3146243))
                                cells(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), StringTable.GetString(3071082), StringTable.GetString(3153333), ConstantHashValue(174), ConstantHashValue(175))
                                cells(ConstantHashValue(6)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), StringTable.GetString(2948685), StringTable.GetString(2948676), ConstantHashValue(43), ConstantHashValue(176))
                                stage = -31
                            ' Stage -165 builds the BuildLabelA, BuildLabelC and FormatDefault run
                            ' that the straight sections lay out in one block. BuildLabelB and
                            ' TextHeadingC, which follow that run there, come from the stage with
                            ' label -178 in this loop. FormatDefault lands at
                            ' ConstantHashValue(274), an index no straight section uses for it.
                            Case -165
                                cells(ConstantHashValue(11)) = panel.BuildLabelA()
                                cells(ConstantHashValue(98)) = panel.BuildLabelC()
                                cells(ConstantHashValue(274)) = panel.FormatDefault()
                                stage = -27
                            ' Stage -164 builds three buttons. The third uses text id 3143115 as
                            ' its second string, the same second text the stage with label -182
                            ' gives its BuildFullButtonSize at ConstantHashValue(2). Index
                            ' ConstantHashValue(674) gets a button here, while section 2 puts a
                            ' label at that index.
                            Case -164
                                cells(ConstantHashValue(674)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3153350), StringTable.GetString(3153410))
                                cells(ConstantHashValue(59)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3153479), StringTable.GetString(3153564))
                                cells(ConstantHashValue(58)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3153539), StringTable.GetString(3143115))
                                stage = -11
                            Case -163
                                ' This fills the index named earlier by
                                ' BuildLabelForIndex(ConstantHashValue(109)) in the stage with
                                ' label -169. It is followed by Unindent, matching the Indent call in
                                ' that stage.
                                cells(ConstantHashValue(109)) = panel.BuildLabelA()
                                panel.Unindent()
                                ' Width is read only by the LayoutWithStyle call in the stage with
                                ' label -181. It takes effect only when this stage runs earlier in
                                ' the chain than that one.
                                metrics.Width = ConstantHashValue(420)
                                stage = -32
                            ' Stage -162 builds its button before RestorePage, so the button comes
                            ' ahead of the column settings that LayoutColumns applies right
                            ' afterwards. Its texts, 2935452 and 2948685, are the pair that
                            ' sections 1 to 7 and the offset-8 loop put at ConstantHashValue(56).
                            ' The first LayoutColumns argument, ConstantHashValue(657), differs
                            ' from the ConstantHashValue(454) that sections 1 to 7 pass.
                            Case -162
                                cells(ConstantHashValue(115)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2935452), StringTable.GetString(2948685))
                                panel.RestorePage()
                                ' LayoutColumns comes right after RestorePage, so the entries
                                ' built after it in later stages follow the column settings
                                ' instead of the margins set after SavePage.
                                panel.LayoutColumns(ConstantHashValue(657), ConstantHashValue(303), ConstantHashValue(309))
                                stage = -5
                            ' Stage -161 builds the buttons at ConstantHashValue(55) and
                            ' ConstantHashValue(51) and then returns. ReDim created every entry
                            ' empty and nothing in this loop fills gaps. Any index that no visited
                            ' stage wrote is therefore still Nothing in the array the caller
                            ' receives.
                            Case -161
                                cells(ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3153815), StringTable.GetString(3151895))
                                cells(ConstantHashValue(51)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3151984), StringTable.GetString(3151975))
                                ' The only exit from the offset-7 loop. By the time it is reached,
                                ' the chain must already have set lastIndex and sized cells; no
                                ' final Select runs after this Return.
                                Return
                            Case Else
                                ' A value that matches no label sends control back to the start
                                ' value. Stages before the restart run again, and if the chain
                                ' keeps producing unmatched values the loop never ends.
                                stage = TrialBoundsThree.GetCaseValue(97)
                        End Select
                    Loop
                Case 8
                    ' Offset 8 uses the same stage-loop scheme. The mask here is
                    ' ConstantHashValue(208), and ShapeFrm2.ComputeSelectorCode(122) supplies both
                    ' the start value and the restart value.
                    caption = StringTable.GetString(2923383)
                    ' The offset-7 loop starts from TrialBoundsThree.GetCaseValue(97), but this
                    ' loop takes its start from ShapeFrm2.ComputeSelectorCode. The same method
                    ' also supplies the next value for the stage with label -165 in this loop, and
                    ' for the stage with label -176 in the offset-7 loop, each time with its own
                    ' argument. Part of both chains is therefore decided outside this file.
                    Dim stage As Integer = PASS_2025.ShapeFrm2.ComputeSelectorCode(122)
                    Do
                        ' As in the offset-7 loop, the label reached is the assigned value Xor
                        ' ConstantHashValue(208). Assigning a label directly does not reach that
                        ' label.
                        stage = stage Xor ConstantHashValue(208)
                        Select Case stage
                            Case -171
                                ' ReDim here discards any entries written by stages that ran
                                ' earlier, so this stage has to come first in the chain among
                                ' those that fill cells. It also seeds part1 and part2, which the
                                ' join in the stage with label -169 reads.
                                lastIndex = ConstantHashValue(773)
                                ReDim cells(lastIndex + ConstantHashValue(1) - 1)
                                ' ConstantHashValue(278) as the first SetPageVisibility argument
                                ' appears only in this layout. The second argument and the flag
                                ' are the same ones every layout passes.
                                panel.SetPageVisibility(ConstantHashValue(278), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                                ' part1 and part2 get their first values here. A join that ran
                                ' before this stage would find both still Nothing, and
                                ' String.Concat would then contribute only the separator entries
                                ' to the text.
                                part1 = StringTable.GetString(3152016)
                                part2 = StringTable.GetString(3152108)
                                stage = -28
                            Case -170
                                ' LayoutGridB receives cells as filled so far, and entries from
                                ' later stages are still Nothing at that point. Its last argument
                                ' is ConstantHashValue(1), where the offset-7 loop passes
                                ' ConstantHashValue(7).
                                PanelLayoutHelper.LayoutGridB(ConstantHashValue(5167), cells, panel, ConstantHashValue(85), ConstantHashValue(1))
                                ' MoveTo takes ConstantHashValue(85) as its second argument here,
                                ' like the MoveTo after LayoutPanel in sections 1 to 9. The
                                ' matching call in the stage with label -175 of the offset-7 loop
                                ' passes ConstantHashValue(191) instead.
                                panel.MoveTo(ConstantHashValue(218), ConstantHashValue(85))
                                cells(ConstantHashValue(64)) = panel.TextHeadingE()
                                ' These margins, ConstantHashValue(98) and ConstantHashValue(206),
                                ' are the pair that section 3 and the stage with label -180 of the
                                ' offset-7 loop set before their footers. Here SavePage follows
                                ' them at once, and this stage builds no footer.
                                panel.SetMargins(ConstantHashValue(98), ConstantHashValue(206))
                                ' SavePage here pairs with one of the RestorePage calls in the
                                ' stages with labels -167, -157 and -156. SavePage is also called
                                ' in the stage with label -164, so the pairing depends on the run
                                ' order of the chain.
                                panel.SavePage()
                                stage = -22
                            Case -169
                                part3 = StringTable.GetString(3152102)
                                ' Slots of pieces that are never assigned stay Nothing, and every
                                ' index used below must be less than ConstantHashValue(15). Each
                                ' Case block has its own scope, so the later blocks can declare
                                ' their own pieces array with a different size.
                                Dim pieces(ConstantHashValue(15) - 1) As String
                                ' An example of index order: were ConstantHashValue(0),
                                ' ConstantHashValue(1), ConstantHashValue(2), ConstantHashValue(7)
                                ' and ConstantHashValue(12) equal to 0, 1, 2, 3 and 4, the joined
                                ' text would read part1, separator, part2, part3, separator. The
                                ' second separator would come last, even though it is assigned
                                ' before part3.
                                pieces(ConstantHashValue(0)) = part1
                                ' Text id 2923412 fills every separator slot in all three joins,
                                ' and it is also the id sections 1 to 7 put between leftPart and
                                ' rightPart. Changing the separator therefore means changing each
                                ' of those assignments.
                                pieces(ConstantHashValue(1)) = StringTable.GetString(2923412)
                                pieces(ConstantHashValue(2)) = part2
                                pieces(ConstantHashValue(12)) = StringTable.GetString(2923412)
                                pieces(ConstantHashValue(7)) = part3
                                ' String.Concat joins the array in index order, not in the order
                                ' of the assignments above, and Nothing slots add empty text. The
                                ' separator entries therefore land between parts only where their
                                ' indices place them.
                                joined = String.Concat(pieces)
                                ' The cell text is fixed from part1 to part3 as they stand now.
                                ' Later stages that reassign those parts, such as the ones with
                                ' labels -163 and -161, do not change this cell.
                                cells(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(2), ConstantHashValue(5164), panel.ComposeText(joined, ""), ConstantHashValue(85))
                                ' FormatPlain of text id 2921897 follows the header cell in the
                                ' offset-8 loop and in sections 1 to 9. It is at
                                ' ConstantHashValue(39) here, at ConstantHashValue(190) in
                                ' sections 1 to 7, and at ConstantHashValue(295) in sections 8 and
                                ' 9. The offset-7 loop writes other texts after its header.
                                cells(ConstantHashValue(39)) = panel.FormatPlain(StringTable.GetString(2921897))
                                ' Slot ConstantHashValue(15) is filled here with a button, and
                                ' index ConstantHashValue(15) also appears as a pieces index just
                                ' above. The two uses share the number only.
                                cells(ConstantHashValue(15)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(3152308), StringTable.GetString(3152371), ConstantHashValue(141))
                                stage = -43
                            ' Stage -168 builds range buttons at ConstantHashValue(520),
                            ' ConstantHashValue(521) and ConstantHashValue(522). The first
                            ' repeats, argument for argument, the button the stage with label -166
                            ' puts at ConstantHashValue(14). The other two match the buttons the
                            ' stage with label -163 puts at ConstantHashValue(17) and
                            ' ConstantHashValue(71), except for their last argument.
                            Case -168
                                cells(ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), StringTable.GetString(2986843), StringTable.GetString(3152406), ConstantHashValue(330), ConstantHashValue(671))
                                cells(ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), StringTable.GetString(3150857), StringTable.GetString(2953859), ConstantHashValue(645), ConstantHashValue(651))
                                cells(ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), StringTable.GetString(3150914), StringTable.GetString(2948888), ConstantHashValue(649), ConstantHashValue(652))
                                cells(ConstantHashValue(36)) = panel.FormatPlain(StringTable.GetString(2947430))
                                cells(ConstantHashValue(40)) = panel.FormatRaw(StringTable.GetString(3138278))
                                stage = -44
                            ' Stage -167 builds both its footers before RestorePage. Their text
                            ' ids, 3071082 and 2948685, are the ones the stage with label -160
                            ' gives its titles at ConstantHashValue(65) and
                            ' ConstantHashValue(180). Each footer here therefore carries the same
                            ' label as one of those titles.
                            Case -167
                                ' Both margins are ConstantHashValue(206) here, the same call
                                ' sections 8 and 9 make before their footers.
                                panel.SetMargins(ConstantHashValue(206), ConstantHashValue(206))
                                cells(ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(3071082), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                                cells(ConstantHashValue(42)) = panel.MakeFooter(StringTable.GetString(2948685), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                                panel.RestorePage()
                                ' RestorePage here closes whichever SavePage ran last in the
                                ' chain. LayoutColumns then applies to entries built by later
                                ' stages.
                                panel.LayoutColumns(ConstantHashValue(245), ConstantHashValue(37), ConstantHashValue(206))
                                stage = -41
                            Case -166
                                ' This pieces array has the upper bound ConstantHashValue(6) - 1,
                                ' so indices ConstantHashValue(12), ConstantHashValue(7),
                                ' ConstantHashValue(15) and ConstantHashValue(8) below must all be
                                ' less than ConstantHashValue(6) for the stage to run.
                                Dim pieces(ConstantHashValue(6) - 1) As String
                                pieces(ConstantHashValue(0)) = part1
                                pieces(ConstantHashValue(1)) = StringTable.GetString(2923412)
                                pieces(ConstantHashValue(2)) = part2
                                pieces(ConstantHashValue(12)) = StringTable.GetString(2923412)
                                pieces(ConstantHashValue(7)) = part3
                                pieces(ConstantHashValue(15)) = StringTable.GetString(2923412)
                                pieces(ConstantHashValue(8)) = part4
                                ' part4 is read here, so the stage that assigns it (label -161)
                                ' must run first. Otherwise it adds nothing, because the
                                ' declaration left it Nothing.
                                joined = String.Concat(pieces)
                                ' The button text is the GetString(3151349) entry followed directly by
                                ' the joined parts. The join is computed once, so later changes to
                                ' the parts do not reach this button.
                                cells(ConstantHashValue(518)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(3151286), String.Concat(StringTable.GetString(3151349), joined), ConstantHashValue(398))
                                ' The three range buttons from here share type
                                ' ConstantHashValue(458), second text id 3152406 and fourth
                                ' argument ConstantHashValue(330); only the first text and the
                                ' last id change. Every type-ConstantHashValue(458) range button
                                ' in this loop takes ConstantHashValue(330) as its fourth
                                ' argument.
                                cells(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), StringTable.GetString(3151381), StringTable.GetString(3152406), ConstantHashValue(330), ConstantHashValue(641))
                                cells(ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), StringTable.GetString(2986865), StringTable.GetString(3152406), ConstantHashValue(330), ConstantHashValue(670))
                                cells(ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), StringTable.GetString(2986843), StringTable.GetString(3152406), ConstantHashValue(330), ConstantHashValue(671))
                                stage = -18
                            Case -165
                                ' BuildLabelForIndex is given ConstantHashValue(28) here, and BuildLabelA
                                ' fills that same index two calls later. Indent and Unindent sit between
                                ' and after them in the usual order.
                                cells(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(28))
                                panel.Indent()
                                cells(ConstantHashValue(28)) = panel.BuildLabelA()
                                panel.Unindent()
                                ' LayoutDefault sees cells as filled by the stages run so far,
                                ' including the BuildLabelA entry just above.
                                PanelLayoutHelper.LayoutDefault(ConstantHashValue(1), cells, panel)
                                ' The next value comes from ShapeFrm2.ComputeSelectorCode(125), so
                                ' this link of the chain cannot be followed from this file.
                                stage = PASS_2025.ShapeFrm2.ComputeSelectorCode(125)
                            Case -164
                                ' This footer's text id, 3149947, is used by no title in this
                                ' loop. Each of the other footers here repeats the text of a title
                                ' built by the stage with label -160 or -152.
                                cells(ConstantHashValue(657)) = panel.MakeFooter(StringTable.GetString(3149947), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                                cells(ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(2935160))
                                ' A second SavePage in the same sequence. Which RestorePage closes
                                ' it depends on the stage order fixed by the chain.
                                panel.SavePage()
                                panel.SetMargins(ConstantHashValue(89), ConstantHashValue(309))
                                ' The button built right after this SavePage and its margins uses
                                ' text id 3017654 as its second string. Sections 3, 4, 5 and 7
                                ' give the same second text to their button at
                                ' ConstantHashValue(58).
                                cells(ConstantHashValue(194)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3149888), StringTable.GetString(3017654))
                                stage = -42
                            ' Types ConstantHashValue(644) and ConstantHashValue(648) come with
                            ' fourth arguments ConstantHashValue(645) and ConstantHashValue(649),
                            ' as in the stage with label -168. The middle button has type
                            ' ConstantHashValue(88) with ConstantHashValue(330), the fourth
                            ' argument every type-ConstantHashValue(458) button in this loop also
                            ' takes. The new part1 and part3 reach only the joins the chain runs
                            ' after this stage.
                            Case -163
                                cells(ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), StringTable.GetString(3150857), StringTable.GetString(2953859), ConstantHashValue(645), ConstantHashValue(646))
                                cells(ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantHashValue(88), _RangeType), StringTable.GetString(3150119), StringTable.GetString(3152406), ConstantHashValue(330), ConstantHashValue(672))
                                cells(ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), StringTable.GetString(3150914), StringTable.GetString(2948888), ConstantHashValue(649), ConstantHashValue(650))
                                ' part1 and part3 are replaced here. Joins in stages that run
                                ' afterwards use these new values, while cells built earlier keep
                                ' the old text.
                                part1 = StringTable.GetString(3176697)
                                part3 = StringTable.GetString(3177048)
                                stage = -47
                            ' Stage -162 writes FormatRaw 3162548 at ConstantHashValue(81) and a
                            ' type-ConstantHashValue(109) range button at ConstantHashValue(12).
                            ' It then moves with ConstantHashValue(37) before the usual
                            ' FormatPlain and label pair. Its FormatPlain lands at
                            ' ConstantHashValue(38), and the label at ConstantHashValue(3) as in
                            ' every other layout.
                            Case -162
                                cells(ConstantHashValue(81)) = panel.FormatRaw(StringTable.GetString(3162548))
                                cells(ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantHashValue(109), _RangeType), StringTable.GetString(3162863), StringTable.GetString(3162822), ConstantHashValue(5038), ConstantHashValue(1646))
                                panel.MoveTo(ConstantHashValue(37), ConstantHashValue(206))
                                cells(ConstantHashValue(38)) = panel.FormatPlain(StringTable.GetString(2946148))
                                cells(ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(2936585), ConstantHashValue(1), ConstantHashValue(207))
                                stage = -24
                            ' Stage -161 writes text id 2952902 at ConstantHashValue(35), the same
                            ' index and text that sections 2 to 7 use. Section 1 writes 2948801
                            ' there, and section 8 puts 2952902 at ConstantHashValue(273). The
                            ' four part assignments below leave part5 untouched; only the stage
                            ' with label -158 ever assigns part5.
                            Case -161
                                cells(ConstantHashValue(35)) = panel.FormatPlain(StringTable.GetString(2952902))
                                ' All four parts are replaced at once. The join in the stage with
                                ' label -166 reads all four, while the stage with label -158 skips
                                ' part2 and adds part5.
                                part1 = StringTable.GetString(3162979)
                                part2 = StringTable.GetString(3162949)
                                part3 = StringTable.GetString(3163063)
                                part4 = StringTable.GetString(3163120)
                                stage = -23
                            ' Stage -160 builds five titles in one step, all with the same six
                            ' trailing arguments. Because they share a stage, the chain runs all
                            ' five or none of them. Four of their five texts reappear in the
                            ' footers of the stages with labels -167 and -156; only 3169431, at
                            ' ConstantHashValue(109), has no footer.
                            Case -160
                                cells(ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(3071082), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                                cells(ConstantHashValue(180)) = panel.MakeTitle(StringTable.GetString(2948685), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                                cells(ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetString(3169283), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                                cells(ConstantHashValue(472)) = panel.MakeTitle(StringTable.GetString(3054017), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                                cells(ConstantHashValue(109)) = panel.MakeTitle(StringTable.GetString(3169431), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                                stage = -37
                            ' Stage -159 builds BuildLabelA, BuildLabelC, FormatDefault,
                            ' BuildLabelB and TextHeadingC in the same order as sections 1 to 7.
                            ' Here FormatDefault sits at ConstantHashValue(471) and TextHeadingC
                            ' at ConstantHashValue(505). BuildLabelA and BuildLabelC keep the
                            ' ConstantHashValue(11) and ConstantHashValue(98) indices the offset-7
                            ' loop uses; sections 1 to 7 put this BuildLabelA at
                            ' ConstantHashValue(236).
                            Case -159
                                cells(ConstantHashValue(11)) = panel.BuildLabelA()
                                cells(ConstantHashValue(98)) = panel.BuildLabelC()
                                cells(ConstantHashValue(471)) = panel.FormatDefault()
                                cells(ConstantHashValue(27)) = panel.BuildLabelB()
                                cells(ConstantHashValue(505)) = panel.TextHeadingC()
                                stage = -45
                            Case -158
                                ' This join uses part1, part3, part4 and part5, in index order,
                                ' and part2 is not used. The three separators sit at the same
                                ' indices as in the stage with label -166.
                                part4 = StringTable.GetString(3169524)
                                part5 = StringTable.GetString(3169479)
                                ' pieces is declared again in this Case block with the same bound
                                ' as in the stage with label -166. The seven assignments below use
                                ' exactly that stage's indices, so both joins have the same bound
                                ' requirement and the same slot order.
                                Dim pieces(ConstantHashValue(6) - 1) As String
                                pieces(ConstantHashValue(0)) = part1
                                pieces(ConstantHashValue(1)) = StringTable.GetString(2923412)
                                pieces(ConstantHashValue(2)) = part3
                                pieces(ConstantHashValue(12)) = StringTable.GetString(2923412)
                                pieces(ConstantHashValue(7)) = part4
                                pieces(ConstantHashValue(15)) = StringTable.GetString(2923412)
                                pieces(ConstantHashValue(8)) = part5
                                joined = String.Concat(pieces)
                                ' As with index ConstantHashValue(518) in the stage with label
                                ' -166, the text is the GetString(3151349) entry followed by the join.
                                ' The last argument, ConstantHashValue(398), is also the index
                                ' filled on the next line.
                                cells(ConstantHashValue(152)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(3169894), String.Concat(StringTable.GetString(3151349), joined), ConstantHashValue(398))
                                ' This range button at ConstantHashValue(398) repeats, argument
                                ' for argument, the one the stage with label -166 builds at
                                ' ConstantHashValue(13). When both stages run, the array holds two
                                ' identical controls at different indices.
                                cells(ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), StringTable.GetString(2986865), StringTable.GetString(3152406), ConstantHashValue(330), ConstantHashValue(670))
                                stage = -21
                            Case -157
                                panel.RestorePage()
                                ' RestorePage and LayoutColumns come before the three buttons in
                                ' this stage, so those buttons follow the column settings, not the
                                ' margins set after SavePage.
                                panel.LayoutColumns(ConstantHashValue(1290), ConstantHashValue(206), ConstantHashValue(309))
                                ' The button at ConstantHashValue(60) has the texts the stage with
                                ' label -176 gives that index in the offset-7 loop. The one at
                                ' ConstantHashValue(51) has text id 3054017 as its second string,
                                ' the text of the title at ConstantHashValue(472) and the footer
                                ' at ConstantHashValue(528) in this loop.
                                cells(ConstantHashValue(60)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3135160), StringTable.GetString(3071082))
                                cells(ConstantHashValue(115)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3170143), StringTable.GetString(3170274))
                                cells(ConstantHashValue(51)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3187986), StringTable.GetString(3054017))
                                stage = -38
                            Case -156
                                ' The two footers built before RestorePage reuse the text ids of
                                ' the titles at ConstantHashValue(120) and ConstantHashValue(472)
                                ' from the stage with label -160. The footer built after
                                ' LayoutColumns reuses the id of the title at
                                ' ConstantHashValue(773) from the stage with label -152.
                                cells(ConstantHashValue(43)) = panel.MakeFooter(StringTable.GetString(3169283), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                                cells(ConstantHashValue(528)) = panel.MakeFooter(StringTable.GetString(3054017), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                                panel.RestorePage()
                                ' The footer at index ConstantHashValue(474) is built after
                                ' RestorePage and LayoutColumns. The two footers above it are
                                ' built before them.
                                panel.LayoutColumns(ConstantHashValue(813), ConstantHashValue(14), ConstantHashValue(206))
                                cells(ConstantHashValue(474)) = panel.MakeFooter(StringTable.GetString(3188276), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                                stage = -17
                            ' Stage -155 builds five buttons and makes no page, margin or move
                            ' call of its own. They therefore come after whichever SetMargins,
                            ' RestorePage or LayoutColumns call ran last in the chain. The button
                            ' at ConstantHashValue(56) has the texts sections 1 to 7 use at that
                            ' index.
                            Case -155
                                cells(ConstantHashValue(58)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3187032), StringTable.GetString(2986865))
                                cells(ConstantHashValue(59)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3187409), StringTable.GetString(2986843))
                                cells(ConstantHashValue(563)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3187558), StringTable.GetString(3150857))
                                cells(ConstantHashValue(658)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3187593), StringTable.GetString(3187660))
                                cells(ConstantHashValue(56)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2935452), StringTable.GetString(2948685))
                                stage = -48
                            ' Stage -154 builds a BuildFullButtonSize at ConstantHashValue(6)
                            ' whose second text, 2921856, is the second text of every
                            ' BuildFullButtonSize the method places at that index. Its two range
                            ' buttons repeat section 8's at ConstantHashValue(25) and
                            ' ConstantHashValue(24) exactly, indices included.
                            Case -154
                                cells(ConstantHashValue(6)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(3193917), StringTable.GetString(2921856), ConstantHashValue(218))
                                cells(ConstantHashValue(339)) = panel.FormatPlain(StringTable.GetString(2948232))
                                cells(ConstantHashValue(34)) = panel.FormatPlain(StringTable.GetString(3146243))
                                cells(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), StringTable.GetString(3071082), StringTable.GetString(3153333), ConstantHashValue(174), ConstantHashValue(175))
                                cells(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), StringTable.GetString(2948685), StringTable.GetString(2948676), ConstantHashValue(43), ConstantHashValue(176))
                                stage = -20
                            ' Stage -153 writes FormatRaw of text id 3102338 at
                            ' ConstantHashValue(37), the same text and index section 6 uses, and
                            ' follows it with the tool button, here at ConstantHashValue(329). Its
                            ' range button at ConstantHashValue(2) takes ConstantHashValue(299) as
                            ' fourth argument, as section 8's does at that index. The one at
                            ' ConstantHashValue(7) has type ConstantHashValue(19), like sections 4
                            ' to 9.
                            Case -153
                                cells(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), StringTable.GetString(3194608), StringTable.GetString(2985640), ConstantHashValue(299), ConstantHashValue(2113))
                                cells(ConstantHashValue(37)) = panel.FormatRaw(StringTable.GetString(3102338))
                                cells(ConstantHashValue(329)) = panel.BuildToolButtonBasic(CType(ConstantHashValue(8), _ToolButton))
                                cells(ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), StringTable.GetString(3193154), StringTable.GetString(2947994), ConstantHashValue(5165), ConstantHashValue(1653))
                                cells(ConstantHashValue(16)) = panel.BuildRangeButton(CType(ConstantHashValue(21), _RangeType), StringTable.GetString(3193330), StringTable.GetString(3193289), ConstantHashValue(5166), ConstantHashValue(1638))
                                stage = -19
                            ' Stage -152 writes a title at ConstantHashValue(773), the number the
                            ' stage with label -171 stores in lastIndex, so this title sits at the
                            ' array's top index whenever the ReDim bound equals lastIndex. This
                            ' stage also holds the loop's only BuildFullButtonHeight, so that
                            ' entry exists only if the chain reaches this stage.
                            Case -152
                                cells(ConstantHashValue(773)) = panel.MakeTitle(StringTable.GetString(3188276), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                                cells(ConstantHashValue(72)) = panel.MakeTitle(StringTable.GetString(3193285), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                                cells(ConstantHashValue(448)) = panel.MakeTitle(StringTable.GetString(3193431), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                                ' In this loop text id 2934822 goes to ConstantHashValue(215), the
                                ' index sections 1 to 7 give TextHeadingC.
                                cells(ConstantHashValue(215)) = panel.FormatPlain(StringTable.GetString(2934822))
                                cells(ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), StringTable.GetString(2934861), StringTable.GetString(2935039), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                                stage = -27
                            Case -151
                                ' These two buttons, at ConstantHashValue(54) and
                                ' ConstantHashValue(55), are the last entries written before the
                                ' Return, so no later stage can overwrite them.
                                cells(ConstantHashValue(54)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3207104), StringTable.GetString(3205432))
                                cells(ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3205431), StringTable.GetString(3205584))
                                ' The only exit from the offset-8 loop. As with offset 7, the
                                ' final Select is never reached from this branch.
                                Return
                            Case Else
                                ' An unmatched value restarts from the ComputeSelectorCode(122)
                                ' start value, and the stages already run will run again.
                                stage = PASS_2025.ShapeFrm2.ComputeSelectorCode(122)
                        End Select
                    Loop
                Case Else
                    ' The second table uses offsets from ConstantHashValue(2536), taken in pairs:
                    ' two neighbouring codes lead to the same section, for example offsets 4 and 5
                    ' both choose section 1. The pairs do not follow section-number order, so a
                    ' new pair must be matched to its section by hand.
                    Select Case selector - ConstantHashValue(2536)
                        ' For example, were ConstantHashValue(2536) equal to 500, codes 500 and
                        ' 501 would pick section 6, codes 504 and 505 section 1, and codes 512 and
                        ' 513 section 3, while 514 would fall to the Case Else below. A code that
                        ' also lies in the first table's range never gets here, because that table
                        ' is tested first.
                        Case 0, 1
                            section = 6
                        Case 2, 3
                            section = 2
                        Case 4, 5
                            section = 1
                        Case 6, 7
                            section = 4
                        Case 8, 9
                            section = 7
                        Case 10, 11
                            section = 5
                        Case 12, 13
                            section = 3
                        Case Else
                            ' The range is inclusive, so ConstantHashValue(2) + 1 codes starting
                            ' at ConstantHashValue(2671) all choose section 8. Section 8 tells
                            ' them apart again by their offset from ConstantHashValue(2671).
                            If selector >= ConstantHashValue(2671) AndAlso selector <= ConstantHashValue(2671) + ConstantHashValue(2) Then
                                ' This is the only way into section 8. A code gets here only if it
                                ' passed the outer test against ConstantHashValue(2673), missed
                                ' offsets 0 to 8 of the first table, and missed offsets 0 to 13 of
                                ' the second.
                                section = 8
                            Else
                                ' Returns before any ReDim, so caption, lastIndex and cells keep
                                ' the caller's values for a code that no table knows.
                                Return
                            End If
                    End Select
            End Select
        ElseIf selector = ConstantHashValue(3430) OrElse selector = ConstantHashValue(1516) OrElse selector = ConstantHashValue(4193) Then
            section = 9
        Else
            ' Same early return as above: a code that matches nothing leaves every ByRef argument
            ' unchanged.
            Return
        End If

        ' Every section follows the same order: set caption, set lastIndex, ReDim cells, then
        ' fill. Sizing has to come first, because ReDim without Preserve would discard anything
        ' already in cells.
        Select Case section
            Case 1
                caption = StringTable.GetString(2923383)
                ' Sections 1 to 3 use ConstantHashValue(238) as lastIndex and also write index
                ' ConstantHashValue(238) below. That write fits only while the ReDim bound is not
                ' below lastIndex.
                lastIndex = ConstantHashValue(238)
                ReDim cells(lastIndex + ConstantHashValue(1) - 1)
                panel.SetPageVisibility(ConstantHashValue(169), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                leftPart = StringTable.GetString(2923342)
                rightPart = StringTable.GetString(2923448)
                ' The header text is leftPart, the separator entry and rightPart run together,
                ' passed through ComposeText. The second argument, ConstantHashValue(5104), is where
                ' section 1 differs from sections 2 and 4 to 7, which pass
                ' ConstantHashValue(5115).
                cells(ConstantHashValue(44)) = panel.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(5104), panel.ComposeText(String.Concat(leftPart, StringTable.GetString(2923412), rightPart), ""), ConstantHashValue(158))
                ' The two BuildLabelPositioned entries at indices ConstantHashValue(28) and ConstantHashValue(472)
                ' appear only in sections 1, 2 and 6. In the other sections those indices are left
                ' Nothing or filled differently.
                cells(ConstantHashValue(28)) = panel.BuildLabelPositioned(StringTable.GetString(2921834), ConstantHashValue(165), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                cells(ConstantHashValue(472)) = panel.BuildLabelPositioned(StringTable.GetString(2921830), ConstantHashValue(165), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                cells(ConstantHashValue(190)) = panel.FormatPlain(StringTable.GetString(2921897))
                ' Each code handled by section 1 gets its own button at index
                ' ConstantHashValue(6). A code that matches none of the three arms leaves that
                ' index Nothing, because Select Case has no Case Else.
                Select Case layoutCode
                    Case ConstantHashValue(149)
                        cells(ConstantHashValue(6)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(2921883), StringTable.GetString(2921856), ConstantHashValue(271))
                    Case ConstantHashValue(3266)
                        cells(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(2922245), ConstantHashValue(0), ConstantHashValue(5105), ConstantHashValue(5106), StringTable.GetString(2922429), ConstantHashValue(218))
                    Case ConstantHashValue(1986)
                        cells(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(2922245), ConstantHashValue(0), ConstantHashValue(5105), ConstantHashValue(939), StringTable.GetString(2922429), ConstantHashValue(218))
                End Select
                cells(ConstantHashValue(34)) = panel.FormatPlain(StringTable.GetString(2948232))
                cells(ConstantHashValue(38)) = panel.FormatPlain(StringTable.GetString(2948502))
                Select Case layoutCode
                    Case ConstantHashValue(149)
                        cells(ConstantHashValue(238)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), StringTable.GetString(2948637), StringTable.GetString(2948681), ConstantHashValue(43), ConstantHashValue(308))
                        cells(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), StringTable.GetString(2948685), StringTable.GetString(2948676), ConstantHashValue(43), ConstantHashValue(176))
                    ' The To range is inclusive and covers two consecutive codes with one arm.
                    ' Those codes get GetString(2948811) as the second text at index
                    ' ConstantHashValue(24), where the ConstantHashValue(149) code gets
                    ' GetString(2948676).
                    Case ConstantHashValue(3266) To ConstantHashValue(3266) + ConstantHashValue(1)
                        cells(ConstantHashValue(238)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), StringTable.GetString(2948637), StringTable.GetString(2948681), ConstantHashValue(43), ConstantHashValue(308))
                        cells(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), StringTable.GetString(2948685), StringTable.GetString(2948811), ConstantHashValue(43), ConstantHashValue(176))
                End Select
                cells(ConstantHashValue(35)) = panel.FormatPlain(StringTable.GetString(2948801))
                cells(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(41), _RangeType), StringTable.GetString(2948923), StringTable.GetString(2948888), ConstantHashValue(274), ConstantHashValue(3537))
                cells(ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantHashValue(9), _RangeType), StringTable.GetString(2948891), StringTable.GetString(2948871), ConstantHashValue(5107), ConstantHashValue(2070))
                cells(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), StringTable.GetString(2948979), StringTable.GetString(2947387), ConstantHashValue(332), ConstantHashValue(5108))
                cells(ConstantHashValue(36)) = panel.FormatPlain(StringTable.GetString(2947430))
                ' The variant-specific range inputs. Indices ConstantHashValue(37),
                ' ConstantHashValue(1), ConstantHashValue(4), ConstantHashValue(18),
                ' ConstantHashValue(149) and ConstantHashValue(39) are filled only for the two
                ' typed-button codes, so they stay Nothing for the ConstantHashValue(149) code.
                Select Case layoutCode
                    Case ConstantHashValue(149)
                        cells(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(149), _RangeType), StringTable.GetString(2947602), StringTable.GetString(2947387), ConstantHashValue(5109), ConstantHashValue(5110))
                        cells(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(7), _RangeType), StringTable.GetString(2947682), StringTable.GetString(2947758), ConstantHashValue(5111), ConstantHashValue(5112))
                    Case ConstantHashValue(3266)
                        cells(ConstantHashValue(37)) = panel.FormatRaw(StringTable.GetString(2947821))
                        cells(ConstantHashValue(1)) = panel.BuildRangeButton(CType(ConstantHashValue(767), _RangeType), StringTable.GetString(2947897), StringTable.GetString(2947869), ConstantHashValue(5109), ConstantHashValue(511))
                        cells(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(149), _RangeType), StringTable.GetString(2947909), StringTable.GetString(2947994), ConstantHashValue(5109), ConstantHashValue(512))
                        cells(ConstantHashValue(4)) = panel.BuildRangeButton(CType(ConstantHashValue(768), _RangeType), StringTable.GetString(2947897), StringTable.GetString(2948681), ConstantHashValue(5109), ConstantHashValue(933))
                        cells(ConstantHashValue(18)) = panel.BuildRangeButton(CType(ConstantHashValue(149), _RangeType), StringTable.GetString(2947909), StringTable.GetString(2947994), ConstantHashValue(5109), ConstantHashValue(935))
                        cells(ConstantHashValue(149)) = panel.BuildLabelSizedBasic(StringTable.GetString(2947989))
                        cells(ConstantHashValue(39)) = panel.FormatRaw(StringTable.GetString(2948064))
                        cells(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(7), _RangeType), StringTable.GetString(2947682), StringTable.GetString(2947758), ConstantHashValue(5111), ConstantHashValue(934))
                    Case ConstantHashValue(1986)
                        cells(ConstantHashValue(37)) = panel.FormatRaw(StringTable.GetString(2947821))
                        cells(ConstantHashValue(1)) = panel.BuildRangeButton(CType(ConstantHashValue(768), _RangeType), StringTable.GetString(2948032), StringTable.GetString(2948681), ConstantHashValue(5109), ConstantHashValue(937))
                        cells(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(768), _RangeType), StringTable.GetString(2947909), StringTable.GetString(2946059), ConstantHashValue(5109), ConstantHashValue(936))
                        cells(ConstantHashValue(4)) = panel.BuildRangeButton(CType(ConstantHashValue(767), _RangeType), StringTable.GetString(2948032), StringTable.GetString(2947869), ConstantHashValue(5109), ConstantHashValue(2481))
                        cells(ConstantHashValue(18)) = panel.BuildRangeButton(CType(ConstantHashValue(767), _RangeType), StringTable.GetString(2947909), StringTable.GetString(2946171), ConstantHashValue(5109), ConstantHashValue(2480))
                        cells(ConstantHashValue(149)) = panel.BuildLabelSizedBasic(StringTable.GetString(2947989))
                        cells(ConstantHashValue(39)) = panel.FormatRaw(StringTable.GetString(2948064))
                        cells(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(7), _RangeType), StringTable.GetString(2947682), StringTable.GetString(2947758), ConstantHashValue(5111), ConstantHashValue(343))
                End Select
                ' The MoveTo, label and BuildLabelA steps below repeat in every section. BuildLabelForIndex
                ' is given the same index that BuildLabelA fills two calls later, with Indent between them
                ' and Unindent after, and the two indices must stay equal.
                panel.MoveTo(ConstantHashValue(338), ConstantHashValue(206))
                cells(ConstantHashValue(523)) = panel.FormatPlain(StringTable.GetString(2946148))
                cells(ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(2936585), ConstantHashValue(1), ConstantHashValue(207))
                cells(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(16))
                panel.Indent()
                cells(ConstantHashValue(16)) = panel.BuildLabelA()
                panel.Unindent()
                cells(ConstantHashValue(236)) = panel.BuildLabelA()
                cells(ConstantHashValue(98)) = panel.BuildLabelC()
                cells(ConstantHashValue(233)) = panel.FormatDefault()
                cells(ConstantHashValue(27)) = panel.BuildLabelB()
                cells(ConstantHashValue(215)) = panel.TextHeadingC()
                ' The titles after the first use the same text ids as the footers built after
                ' LayoutPanel, with ConstantHashValue(211) as the fourth argument where the
                ' footers use ConstantHashValue(219).
                cells(ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(2936660), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(102)) = panel.MakeTitle(StringTable.GetString(2948685), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(107)) = panel.MakeTitle(StringTable.GetString(2936762), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetString(2936743), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(109)) = panel.MakeTitle(StringTable.GetString(2936714), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(105)) = panel.FormatPlain(StringTable.GetString(2934822))
                cells(ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), StringTable.GetString(2934861), StringTable.GetString(2935039), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' LayoutPanel receives cells with every entry above this point and none of those
                ' below. TextHeadingE, the footers and the buttons are still Nothing when it runs.
                ' A code outside both arms gets no LayoutPanel call at all.
                Select Case layoutCode
                    Case ConstantHashValue(149)
                        PanelLayoutHelper.LayoutPanel(ConstantHashValue(5113), cells, panel, ConstantHashValue(85))
                    Case ConstantHashValue(3266) To ConstantHashValue(3266) + ConstantHashValue(1)
                        PanelLayoutHelper.LayoutPanel(ConstantHashValue(5114), cells, panel, ConstantHashValue(85))
                End Select
                ' Sections 1 and 7 pass ConstantHashValue(728) to this MoveTo call, while the others
                ' pass ConstantHashValue(218).
                panel.MoveTo(ConstantHashValue(728), ConstantHashValue(85))
                cells(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SetMargins(ConstantHashValue(95), ConstantHashValue(206))
                cells(ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2948685), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(10)) = panel.MakeFooter(StringTable.GetString(2936762), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(9)) = panel.MakeFooter(StringTable.GetString(2936743), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(112)) = panel.MakeFooter(StringTable.GetString(2936714), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(2935160))
                ' SavePage and RestorePage enclose the four buttons that follow. Those are the
                ' only buttons built under SetMargins(ConstantHashValue(303),
                ' ConstantHashValue(309)). Buttons after RestorePage come after LayoutColumns
                ' instead, so moving a button across RestorePage changes which settings precede
                ' it.
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(309))
                cells(ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2935307), StringTable.GetString(2935389))
                cells(ConstantHashValue(57)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2935374), StringTable.GetString(2948637))
                cells(ConstantHashValue(56)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2935452), StringTable.GetString(2948685))
                cells(ConstantHashValue(58)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2935563), StringTable.GetString(2935559))
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(454), ConstantHashValue(108), ConstantHashValue(309))
                cells(ConstantHashValue(59)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2935738), StringTable.GetString(2934163))
                cells(ConstantHashValue(115)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2934150), StringTable.GetString(2936762))
                ' Index ConstantHashValue(51) gets a button only for the two typed-button codes.
                ' Index ConstantHashValue(54) gets a different button text for the
                ' ConstantHashValue(149) code than for those two.
                Select Case layoutCode
                    Case ConstantHashValue(149)
                        cells(ConstantHashValue(54)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2934304), StringTable.GetString(2936743))
                    Case ConstantHashValue(3266)
                        cells(ConstantHashValue(51)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2934283), StringTable.GetString(2934460))
                        cells(ConstantHashValue(54)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2934611), StringTable.GetString(2933033))
                    Case ConstantHashValue(1986)
                        cells(ConstantHashValue(51)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2933038), StringTable.GetString(2934460))
                        cells(ConstantHashValue(54)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2934611), StringTable.GetString(2933033))
                End Select
                cells(ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2952211), StringTable.GetString(2936714))

            Case 2
                ' Section 2 sizes cells the same way as section 1. The difference is that the
                ' page-visibility call depends on the code.
                caption = StringTable.GetString(2923383)
                lastIndex = ConstantHashValue(238)
                ReDim cells(lastIndex + ConstantHashValue(1) - 1)
                ' The ConstantHashValue(76) code calls SetPageVisibility, while the two range
                ' codes call BeginPage with the extra ConstantHashValue(161) argument. A code covered
                ' by neither arm makes neither call.
                Select Case layoutCode
                    Case ConstantHashValue(76)
                        panel.SetPageVisibility(ConstantHashValue(507), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                    Case ConstantHashValue(4289) To ConstantHashValue(4289) + ConstantHashValue(1)
                        panel.BeginPage(ConstantHashValue(507), ConstantHashValue(160), ConstantHashValue(161), ConstantHashValue(1) <> 0)
                End Select
                leftPart = StringTable.GetString(2923342)
                rightPart = StringTable.GetString(2923448)
                cells(ConstantHashValue(44)) = panel.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(5115), panel.ComposeText(String.Concat(leftPart, StringTable.GetString(2923412), rightPart), ""), ConstantHashValue(158))
                cells(ConstantHashValue(28)) = panel.BuildLabelPositioned(StringTable.GetString(2952385), ConstantHashValue(165), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                cells(ConstantHashValue(472)) = panel.BuildLabelPositioned(StringTable.GetString(2921830), ConstantHashValue(165), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                cells(ConstantHashValue(190)) = panel.FormatPlain(StringTable.GetString(2921897))
                Select Case layoutCode
                    Case ConstantHashValue(76)
                        cells(ConstantHashValue(6)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(2952610), StringTable.GetString(2921856), ConstantHashValue(158))
                    Case ConstantHashValue(4289)
                        cells(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(2952648), ConstantHashValue(0), ConstantHashValue(5116), ConstantHashValue(4486), StringTable.GetString(2952752), ConstantHashValue(85))
                    Case ConstantHashValue(4290)
                        cells(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(2952648), ConstantHashValue(0), ConstantHashValue(5116), ConstantHashValue(4484), StringTable.GetString(2952752), ConstantHashValue(85))
                End Select
                cells(ConstantHashValue(34)) = panel.FormatPlain(StringTable.GetString(2948232))
                cells(ConstantHashValue(38)) = panel.FormatPlain(StringTable.GetString(2948502))
                Select Case layoutCode
                    Case ConstantHashValue(76)
                        cells(ConstantHashValue(238)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), StringTable.GetString(2948637), StringTable.GetString(2948681), ConstantHashValue(43), ConstantHashValue(308))
                        cells(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), StringTable.GetString(2948685), StringTable.GetString(2948676), ConstantHashValue(43), ConstantHashValue(176))
                    Case ConstantHashValue(4289) To ConstantHashValue(4289) + ConstantHashValue(1)
                        cells(ConstantHashValue(238)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), StringTable.GetString(2948637), StringTable.GetString(2948681), ConstantHashValue(43), ConstantHashValue(308))
                        cells(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), StringTable.GetString(2948685), StringTable.GetString(2948811), ConstantHashValue(43), ConstantHashValue(176))
                End Select
                cells(ConstantHashValue(35)) = panel.FormatPlain(StringTable.GetString(2952902))
                cells(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), StringTable.GetString(2953053), StringTable.GetString(2948888), ConstantHashValue(274), ConstantHashValue(1659))
                cells(ConstantHashValue(4)) = panel.BuildRangeButton(CType(ConstantHashValue(107), _RangeType), StringTable.GetString(2953164), StringTable.GetString(2953644), ConstantHashValue(4216), ConstantHashValue(1640))
                ' The last two arguments come from the panel itself, moved by the same
                ' ConstantHashValue(4) in opposite directions. With CurrentHeight at 10, RowSpacing at 90 and an
                ' offset of 4, the call would receive 14 and 86. Section 6 builds index
                ' ConstantHashValue(18) with an identical call.
                cells(ConstantHashValue(18)) = panel.BuildRangeButtonText(CType(ConstantHashValue(644), _RangeType), StringTable.GetString(2953601), StringTable.GetString(2953859), ConstantHashValue(5117), ConstantHashValue(1655), "", ConstantHashValue(0), panel.CurrentHeight + ConstantHashValue(4), panel.RowSpacing - ConstantHashValue(4))
                cells(ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantHashValue(9), _RangeType), StringTable.GetString(2977079), StringTable.GetString(2948871), ConstantHashValue(5107), ConstantHashValue(1642))
                cells(ConstantHashValue(66)) = panel.BuildRangeButton(CType(ConstantHashValue(121), _RangeType), StringTable.GetString(2977191), StringTable.GetString(2974577), ConstantHashValue(4236), ConstantHashValue(5118))
                cells(ConstantHashValue(36)) = panel.FormatPlain(StringTable.GetString(2947430))
                ' This block holds most of the differences between the three section-2 codes.
                ' Indices ConstantHashValue(137), ConstantHashValue(147), ConstantHashValue(110),
                ' ConstantHashValue(26), ConstantHashValue(213), ConstantHashValue(111) and
                ' ConstantHashValue(767) are filled only for the two range codes. Index
                ' ConstantHashValue(76) is filled only for the ConstantHashValue(76) code.
                Select Case layoutCode
                    Case ConstantHashValue(76)
                        cells(ConstantHashValue(107)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(2974642), ConstantHashValue(0), ConstantHashValue(5119), ConstantHashValue(4469), StringTable.GetString(2974626), ConstantHashValue(338))
                        cells(ConstantHashValue(40)) = panel.FormatRaw(StringTable.GetString(2981609))
                        cells(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), StringTable.GetString(2981596), StringTable.GetString(2947387), ConstantHashValue(5120), ConstantHashValue(5121))
                        cells(ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), StringTable.GetString(2981681), StringTable.GetString(2981649), ConstantHashValue(5120), ConstantHashValue(5122))
                        cells(ConstantHashValue(76)) = panel.BuildLabelPlain(StringTable.GetString(2981643))
                        cells(ConstantHashValue(37)) = panel.FormatRaw(StringTable.GetString(2981721))
                        cells(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(356), _RangeType), StringTable.GetString(2978834), StringTable.GetString(2978933), ConstantHashValue(1126), ConstantHashValue(938))
                        cells(ConstantHashValue(149)) = panel.BuildLabelPlain(StringTable.GetString(2978914))
                        cells(ConstantHashValue(674)) = panel.BuildLabelPlain(StringTable.GetString(2979001))
                    Case ConstantHashValue(4289)
                        cells(ConstantHashValue(107)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(2974642), ConstantHashValue(0), ConstantHashValue(5119), ConstantHashValue(4485), StringTable.GetString(2972879), ConstantHashValue(338))
                        cells(ConstantHashValue(40)) = panel.FormatRaw(StringTable.GetString(2972930))
                        cells(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), StringTable.GetString(2981596), StringTable.GetString(2947387), ConstantHashValue(5120), ConstantHashValue(5121))
                        cells(ConstantHashValue(137)) = panel.FormatRaw(StringTable.GetString(2995016))
                        cells(ConstantHashValue(1)) = panel.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), StringTable.GetString(2995127), StringTable.GetString(2995082), ConstantHashValue(803), ConstantHashValue(4471))
                        cells(ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), StringTable.GetString(2995079), StringTable.GetString(2947387), ConstantHashValue(5120), ConstantHashValue(4473))
                        cells(ConstantHashValue(147)) = panel.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), StringTable.GetString(2995127), StringTable.GetString(2995142), ConstantHashValue(803), ConstantHashValue(4472))
                        cells(ConstantHashValue(110)) = panel.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), StringTable.GetString(2995079), StringTable.GetString(2947387), ConstantHashValue(5120), ConstantHashValue(1093))
                        cells(ConstantHashValue(674)) = panel.BuildLabelSizedBasic(StringTable.GetString(2985014))
                        cells(ConstantHashValue(767)) = panel.BuildLabelSizedBasic(StringTable.GetString(2985080))
                        cells(ConstantHashValue(37)) = panel.FormatRaw(StringTable.GetString(2981721))
                        cells(ConstantHashValue(26)) = panel.BuildRangeButton(CType(ConstantHashValue(89), _RangeType), StringTable.GetString(2985026), StringTable.GetString(2985114), ConstantHashValue(1126), ConstantHashValue(5123))
                        cells(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(96), _RangeType), StringTable.GetString(2978834), StringTable.GetString(2985210), ConstantHashValue(1126), ConstantHashValue(4398))
                        cells(ConstantHashValue(213)) = panel.BuildRangeButton(CType(ConstantHashValue(199), _RangeType), StringTable.GetString(2985026), StringTable.GetString(2948676), ConstantHashValue(1126), ConstantHashValue(4400))
                        cells(ConstantHashValue(111)) = panel.BuildRangeButton(CType(ConstantHashValue(96), _RangeType), StringTable.GetString(2978834), StringTable.GetString(2985210), ConstantHashValue(1126), ConstantHashValue(4402))
                        cells(ConstantHashValue(149)) = panel.BuildLabelSizedBasic(StringTable.GetString(2985178))
                    Case ConstantHashValue(4290)
                        cells(ConstantHashValue(107)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(2974642), ConstantHashValue(0), ConstantHashValue(5119), ConstantHashValue(2467), StringTable.GetString(2972879), ConstantHashValue(338))
                        cells(ConstantHashValue(40)) = panel.FormatRaw(StringTable.GetString(2972930))
                        cells(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), StringTable.GetString(2981596), StringTable.GetString(2947387), ConstantHashValue(5120), ConstantHashValue(5121))
                        cells(ConstantHashValue(137)) = panel.FormatRaw(StringTable.GetString(2995016))
                        cells(ConstantHashValue(1)) = panel.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), StringTable.GetString(2985334), StringTable.GetString(2995142), ConstantHashValue(803), ConstantHashValue(3888))
                        cells(ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), StringTable.GetString(2995079), StringTable.GetString(2981649), ConstantHashValue(5120), ConstantHashValue(4324))
                        cells(ConstantHashValue(147)) = panel.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), StringTable.GetString(2985334), StringTable.GetString(2995082), ConstantHashValue(803), ConstantHashValue(4325))
                        cells(ConstantHashValue(110)) = panel.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), StringTable.GetString(2995079), StringTable.GetString(2985347), ConstantHashValue(5120), ConstantHashValue(4331))
                        cells(ConstantHashValue(674)) = panel.BuildLabelSizedBasic(StringTable.GetString(2985440))
                        cells(ConstantHashValue(767)) = panel.BuildLabelSizedBasic(StringTable.GetString(2985080))
                        cells(ConstantHashValue(37)) = panel.FormatRaw(StringTable.GetString(2981721))
                        cells(ConstantHashValue(26)) = panel.BuildRangeButton(CType(ConstantHashValue(199), _RangeType), StringTable.GetString(2985516), StringTable.GetString(2948676), ConstantHashValue(1126), ConstantHashValue(4341))
                        cells(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(199), _RangeType), StringTable.GetString(2978834), StringTable.GetString(2978933), ConstantHashValue(1126), ConstantHashValue(2684))
                        cells(ConstantHashValue(213)) = panel.BuildRangeButton(CType(ConstantHashValue(89), _RangeType), StringTable.GetString(2985516), StringTable.GetString(2985114), ConstantHashValue(1126), ConstantHashValue(2460))
                        cells(ConstantHashValue(111)) = panel.BuildRangeButton(CType(ConstantHashValue(89), _RangeType), StringTable.GetString(2978834), StringTable.GetString(2985544), ConstantHashValue(1126), ConstantHashValue(2474))
                        cells(ConstantHashValue(149)) = panel.BuildLabelSizedBasic(StringTable.GetString(2985178))
                End Select
                cells(ConstantHashValue(39)) = panel.FormatRaw(StringTable.GetString(2948064))
                ' The three arms differ only in the last argument of the range button at index
                ' ConstantHashValue(15).
                Select Case layoutCode
                    Case ConstantHashValue(76)
                        cells(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(7), _RangeType), StringTable.GetString(2947682), StringTable.GetString(2985640), ConstantHashValue(5111), ConstantHashValue(1684))
                    Case ConstantHashValue(4289)
                        cells(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(7), _RangeType), StringTable.GetString(2947682), StringTable.GetString(2985640), ConstantHashValue(5111), ConstantHashValue(2471))
                    Case ConstantHashValue(4290)
                        cells(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(7), _RangeType), StringTable.GetString(2947682), StringTable.GetString(2985640), ConstantHashValue(5111), ConstantHashValue(927))
                End Select
                panel.MoveTo(ConstantHashValue(338), ConstantHashValue(206))
                cells(ConstantHashValue(523)) = panel.FormatPlain(StringTable.GetString(2946148))
                cells(ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(2936585), ConstantHashValue(1), ConstantHashValue(207))
                cells(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(16))
                panel.Indent()
                cells(ConstantHashValue(16)) = panel.BuildLabelA()
                panel.Unindent()
                cells(ConstantHashValue(236)) = panel.BuildLabelA()
                cells(ConstantHashValue(98)) = panel.BuildLabelC()
                cells(ConstantHashValue(233)) = panel.FormatDefault()
                cells(ConstantHashValue(27)) = panel.BuildLabelB()
                cells(ConstantHashValue(215)) = panel.TextHeadingC()
                cells(ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(2936660), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(102)) = panel.MakeTitle(StringTable.GetString(2948685), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetString(2985639), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(109)) = panel.MakeTitle(StringTable.GetString(2936714), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(105)) = panel.FormatPlain(StringTable.GetString(2934822))
                cells(ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), StringTable.GetString(2934861), StringTable.GetString(2935039), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' As in section 1, LayoutPanel sees only the entries built above. A code outside
                ' both arms skips it.
                Select Case layoutCode
                    Case ConstantHashValue(76)
                        PanelLayoutHelper.LayoutPanel(ConstantHashValue(5124), cells, panel, ConstantHashValue(85))
                    Case ConstantHashValue(4289) To ConstantHashValue(4289) + ConstantHashValue(1)
                        PanelLayoutHelper.LayoutPanel(ConstantHashValue(5125), cells, panel, ConstantHashValue(85))
                End Select
                panel.MoveTo(ConstantHashValue(218), ConstantHashValue(85))
                cells(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SetMargins(ConstantHashValue(95), ConstantHashValue(206))
                cells(ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2948685), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(9)) = panel.MakeFooter(StringTable.GetString(2985639), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(112)) = panel.MakeFooter(StringTable.GetString(2936714), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(2935160))
                ' SavePage and RestorePage enclose seven buttons here. The buttons after
                ' RestorePage depend on the code.
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(309))
                cells(ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2985688), StringTable.GetString(2935389))
                cells(ConstantHashValue(57)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2935374), StringTable.GetString(2948637))
                cells(ConstantHashValue(56)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2935452), StringTable.GetString(2948685))
                cells(ConstantHashValue(58)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2984045), StringTable.GetString(2986865))
                cells(ConstantHashValue(59)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2986869), StringTable.GetString(2986843))
                cells(ConstantHashValue(115)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3009917), StringTable.GetString(3014441))
                cells(ConstantHashValue(54)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3014413), StringTable.GetString(3014631))
                panel.RestorePage()
                ' LayoutColumns sits inside the arms. A code outside both arms skips the column
                ' layout as well as the buttons in its arm, and gets only index
                ' ConstantHashValue(116) afterwards.
                Select Case layoutCode
                    Case ConstantHashValue(76)
                        panel.LayoutColumns(ConstantHashValue(454), ConstantHashValue(147), ConstantHashValue(309))
                        cells(ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3014620), StringTable.GetString(2936762))
                        cells(ConstantHashValue(60)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3002012), StringTable.GetString(3001999))
                        cells(ConstantHashValue(117)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3003624), StringTable.GetString(3003703))
                    Case ConstantHashValue(4289) To ConstantHashValue(4289) + ConstantHashValue(1)
                        panel.LayoutColumns(ConstantHashValue(454), ConstantHashValue(27), ConstantHashValue(309))
                        cells(ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3014620), StringTable.GetString(2936762))
                        cells(ConstantHashValue(51)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3002539), StringTable.GetString(3002505))
                        cells(ConstantHashValue(60)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3002594), StringTable.GetString(3003073))
                        cells(ConstantHashValue(11)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3026166), StringTable.GetString(3026199))
                        cells(ConstantHashValue(117)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3003624), StringTable.GetString(3003703))
                End Select
                cells(ConstantHashValue(116)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2952211), StringTable.GetString(2936714))

            Case 3
                caption = StringTable.GetString(2923383)
                lastIndex = ConstantHashValue(238)
                ReDim cells(lastIndex + ConstantHashValue(1) - 1)
                panel.SetPageVisibility(ConstantHashValue(1105), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                leftPart = StringTable.GetString(2923342)
                rightPart = StringTable.GetString(2923448)
                ' Section 3 uses FormatCellRange, with the extra ConstantHashValue(5126) argument,
                ' in place of FormatCellWithValue. It builds no BuildLabelPositioned entries, so indices
                ' ConstantHashValue(28) and ConstantHashValue(472) stay Nothing.
                cells(ConstantHashValue(44)) = panel.FormatCellRange(ConstantHashValue(0), ConstantHashValue(5115), ConstantHashValue(5126), panel.ComposeText(String.Concat(leftPart, StringTable.GetString(2923412), rightPart), ""), ConstantHashValue(158))
                cells(ConstantHashValue(190)) = panel.FormatPlain(StringTable.GetString(2921897))
                Select Case layoutCode
                    Case ConstantHashValue(674)
                        cells(ConstantHashValue(6)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(3026259), StringTable.GetString(2921856), ConstantHashValue(728))
                    Case ConstantHashValue(139)
                        cells(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(2952648), ConstantHashValue(0), ConstantHashValue(3576), ConstantHashValue(4422), StringTable.GetString(3026364), ConstantHashValue(85))
                    Case ConstantHashValue(1548)
                        cells(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(2952648), ConstantHashValue(0), ConstantHashValue(3576), ConstantHashValue(4438), StringTable.GetString(3026364), ConstantHashValue(85))
                End Select
                cells(ConstantHashValue(34)) = panel.FormatPlain(StringTable.GetString(2948232))
                cells(ConstantHashValue(38)) = panel.FormatPlain(StringTable.GetString(2948502))
                Select Case layoutCode
                    Case ConstantHashValue(674)
                        cells(ConstantHashValue(238)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), StringTable.GetString(2948637), StringTable.GetString(2948681), ConstantHashValue(43), ConstantHashValue(308))
                        cells(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), StringTable.GetString(2948685), StringTable.GetString(2948676), ConstantHashValue(43), ConstantHashValue(176))
                    ' The inclusive range covers the ConstantHashValue(139) code and the code
                    ' after it. Both get GetString(2948811) at index ConstantHashValue(24).
                    Case ConstantHashValue(139) To ConstantHashValue(139) + ConstantHashValue(1)
                        cells(ConstantHashValue(238)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), StringTable.GetString(2948637), StringTable.GetString(2948681), ConstantHashValue(43), ConstantHashValue(308))
                        cells(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), StringTable.GetString(2948685), StringTable.GetString(2948811), ConstantHashValue(43), ConstantHashValue(176))
                End Select
                cells(ConstantHashValue(35)) = panel.FormatPlain(StringTable.GetString(2952902))
                cells(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(41), _RangeType), StringTable.GetString(3026564), StringTable.GetString(2948888), ConstantHashValue(274), ConstantHashValue(1665))
                cells(ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantHashValue(9), _RangeType), StringTable.GetString(3026787), StringTable.GetString(2948871), ConstantHashValue(5107), ConstantHashValue(1667))
                cells(ConstantHashValue(36)) = panel.FormatPlain(StringTable.GetString(2947430))
                cells(ConstantHashValue(40)) = panel.FormatRaw(StringTable.GetString(2981609))
                ' Indices ConstantHashValue(26) and ConstantHashValue(18) are filled only for the
                ' ConstantHashValue(139) and ConstantHashValue(1548) codes. For the
                ' ConstantHashValue(674) code, only ConstantHashValue(2) and ConstantHashValue(4)
                ' get range buttons.
                Select Case layoutCode
                    Case ConstantHashValue(674)
                        cells(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), StringTable.GetString(3026861), StringTable.GetString(2947387), ConstantHashValue(5120), ConstantHashValue(4204))
                        cells(ConstantHashValue(4)) = panel.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), StringTable.GetString(3026831), StringTable.GetString(2946059), ConstantHashValue(5120), ConstantHashValue(2179))
                    Case ConstantHashValue(139)
                        cells(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), StringTable.GetString(3024936), StringTable.GetString(2947387), ConstantHashValue(5120), ConstantHashValue(4441))
                        cells(ConstantHashValue(26)) = panel.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), StringTable.GetString(3024936), StringTable.GetString(2947387), ConstantHashValue(5120), ConstantHashValue(4442))
                        cells(ConstantHashValue(4)) = panel.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), StringTable.GetString(3026831), StringTable.GetString(2946059), ConstantHashValue(5120), ConstantHashValue(4443))
                        cells(ConstantHashValue(18)) = panel.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), StringTable.GetString(3026831), StringTable.GetString(3027333), ConstantHashValue(5120), ConstantHashValue(5127))
                    Case ConstantHashValue(1548)
                        cells(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), StringTable.GetString(3027453), StringTable.GetString(2947387), ConstantHashValue(5120), ConstantHashValue(5128))
                        cells(ConstantHashValue(26)) = panel.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), StringTable.GetString(3027453), StringTable.GetString(2947387), ConstantHashValue(5120), ConstantHashValue(4440))
                        cells(ConstantHashValue(4)) = panel.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), StringTable.GetString(3026831), StringTable.GetString(2946059), ConstantHashValue(5120), ConstantHashValue(4443))
                        cells(ConstantHashValue(18)) = panel.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), StringTable.GetString(3026831), StringTable.GetString(3027333), ConstantHashValue(5120), ConstantHashValue(5127))
                End Select
                cells(ConstantHashValue(39)) = panel.FormatRaw(StringTable.GetString(2948064))
                cells(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(7), _RangeType), StringTable.GetString(2947682), StringTable.GetString(2985640), ConstantHashValue(5111), ConstantHashValue(1677))
                panel.MoveTo(ConstantHashValue(338), ConstantHashValue(206))
                cells(ConstantHashValue(523)) = panel.FormatPlain(StringTable.GetString(2946148))
                cells(ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(2936585), ConstantHashValue(1), ConstantHashValue(207))
                cells(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(16))
                panel.Indent()
                cells(ConstantHashValue(16)) = panel.BuildLabelA()
                panel.Unindent()
                cells(ConstantHashValue(236)) = panel.BuildLabelA()
                cells(ConstantHashValue(98)) = panel.BuildLabelC()
                cells(ConstantHashValue(233)) = panel.FormatDefault()
                cells(ConstantHashValue(27)) = panel.BuildLabelB()
                cells(ConstantHashValue(215)) = panel.TextHeadingC()
                cells(ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(2936660), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(102)) = panel.MakeTitle(StringTable.GetString(2948685), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetString(3016951), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(109)) = panel.MakeTitle(StringTable.GetString(2936714), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(105)) = panel.FormatPlain(StringTable.GetString(2934822))
                cells(ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), StringTable.GetString(2934861), StringTable.GetString(2935039), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' Unlike sections 1 and 2, section 3 calls LayoutPanel with no condition. Every
                ' code that reaches section 3 gets the same ConstantHashValue(5129) layout.
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(5129), cells, panel, ConstantHashValue(85))
                panel.MoveTo(ConstantHashValue(218), ConstantHashValue(85))
                cells(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SetMargins(ConstantHashValue(98), ConstantHashValue(206))
                cells(ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2948685), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(9)) = panel.MakeFooter(StringTable.GetString(3016951), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(112)) = panel.MakeFooter(StringTable.GetString(2936714), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(2935160))
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(309))
                cells(ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2985688), StringTable.GetString(2935389))
                cells(ConstantHashValue(57)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2935374), StringTable.GetString(2948637))
                cells(ConstantHashValue(56)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2935452), StringTable.GetString(2948685))
                cells(ConstantHashValue(58)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3017299), StringTable.GetString(3017654))
                cells(ConstantHashValue(59)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3015699), StringTable.GetString(3015792))
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(454), ConstantHashValue(147), ConstantHashValue(309))
                cells(ConstantHashValue(115)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3015796), StringTable.GetString(3015943))
                cells(ConstantHashValue(54)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3016013), StringTable.GetString(2936762))
                cells(ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2952211), StringTable.GetString(2936714))

            Case 4
                caption = StringTable.GetString(2923383)
                ' Sections 4 to 7 raise lastIndex to ConstantHashValue(527) and write index
                ' ConstantHashValue(527) below, so that write fits only while the ReDim bound is
                ' not below lastIndex. Slot ConstantHashValue(526) is written as well.
                lastIndex = ConstantHashValue(527)
                ReDim cells(lastIndex + ConstantHashValue(1) - 1)
                panel.SetPageVisibility(ConstantHashValue(265), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                leftPart = StringTable.GetString(2923342)
                rightPart = StringTable.GetString(2923448)
                cells(ConstantHashValue(44)) = panel.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(5115), panel.ComposeText(String.Concat(leftPart, StringTable.GetString(2923412), rightPart), ""), ConstantHashValue(158))
                cells(ConstantHashValue(190)) = panel.FormatPlain(StringTable.GetString(2921897))
                Select Case layoutCode
                    Case ConstantHashValue(767)
                        cells(ConstantHashValue(6)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(3018888), StringTable.GetString(2921856), ConstantHashValue(191))
                    Case ConstantHashValue(1521)
                        cells(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(3019060), ConstantHashValue(0), ConstantHashValue(5116), ConstantHashValue(2725), StringTable.GetString(3026364), ConstantHashValue(85))
                    Case ConstantHashValue(4291)
                        cells(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(3019060), ConstantHashValue(0), ConstantHashValue(5116), ConstantHashValue(5130), StringTable.GetString(3026364), ConstantHashValue(85))
                End Select
                cells(ConstantHashValue(34)) = panel.FormatPlain(StringTable.GetString(2948232))
                cells(ConstantHashValue(38)) = panel.FormatPlain(StringTable.GetString(2948502))
                Select Case layoutCode
                    Case ConstantHashValue(767)
                        cells(ConstantHashValue(238)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), StringTable.GetString(2948637), StringTable.GetString(2948681), ConstantHashValue(43), ConstantHashValue(308))
                        cells(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), StringTable.GetString(2948685), StringTable.GetString(2948676), ConstantHashValue(43), ConstantHashValue(176))
                    Case ConstantHashValue(1521) To ConstantHashValue(1521) + ConstantHashValue(1)
                        cells(ConstantHashValue(238)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), StringTable.GetString(2948637), StringTable.GetString(2948681), ConstantHashValue(43), ConstantHashValue(308))
                        cells(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), StringTable.GetString(2948685), StringTable.GetString(2948811), ConstantHashValue(43), ConstantHashValue(176))
                End Select
                cells(ConstantHashValue(35)) = panel.FormatPlain(StringTable.GetString(2952902))
                cells(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(41), _RangeType), StringTable.GetString(3026564), StringTable.GetString(2948888), ConstantHashValue(274), ConstantHashValue(5131))
                cells(ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantHashValue(9), _RangeType), StringTable.GetString(3026787), StringTable.GetString(2948871), ConstantHashValue(5107), ConstantHashValue(5132))
                cells(ConstantHashValue(36)) = panel.FormatPlain(StringTable.GetString(2947430))
                cells(ConstantHashValue(40)) = panel.FormatRaw(StringTable.GetString(3041641))
                ' Indices ConstantHashValue(18) and ConstantHashValue(26) are filled only for the
                ' ConstantHashValue(1521) and ConstantHashValue(4291) codes. For the
                ' ConstantHashValue(767) code they stay Nothing.
                Select Case layoutCode
                    Case ConstantHashValue(767)
                        cells(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), StringTable.GetString(3041703), StringTable.GetString(2985210), ConstantHashValue(5133), ConstantHashValue(5134))
                        cells(ConstantHashValue(4)) = panel.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), StringTable.GetString(2978834), StringTable.GetString(2947994), ConstantHashValue(5135), ConstantHashValue(5136))
                    Case ConstantHashValue(1521)
                        cells(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(77), _RangeType), StringTable.GetString(2985026), StringTable.GetString(3041853), ConstantHashValue(5133), ConstantHashValue(5137))
                        cells(ConstantHashValue(4)) = panel.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), StringTable.GetString(2978834), StringTable.GetString(2985210), ConstantHashValue(5135), ConstantHashValue(4348))
                        cells(ConstantHashValue(18)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), StringTable.GetString(2985026), StringTable.GetString(2947994), ConstantHashValue(5133), ConstantHashValue(4500))
                        cells(ConstantHashValue(26)) = panel.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), StringTable.GetString(2978834), StringTable.GetString(2985210), ConstantHashValue(5135), ConstantHashValue(4417))
                    Case ConstantHashValue(4291)
                        cells(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), StringTable.GetString(2985516), StringTable.GetString(2947994), ConstantHashValue(5133), ConstantHashValue(4513))
                        cells(ConstantHashValue(4)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), StringTable.GetString(2978834), StringTable.GetString(2985640), ConstantHashValue(5135), ConstantHashValue(5138))
                        cells(ConstantHashValue(18)) = panel.BuildRangeButton(CType(ConstantHashValue(77), _RangeType), StringTable.GetString(2985516), StringTable.GetString(3041853), ConstantHashValue(5133), ConstantHashValue(4514))
                        cells(ConstantHashValue(26)) = panel.BuildRangeButton(CType(ConstantHashValue(77), _RangeType), StringTable.GetString(2978834), StringTable.GetString(2947758), ConstantHashValue(5135), ConstantHashValue(4433))
                End Select
                cells(ConstantHashValue(37)) = panel.FormatRaw(StringTable.GetString(3040044))
                cells(ConstantHashValue(117)) = panel.BuildToolButtonBasic(CType(ConstantHashValue(8), _ToolButton))
                ' The third argument here is ConstantHashValue(2), where the matching call in
                ' section 5 passes ConstantHashValue(0). Along with several range ids, this is one
                ' of the points where sections 4 and 5 differ.
                cells(ConstantHashValue(25)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(3040146), ConstantHashValue(2), ConstantHashValue(4176), ConstantHashValue(1513), StringTable.GetString(3034004), ConstantHashValue(136))
                cells(ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), StringTable.GetString(3034093), StringTable.GetString(2947994), ConstantHashValue(5139), ConstantHashValue(4064))
                cells(ConstantHashValue(147)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(3034051), ConstantHashValue(0), ConstantHashValue(4945), ConstantHashValue(4065), StringTable.GetString(3032075), ConstantHashValue(115))
                cells(ConstantHashValue(110)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), StringTable.GetString(3032071), StringTable.GetString(2947994), ConstantHashValue(180), ConstantHashValue(4066))
                cells(ConstantHashValue(213)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), StringTable.GetString(3032315), StringTable.GetString(2947994), ConstantHashValue(180), ConstantHashValue(5073))
                cells(ConstantHashValue(111)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), StringTable.GetString(3032268), StringTable.GetString(2947994), ConstantHashValue(180), ConstantHashValue(4072))
                cells(ConstantHashValue(118)) = panel.BuildRangeButton(CType(ConstantHashValue(109), _RangeType), StringTable.GetString(3032367), StringTable.GetString(2947387), ConstantHashValue(180), ConstantHashValue(4067))
                cells(ConstantHashValue(108)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), StringTable.GetString(3032441), StringTable.GetString(2947994), ConstantHashValue(180), ConstantHashValue(4079))
                cells(ConstantHashValue(39)) = panel.FormatRaw(StringTable.GetString(2948064))
                cells(ConstantHashValue(261)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(3032478), ConstantHashValue(0), ConstantHashValue(361), ConstantHashValue(5140), StringTable.GetString(3032569), ConstantHashValue(309))
                ' All three arms pass the same arguments. What the Select decides is only whether
                ' indices ConstantHashValue(15) and ConstantHashValue(262) are filled, which
                ' happens for the three section-4 codes and no others.
                Select Case layoutCode
                    Case ConstantHashValue(767)
                        cells(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(7), _RangeType), StringTable.GetString(2947682), StringTable.GetString(2985640), ConstantHashValue(5111), ConstantHashValue(2485))
                        cells(ConstantHashValue(262)) = panel.BuildRangeButton(CType(ConstantHashValue(7), _RangeType), StringTable.GetString(3032577), StringTable.GetString(2985640), ConstantHashValue(5111), ConstantHashValue(5141))
                    Case ConstantHashValue(1521)
                        cells(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(7), _RangeType), StringTable.GetString(2947682), StringTable.GetString(2985640), ConstantHashValue(5111), ConstantHashValue(2485))
                        cells(ConstantHashValue(262)) = panel.BuildRangeButton(CType(ConstantHashValue(7), _RangeType), StringTable.GetString(3032577), StringTable.GetString(2985640), ConstantHashValue(5111), ConstantHashValue(5141))
                    Case ConstantHashValue(4291)
                        cells(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(7), _RangeType), StringTable.GetString(2947682), StringTable.GetString(2985640), ConstantHashValue(5111), ConstantHashValue(2485))
                        cells(ConstantHashValue(262)) = panel.BuildRangeButton(CType(ConstantHashValue(7), _RangeType), StringTable.GetString(3032577), StringTable.GetString(2985640), ConstantHashValue(5111), ConstantHashValue(5141))
                End Select
                panel.MoveTo(ConstantHashValue(338), ConstantHashValue(206))
                cells(ConstantHashValue(523)) = panel.FormatPlain(StringTable.GetString(2946148))
                cells(ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(2936585), ConstantHashValue(1), ConstantHashValue(207))
                cells(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(16))
                panel.Indent()
                cells(ConstantHashValue(16)) = panel.BuildLabelA()
                panel.Unindent()
                cells(ConstantHashValue(236)) = panel.BuildLabelA()
                cells(ConstantHashValue(98)) = panel.BuildLabelC()
                cells(ConstantHashValue(233)) = panel.FormatDefault()
                cells(ConstantHashValue(27)) = panel.BuildLabelB()
                cells(ConstantHashValue(215)) = panel.TextHeadingC()
                cells(ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(2936660), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(102)) = panel.MakeTitle(StringTable.GetString(2948685), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetString(3057821), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(203)) = panel.MakeTitle(StringTable.GetString(3054017), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(109)) = panel.MakeTitle(StringTable.GetString(3071028), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(105)) = panel.FormatPlain(StringTable.GetString(2934822))
                cells(ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), StringTable.GetString(2934861), StringTable.GetString(2935039), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' Sections 4 and 5 both use the ConstantHashValue(5142) layout. As elsewhere, it
                ' sees only the entries above it.
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(5142), cells, panel, ConstantHashValue(85))
                panel.MoveTo(ConstantHashValue(218), ConstantHashValue(85))
                cells(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SetMargins(ConstantHashValue(146), ConstantHashValue(206))
                cells(ConstantHashValue(10)) = panel.MakeFooter(StringTable.GetString(3071082), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2948685), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(9)) = panel.MakeFooter(StringTable.GetString(3057821), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(204)) = panel.MakeFooter(StringTable.GetString(3054017), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(112)) = panel.MakeFooter(StringTable.GetString(3068581), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(2935160))
                ' Eight buttons sit between SavePage and RestorePage here, including index
                ' ConstantHashValue(527), the top index of the array.
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(309))
                cells(ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3068557), StringTable.GetString(3068648))
                cells(ConstantHashValue(527)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3068714), StringTable.GetString(3089496))
                cells(ConstantHashValue(57)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2935374), StringTable.GetString(2948637))
                cells(ConstantHashValue(56)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2935452), StringTable.GetString(2948685))
                cells(ConstantHashValue(58)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3017299), StringTable.GetString(3017654))
                cells(ConstantHashValue(59)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3015699), StringTable.GetString(3015792))
                cells(ConstantHashValue(115)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3026166), StringTable.GetString(3026199))
                cells(ConstantHashValue(54)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3003624), StringTable.GetString(3003703))
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(454), ConstantHashValue(147), ConstantHashValue(309))
                cells(ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3089954), StringTable.GetString(3090042))
                cells(ConstantHashValue(137)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3088433), StringTable.GetString(3088508))
                cells(ConstantHashValue(138)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3088476), StringTable.GetString(3094533))
                cells(ConstantHashValue(328)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3094689), StringTable.GetString(3094663))
                cells(ConstantHashValue(82)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3094780), StringTable.GetString(3094720))
                cells(ConstantHashValue(329)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3094842), StringTable.GetString(3054017))
                cells(ConstantHashValue(51)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2952211), StringTable.GetString(2936714))
                cells(ConstantHashValue(526)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3094801), StringTable.GetString(3094900))

            Case 5
                ' Section 5 fills the same set of indices as section 4. The differences are the
                ' codes tested, the text at index ConstantHashValue(40), the title text at index
                ' ConstantHashValue(109), and the ids passed to several range and typed buttons.
                caption = StringTable.GetString(2923383)
                lastIndex = ConstantHashValue(527)
                ReDim cells(lastIndex + ConstantHashValue(1) - 1)
                panel.SetPageVisibility(ConstantHashValue(265), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                leftPart = StringTable.GetString(2923342)
                rightPart = StringTable.GetString(2923448)
                cells(ConstantHashValue(44)) = panel.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(5115), panel.ComposeText(String.Concat(leftPart, StringTable.GetString(2923412), rightPart), ""), ConstantHashValue(158))
                cells(ConstantHashValue(190)) = panel.FormatPlain(StringTable.GetString(2921897))
                Select Case layoutCode
                    Case ConstantHashValue(768)
                        cells(ConstantHashValue(6)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(3018888), StringTable.GetString(2921856), ConstantHashValue(191))
                    Case ConstantHashValue(3259)
                        cells(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(3019060), ConstantHashValue(0), ConstantHashValue(5116), ConstantHashValue(2725), StringTable.GetString(3026364), ConstantHashValue(85))
                    Case ConstantHashValue(1518)
                        cells(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(3019060), ConstantHashValue(0), ConstantHashValue(5116), ConstantHashValue(5130), StringTable.GetString(3026364), ConstantHashValue(85))
                End Select
                cells(ConstantHashValue(34)) = panel.FormatPlain(StringTable.GetString(2948232))
                cells(ConstantHashValue(38)) = panel.FormatPlain(StringTable.GetString(2948502))
                Select Case layoutCode
                    Case ConstantHashValue(768)
                        cells(ConstantHashValue(238)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), StringTable.GetString(2948637), StringTable.GetString(2948681), ConstantHashValue(43), ConstantHashValue(308))
                        cells(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), StringTable.GetString(2948685), StringTable.GetString(2948676), ConstantHashValue(43), ConstantHashValue(176))
                    Case ConstantHashValue(3259) To ConstantHashValue(3259) + ConstantHashValue(1)
                        cells(ConstantHashValue(238)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), StringTable.GetString(2948637), StringTable.GetString(2948681), ConstantHashValue(43), ConstantHashValue(308))
                        cells(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), StringTable.GetString(2948685), StringTable.GetString(2948811), ConstantHashValue(43), ConstantHashValue(176))
                End Select
                cells(ConstantHashValue(35)) = panel.FormatPlain(StringTable.GetString(2952902))
                cells(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(41), _RangeType), StringTable.GetString(3026564), StringTable.GetString(2948888), ConstantHashValue(274), ConstantHashValue(1665))
                cells(ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantHashValue(9), _RangeType), StringTable.GetString(3026787), StringTable.GetString(2948871), ConstantHashValue(5107), ConstantHashValue(1667))
                cells(ConstantHashValue(36)) = panel.FormatPlain(StringTable.GetString(2947430))
                cells(ConstantHashValue(40)) = panel.FormatRaw(StringTable.GetString(3094021))
                Select Case layoutCode
                    Case ConstantHashValue(768)
                        cells(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), StringTable.GetString(3041703), StringTable.GetString(2985210), ConstantHashValue(5111), ConstantHashValue(5143))
                        cells(ConstantHashValue(4)) = panel.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), StringTable.GetString(2978834), StringTable.GetString(2947994), ConstantHashValue(5135), ConstantHashValue(5136))
                    Case ConstantHashValue(3259)
                        cells(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(77), _RangeType), StringTable.GetString(2985026), StringTable.GetString(3041853), ConstantHashValue(5133), ConstantHashValue(5137))
                        cells(ConstantHashValue(4)) = panel.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), StringTable.GetString(2978834), StringTable.GetString(2985210), ConstantHashValue(5135), ConstantHashValue(4348))
                        cells(ConstantHashValue(18)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), StringTable.GetString(2985026), StringTable.GetString(2947994), ConstantHashValue(5133), ConstantHashValue(4500))
                        cells(ConstantHashValue(26)) = panel.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), StringTable.GetString(2978834), StringTable.GetString(2985210), ConstantHashValue(5135), ConstantHashValue(4417))
                    Case ConstantHashValue(1518)
                        cells(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), StringTable.GetString(2985516), StringTable.GetString(2947994), ConstantHashValue(5133), ConstantHashValue(4513))
                        cells(ConstantHashValue(4)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), StringTable.GetString(2978834), StringTable.GetString(2985640), ConstantHashValue(5135), ConstantHashValue(5138))
                        cells(ConstantHashValue(18)) = panel.BuildRangeButton(CType(ConstantHashValue(77), _RangeType), StringTable.GetString(2985516), StringTable.GetString(3041853), ConstantHashValue(5133), ConstantHashValue(4514))
                        cells(ConstantHashValue(26)) = panel.BuildRangeButton(CType(ConstantHashValue(77), _RangeType), StringTable.GetString(2978834), StringTable.GetString(2947758), ConstantHashValue(5135), ConstantHashValue(4433))
                End Select
                cells(ConstantHashValue(37)) = panel.FormatRaw(StringTable.GetString(3040044))
                cells(ConstantHashValue(117)) = panel.BuildToolButtonBasic(CType(ConstantHashValue(8), _ToolButton))
                cells(ConstantHashValue(25)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(3040146), ConstantHashValue(0), ConstantHashValue(4176), ConstantHashValue(5144), StringTable.GetString(3034004), ConstantHashValue(136))
                cells(ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), StringTable.GetString(3034093), StringTable.GetString(2947994), ConstantHashValue(5139), ConstantHashValue(5145))
                cells(ConstantHashValue(147)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(3034051), ConstantHashValue(0), ConstantHashValue(4945), ConstantHashValue(5146), StringTable.GetString(3032075), ConstantHashValue(115))
                cells(ConstantHashValue(110)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), StringTable.GetString(3032071), StringTable.GetString(2947994), ConstantHashValue(180), ConstantHashValue(5147))
                cells(ConstantHashValue(213)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), StringTable.GetString(3032315), StringTable.GetString(2947994), ConstantHashValue(180), ConstantHashValue(5148))
                cells(ConstantHashValue(111)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), StringTable.GetString(3032268), StringTable.GetString(2947994), ConstantHashValue(180), ConstantHashValue(4322))
                cells(ConstantHashValue(118)) = panel.BuildRangeButton(CType(ConstantHashValue(109), _RangeType), StringTable.GetString(3032367), StringTable.GetString(2947387), ConstantHashValue(180), ConstantHashValue(5149))
                cells(ConstantHashValue(108)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), StringTable.GetString(3032441), StringTable.GetString(2947994), ConstantHashValue(180), ConstantHashValue(5150))
                cells(ConstantHashValue(39)) = panel.FormatRaw(StringTable.GetString(2948064))
                cells(ConstantHashValue(261)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(3032478), ConstantHashValue(0), ConstantHashValue(361), ConstantHashValue(5140), StringTable.GetString(3032569), ConstantHashValue(309))
                ' As in section 4, every arm is identical. The Select only decides whether the
                ' three section-5 codes fill indices ConstantHashValue(15) and
                ' ConstantHashValue(262).
                Select Case layoutCode
                    Case ConstantHashValue(768)
                        cells(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(7), _RangeType), StringTable.GetString(2947682), StringTable.GetString(2985640), ConstantHashValue(5111), ConstantHashValue(5151))
                        cells(ConstantHashValue(262)) = panel.BuildRangeButton(CType(ConstantHashValue(7), _RangeType), StringTable.GetString(3032577), StringTable.GetString(2985640), ConstantHashValue(5111), ConstantHashValue(5141))
                    Case ConstantHashValue(3259)
                        cells(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(7), _RangeType), StringTable.GetString(2947682), StringTable.GetString(2985640), ConstantHashValue(5111), ConstantHashValue(5151))
                        cells(ConstantHashValue(262)) = panel.BuildRangeButton(CType(ConstantHashValue(7), _RangeType), StringTable.GetString(3032577), StringTable.GetString(2985640), ConstantHashValue(5111), ConstantHashValue(5141))
                    Case ConstantHashValue(1518)
                        cells(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(7), _RangeType), StringTable.GetString(2947682), StringTable.GetString(2985640), ConstantHashValue(5111), ConstantHashValue(5151))
                        cells(ConstantHashValue(262)) = panel.BuildRangeButton(CType(ConstantHashValue(7), _RangeType), StringTable.GetString(3032577), StringTable.GetString(2985640), ConstantHashValue(5111), ConstantHashValue(5141))
                End Select
                panel.MoveTo(ConstantHashValue(338), ConstantHashValue(206))
                cells(ConstantHashValue(523)) = panel.FormatPlain(StringTable.GetString(2946148))
                cells(ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(2936585), ConstantHashValue(1), ConstantHashValue(207))
                cells(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(16))
                panel.Indent()
                cells(ConstantHashValue(16)) = panel.BuildLabelA()
                panel.Unindent()
                cells(ConstantHashValue(236)) = panel.BuildLabelA()
                cells(ConstantHashValue(98)) = panel.BuildLabelC()
                cells(ConstantHashValue(233)) = panel.FormatDefault()
                cells(ConstantHashValue(27)) = panel.BuildLabelB()
                cells(ConstantHashValue(215)) = panel.TextHeadingC()
                cells(ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(2936660), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(102)) = panel.MakeTitle(StringTable.GetString(2948685), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetString(3057821), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(203)) = panel.MakeTitle(StringTable.GetString(3054017), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(109)) = panel.MakeTitle(StringTable.GetString(3068581), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(105)) = panel.FormatPlain(StringTable.GetString(2934822))
                cells(ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), StringTable.GetString(2934861), StringTable.GetString(2935039), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(5142), cells, panel, ConstantHashValue(85))
                panel.MoveTo(ConstantHashValue(218), ConstantHashValue(85))
                cells(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SetMargins(ConstantHashValue(146), ConstantHashValue(206))
                cells(ConstantHashValue(10)) = panel.MakeFooter(StringTable.GetString(3071082), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2948685), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(9)) = panel.MakeFooter(StringTable.GetString(3057821), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(204)) = panel.MakeFooter(StringTable.GetString(3054017), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(112)) = panel.MakeFooter(StringTable.GetString(3068581), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(2935160))
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(309))
                cells(ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3068557), StringTable.GetString(3068648))
                cells(ConstantHashValue(527)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3068714), StringTable.GetString(3089496))
                cells(ConstantHashValue(57)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2935374), StringTable.GetString(2948637))
                cells(ConstantHashValue(56)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2935452), StringTable.GetString(2948685))
                cells(ConstantHashValue(58)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3017299), StringTable.GetString(3017654))
                cells(ConstantHashValue(59)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3015699), StringTable.GetString(3015792))
                cells(ConstantHashValue(115)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3026166), StringTable.GetString(3026199))
                cells(ConstantHashValue(54)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3003624), StringTable.GetString(3003703))
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(454), ConstantHashValue(147), ConstantHashValue(309))
                cells(ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3089954), StringTable.GetString(3090042))
                cells(ConstantHashValue(137)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3088433), StringTable.GetString(3088508))
                cells(ConstantHashValue(138)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3088476), StringTable.GetString(3094533))
                cells(ConstantHashValue(328)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3094689), StringTable.GetString(3094663))
                cells(ConstantHashValue(82)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3094780), StringTable.GetString(3094720))
                cells(ConstantHashValue(329)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3094842), StringTable.GetString(3054017))
                cells(ConstantHashValue(51)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2952211), StringTable.GetString(2936714))
                cells(ConstantHashValue(526)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3094801), StringTable.GetString(3094900))

            Case 6
                caption = StringTable.GetString(2923383)
                lastIndex = ConstantHashValue(527)
                ReDim cells(lastIndex + ConstantHashValue(1) - 1)
                ' Section 6 uses BeginPage with ConstantHashValue(629) where section 2 passes
                ' ConstantHashValue(161), and it calls it for every code with no check.
                panel.BeginPage(ConstantHashValue(507), ConstantHashValue(160), ConstantHashValue(629), ConstantHashValue(1) <> 0)
                leftPart = StringTable.GetString(2923342)
                rightPart = StringTable.GetString(2923448)
                cells(ConstantHashValue(44)) = panel.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(5115), panel.ComposeText(String.Concat(leftPart, StringTable.GetString(2923412), rightPart), ""), ConstantHashValue(158))
                cells(ConstantHashValue(28)) = panel.BuildLabelPositioned(StringTable.GetString(2921834), ConstantHashValue(165), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                cells(ConstantHashValue(472)) = panel.BuildLabelPositioned(StringTable.GetString(2921830), ConstantHashValue(165), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                cells(ConstantHashValue(190)) = panel.FormatPlain(StringTable.GetString(2921897))
                Select Case layoutCode
                    Case ConstantHashValue(420)
                        cells(ConstantHashValue(6)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(3084497), StringTable.GetString(2921856), ConstantHashValue(158))
                    Case ConstantHashValue(2536)
                        cells(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(3019060), ConstantHashValue(0), ConstantHashValue(5116), ConstantHashValue(2725), StringTable.GetString(3084948), ConstantHashValue(85))
                    Case ConstantHashValue(3278)
                        cells(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(3019060), ConstantHashValue(0), ConstantHashValue(5116), ConstantHashValue(5130), StringTable.GetString(3084948), ConstantHashValue(85))
                End Select
                cells(ConstantHashValue(34)) = panel.FormatPlain(StringTable.GetString(2948232))
                cells(ConstantHashValue(38)) = panel.FormatPlain(StringTable.GetString(2948502))
                Select Case layoutCode
                    Case ConstantHashValue(420)
                        cells(ConstantHashValue(238)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), StringTable.GetString(2948637), StringTable.GetString(2948681), ConstantHashValue(43), ConstantHashValue(308))
                        cells(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), StringTable.GetString(2948685), StringTable.GetString(2948676), ConstantHashValue(43), ConstantHashValue(176))
                    Case ConstantHashValue(2536) To ConstantHashValue(2536) + ConstantHashValue(1)
                        cells(ConstantHashValue(238)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), StringTable.GetString(2948637), StringTable.GetString(2948681), ConstantHashValue(43), ConstantHashValue(308))
                        cells(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), StringTable.GetString(2948685), StringTable.GetString(2948811), ConstantHashValue(43), ConstantHashValue(176))
                End Select
                cells(ConstantHashValue(35)) = panel.FormatPlain(StringTable.GetString(2952902))
                cells(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), StringTable.GetString(2953053), StringTable.GetString(2948888), ConstantHashValue(274), ConstantHashValue(1659))
                cells(ConstantHashValue(4)) = panel.BuildRangeButton(CType(ConstantHashValue(107), _RangeType), StringTable.GetString(2953164), StringTable.GetString(2953644), ConstantHashValue(4216), ConstantHashValue(1640))
                cells(ConstantHashValue(18)) = panel.BuildRangeButtonText(CType(ConstantHashValue(644), _RangeType), StringTable.GetString(2953601), StringTable.GetString(2953859), ConstantHashValue(5117), ConstantHashValue(1655), "", ConstantHashValue(0), panel.CurrentHeight + ConstantHashValue(4), panel.RowSpacing - ConstantHashValue(4))
                cells(ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantHashValue(9), _RangeType), StringTable.GetString(2977079), StringTable.GetString(2948871), ConstantHashValue(5107), ConstantHashValue(1642))
                cells(ConstantHashValue(66)) = panel.BuildRangeButton(CType(ConstantHashValue(121), _RangeType), StringTable.GetString(2977191), StringTable.GetString(2974577), ConstantHashValue(4236), ConstantHashValue(5118))
                cells(ConstantHashValue(36)) = panel.FormatPlain(StringTable.GetString(2947430))
                cells(ConstantHashValue(40)) = panel.FormatRaw(StringTable.GetString(3041641))
                ' Index ConstantHashValue(149) gets one label text for the ConstantHashValue(420)
                ' code and another for the two other codes. Indices ConstantHashValue(26) and
                ' ConstantHashValue(107) are filled only for those two.
                Select Case layoutCode
                    Case ConstantHashValue(420)
                        cells(ConstantHashValue(1)) = panel.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), StringTable.GetString(3106106), StringTable.GetString(2985210), ConstantHashValue(5111), ConstantHashValue(5152))
                        cells(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), StringTable.GetString(3104729), StringTable.GetString(2947994), ConstantHashValue(5111), ConstantHashValue(5153))
                        cells(ConstantHashValue(149)) = panel.BuildLabelPlain(StringTable.GetString(3102903))
                    Case ConstantHashValue(2536)
                        cells(ConstantHashValue(1)) = panel.BuildRangeButton(CType(ConstantHashValue(77), _RangeType), StringTable.GetString(2985026), StringTable.GetString(3041853), ConstantHashValue(117), ConstantHashValue(5137))
                        cells(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), StringTable.GetString(2978834), StringTable.GetString(2985210), ConstantHashValue(116), ConstantHashValue(4501))
                        cells(ConstantHashValue(26)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), StringTable.GetString(2985026), StringTable.GetString(2947994), ConstantHashValue(117), ConstantHashValue(4500))
                        cells(ConstantHashValue(107)) = panel.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), StringTable.GetString(2978834), StringTable.GetString(2985210), ConstantHashValue(116), ConstantHashValue(3928))
                        cells(ConstantHashValue(149)) = panel.BuildLabelPlain(StringTable.GetString(3101714))
                    Case ConstantHashValue(3278)
                        cells(ConstantHashValue(1)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), StringTable.GetString(2985516), StringTable.GetString(2947994), ConstantHashValue(117), ConstantHashValue(4513))
                        cells(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), StringTable.GetString(2978834), StringTable.GetString(2985640), ConstantHashValue(236), ConstantHashValue(4515))
                        cells(ConstantHashValue(26)) = panel.BuildRangeButton(CType(ConstantHashValue(77), _RangeType), StringTable.GetString(2985516), StringTable.GetString(3041853), ConstantHashValue(117), ConstantHashValue(4514))
                        cells(ConstantHashValue(107)) = panel.BuildRangeButton(CType(ConstantHashValue(77), _RangeType), StringTable.GetString(2978834), StringTable.GetString(2947758), ConstantHashValue(236), ConstantHashValue(4479))
                        cells(ConstantHashValue(149)) = panel.BuildLabelPlain(StringTable.GetString(3101714))
                End Select
                cells(ConstantHashValue(37)) = panel.FormatRaw(StringTable.GetString(3102338))
                cells(ConstantHashValue(117)) = panel.BuildToolButtonBasic(CType(ConstantHashValue(8), _ToolButton))
                cells(ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), StringTable.GetString(3100740), StringTable.GetString(2947994), ConstantHashValue(5139), ConstantHashValue(5154))
                cells(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(23), _RangeType), StringTable.GetString(3101693), StringTable.GetString(3122724), ConstantHashValue(4215), ConstantHashValue(5155))
                cells(ConstantHashValue(39)) = panel.FormatRaw(StringTable.GetString(2948064))
                cells(ConstantHashValue(261)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(3032478), ConstantHashValue(0), ConstantHashValue(361), ConstantHashValue(5140), StringTable.GetString(3032569), ConstantHashValue(309))
                ' Only the last argument of the button at index ConstantHashValue(15) differs
                ' between the arms. Index ConstantHashValue(262) is the same in all three.
                Select Case layoutCode
                    Case ConstantHashValue(420)
                        cells(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(7), _RangeType), StringTable.GetString(2947682), StringTable.GetString(2985640), ConstantHashValue(5111), ConstantHashValue(5156))
                        cells(ConstantHashValue(262)) = panel.BuildRangeButton(CType(ConstantHashValue(7), _RangeType), StringTable.GetString(3032577), StringTable.GetString(2985640), ConstantHashValue(5111), ConstantHashValue(5141))
                    Case ConstantHashValue(2536)
                        cells(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(7), _RangeType), StringTable.GetString(2947682), StringTable.GetString(2985640), ConstantHashValue(5111), ConstantHashValue(4476))
                        cells(ConstantHashValue(262)) = panel.BuildRangeButton(CType(ConstantHashValue(7), _RangeType), StringTable.GetString(3032577), StringTable.GetString(2985640), ConstantHashValue(5111), ConstantHashValue(5141))
                    Case ConstantHashValue(3278)
                        cells(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(7), _RangeType), StringTable.GetString(2947682), StringTable.GetString(2985640), ConstantHashValue(5111), ConstantHashValue(5157))
                        cells(ConstantHashValue(262)) = panel.BuildRangeButton(CType(ConstantHashValue(7), _RangeType), StringTable.GetString(3032577), StringTable.GetString(2985640), ConstantHashValue(5111), ConstantHashValue(5141))
                End Select
                panel.MoveTo(ConstantHashValue(338), ConstantHashValue(206))
                cells(ConstantHashValue(523)) = panel.FormatPlain(StringTable.GetString(2946148))
                cells(ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(2936585), ConstantHashValue(1), ConstantHashValue(207))
                cells(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(16))
                panel.Indent()
                cells(ConstantHashValue(16)) = panel.BuildLabelA()
                panel.Unindent()
                cells(ConstantHashValue(236)) = panel.BuildLabelA()
                cells(ConstantHashValue(98)) = panel.BuildLabelC()
                cells(ConstantHashValue(233)) = panel.FormatDefault()
                cells(ConstantHashValue(27)) = panel.BuildLabelB()
                cells(ConstantHashValue(215)) = panel.TextHeadingC()
                cells(ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(2936660), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(102)) = panel.MakeTitle(StringTable.GetString(2948685), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The title at index ConstantHashValue(120) and the footer at index
                ' ConstantHashValue(9) below change text together. The two range codes use
                ' GetString(3127650) for both, while the ConstantHashValue(420) code uses different ids
                ' for each.
                Select Case layoutCode
                    Case ConstantHashValue(420)
                        cells(ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetString(3121367), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                    Case ConstantHashValue(2536) To ConstantHashValue(2536) + ConstantHashValue(1)
                        cells(ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetString(3127650), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                End Select
                cells(ConstantHashValue(109)) = panel.MakeTitle(StringTable.GetString(2936714), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(105)) = panel.FormatPlain(StringTable.GetString(2934822))
                cells(ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), StringTable.GetString(2934861), StringTable.GetString(2935039), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' A code outside both arms gets no LayoutPanel call, and the entries built above
                ' are left without it.
                Select Case layoutCode
                    Case ConstantHashValue(420)
                        PanelLayoutHelper.LayoutPanel(ConstantHashValue(4231), cells, panel, ConstantHashValue(85))
                    Case ConstantHashValue(2536) To ConstantHashValue(2536) + ConstantHashValue(1)
                        PanelLayoutHelper.LayoutPanel(ConstantHashValue(964), cells, panel, ConstantHashValue(85))
                End Select
                panel.MoveTo(ConstantHashValue(218), ConstantHashValue(85))
                cells(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SetMargins(ConstantHashValue(95), ConstantHashValue(206))
                cells(ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2948685), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                Select Case layoutCode
                    Case ConstantHashValue(420)
                        cells(ConstantHashValue(9)) = panel.MakeFooter(StringTable.GetString(3127773), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                    Case ConstantHashValue(2536) To ConstantHashValue(2536) + ConstantHashValue(1)
                        cells(ConstantHashValue(9)) = panel.MakeFooter(StringTable.GetString(3127650), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                End Select
                cells(ConstantHashValue(112)) = panel.MakeFooter(StringTable.GetString(2936714), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(2935160))
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(309))
                cells(ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3068557), StringTable.GetString(3068648))
                cells(ConstantHashValue(527)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3068714), StringTable.GetString(3089496))
                cells(ConstantHashValue(57)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2935374), StringTable.GetString(2948637))
                cells(ConstantHashValue(56)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2935452), StringTable.GetString(2948685))
                cells(ConstantHashValue(58)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2984045), StringTable.GetString(2986865))
                cells(ConstantHashValue(59)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2986869), StringTable.GetString(2986843))
                cells(ConstantHashValue(115)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3009917), StringTable.GetString(3014441))
                cells(ConstantHashValue(54)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3014413), StringTable.GetString(3014631))
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(454), ConstantHashValue(147), ConstantHashValue(309))
                ' Indices ConstantHashValue(55) and ConstantHashValue(51) hold different buttons
                ' for the ConstantHashValue(420) code than for the two range codes. The four
                ' buttons after the Select are common to all three.
                Select Case layoutCode
                    Case ConstantHashValue(420)
                        cells(ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3126669), StringTable.GetString(3113999))
                        cells(ConstantHashValue(51)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3114282), StringTable.GetString(3114306))
                    Case ConstantHashValue(2536) To ConstantHashValue(2536) + ConstantHashValue(1)
                        cells(ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3026166), StringTable.GetString(3026199))
                        cells(ConstantHashValue(51)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3003624), StringTable.GetString(3003703))
                End Select
                cells(ConstantHashValue(60)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3114760), StringTable.GetString(3094533))
                cells(ConstantHashValue(116)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3138651), StringTable.GetString(3094663))
                cells(ConstantHashValue(11)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2952211), StringTable.GetString(2936714))
                cells(ConstantHashValue(526)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3094801), StringTable.GetString(3094900))

            Case 7
                caption = StringTable.GetString(2923383)
                lastIndex = ConstantHashValue(527)
                ReDim cells(lastIndex + ConstantHashValue(1) - 1)
                ' Section 7 uses SetPageVisibility with ConstantHashValue(728), and the same first
                ' argument is later passed to MoveTo after LayoutPanel.
                panel.SetPageVisibility(ConstantHashValue(728), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                leftPart = StringTable.GetString(2923342)
                rightPart = StringTable.GetString(2923448)
                cells(ConstantHashValue(44)) = panel.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(5115), panel.ComposeText(String.Concat(leftPart, StringTable.GetString(2923412), rightPart), ""), ConstantHashValue(158))
                cells(ConstantHashValue(190)) = panel.FormatPlain(StringTable.GetString(2921897))
                Select Case layoutCode
                    Case ConstantHashValue(499)
                        cells(ConstantHashValue(6)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(3137806), StringTable.GetString(2921856), ConstantHashValue(728))
                    Case ConstantHashValue(1519)
                        cells(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(3019060), ConstantHashValue(0), ConstantHashValue(5158), ConstantHashValue(4435), StringTable.GetString(3026364), ConstantHashValue(85))
                    Case ConstantHashValue(1520)
                        cells(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(3019060), ConstantHashValue(0), ConstantHashValue(5158), ConstantHashValue(2912), StringTable.GetString(3026364), ConstantHashValue(85))
                End Select
                cells(ConstantHashValue(34)) = panel.FormatPlain(StringTable.GetString(2948232))
                cells(ConstantHashValue(38)) = panel.FormatPlain(StringTable.GetString(2948502))
                Select Case layoutCode
                    Case ConstantHashValue(499)
                        cells(ConstantHashValue(238)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), StringTable.GetString(2948637), StringTable.GetString(2948681), ConstantHashValue(43), ConstantHashValue(308))
                        cells(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), StringTable.GetString(2948685), StringTable.GetString(2948676), ConstantHashValue(43), ConstantHashValue(176))
                    Case ConstantHashValue(1519) To ConstantHashValue(1519) + ConstantHashValue(1)
                        cells(ConstantHashValue(238)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), StringTable.GetString(2948637), StringTable.GetString(2948681), ConstantHashValue(43), ConstantHashValue(308))
                        cells(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), StringTable.GetString(2948685), StringTable.GetString(2948811), ConstantHashValue(43), ConstantHashValue(176))
                End Select
                cells(ConstantHashValue(35)) = panel.FormatPlain(StringTable.GetString(2952902))
                cells(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(41), _RangeType), StringTable.GetString(3026564), StringTable.GetString(2948888), ConstantHashValue(274), ConstantHashValue(1665))
                cells(ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantHashValue(9), _RangeType), StringTable.GetString(3026787), StringTable.GetString(2948871), ConstantHashValue(5107), ConstantHashValue(1667))
                cells(ConstantHashValue(36)) = panel.FormatPlain(StringTable.GetString(2947430))
                cells(ConstantHashValue(40)) = panel.FormatRaw(StringTable.GetString(3138278))
                ' For the two typed-button codes, indices ConstantHashValue(26) and
                ' ConstantHashValue(18) are added. Those two codes also differ from each other
                ' only in the texts and ids at indices ConstantHashValue(2) and
                ' ConstantHashValue(26).
                Select Case layoutCode
                    Case ConstantHashValue(499)
                        cells(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), StringTable.GetString(3138312), StringTable.GetString(2985210), ConstantHashValue(5133), ConstantHashValue(5159))
                        cells(ConstantHashValue(4)) = panel.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), StringTable.GetString(3138395), StringTable.GetString(2947994), ConstantHashValue(5135), ConstantHashValue(5160))
                    Case ConstantHashValue(1519)
                        cells(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), StringTable.GetString(3138468), StringTable.GetString(2947994), ConstantHashValue(5133), ConstantHashValue(4436))
                        cells(ConstantHashValue(26)) = panel.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), StringTable.GetString(3138468), StringTable.GetString(2947994), ConstantHashValue(5133), ConstantHashValue(4432))
                        cells(ConstantHashValue(4)) = panel.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), StringTable.GetString(3138395), StringTable.GetString(2985640), ConstantHashValue(5135), ConstantHashValue(4425))
                        cells(ConstantHashValue(18)) = panel.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), StringTable.GetString(3138395), StringTable.GetString(2985210), ConstantHashValue(5135), ConstantHashValue(4418))
                    Case ConstantHashValue(1520)
                        cells(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), StringTable.GetString(3145222), StringTable.GetString(2947994), ConstantHashValue(5133), ConstantHashValue(4424))
                        cells(ConstantHashValue(26)) = panel.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), StringTable.GetString(3145222), StringTable.GetString(2947994), ConstantHashValue(5133), ConstantHashValue(4421))
                        cells(ConstantHashValue(4)) = panel.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), StringTable.GetString(3138395), StringTable.GetString(2985640), ConstantHashValue(5135), ConstantHashValue(4425))
                        cells(ConstantHashValue(18)) = panel.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), StringTable.GetString(3138395), StringTable.GetString(2985210), ConstantHashValue(5135), ConstantHashValue(4418))
                End Select
                cells(ConstantHashValue(37)) = panel.FormatRaw(StringTable.GetString(3040044))
                cells(ConstantHashValue(117)) = panel.BuildToolButtonBasic(CType(ConstantHashValue(8), _ToolButton))
                cells(ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), StringTable.GetString(3145387), StringTable.GetString(2947994), ConstantHashValue(5139), ConstantHashValue(1657))
                cells(ConstantHashValue(39)) = panel.FormatRaw(StringTable.GetString(2948064))
                cells(ConstantHashValue(261)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(3032478), ConstantHashValue(0), ConstantHashValue(361), ConstantHashValue(5140), StringTable.GetString(3032569), ConstantHashValue(309))
                ' All three arms are identical, so the Select only limits indices
                ' ConstantHashValue(15) and ConstantHashValue(262) to the three section-7 codes.
                Select Case layoutCode
                    Case ConstantHashValue(499)
                        cells(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(7), _RangeType), StringTable.GetString(2947682), StringTable.GetString(2985640), ConstantHashValue(5111), ConstantHashValue(5161))
                        cells(ConstantHashValue(262)) = panel.BuildRangeButton(CType(ConstantHashValue(7), _RangeType), StringTable.GetString(3032577), StringTable.GetString(2985640), ConstantHashValue(5111), ConstantHashValue(5141))
                    Case ConstantHashValue(1519)
                        cells(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(7), _RangeType), StringTable.GetString(2947682), StringTable.GetString(2985640), ConstantHashValue(5111), ConstantHashValue(5161))
                        cells(ConstantHashValue(262)) = panel.BuildRangeButton(CType(ConstantHashValue(7), _RangeType), StringTable.GetString(3032577), StringTable.GetString(2985640), ConstantHashValue(5111), ConstantHashValue(5141))
                    Case ConstantHashValue(1520)
                        cells(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(7), _RangeType), StringTable.GetString(2947682), StringTable.GetString(2985640), ConstantHashValue(5111), ConstantHashValue(5161))
                        cells(ConstantHashValue(262)) = panel.BuildRangeButton(CType(ConstantHashValue(7), _RangeType), StringTable.GetString(3032577), StringTable.GetString(2985640), ConstantHashValue(5111), ConstantHashValue(5141))
                End Select
                panel.MoveTo(ConstantHashValue(338), ConstantHashValue(206))
                cells(ConstantHashValue(523)) = panel.FormatPlain(StringTable.GetString(2946148))
                cells(ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(2936585), ConstantHashValue(1), ConstantHashValue(207))
                cells(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(16))
                panel.Indent()
                cells(ConstantHashValue(16)) = panel.BuildLabelA()
                panel.Unindent()
                cells(ConstantHashValue(236)) = panel.BuildLabelA()
                cells(ConstantHashValue(98)) = panel.BuildLabelC()
                cells(ConstantHashValue(233)) = panel.FormatDefault()
                cells(ConstantHashValue(27)) = panel.BuildLabelB()
                cells(ConstantHashValue(215)) = panel.TextHeadingC()
                cells(ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(2936660), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(102)) = panel.MakeTitle(StringTable.GetString(2948685), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetString(3127773), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(109)) = panel.MakeTitle(StringTable.GetString(3071028), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(105)) = panel.FormatPlain(StringTable.GetString(2934822))
                cells(ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), StringTable.GetString(2934861), StringTable.GetString(2935039), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(5162), cells, panel, ConstantHashValue(85))
                panel.MoveTo(ConstantHashValue(728), ConstantHashValue(85))
                cells(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SetMargins(ConstantHashValue(95), ConstantHashValue(206))
                cells(ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(2948685), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(9)) = panel.MakeFooter(StringTable.GetString(3127773), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(112)) = panel.MakeFooter(StringTable.GetString(3071028), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(2935160))
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(309))
                cells(ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3068557), StringTable.GetString(3068648))
                cells(ConstantHashValue(527)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3068714), StringTable.GetString(3089496))
                cells(ConstantHashValue(57)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2935374), StringTable.GetString(2948637))
                cells(ConstantHashValue(56)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2935452), StringTable.GetString(2948685))
                cells(ConstantHashValue(58)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3017299), StringTable.GetString(3017654))
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(454), ConstantHashValue(147), ConstantHashValue(309))
                cells(ConstantHashValue(115)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3144117), StringTable.GetString(3144087))
                cells(ConstantHashValue(54)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3144674), StringTable.GetString(3113999))
                cells(ConstantHashValue(59)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3015699), StringTable.GetString(3015792))
                cells(ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3142695), StringTable.GetString(3142678))
                cells(ConstantHashValue(51)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2952211), StringTable.GetString(2936714))
                cells(ConstantHashValue(526)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3094801), StringTable.GetString(3094900))

            Case 8
                caption = StringTable.GetString(2923383)
                ' Sections 8 and 9 use ConstantHashValue(43) as lastIndex, a much smaller array
                ' than the other sections. They also write index ConstantHashValue(43) itself,
                ' which fits only while the ReDim bound is not below lastIndex.
                lastIndex = ConstantHashValue(43)
                ReDim cells(lastIndex + ConstantHashValue(1) - 1)
                panel.SetPageVisibility(ConstantHashValue(728), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                cells(ConstantHashValue(1)) = panel.FormatCellRange(ConstantHashValue(6), ConstantHashValue(298), ConstantHashValue(5168), panel.ComposeText(StringTable.GetString(3205643), ""), ConstantHashValue(191))
                cells(ConstantHashValue(295)) = panel.FormatPlain(StringTable.GetString(2921897))
                cells(ConstantHashValue(6)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(3205791), StringTable.GetString(2921856), ConstantHashValue(191))
                ' Only the ConstantHashValue(3267) code gets the extra button at index
                ' ConstantHashValue(4). For the other section-8 codes that index stays Nothing.
                If layoutCode = ConstantHashValue(3267) Then
                    cells(ConstantHashValue(4)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(3208834), StringTable.GetString(3209041), ConstantHashValue(85))
                End If
                cells(ConstantHashValue(11)) = panel.BuildFullButtonSize(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3209146), StringTable.GetString(3209212), ConstantHashValue(149))
                cells(ConstantHashValue(395)) = panel.FormatPlain(StringTable.GetString(3133771))
                cells(ConstantHashValue(298)) = panel.FormatPlain(StringTable.GetString(2948232))
                cells(ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetString(3146243))
                cells(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), StringTable.GetString(3071082), StringTable.GetString(3153333), ConstantHashValue(174), ConstantHashValue(175))
                cells(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), StringTable.GetString(2948685), StringTable.GetString(2948676), ConstantHashValue(43), ConstantHashValue(176))
                cells(ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetString(2952902))
                cells(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(41), _RangeType), StringTable.GetString(3207780), StringTable.GetString(3207871), ConstantHashValue(274), ConstantHashValue(3125))
                cells(ConstantHashValue(282)) = panel.FormatPlain(StringTable.GetString(2947430))
                cells(ConstantHashValue(296)) = panel.FormatRaw(StringTable.GetString(3138278))
                cells(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), StringTable.GetString(3138312), StringTable.GetString(2985210), ConstantHashValue(299), ConstantHashValue(3377))
                cells(ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), StringTable.GetString(3207943), StringTable.GetString(2947994), ConstantHashValue(180), ConstantHashValue(3379))
                cells(ConstantHashValue(297)) = panel.FormatRaw(StringTable.GetString(3040044))
                cells(ConstantHashValue(117)) = panel.BuildToolButtonBasic(CType(ConstantHashValue(8), _ToolButton))
                ' The ConstantHashValue(2673) code is also the highest code the first dispatch
                ' branch accepts. Here it differs from the other section-8 codes only in the last
                ' argument of the button at index ConstantHashValue(7).
                If layoutCode = ConstantHashValue(2673) Then
                    cells(ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), StringTable.GetString(3145387), StringTable.GetString(2947994), ConstantHashValue(180), ConstantHashValue(4365))
                Else
                    cells(ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), StringTable.GetString(3145387), StringTable.GetString(2947994), ConstantHashValue(180), ConstantHashValue(3372))
                End If
                panel.MoveTo(ConstantHashValue(98), ConstantHashValue(206))
                cells(ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetString(2946148))
                cells(ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(2936585), ConstantHashValue(1), ConstantHashValue(207))
                cells(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(16))
                panel.Indent()
                cells(ConstantHashValue(16)) = panel.BuildLabelA()
                panel.Unindent()
                ' LayoutDefault runs in the middle of the build. It sees the entries above,
                ' including the BuildLabelA entry, but none of the labels, titles or buttons that follow.
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(0), cells, panel)
                cells(ConstantHashValue(236)) = panel.BuildLabelA()
                cells(ConstantHashValue(98)) = panel.BuildLabelC()
                cells(ConstantHashValue(43)) = panel.FormatDefault()
                cells(ConstantHashValue(27)) = panel.BuildLabelB()
                cells(ConstantHashValue(136)) = panel.TextHeadingC()
                cells(ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(3071082), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(102)) = panel.MakeTitle(StringTable.GetString(2948685), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetString(3198431), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(107)) = panel.MakeTitle(StringTable.GetString(3142678), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(109)) = panel.MakeTitle(StringTable.GetString(3198577), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetString(2934822))
                cells(ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), StringTable.GetString(2934861), StringTable.GetString(2935039), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(750), cells, panel, ConstantHashValue(85))
                panel.MoveTo(ConstantHashValue(218), ConstantHashValue(85))
                cells(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SetMargins(ConstantHashValue(206), ConstantHashValue(206))
                cells(ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(3071082), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(9)) = panel.MakeFooter(StringTable.GetString(2948685), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(112)) = panel.MakeFooter(StringTable.GetString(3197102), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(10)) = panel.MakeFooter(StringTable.GetString(3142678), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(3196440))
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(173), ConstantHashValue(309))
                ' Section 8 is entered only for codes from ConstantHashValue(2671) to
                ' ConstantHashValue(2671) + ConstantHashValue(2), so this offset lies between 0
                ' and ConstantHashValue(2). An offset matching none of these arms leaves index
                ' ConstantHashValue(85) Nothing.
                Select Case layoutCode - ConstantHashValue(2671)
                    Case 0
                        cells(ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3068557), StringTable.GetString(2935389))
                    Case 1
                        cells(ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3196731), StringTable.GetString(2935389))
                    Case 2
                        cells(ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2985688), StringTable.GetString(2935389))
                End Select
                cells(ConstantHashValue(54)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3196826), StringTable.GetString(3207780))
                cells(ConstantHashValue(59)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2935452), StringTable.GetString(2948685))
                cells(ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3135160), StringTable.GetString(3071082))
                cells(ConstantHashValue(57)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3194888), StringTable.GetString(3194987))
                cells(ConstantHashValue(56)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3195129), StringTable.GetString(3195153))
                cells(ConstantHashValue(58)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3195241), StringTable.GetString(3195479))

            Case 9
                caption = StringTable.GetString(2923383)
                ' Section 9 is entered only for the three codes tested in the ElseIf. So every
                ' If/Else and the final Select in this section match exactly one branch for any
                ' code that gets here.
                lastIndex = ConstantHashValue(43)
                ReDim cells(lastIndex + ConstantHashValue(1) - 1)
                panel.SetPageVisibility(ConstantHashValue(265), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                cells(ConstantHashValue(1)) = panel.FormatCellRange(ConstantHashValue(15), ConstantHashValue(5169), ConstantHashValue(5170), panel.ComposeText(StringTable.GetString(3195633), ""), ConstantHashValue(659))
                cells(ConstantHashValue(295)) = panel.FormatPlain(StringTable.GetString(2921897))
                cells(ConstantHashValue(6)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(3195753), StringTable.GetString(2921856), ConstantHashValue(238))
                ' Only the ConstantHashValue(4193) code adds the button at index
                ' ConstantHashValue(4), with the same arguments as in section 8.
                If layoutCode = ConstantHashValue(4193) Then
                    cells(ConstantHashValue(4)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(3208834), StringTable.GetString(3209041), ConstantHashValue(85))
                End If
                cells(ConstantHashValue(11)) = panel.BuildFullButtonSize(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3212931), StringTable.GetString(3209212), ConstantHashValue(149))
                cells(ConstantHashValue(395)) = panel.FormatPlain(StringTable.GetString(3133771))
                cells(ConstantHashValue(298)) = panel.FormatPlain(StringTable.GetString(2948232))
                cells(ConstantHashValue(272)) = panel.FormatPlain(StringTable.GetString(3146243))
                cells(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), StringTable.GetString(3071082), StringTable.GetString(3153333), ConstantHashValue(174), ConstantHashValue(175))
                cells(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), StringTable.GetString(2948685), StringTable.GetString(2948676), ConstantHashValue(43), ConstantHashValue(176))
                cells(ConstantHashValue(273)) = panel.FormatPlain(StringTable.GetString(2952902))
                cells(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(41), _RangeType), StringTable.GetString(3207780), StringTable.GetString(3207871), ConstantHashValue(274), ConstantHashValue(3125))
                cells(ConstantHashValue(282)) = panel.FormatPlain(StringTable.GetString(2947430))
                cells(ConstantHashValue(296)) = panel.FormatRaw(StringTable.GetString(3237213))
                cells(ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), StringTable.GetString(3237436), StringTable.GetString(2947994), ConstantHashValue(180), ConstantHashValue(4366))
                cells(ConstantHashValue(297)) = panel.FormatRaw(StringTable.GetString(3040044))
                cells(ConstantHashValue(117)) = panel.BuildToolButtonBasic(CType(ConstantHashValue(8), _ToolButton))
                ' The Else branch serves both the ConstantHashValue(3430) and the
                ' ConstantHashValue(4193) codes. Only the ConstantHashValue(1516) code gets its
                ' own ids at indices ConstantHashValue(2) and ConstantHashValue(7).
                If layoutCode = ConstantHashValue(1516) Then
                    cells(ConstantHashValue(2)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(3040146), ConstantHashValue(0), ConstantHashValue(4176), ConstantHashValue(1414), StringTable.GetString(3034004), ConstantHashValue(136))
                    cells(ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), StringTable.GetString(3241290), StringTable.GetString(2947994), ConstantHashValue(180), ConstantHashValue(4368))
                Else
                    cells(ConstantHashValue(2)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(3040146), ConstantHashValue(0), ConstantHashValue(4176), ConstantHashValue(4956), StringTable.GetString(3034004), ConstantHashValue(136))
                    cells(ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), StringTable.GetString(3241290), StringTable.GetString(2947994), ConstantHashValue(180), ConstantHashValue(4367))
                End If
                cells(ConstantHashValue(147)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), StringTable.GetString(3034051), ConstantHashValue(0), ConstantHashValue(4945), ConstantHashValue(4957), StringTable.GetString(3032075), ConstantHashValue(115))
                ' Same split as above. The ConstantHashValue(1516) code passes one set of range
                ' ids at the five indices below, and the other two section-9 codes pass a second
                ' set.
                If layoutCode = ConstantHashValue(1516) Then
                    cells(ConstantHashValue(110)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), StringTable.GetString(3032071), StringTable.GetString(2947994), ConstantHashValue(180), ConstantHashValue(4958))
                    cells(ConstantHashValue(213)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), StringTable.GetString(3032315), StringTable.GetString(2947994), ConstantHashValue(180), ConstantHashValue(4959))
                    cells(ConstantHashValue(111)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), StringTable.GetString(3032268), StringTable.GetString(2947994), ConstantHashValue(180), ConstantHashValue(4960))
                    cells(ConstantHashValue(118)) = panel.BuildRangeButton(CType(ConstantHashValue(109), _RangeType), StringTable.GetString(3032367), StringTable.GetString(2947387), ConstantHashValue(180), ConstantHashValue(1106))
                    cells(ConstantHashValue(108)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), StringTable.GetString(3032441), StringTable.GetString(2947994), ConstantHashValue(180), ConstantHashValue(4961))
                Else
                    cells(ConstantHashValue(110)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), StringTable.GetString(3032071), StringTable.GetString(2947994), ConstantHashValue(180), ConstantHashValue(2960))
                    cells(ConstantHashValue(213)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), StringTable.GetString(3032315), StringTable.GetString(2947994), ConstantHashValue(180), ConstantHashValue(4962))
                    cells(ConstantHashValue(111)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), StringTable.GetString(3032268), StringTable.GetString(2947994), ConstantHashValue(180), ConstantHashValue(4963))
                    cells(ConstantHashValue(118)) = panel.BuildRangeButton(CType(ConstantHashValue(109), _RangeType), StringTable.GetString(3032367), StringTable.GetString(2947387), ConstantHashValue(180), ConstantHashValue(4964))
                    cells(ConstantHashValue(108)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), StringTable.GetString(3032441), StringTable.GetString(2947994), ConstantHashValue(180), ConstantHashValue(4965))
                End If
                panel.MoveTo(ConstantHashValue(203), ConstantHashValue(206))
                cells(ConstantHashValue(304)) = panel.FormatPlain(StringTable.GetString(2946148))
                cells(ConstantHashValue(3)) = panel.BuildLabelTextBasic(StringTable.GetString(2936585), ConstantHashValue(1), ConstantHashValue(207))
                cells(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(16))
                panel.Indent()
                cells(ConstantHashValue(16)) = panel.BuildLabelA()
                panel.Unindent()
                ' As in section 8, LayoutDefault runs before the labels and titles, and sees only
                ' the entries built up to this point.
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(0), cells, panel)
                cells(ConstantHashValue(236)) = panel.BuildLabelA()
                cells(ConstantHashValue(98)) = panel.BuildLabelC()
                cells(ConstantHashValue(43)) = panel.FormatDefault()
                cells(ConstantHashValue(27)) = panel.BuildLabelB()
                cells(ConstantHashValue(136)) = panel.TextHeadingC()
                cells(ConstantHashValue(65)) = panel.MakeTitle(StringTable.GetString(3071082), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(102)) = panel.MakeTitle(StringTable.GetString(2948685), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(120)) = panel.MakeTitle(StringTable.GetString(3003703), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(107)) = panel.MakeTitle(StringTable.GetString(3231541), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(203)) = panel.MakeTitle(StringTable.GetString(3054017), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(109)) = panel.MakeTitle(StringTable.GetString(3198577), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(307)) = panel.FormatPlain(StringTable.GetString(2934822))
                cells(ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), StringTable.GetString(2934861), StringTable.GetString(2935039), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(5171), cells, panel, ConstantHashValue(85))
                panel.MoveTo(ConstantHashValue(218), ConstantHashValue(85))
                cells(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SetMargins(ConstantHashValue(206), ConstantHashValue(206))
                cells(ConstantHashValue(41)) = panel.MakeFooter(StringTable.GetString(3071082), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(9)) = panel.MakeFooter(StringTable.GetString(2948685), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(112)) = panel.MakeFooter(StringTable.GetString(3003703), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(10)) = panel.MakeFooter(StringTable.GetString(3231541), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(204)) = panel.MakeFooter(StringTable.GetString(3054017), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                cells(ConstantHashValue(121)) = panel.FormatPlain(StringTable.GetString(2935160))
                ' SavePage is called inside each arm. Since every code in section 9 matches one
                ' arm, it always runs once. The ConstantHashValue(4193) code alone uses
                ' ConstantHashValue(116) as the second margin.
                Select Case layoutCode
                    Case ConstantHashValue(3430)
                        panel.SavePage()
                        panel.SetMargins(ConstantHashValue(238), ConstantHashValue(309))
                        cells(ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3228740), StringTable.GetString(2935389))
                    Case ConstantHashValue(1516)
                        panel.SavePage()
                        panel.SetMargins(ConstantHashValue(238), ConstantHashValue(309))
                        cells(ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3229196), StringTable.GetString(2935389))
                    Case ConstantHashValue(4193)
                        panel.SavePage()
                        panel.SetMargins(ConstantHashValue(238), ConstantHashValue(116))
                        cells(ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3228940), StringTable.GetString(2935389))
                End Select
                cells(ConstantHashValue(54)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3227792), StringTable.GetString(3207780))
                cells(ConstantHashValue(59)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(2935452), StringTable.GetString(2948685))
                cells(ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3135160), StringTable.GetString(3071082))
                cells(ConstantHashValue(56)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3235002), StringTable.GetString(3232536))
                cells(ConstantHashValue(58)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3258938), StringTable.GetString(3259264))
                cells(ConstantHashValue(218)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3088433), StringTable.GetString(3032071))
                cells(ConstantHashValue(49)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3088476), StringTable.GetString(3032315))
                cells(ConstantHashValue(50)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3094689), StringTable.GetString(3032268))
                cells(ConstantHashValue(271)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3094780), StringTable.GetString(3258170))
                cells(ConstantHashValue(52)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), StringTable.GetString(3094842), StringTable.GetString(3258199))
        End Select
    End Sub
End Module
