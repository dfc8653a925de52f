Imports PASS_2025.ConstantTable2
Imports PASS_2025.StringTable
Imports PASS_2025.Enums

''' <summary>
''' Builds the option panels of the procedure window, one variant at a time. Every size, offset and
''' id comes from ConstantHashValue or ConstantKeyValue, and every text comes from GetText. The code
''' here fixes only the order of the calls and which slot of the control list each control lands in.
''' The lookup tables hold the rest, so a slot index written here must agree with whatever later
''' reads that slot.
''' </summary>
Module LayoutModule
    ''' <summary>
    ''' Lays out one variant and returns its title, its highest slot index and its control list. The
    ''' variant is code minus ConstantHashValue(774), and only the results 0 through 9 build
    ''' anything. On a match, title, lastIndex and items are replaced, and panel receives the layout
    ''' calls in exactly the order written. For any other code the method returns at once and leaves
    ''' all four ByRef outputs as the caller passed them. A caller therefore cannot tell an unknown
    ''' variant apart from stale values left by an earlier call, unless it clears them first. code
    ''' is ByRef but is never assigned here.
    ''' </summary>
    Public Sub BuildButtonLayout(ByRef code As Integer, ByRef title As String, ByRef lastIndex As Integer, ByRef items() As String, ByRef panel As PanelLayoutHelper.PanelState)
        ' Scratch parts for building captions. Each case assigns a part before it reads it. The
        ' second caption in each case reads text1, text3, text4 and text5 but not text2, so text2
        ' keeps the value from the first caption without affecting the result.
        Dim caption, text1, text2, text3, text4, text5 As String
        ' position is read by every type-15 button and by some height arguments, always after the
        ' case sets it. As a VB Integer local it starts at 0, so moving its assignment below a
        ' reader would quietly pass 0 instead of failing. idA and idB are reused by every prior
        ' block, and their names do not decide which AddControls argument they fill.
        Dim position, idA, idB As Integer
        ' Reassigned before each AddControls call, so it always holds the text of the block being
        ' built.
        Dim label As String

        ' The variant number is the offset from ConstantHashValue(774). If that lookup returned b,
        ' then code = b + 3 selects Case 3 and code = b + 10 reaches Case Else. Integer
        ' subtraction is overflow-checked by default in VB, so a code far enough below b can raise
        ' OverflowException instead of reaching Case Else. VB Select Case never falls through, so
        ' exactly one branch runs.
        Select Case code - ConstantHashValue(774)
            ' Variant 0 differs most from the others. It has its own list size and one design
            ' button in slot ConstantHashValue(15) instead of the slot pair 6/105. It has no
            ' caption-built option lists, but five prior blocks and five report pairs. It skips
            ' LayoutDefault, uses LayoutGridA instead of LayoutGridB, and lays out six final
            ' buttons without the backup and column step.
            Case 0
                ' Every variant sets this same title, so only the body tells the variants apart.
                title = GetText(253834)
                ' Only this variant uses ConstantHashValue(155) as the bound. Every slot index
                ' written below, including any slot written by the helpers that receive items,
                ' must not exceed it.
                lastIndex = ConstantHashValue(155)
                ' ReDim without Preserve drops whatever array the caller passed and makes
                ' lastIndex + 1 empty slots, from 0 to lastIndex. With lastIndex = 5 the slots are
                ' 0 to 5, and writing items(6) throws IndexOutOfRangeException. A slot this
                ' variant never assigns stays Nothing.
                ReDim items(lastIndex)
                ' The Boolean here is True exactly when ConstantHashValue(1) is nonzero. The same
                ' expression feeds every Boolean parameter in this method, so all of them change
                ' together if that lookup changes. The first argument differs between variants:
                ' ConstantHashValue(728) for variants 0 to 3, ConstantHashValue(1495) for 4 and 5,
                ' and ConstantHashValue(708) for 6 to 9.
                panel.SetPageVisibility(ConstantHashValue(728), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                ' text4 carries the variant-specific part of the header caption. Variant 0 uses
                ' GetText(250649), and every other variant uses GetText(337507).
                text4 = GetText(250649)
                ' Two parts with one join: the fixed header text, the joining text
                ' GetText(250740), then text4. ResolveText receives the result with an empty
                ' second argument.
                caption = GetText(250646) & GetText(250740) & text4
                ' The header cell always goes in slot ConstantHashValue(1), ahead of every other
                ' control in the list.
                items(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(1244), panel.ResolveText(caption, ""), ConstantHashValue(137))
                ' Four text boxes share one layout pattern. The third argument is shared by slots
                ' 204 and 821 and by slots 164 and 166. The second argument pairs 204 with 164 and
                ' 821 with 166. Variant 0 passes ConstantHashValue(125) and ConstantHashValue(667)
                ' as that second argument, variant 1 passes ConstantHashValue(1361) and
                ' ConstantHashValue(1245), and variants 2 to 9 pass ConstantHashValue(735) and
                ' ConstantHashValue(1245).
                items(ConstantHashValue(204)) = panel.BuildTextBox(GetText(250718), ConstantHashValue(125), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                ' Slot 821 completes the first row of boxes begun by slot 204. Both pass
                ' ConstantHashValue(161) as the third argument and end with the same zero and one
                ' lookups, so they differ only in text and in the second argument. GetText(250814)
                ' is the text of slot 821 in every variant. The second argument here,
                ' ConstantHashValue(667), is also the list bound of variants 2 to 9, so one table
                ' entry drives a box argument here and the array size there.
                items(ConstantHashValue(821)) = panel.BuildTextBox(GetText(250814), ConstantHashValue(667), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                ' Slot 164's text key is GetText(271598) only in this variant. Variant 1 uses
                ' GetText(337538), and variants 2 to 9 use GetText(354564). This box and slot 166
                ' pass ConstantHashValue(68) as the third argument, where the first two boxes pass
                ' ConstantHashValue(161). For each of the four slots that third argument is the
                ' same in every variant.
                items(ConstantHashValue(164)) = panel.BuildTextBox(GetText(271598), ConstantHashValue(125), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                ' Slot 166 uses GetText(271553) only here. Variant 1 passes GetText(342957), and
                ' variants 2 to 9 pass GetText(354706). None of the four text boxes reads
                ' position, idA, idB, label or a text variable, so they depend on nothing that the
                ' case assigns later.
                items(ConstantHashValue(166)) = panel.BuildTextBox(GetText(271553), ConstantHashValue(667), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                ' Slot 681 is built with GetText(271624) in all ten variants. Each time it comes
                ' directly after the fourth text box and before the slot 448 button. FormatPlain
                ' takes only the text, so the slot index on the left is the only thing that places
                ' this control in the list.
                items(ConstantHashValue(681)) = panel.FormatPlain(GetText(271624))
                ' Slot ConstantHashValue(448) is built with the same arguments in every variant,
                ' except for the text key given to ResolveText. ConstantHashValue(945) appears
                ' only in this call.
                items(ConstantHashValue(448)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(271717), ConstantHashValue(0), ConstantHashValue(1246), ConstantHashValue(1247), panel.ResolveText(GetText(271691), ""), ConstantHashValue(945), ConstantHashValue(0), ConstantHashValue(339))
                ' Slot 295 holds GetText(271766) in every variant and sits between the slot 448
                ' button and the design buttons. In this variant only the single slot 15 button
                ' follows it before the plain texts of slots 23 and 272.
                items(ConstantHashValue(295)) = panel.FormatPlain(GetText(271766))
                ' Variant 0 puts its single design button in slot ConstantHashValue(15). The other
                ' variants fill ConstantHashValue(105) and, except in variants 5 and 9, also
                ' ConstantHashValue(6). In those variants this slot stays Nothing.
                items(ConstantHashValue(15)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetText(271755), ConstantHashValue(0), ConstantHashValue(1442), ConstantHashValue(1443), "", ConstantHashValue(191))
                ' Slot 23 takes GetText(271861) in every variant. The same key is the second text
                ' of the type-7 button in slot 115 near the end of each variant, so editing that
                ' string entry changes both controls.
                items(ConstantHashValue(23)) = panel.FormatPlain(GetText(271861))
                ' Slot 272 with GetText(271841) is built right after slot 23 in every variant, and
                ' the range buttons of slots 25 and 24 follow it. No other call in this method
                ' passes GetText(271841).
                items(ConstantHashValue(272)) = panel.FormatPlain(GetText(271841))
                ' Slots 25 and 24 appear in every variant. Only variant 0 gives slot 25 the second
                ' text GetText(277124). The others use GetText(340994).
                items(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetText(271829), GetText(277124), ConstantHashValue(174), ConstantHashValue(1250))
                ' The second text of slot 24 is GetText(277500) in variants 0, 1, 2 and 6, and
                ' GetText(346743) in variants 3, 4, 5, 7, 8 and 9.
                items(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetText(277249), GetText(277500), ConstantHashValue(43), ConstantHashValue(176))
                ' position must be set before the first type-15 button, which here is slot
                ' ConstantHashValue(739). Every type-15 button in this case then reads the same
                ' value.
                position = ConstantHashValue(137)
                ' Slot 37 and its text GetText(276469) exist only in variant 0. With the range
                ' button in slot 173 and the raw text in slot 1009, it forms a short run that
                ' every other variant omits. The whole run is built before the first prior block.
                items(ConstantHashValue(37)) = panel.FormatPlain(GetText(276469))
                ' The range type here is ConstantHashValue(177), which no other variant uses for a
                ' range button.
                items(ConstantHashValue(173)) = panel.BuildRangeButton(CType(ConstantHashValue(177), _RangeType), GetText(276416), GetText(274541), ConstantHashValue(178), ConstantHashValue(61))
                ' In variant 0, slot 1009 is raw text from FormatRaw with GetText(274528).
                ' Variants 2 to 9 put plain text with GetText(355176) in the same slot. Variant 1
                ' never assigns it, so after variant 1 that slot is Nothing.
                items(ConstantHashValue(1009)) = panel.FormatRaw(GetText(274528))
                ' The first prior block starts here. A tool button comes first, then the
                ' AddControls call and its closing type-15 button.
                items(ConstantHashValue(562)) = panel.BuildToolButtonSimple(CType(ConstantHashValue(1), _ToolButton), ConstantHashValue(1366))
                ' In each prior block, the id assigned first goes to the first AddControls
                ' argument. Here idB is assigned first and passed first, while the next block
                ' assigns and passes idA first. Renaming a variable in the call without moving its
                ' assignment would swap the two ids.
                idB = ConstantHashValue(1444)
                ' Here ConstantHashValue(158) reaches AddControls as its second argument through
                ' idA. It is the second argument in every block where it appears: here, in block A
                ' of variant 1 and in block B of variants 2 to 9. The variable that carries it
                ' alternates between idA and idB.
                idA = ConstantHashValue(158)
                ' Only the AddControls call below reads label. The closing type-15 button takes
                ' its own texts, GetText(274959) and GetText(275150). Each block reassigns label
                ' before its call, so a block moved without its label assignment would pass the
                ' text of whichever block ran before it.
                label = GetText(274956)
                ' Each prior block declares its own BAPSubType local. items and panel are passed
                ' in, so the call can change both the list and the panel state.
                Dim priorA As PriorDistributionBuilder.BAPSubType
                ' The last two arguments belong to the block. Blocks A and B here share
                ' ConstantHashValue(1368) with ConstantKeyValue(20), while C, D and E each use
                ' their own pair.
                priorA.AddControls(idB, idA, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1368), ConstantKeyValue(20))
                ' Each prior block ends with a type-15 button that passes ConstantHashValue(1257)
                ' and a second id that no other button in this case uses. The empty string and
                ' position come before the two zero arguments in every such call.
                items(ConstantHashValue(739)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(274959), GetText(275150), ConstantHashValue(1257), ConstantHashValue(1445), "", position, ConstantHashValue(0), ConstantHashValue(0))
                ' Slot 39 with GetText(275139) is filled only in variant 0. It lies between block
                ' A's closing button and the indexed range button of slot 810, which also has no
                ' counterpart in the other variants.
                items(ConstantHashValue(39)) = panel.FormatPlain(GetText(275139))
                ' BuildRangeButtonIndexed appears only in variant 0. Its final argument is
                ' ConstantHashValue(0), and it takes GetText(263146) as an extra text.
                items(ConstantHashValue(810)) = panel.BuildRangeButtonIndexed(CType(ConstantHashValue(386), _RangeType), GetText(265610), GetText(265715), ConstantHashValue(829), ConstantHashValue(1370), GetText(263146), ConstantHashValue(0))
                ' Raw heading for prior block B, which reuses the id variables from block A with
                ' new values.
                items(ConstantHashValue(1146)) = panel.FormatRaw(GetText(269206))
                ' Block B starts. idA takes ConstantHashValue(1446) and becomes the first
                ' AddControls argument. Both ids are overwritten here before either is read, so
                ' nothing from block A carries into this call.
                idA = ConstantHashValue(1446)
                ' ConstantHashValue(353) is block B's second argument. The same lookup is the
                ' second AddControls argument of block B in variant 1 and of block C in variants 2
                ' to 9.
                idB = ConstantHashValue(353)
                ' Block B's label GetText(290392) appears nowhere else in this method. It is
                ' assigned after the raw heading in slot 1146 is built, and that heading does not
                ' read label.
                label = GetText(290392)
                ' In VB each Case section is its own block, so priorA to priorE here are separate
                ' from the same-named locals of the other variants. priorB is declared and then
                ' used only for the next call, with no assignment anywhere in this method.
                Dim priorB As PriorDistributionBuilder.BAPSubType
                ' idA comes first here because it was assigned first, while block A passed idB
                ' first. The last four arguments are ConstantHashValue(0), ConstantHashValue(1),
                ' ConstantHashValue(1368) and ConstantKeyValue(20), exactly as in block A.
                priorB.AddControls(idA, idB, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1368), ConstantKeyValue(20))
                ' Block B closes in slot 332, the slot that also closes block B in variant 1 and
                ' block C in variants 2 to 9. Its second text GetText(289395) is also the second
                ' text of slot 773 in variants 2 to 9. Like every type-15 button it reads
                ' position, which already holds ConstantHashValue(137) at this point.
                items(ConstantHashValue(332)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(290383), GetText(289395), ConstantHashValue(1257), ConstantHashValue(1447), "", position, ConstantHashValue(0), ConstantHashValue(0))
                ' Slot 282's plain text GetText(289448) is built in every variant, but its
                ' neighbours vary. Here it follows block B. In variant 1 it comes after the second
                ' option list and before the slot 118 tool button. In variants 2 to 9 it follows
                ' the second option list.
                items(ConstantHashValue(282)) = panel.FormatPlain(GetText(289448))
                ' Two tool buttons come before the counted heading. No other variant fills slot
                ' ConstantHashValue(191) with a tool button.
                items(ConstantHashValue(118)) = panel.BuildToolButtonSimple(CType(ConstantHashValue(1), _ToolButton), ConstantHashValue(1185))
                ' This tool button uses type ConstantHashValue(7) with ConstantHashValue(1251),
                ' while the slot 118 tool button just before it uses type ConstantHashValue(1)
                ' with ConstantHashValue(1185). ConstantHashValue(191) is also the height argument
                ' of the slot 15 design button earlier in this case, so one table entry serves as
                ' both a slot index and a layout value.
                items(ConstantHashValue(191)) = panel.BuildToolButtonSimple(CType(ConstantHashValue(7), _ToolButton), ConstantHashValue(1251))
                ' FormatWithCount carries a count argument, unlike FormatPlain and FormatRaw. In
                ' this variant the counted heading sits in slot ConstantHashValue(833), ahead of
                ' prior block C.
                items(ConstantHashValue(833)) = panel.FormatWithCount(GetText(289444), ConstantHashValue(1252))
                ' Block C assigns idB first, so idB goes first in its call. No other line uses
                ' ConstantHashValue(1448).
                idB = ConstantHashValue(1448)
                ' ConstantHashValue(735) is the second argument of block C here and of block D in
                ' variants 2 to 9. Variants 2 to 9 also pass it as the second argument of the text
                ' boxes in slots 204 and 164.
                idA = ConstantHashValue(735)
                ' label changes to GetText(289621) for block C. The counted heading in slot 833
                ' above carries its own text, GetText(289444), so the heading and the label are
                ' independent.
                label = GetText(289621)
                ' Block C's local is declared just before the only call that uses it. Like every
                ' other prior-block local, it is never read again after that call.
                Dim priorC As PriorDistributionBuilder.BAPSubType
                ' Block C is the first here whose last two arguments differ from A and B:
                ' ConstantHashValue(1256) with ConstantKeyValue(88).
                priorC.AddControls(idB, idA, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(88))
                ' Block C closes in slot 747 with second id ConstantHashValue(1449). Slot 747
                ' closes block D in variants 2 to 9. The second text GetText(289705) is also the
                ' second text of slot 739 in variants 1 to 9.
                items(ConstantHashValue(747)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(289608), GetText(289705), ConstantHashValue(1257), ConstantHashValue(1449), "", position, ConstantHashValue(0), ConstantHashValue(0))
                ' This is the raw heading for block D. In variants 1 to 9 slot 38 also heads a
                ' prior block, but there it uses GetText(329463).
                items(ConstantHashValue(38)) = panel.FormatRaw(GetText(289708))
                ' Block D assigns idA first, so idA is the first argument of its AddControls call.
                idA = ConstantHashValue(1450)
                ' ConstantHashValue(667) is block D's second argument. Earlier in this case it was
                ' the second argument of text boxes 821 and 166, and in variants 2 to 9 it sizes
                ' the list.
                idB = ConstantHashValue(667)
                ' Block D's label GetText(294562) is used only in this call.
                label = GetText(294562)
                ' Block D's local, read only by the AddControls call below it.
                Dim priorD As PriorDistributionBuilder.BAPSubType
                ' Block D uses ConstantHashValue(1451) with ConstantKeyValue(11).
                priorD.AddControls(idA, idB, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1451), ConstantKeyValue(11))
                ' Slot 805 holds block D's closing button only in variant 0. Its second text
                ' GetText(294697) is the second text of slot 332 in variants 1 to 9. Block D's
                ' AddControls takes ConstantHashValue(1451) and this button takes
                ' ConstantHashValue(1452), so two neighbouring lookups feed two different calls.
                items(ConstantHashValue(805)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(294626), GetText(294697), ConstantHashValue(1257), ConstantHashValue(1452), "", position, ConstantHashValue(0), ConstantHashValue(0))
                ' Slot 523 heads block E here. In variants 2 to 9 the same slot heads block D,
                ' with GetText(358852) in variants 2 to 5 and GetText(396000) in variants 6 to 9.
                items(ConstantHashValue(523)) = panel.FormatRaw(GetText(292898))
                ' Block E assigns idB first, so idB is passed first.
                idB = ConstantHashValue(1453)
                ' ConstantHashValue(451) is block E's second argument and appears nowhere else in
                ' this method.
                idA = ConstantHashValue(451)
                ' Block E's label GetText(293300) is used only in this call.
                label = GetText(293300)
                ' This is the fifth and last BAPSubType local of variant 0. No other variant
                ' declares a priorE.
                Dim priorE As PriorDistributionBuilder.BAPSubType
                ' Block E, the fifth prior block, exists only in variant 0. It uses
                ' ConstantHashValue(869) with ConstantKeyValue(45) and closes with slot
                ' ConstantHashValue(1327).
                priorE.AddControls(idB, idA, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(869), ConstantKeyValue(45))
                ' Slot 1327 closes block E with second id ConstantHashValue(1454). Its second text
                ' GetText(293430) is also the second text of slot 664 in variants 2 to 9 and of
                ' slot 773 in variant 1.
                items(ConstantHashValue(1327)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(293264), GetText(293430), ConstantHashValue(1257), ConstantHashValue(1454), "", position, ConstantHashValue(0), ConstantHashValue(0))
                ' Slot ConstantHashValue(773) is a type-15 button with no AddControls call before
                ' it. Only the raw heading in slot ConstantHashValue(329) goes with it. Every
                ' variant ends its prior section this way.
                items(ConstantHashValue(329)) = panel.FormatRaw(GetText(293544))
                ' Slot 773's first text GetText(293613) is the same in every variant. The second
                ' text varies: GetText(293576) here, GetText(293430) in variant 1 and
                ' GetText(289395) in variants 2 to 9. This is the last button in variant 0 that
                ' reads position.
                items(ConstantHashValue(773)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(293613), GetText(293576), ConstantHashValue(1257), ConstantHashValue(1455), "", position, ConstantHashValue(0), ConstantHashValue(0))
                ' The SetOffset calls separate the sections. Moving an item across one of them
                ' places it after a different offset call. In every variant the order is
                ' ConstantHashValue(454), then ConstantHashValue(125), ConstantHashValue(728) and
                ' ConstantHashValue(218), each paired with the second argument shown.
                panel.SetOffset(ConstantHashValue(454), ConstantHashValue(137))
                ' Slot 21's plain text GetText(293679) comes directly after the first SetOffset in
                ' every variant, ahead of the two type-7 design buttons.
                items(ConstantHashValue(21)) = panel.FormatPlain(GetText(293679))
                ' Two design buttons of type 7. Slot 147 takes the two id lookups 1262 and 1263.
                ' Slot 44 adds a height argument of ConstantHashValue(137), the same lookup that
                ' sets position.
                items(ConstantHashValue(147)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(293653), GetText(291289), ConstantHashValue(1262), ConstantHashValue(1263))
                ' Variant 0 passes ConstantHashValue(1385) as the second id of slot 44. Every
                ' other variant passes ConstantHashValue(1265).
                items(ConstantHashValue(44)) = panel.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetText(291371), GetText(291665), ConstantHashValue(1264), ConstantHashValue(1385), ConstantHashValue(137))
                ' This is the second offset call. ConstantHashValue(125) is also the second
                ' argument of text boxes 204 and 164 in this variant. The labelled text of slot
                ' 213 and the whole report section run between this call and the third SetOffset.
                panel.SetOffset(ConstantHashValue(125), ConstantHashValue(137))
                ' Slot 107's plain text GetText(310355) is the same in every variant and is the
                ' first control after the second SetOffset.
                items(ConstantHashValue(107)) = panel.FormatPlain(GetText(310355))
                ' Slot 20's raw text GetText(307458) is the same in every variant and always comes
                ' just before the labelled text of slot 213.
                items(ConstantHashValue(20)) = panel.FormatRaw(GetText(307458))
                ' The same labelled text in slot ConstantHashValue(213) appears in every variant,
                ' with identical arguments.
                items(ConstantHashValue(213)) = panel.BuildLabelTextBasic(GetText(307554), ConstantHashValue(1), ConstantHashValue(1266))
                ' The report section starts here. It is a run of pairs: a typed button, then one
                ' grouped full button.
                items(ConstantHashValue(9)) = panel.FormatRaw(GetText(298676))
                ' In every report pair, BeginGroup and EndGroup wrap exactly one call, and each
                ' group is closed before the next typed button starts. Adding a second control
                ' inside a group, or dropping an EndGroup, changes what the group holds. Variant 0
                ' passes ConstantHashValue(708) to the typed button and ConstantHashValue(691) to
                ' the grouped button. Later variants use ConstantHashValue(158) and
                ' ConstantHashValue(765).
                items(ConstantHashValue(112)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(298784), ConstantHashValue(0), ConstantHashValue(1456), ConstantHashValue(1457), panel.ResolveText(GetText(295705), ""), ConstantHashValue(708), ConstantHashValue(0), ConstantHashValue(218))
                ' This opens the group for slot 10 alone. BeginGroup takes no arguments, so the
                ' calls that run before the matching EndGroup are the only thing that decides what
                ' the group holds.
                panel.BeginGroup()
                ' This is the grouped button of the first report pair. ConstantHashValue(12) is
                ' used twice, as the button type and as the last argument. ConstantHashValue(137),
                ' the value position holds, is passed directly here and not through position.
                ' Every grouped report button in this method has an empty second text.
                items(ConstantHashValue(10)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(295703), "", ConstantHashValue(137), ConstantHashValue(691), ConstantHashValue(12))
                ' The group closes before the next typed button, so slot 113 stays outside it.
                panel.EndGroup()
                ' Slot 113's ResolveText key GetText(302393) is the same in every variant. Its
                ' caption and ids vary: GetText(302335) with ConstantHashValue(1458) and
                ' ConstantHashValue(1459) here, and GetText(335392) with 1473 and 1474 in variants
                ' 1 to 9.
                items(ConstantHashValue(113)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(302335), ConstantHashValue(0), ConstantHashValue(1458), ConstantHashValue(1459), panel.ResolveText(GetText(302393), ""), ConstantHashValue(708), ConstantHashValue(0), ConstantHashValue(218))
                ' This opens the group for slot 19 alone. It follows the EndGroup of slot 10, with
                ' only the slot 113 button between them.
                panel.BeginGroup()
                ' Slot 19 repeats slot 10's arguments except for the text GetText(302377).
                items(ConstantHashValue(19)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(302377), "", ConstantHashValue(137), ConstantHashValue(691), ConstantHashValue(12))
                ' This closes slot 19's group before slot 221 starts.
                panel.EndGroup()
                ' Slot 221 uses ResolveText(GetText(303010)) here and in variants 2 to 9. Variant
                ' 1 has no slot 221. The ids ConstantHashValue(1390) and ConstantHashValue(1391)
                ' go with this slot only in variant 0.
                items(ConstantHashValue(221)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(302501), ConstantHashValue(0), ConstantHashValue(1390), ConstantHashValue(1391), panel.ResolveText(GetText(303010), ""), ConstantHashValue(708), ConstantHashValue(0), ConstantHashValue(218))
                ' This opens the group for slot 249 alone.
                panel.BeginGroup()
                ' Slot 249's text is GetText(303015) here, GetText(358267) in variants 2 to 5 and
                ' GetText(398580) in variants 6 to 9. The other arguments match slot 10's.
                items(ConstantHashValue(249)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(303015), "", ConstantHashValue(137), ConstantHashValue(691), ConstantHashValue(12))
                ' This closes slot 249's group. Two more pairs follow, and they exist only in this
                ' variant.
                panel.EndGroup()
                ' Variant 0 has five report pairs. The pairs in slots 1326/1358 and 108/109 exist
                ' only here.
                items(ConstantHashValue(1326)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(301099), ConstantHashValue(0), ConstantHashValue(1392), ConstantHashValue(1393), panel.ResolveText(GetText(323001), ""), ConstantHashValue(708), ConstantHashValue(0), ConstantHashValue(218))
                ' This opens the group for slot 1358. Like every report group, it wraps exactly
                ' one call.
                panel.BeginGroup()
                ' GetText(325899) is the only argument that sets slot 1358 apart from the other
                ' grouped report buttons of this variant.
                items(ConstantHashValue(1358)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(325899), "", ConstantHashValue(137), ConstantHashValue(691), ConstantHashValue(12))
                ' This closes the group for slot 1358 before the fifth typed button.
                panel.EndGroup()
                ' This is the last typed button of the report section. It uses the ids
                ' ConstantHashValue(1394) and ConstantHashValue(1395) and the ResolveText key
                ' GetText(326502), and it keeps ConstantHashValue(708) and ConstantHashValue(218)
                ' like the other pairs.
                items(ConstantHashValue(108)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(326047), ConstantHashValue(0), ConstantHashValue(1394), ConstantHashValue(1395), panel.ResolveText(GetText(326502), ""), ConstantHashValue(708), ConstantHashValue(0), ConstantHashValue(218))
                ' This opens the group for slot 109.
                panel.BeginGroup()
                ' Slot 109, with GetText(326495), is the fifth and last grouped report button.
                items(ConstantHashValue(109)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(326495), "", ConstantHashValue(137), ConstantHashValue(691), ConstantHashValue(12))
                ' This closes the last report group, right before the third SetOffset.
                panel.EndGroup()
                ' The section that holds the default button and the fixed labels.
                panel.SetOffset(ConstantHashValue(728), ConstantHashValue(206))
                ' Plain text GetText(324758) in slot 304 is the first control after the third
                ' SetOffset in every variant.
                items(ConstantHashValue(304)) = panel.FormatPlain(GetText(324758))
                ' Slot 3 takes a labelled text with ConstantHashValue(1) and
                ' ConstantHashValue(207). The same builder serves slot 213 with
                ' ConstantHashValue(1266), and slot 111 with ConstantHashValue(0) and
                ' ConstantHashValue(1272).
                items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetText(324840), ConstantHashValue(1), ConstantHashValue(207))
                ' The label is built for slot ConstantHashValue(28), and the grouped default
                ' button fills that same slot on the next lines. Both must use the same index.
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(28))
                ' This group holds only the default button. The label for index
                ' ConstantHashValue(28) was built just before, outside the group.
                panel.BeginGroup()
                ' BuildDefaultButton takes no arguments, so the slot on the left is the only thing
                ' that links it to the label above.
                items(ConstantHashValue(28)) = panel.BuildDefaultButton()
                ' This closes the default-button group. In variant 0 the fixed labels follow at
                ' once.
                panel.EndGroup()
                ' Variant 0 builds these fixed labels without the LayoutDefault call that the
                ' other variants make first.
                items(ConstantHashValue(218)) = panel.BuildLabelA()
                ' The fixed labels are built in the order A, C, default format, B, heading C, into
                ' slots 218, 98, 471, 27 and 136, in every variant. ConstantHashValue(218) indexes
                ' slot 218 here. The same lookup is the last argument of every report typed button
                ' and the first argument of both the fourth SetOffset and the second
                ' SetPageVisibility.
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                ' FormatDefault takes no text. In every variant, slot 471 is filled only by this
                ' call.
                items(ConstantHashValue(471)) = panel.FormatDefault()
                ' Slot 27's label B comes after the default format and before heading C.
                items(ConstantHashValue(27)) = panel.BuildLabelB()
                ' Slot 136's heading closes the fixed labels just before SavePage.
                ' ConstantHashValue(136) is also the first argument of LayoutColumns in variants 1
                ' to 9.
                items(ConstantHashValue(136)) = panel.TextHeadingC()
                ' Each SetMargins call in this method comes right after a SavePage. Keep the two
                ' together when moving a section.
                panel.SavePage()
                ' These are the title margins. ConstantHashValue(339) is also the last argument of
                ' slot 448's typed button, and ConstantHashValue(206) is the second argument of
                ' the third SetOffset. The next SetMargins keeps ConstantHashValue(206), and the
                ' last one in this variant switches to ConstantHashValue(116).
                panel.SetMargins(ConstantHashValue(339), ConstantHashValue(206))
                ' The title rows share every argument except the text and the second value. In
                ' this variant slot ConstantHashValue(299) passes ConstantHashValue(1) where every
                ' other title passes ConstantHashValue(15).
                items(ConstantHashValue(65)) = panel.MakeTitle(GetText(324892), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title 180's text GetText(277249) is also the first text of range button 24 and
                ' of button 115, and footer 42 repeats it.
                items(ConstantHashValue(180)) = panel.MakeTitle(GetText(277249), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title 299's text GetText(324978) appears only here. Variants 2 to 9 put
                ' GetText(360344) in slot 299, and variant 1 has no title in that slot.
                items(ConstantHashValue(299)) = panel.MakeTitle(GetText(324978), ConstantHashValue(1), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title 472 uses GetText(324496) here and GetText(331837) in variants 1 to 9.
                ' Variant 0 builds no footer in slot 474. In the other variants that footer
                ' repeats title 472's text.
                items(ConstantHashValue(472)) = panel.MakeTitle(GetText(324496), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title 274 with GetText(324500) appears only in variant 0. Variants 2 to 5 and 6
                ' to 9 each use a different key for this slot.
                items(ConstantHashValue(274)) = panel.MakeTitle(GetText(324500), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title 120 uses GetText(324488) here and GetText(333771) in variants 1 to 9. Here
                ' it is the last title, but in variants 1 to 9 it comes third, right after title
                ' 180.
                items(ConstantHashValue(120)) = panel.MakeTitle(GetText(324488), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Slot 307's plain text GetText(324602) follows the titles in every variant.
                items(ConstantHashValue(307)) = panel.FormatPlain(GetText(324602))
                ' Slot 48 is a type-12 full button with GetText(324555), GetText(314564),
                ' ConstantHashValue(187), zero and ConstantHashValue(141). It is identical in
                ' every variant and is the last control built before the grid call.
                items(ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(324555), GetText(314564), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' LayoutGridA receives items only after all six title slots and slot
                ' ConstantHashValue(48) are filled. A title moved below this call would still be
                ' Nothing when the grid runs. Only variant 0 uses LayoutGridA. Its first argument
                ' is ConstantHashValue(1398) and its last is ConstantHashValue(8).
                PanelLayoutHelper.LayoutGridA(ConstantHashValue(1398), items, panel, ConstantHashValue(85), ConstantHashValue(8))
                ' This is the fourth offset call, ConstantHashValue(218) with
                ' ConstantHashValue(584). Every variant makes it right after its grid call.
                panel.SetOffset(ConstantHashValue(218), ConstantHashValue(584))
                ' In every variant, slot 49's plain text GetText(314638) comes between the fourth
                ' SetOffset and a SavePage.
                items(ConstantHashValue(49)) = panel.FormatPlain(GetText(314638))
                ' This SavePage is not followed by SetMargins. The items after it continue under
                ' the margins set before the title rows.
                panel.SavePage()
                ' Labelled text, an indexed button, then one grouped labelled text with an offset.
                ' This sequence is the same in every variant.
                items(ConstantHashValue(111)) = panel.BuildLabelTextBasic(GetText(314796), ConstantHashValue(0), ConstantHashValue(1272))
                ' BuildIndexedButtonBasic takes no arguments. Only slot ConstantHashValue(45) and
                ' its place in the call order set it apart.
                items(ConstantHashValue(45)) = panel.BuildIndexedButtonBasic()
                ' This opens the group for slot 340 alone.
                panel.BeginGroup()
                ' Slot 340 is the only labelled text built with an extra offset argument,
                ' ConstantHashValue(261).
                items(ConstantHashValue(340)) = panel.BuildLabelTextOffset(GetText(314822), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                ' This closes slot 340's group before the second visibility call.
                panel.EndGroup()
                ' A second SetPageVisibility call comes partway through, with arguments that
                ' differ from the first. It appears in every variant at this point and uses the
                ' shared Boolean expression.
                panel.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                ' In every variant, slot 64's heading follows the second SetPageVisibility and
                ' comes just before a SavePage.
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                ' This SavePage is paired with the footer margins on the next line.
                panel.SavePage()
                ' The footer margins reuse ConstantHashValue(303) with ConstantHashValue(206). The
                ' final margins of this variant keep ConstantHashValue(303).
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                ' The footer rows reuse the text keys GetText(324892) and GetText(277249) from the
                ' first two titles, so a title and its footer show the same text. Footers pass
                ' ConstantHashValue(219) where titles pass ConstantHashValue(211).
                items(ConstantHashValue(41)) = panel.MakeFooter(GetText(324892), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Footer 42 matches footer 41 in every argument except the text.
                items(ConstantHashValue(42)) = panel.MakeFooter(GetText(277249), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' In every variant, slot 121's plain text GetText(314935) sits between the footers
                ' and a SavePage.
                items(ConstantHashValue(121)) = panel.FormatPlain(GetText(314935))
                ' This SavePage comes right before the final margins. In variant 0 no BackupPage
                ' follows it.
                panel.SavePage()
                ' Variant 0 places six type-7 buttons directly, without the BackupPage and
                ' LayoutColumns step the other variants use. All six share the last argument
                ' ConstantHashValue(223).
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(116))
                ' Here slot 85 is a BuildButtonBasic with GetText(315083) as its first text.
                ' Variants 1 to 9 build slot 85 with BuildFullButtonBasic and pass GetText(315083)
                ' second. ConstantHashValue(85) was already passed to LayoutGridA and to the
                ' second SetPageVisibility, and slot 85 was still Nothing at both calls.
                items(ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(315083), GetText(318682), ConstantHashValue(1460), ConstantHashValue(223))
                ' The text pair here reuses keys from the design section: GetText(277249) for slot
                ' 24 and GetText(271861) for the plain text in slot 23.
                items(ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(277249), GetText(271861), ConstantHashValue(225), ConstantHashValue(223))
                ' Slot 60 takes GetText(271829), the first text of range button 25. Its id
                ' ConstantHashValue(1274) is also passed by the closing button in slot 52.
                items(ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(271829), GetText(318879), ConstantHashValue(1274), ConstantHashValue(223))
                ' Slot 55's second text GetText(265715) is also the second text of range button
                ' 810. Its id ConstantHashValue(850) is used only here.
                items(ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(319032), GetText(265715), ConstantHashValue(850), ConstantHashValue(223))
                ' Slot 51 takes GetText(339236), GetText(339346) and ConstantHashValue(1401), all
                ' of which are used only in this call.
                items(ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(339236), GetText(339346), ConstantHashValue(1401), ConstantHashValue(223))
                ' Slot 56 is filled only in variant 0. Its second text GetText(263146) is the same
                ' key that slot 810 passes as its extra text.
                items(ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(338926), GetText(263146), ConstantHashValue(1402), ConstantHashValue(223))
                ' The closing raw text and three buttons are identical in every variant. Each
                ' button passes an empty string, ConstantHashValue(160), zero and
                ' ConstantHashValue(309).
                items(ConstantHashValue(50)) = panel.FormatRaw(GetText(337258))
                ' Slot 52 uses BuildButtonSimple, which adds four arguments after the two ids: an
                ' empty string, ConstantHashValue(160), zero and ConstantHashValue(309). It shares
                ' GetText(318879) and ConstantHashValue(1274) with slot 60.
                items(ConstantHashValue(52)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetText(337308), GetText(318879), ConstantHashValue(1274), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                ' Slot 53 passes ConstantHashValue(1275). Its other non-text arguments match slot
                ' 52's.
                items(ConstantHashValue(53)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetText(337396), GetText(337380), ConstantHashValue(1275), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                ' Slot 271 passes ConstantHashValue(1276) and is the last control of this variant.
                ' The ids 1274, 1275 and 1276 run in step with slots 52, 53 and 271.
                items(ConstantHashValue(271)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetText(337372), GetText(337345), ConstantHashValue(1276), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                ' Return is not required to prevent fall-through, since VB never falls through; it
                ' only ends the Sub early.
                Return

            ' Variant 1 sizes the list with ConstantHashValue(454), unlike the
            ' ConstantHashValue(667) shared by variants 2 to 9. Every slot written below must fit
            ' that bound. It adds two caption-built option lists and has two prior blocks, two
            ' report pairs, LayoutDefault and LayoutGridB. Its last four design buttons go inside
            ' the backup and column step.
            Case 1
                ' title is set before lastIndex and the ReDim. Of these three outputs, only
                ' lastIndex is read again, by the ReDim.
                title = GetText(253834)
                ' In every variant, ConstantHashValue(454) is also the first argument of the first
                ' SetOffset. Here it is the upper bound of the list, so the option-list slots such
                ' as ConstantHashValue(518) and ConstantHashValue(152) must fit below it.
                lastIndex = ConstantHashValue(454)
                ' ReDim again discards the caller's array, so nothing carries over from a previous
                ' variant.
                ReDim items(lastIndex)
                ' This is the same first visibility call as in variant 0. Variants 2 and 3 also
                ' make it.
                panel.SetPageVisibility(ConstantHashValue(728), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                ' text4 holds the header part here. It is overwritten further down when the
                ' option-list captions are built, so the header caption must be built before that
                ' point.
                text4 = GetText(337507)
                ' The header caption uses text4 = GetText(337507), which is the same in variants 1
                ' to 9.
                caption = GetText(250646) & GetText(250740) & text4
                ' The header cell in slot 1 has the same arguments as in variant 0. Only the
                ' caption given to ResolveText differs.
                items(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(1244), panel.ResolveText(caption, ""), ConstantHashValue(137))
                ' Variant 1 passes ConstantHashValue(1361) as the second argument of slots 204 and
                ' 164. No other variant uses this lookup.
                items(ConstantHashValue(204)) = panel.BuildTextBox(GetText(250718), ConstantHashValue(1361), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                ' ConstantHashValue(1245) goes with slots 821 and 166 in every variant from 1 to
                ' 9.
                items(ConstantHashValue(821)) = panel.BuildTextBox(GetText(250814), ConstantHashValue(1245), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                ' Slot 164's text GetText(337538) is used only in variant 1.
                items(ConstantHashValue(164)) = panel.BuildTextBox(GetText(337538), ConstantHashValue(1361), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                ' Slot 166's text GetText(342957) is used only in variant 1.
                items(ConstantHashValue(166)) = panel.BuildTextBox(GetText(342957), ConstantHashValue(1245), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                ' Slot 681 repeats variant 0's call exactly.
                items(ConstantHashValue(681)) = panel.FormatPlain(GetText(271624))
                ' Slot 448 differs from variant 0 only in its ResolveText key, GetText(342923).
                items(ConstantHashValue(448)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(271717), ConstantHashValue(0), ConstantHashValue(1246), ConstantHashValue(1247), panel.ResolveText(GetText(342923), ""), ConstantHashValue(945), ConstantHashValue(0), ConstantHashValue(339))
                ' Slot 295 repeats variant 0's call. Here two design buttons follow it.
                items(ConstantHashValue(295)) = panel.FormatPlain(GetText(271766))
                ' Two design buttons replace the single slot ConstantHashValue(15) of variant 0.
                ' Both pass the height ConstantHashValue(728), and slot 105 takes its text from
                ' GetText(342991).
                items(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetText(271755), ConstantHashValue(0), ConstantHashValue(1461), ConstantHashValue(1462), "", ConstantHashValue(728))
                ' Slot 105's text GetText(342991) is used only in variant 1. Its ids
                ' ConstantHashValue(1463) and ConstantHashValue(1464) follow the 1461 and 1462 of
                ' slot 6.
                items(ConstantHashValue(105)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetText(342991), ConstantHashValue(0), ConstantHashValue(1463), ConstantHashValue(1464), "", ConstantHashValue(728))
                ' Slot 23's key is reused later in this case by button 115.
                items(ConstantHashValue(23)) = panel.FormatPlain(GetText(271861))
                ' Slot 272 is built here just as in every other variant.
                items(ConstantHashValue(272)) = panel.FormatPlain(GetText(271841))
                ' Slot 25 uses the second text GetText(340994), as in every variant except 0.
                items(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetText(271829), GetText(340994), ConstantHashValue(174), ConstantHashValue(1250))
                ' Slot 24 keeps GetText(277500), as in variants 0, 2 and 6.
                items(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetText(277249), GetText(277500), ConstantHashValue(43), ConstantHashValue(176))
                ' Plain heading for the first caption-built option list.
                items(ConstantHashValue(273)) = panel.FormatPlain(GetText(341093))
                ' The four caption parts are collected first, then joined in one expression.
                text1 = GetText(341263)
                ' text2 is the part that only the first caption reads.
                text2 = GetText(341357)
                ' text3 holds the third part of the first caption.
                text3 = GetText(341397)
                ' text4 is overwritten here. Its earlier value, the header part, was already used
                ' by the header caption above.
                text4 = GetText(341511)
                ' Four parts with three joins: part1, join, part2, join, part3, join, part4.
                ' Removing a part also removes one join. GetText(340399) is put in front of the
                ' result when it is passed on.
                caption = text1 & GetText(250740) & text2 & GetText(250740) & text3 & GetText(250740) & text4
                ' The first caption-built option list is slot ConstantHashValue(518). Its size
                ' argument ConstantHashValue(264) is shared with the second list.
                items(ConstantHashValue(518)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetText(340304), GetText(340399) & caption, ConstantHashValue(264))
                ' Range buttons under the first list. Four of them use range type
                ' ConstantHashValue(458) or ConstantHashValue(88) and share the second text
                ' GetText(340862) and ConstantHashValue(330). The other two use their own type and
                ' text pairs.
                items(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(340715), GetText(340862), ConstantHashValue(330), ConstantHashValue(641))
                ' Slot 13 passes the same range type, second text and ConstantHashValue(330) as
                ' slot 8, and differs in its label and its last argument, ConstantHashValue(670).
                ' Slot 398 of the second list repeats this call exactly.
                items(ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(330849), GetText(340862), ConstantHashValue(330), ConstantHashValue(670))
                ' Slot 520 in the second list repeats slot 14's call argument for argument.
                items(ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(331543), GetText(340862), ConstantHashValue(330), ConstantHashValue(671))
                ' Slot 17 uses range type ConstantHashValue(644) with its own texts,
                ' ConstantHashValue(645) and ConstantHashValue(646). Later, slot 521 changes only
                ' the last argument, to ConstantHashValue(651).
                items(ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetText(331520), GetText(331613), ConstantHashValue(645), ConstantHashValue(646))
                ' Slot 519 uses range type ConstantHashValue(88) with the shared GetText(340862)
                ' and ConstantHashValue(330). No slot in the second list matches it.
                items(ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantHashValue(88), _RangeType), GetText(331603), GetText(340862), ConstantHashValue(330), ConstantHashValue(672))
                ' Slot 71 uses range type ConstantHashValue(648) with ConstantHashValue(649) and
                ' ConstantHashValue(650). Slot 522 repeats it with ConstantHashValue(652). Its
                ' second text GetText(329751) is also the second text of button 147 in variants 1
                ' to 9.
                items(ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetText(329770), GetText(329751), ConstantHashValue(649), ConstantHashValue(650))
                ' The second caption reuses the text variables. text2 is not assigned here and is
                ' not read, so this caption again has four parts and three joins.
                text1 = GetText(329730)
                ' text3 takes the second part of the second caption.
                text3 = GetText(329825)
                ' text4 takes the third part of the second caption.
                text4 = GetText(329808)
                ' text5 is assigned and read only for this second caption.
                text5 = GetText(329918)
                ' This caption follows the same three-join pattern as the first, but its parts are
                ' text1, text3, text4 and text5.
                caption = text1 & GetText(250740) & text3 & GetText(250740) & text4 & GetText(250740) & text5
                ' The second list mirrors the first. Its range buttons in slots 398, 520, 521 and
                ' 522 reuse the label keys of slots 13, 14, 17 and 71.
                items(ConstantHashValue(152)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetText(329944), GetText(340399) & caption, ConstantHashValue(264))
                ' Slot 398 is an exact copy of slot 13's call.
                items(ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(330849), GetText(340862), ConstantHashValue(330), ConstantHashValue(670))
                ' Slot 520 is an exact copy of slot 14's call.
                items(ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(331543), GetText(340862), ConstantHashValue(330), ConstantHashValue(671))
                ' Slot 521 matches slot 17 except for the last argument, ConstantHashValue(651).
                items(ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetText(331520), GetText(331613), ConstantHashValue(645), ConstantHashValue(651))
                ' Slot 522 matches slot 71 except for the last argument, ConstantHashValue(652).
                ' The second list has no counterparts to slots 8 and 519.
                items(ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetText(329770), GetText(329751), ConstantHashValue(649), ConstantHashValue(652))
                ' Plain heading for the prior section.
                items(ConstantHashValue(282)) = panel.FormatPlain(GetText(289448))
                ' Slot 118's tool button matches the one in every other variant. Here it comes
                ' before position is set.
                items(ConstantHashValue(118)) = panel.BuildToolButtonSimple(CType(ConstantHashValue(1), _ToolButton), ConstantHashValue(1185))
                ' Here position is set after the option lists but still before its first reader,
                ' slot ConstantHashValue(739).
                position = ConstantHashValue(137)
                ' Counted heading in slot 833, with its own text and the count argument
                ' ConstantHashValue(1465).
                items(ConstantHashValue(833)) = panel.FormatWithCount(GetText(328748), ConstantHashValue(1465))
                ' The id assigned first goes to the first argument, as in every block.
                idA = ConstantHashValue(1466)
                ' ConstantHashValue(158) is passed second again, this time through idB.
                idB = ConstantHashValue(158)
                ' Block B in variants 2 to 9 reuses the label GetText(328782).
                label = GetText(328782)
                ' This is block A's local in variant 1. It is independent of the priorA declared
                ' in the other cases.
                Dim priorA As PriorDistributionBuilder.BAPSubType
                ' Variant 1 pairs ConstantHashValue(1256) with ConstantKeyValue(89) for block A
                ' and ConstantKeyValue(11) for block B.
                priorA.AddControls(idA, idB, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(89))
                ' The type-15 buttons in this variant use the second ids ConstantHashValue(1467),
                ' ConstantHashValue(1469) and ConstantHashValue(1470).
                items(ConstantHashValue(739)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(328847), GetText(289705), ConstantHashValue(1257), ConstantHashValue(1467), "", position, ConstantHashValue(0), ConstantHashValue(0))
                ' Slot 38's raw heading GetText(329463) precedes block B here and block C in
                ' variants 2 to 9.
                items(ConstantHashValue(38)) = panel.FormatRaw(GetText(329463))
                ' Block B assigns idB first, so idB is passed first.
                idB = ConstantHashValue(1468)
                ' ConstantHashValue(353) is again the second argument, as in block B of variant 0.
                idA = ConstantHashValue(353)
                ' The label GetText(329626) is shared with block C of variants 2 to 9.
                label = GetText(329626)
                ' Block B's local, read only by the call below.
                Dim priorB As PriorDistributionBuilder.BAPSubType
                ' ConstantKeyValue(11) is also the key of block D in variant 0.
                ' ConstantHashValue(1256) is shared with block A of this variant and block C of
                ' variant 0.
                priorB.AddControls(idB, idA, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1256), ConstantKeyValue(11))
                ' Slot 332 closes block B with second id ConstantHashValue(1469). Variants 2 to 9
                ' close block C in the same slot with the same text pair.
                items(ConstantHashValue(332)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(329619), GetText(294697), ConstantHashValue(1257), ConstantHashValue(1469), "", position, ConstantHashValue(0), ConstantHashValue(0))
                ' Slot 329's raw heading GetText(293544) is the same in every variant and always
                ' comes right before slot 773.
                items(ConstantHashValue(329)) = panel.FormatRaw(GetText(293544))
                ' The final type-15 button of the prior section, again with no AddControls before
                ' it.
                items(ConstantHashValue(773)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(293613), GetText(293430), ConstantHashValue(1257), ConstantHashValue(1470), "", position, ConstantHashValue(0), ConstantHashValue(0))
                ' This is the first offset call, unchanged from variant 0.
                panel.SetOffset(ConstantHashValue(454), ConstantHashValue(137))
                ' Slot 21 is built here just as in every variant.
                items(ConstantHashValue(21)) = panel.FormatPlain(GetText(293679))
                ' Slot 147's second text is GetText(329751) in variants 1 to 9 and GetText(291289)
                ' in variant 0. GetText(329751) is also the second text of range buttons 71 and
                ' 522.
                items(ConstantHashValue(147)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(293653), GetText(329751), ConstantHashValue(1262), ConstantHashValue(1263))
                ' Slot 44 changes text and passes ConstantHashValue(1265) as its second id.
                items(ConstantHashValue(44)) = panel.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetText(327709), GetText(327928), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))
                ' The second offset call is unchanged from variant 0.
                panel.SetOffset(ConstantHashValue(125), ConstantHashValue(137))
                ' Slot 107 is the same as in every variant.
                items(ConstantHashValue(107)) = panel.FormatPlain(GetText(310355))
                ' Slot 20 is the same as in every variant.
                items(ConstantHashValue(20)) = panel.FormatRaw(GetText(307458))
                ' Slot 213 is the same as in every variant.
                items(ConstantHashValue(213)) = panel.BuildLabelTextBasic(GetText(307554), ConstantHashValue(1), ConstantHashValue(1266))
                ' Variant 1 has two report pairs, with texts of its own and the
                ' ConstantHashValue(158)/ConstantHashValue(765) arguments.
                items(ConstantHashValue(9)) = panel.FormatRaw(GetText(328572))
                ' Slot 112 keeps variant 0's ResolveText key GetText(295705). Its ids
                ' ConstantHashValue(1471) and ConstantHashValue(1472) are reused by variants 2 to
                ' 9.
                items(ConstantHashValue(112)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(335018), ConstantHashValue(0), ConstantHashValue(1471), ConstantHashValue(1472), panel.ResolveText(GetText(295705), ""), ConstantHashValue(158), ConstantHashValue(0), ConstantHashValue(218))
                ' This group holds only slot 10.
                panel.BeginGroup()
                ' Slot 10's grouped button passes ConstantHashValue(765) where variant 0 passes
                ' ConstantHashValue(691). Every other argument except the text is unchanged.
                items(ConstantHashValue(10)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(335181), "", ConstantHashValue(137), ConstantHashValue(765), ConstantHashValue(12))
                ' This closes slot 10's group before slot 113 starts.
                panel.EndGroup()
                ' Slot 113 takes the caption GetText(335392) and the ids 1473 and 1474, and
                ' variants 2 to 9 repeat them.
                items(ConstantHashValue(113)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(335392), ConstantHashValue(0), ConstantHashValue(1473), ConstantHashValue(1474), panel.ResolveText(GetText(302393), ""), ConstantHashValue(158), ConstantHashValue(0), ConstantHashValue(218))
                ' This group holds only slot 19.
                panel.BeginGroup()
                ' Slot 19, with GetText(335577), is the last grouped report button of variant 1.
                items(ConstantHashValue(19)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(335577), "", ConstantHashValue(137), ConstantHashValue(765), ConstantHashValue(12))
                ' This closes the last report group. Variant 1 has no slots 198, 199, 221 or 249.
                panel.EndGroup()
                ' The third offset call is unchanged from variant 0.
                panel.SetOffset(ConstantHashValue(728), ConstantHashValue(206))
                ' Slot 304 is the same as in every variant.
                items(ConstantHashValue(304)) = panel.FormatPlain(GetText(324758))
                ' Slot 3 is the same as in every variant.
                items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetText(324840), ConstantHashValue(1), ConstantHashValue(207))
                ' This label points at index ConstantHashValue(28), which the default button below
                ' fills.
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(28))
                ' This group holds only the default button.
                panel.BeginGroup()
                ' The default button has no arguments, just as in variant 0.
                items(ConstantHashValue(28)) = panel.BuildDefaultButton()
                ' This closes the group. LayoutDefault runs next and receives items with slot 28
                ' already filled.
                panel.EndGroup()
                ' LayoutDefault runs after the default button is grouped and before the fixed
                ' labels are built. Variants 1 to 9 all make this call at this point.
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(1), items, panel)
                ' Label A is the first fixed label built after LayoutDefault.
                items(ConstantHashValue(218)) = panel.BuildLabelA()
                ' Label C comes second, as in every variant.
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                ' The default format sits between the labels, unchanged.
                items(ConstantHashValue(471)) = panel.FormatDefault()
                ' Label B follows the default format.
                items(ConstantHashValue(27)) = panel.BuildLabelB()
                ' Heading C closes the fixed labels before SavePage.
                items(ConstantHashValue(136)) = panel.TextHeadingC()
                ' SavePage comes right before the title margins.
                panel.SavePage()
                ' The title margins are the same as in variant 0.
                panel.SetMargins(ConstantHashValue(339), ConstantHashValue(206))
                ' Five title rows here. All of them pass ConstantHashValue(15) as the second
                ' value, and slot ConstantHashValue(72) holds a title only in variants 1 to 9.
                items(ConstantHashValue(65)) = panel.MakeTitle(GetText(324892), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Footer 42 repeats title 180's text.
                items(ConstantHashValue(180)) = panel.MakeTitle(GetText(277249), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title 120 uses GetText(333771) in variants 1 to 9.
                items(ConstantHashValue(120)) = panel.MakeTitle(GetText(333771), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title 472 uses GetText(331837). Footer 474 repeats that text later in this
                ' variant.
                items(ConstantHashValue(472)) = panel.MakeTitle(GetText(331837), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title 72, with GetText(331799), is built only in variants 1 to 9 and is the last
                ' title here.
                items(ConstantHashValue(72)) = panel.MakeTitle(GetText(331799), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Slot 307 follows the titles as in every variant.
                items(ConstantHashValue(307)) = panel.FormatPlain(GetText(324602))
                ' Slot 48 is identical in every variant and comes just before the grid call.
                items(ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(324555), GetText(314564), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' LayoutGridB takes ConstantHashValue(1271) and a last argument of
                ' ConstantHashValue(1), where variant 0's grid call passes ConstantHashValue(1398)
                ' and ConstantHashValue(8). It runs after the title slots and slot 48 are filled.
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(1271), items, panel, ConstantHashValue(85), ConstantHashValue(1))
                ' The fourth offset call is unchanged.
                panel.SetOffset(ConstantHashValue(218), ConstantHashValue(584))
                ' Slot 49 sits between the offset and SavePage.
                items(ConstantHashValue(49)) = panel.FormatPlain(GetText(314638))
                ' This SavePage has no SetMargins after it, as in variant 0.
                panel.SavePage()
                ' Slot 111 is the same as in every variant.
                items(ConstantHashValue(111)) = panel.BuildLabelTextBasic(GetText(314796), ConstantHashValue(0), ConstantHashValue(1272))
                ' Slot 45 is the same as in every variant.
                items(ConstantHashValue(45)) = panel.BuildIndexedButtonBasic()
                ' This group holds only slot 340.
                panel.BeginGroup()
                ' Slot 340 is the same as in every variant.
                items(ConstantHashValue(340)) = panel.BuildLabelTextOffset(GetText(314822), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                ' This closes slot 340's group.
                panel.EndGroup()
                ' The second visibility call is the same as in variant 0.
                panel.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                ' Slot 64's heading comes before SavePage.
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                ' This SavePage is paired with the footer margins.
                panel.SavePage()
                ' The footer margins are the same as in variant 0.
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                ' Four footer rows instead of two. Slots 474 and 657 hold footers only in variants
                ' 1 to 9.
                items(ConstantHashValue(41)) = panel.MakeFooter(GetText(324892), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Footer 42 repeats title 180's text.
                items(ConstantHashValue(42)) = panel.MakeFooter(GetText(277249), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Footer 474 repeats title 472's text, GetText(331837).
                items(ConstantHashValue(474)) = panel.MakeFooter(GetText(331837), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Footer 657 uses GetText(332124), a key that appears only in the footers of slot
                ' 657.
                items(ConstantHashValue(657)) = panel.MakeFooter(GetText(332124), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Slot 121 sits between the footers and SavePage.
                items(ConstantHashValue(121)) = panel.FormatPlain(GetText(314935))
                ' This SavePage comes right before the final margins.
                panel.SavePage()
                ' The final margins use ConstantHashValue(32) where variant 0 uses
                ' ConstantHashValue(303).
                panel.SetMargins(ConstantHashValue(32), ConstantHashValue(116))
                ' Four full buttons of type 7 come first. They take two text keys and no id
                ' arguments.
                items(ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332339), GetText(315083))
                ' Slot 194, with GetText(332297) and GetText(332355), is filled only in variants 1
                ' to 9.
                items(ConstantHashValue(194)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332297), GetText(332355))
                ' Slot 55's second text GetText(330849) is also the label of range buttons 13 and
                ' 398.
                items(ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332427), GetText(330849))
                ' Slot 51's second text GetText(331543) is also the label of range buttons 14 and
                ' 520.
                items(ConstantHashValue(51)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332520), GetText(331543))
                ' BackupPage, RestorePage and LayoutColumns run before the next four buttons, and
                ' RestoreBackup runs after them. Only slots 563, 658, 115 and 60 fall inside this
                ' step. Each BackupPage in this method has exactly one matching RestoreBackup, and
                ' moving a button across either end changes which layout it receives.
                panel.BackupPage(ConstantHashValue(1) <> 0)
                ' RestorePage runs between BackupPage and LayoutColumns, and no control is built
                ' between the three calls.
                panel.RestorePage()
                ' LayoutColumns takes ConstantHashValue(136), ConstantHashValue(141) and
                ' ConstantHashValue(116). 136 also indexes the heading of slot 136, and 116 is the
                ' second argument of the final SetMargins just above.
                panel.LayoutColumns(ConstantHashValue(136), ConstantHashValue(141), ConstantHashValue(116))
                ' The four buttons inside the column step share the last argument
                ' ConstantHashValue(223). Slots 115 and 60 repeat the text pairs used by variant 0
                ' for the same slots.
                items(ConstantHashValue(563)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332576), GetText(332790), ConstantHashValue(703), ConstantHashValue(223))
                ' Slot 658 uses ConstantHashValue(704), next to slot 563's ConstantHashValue(703),
                ' and it sits inside the column step.
                items(ConstantHashValue(658)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(355507), GetText(355524), ConstantHashValue(704), ConstantHashValue(223))
                ' Slot 115 is built inside the column step here, while in variant 0 it is built
                ' directly after the margins.
                items(ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(277249), GetText(271861), ConstantHashValue(225), ConstantHashValue(223))
                ' Slot 60 is the last button inside the column step. The closing button in slot 52
                ' reuses its ConstantHashValue(1274).
                items(ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(271829), GetText(318879), ConstantHashValue(1274), ConstantHashValue(223))
                ' The column step ends here. The raw text and the closing buttons after it are
                ' placed the same way as in variant 0.
                panel.RestoreBackup(ConstantHashValue(1) <> 0)
                ' Slot 50's raw text comes right after the column step ends.
                items(ConstantHashValue(50)) = panel.FormatRaw(GetText(337258))
                ' Slot 52 is the same as in every variant.
                items(ConstantHashValue(52)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetText(337308), GetText(318879), ConstantHashValue(1274), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                ' Slot 53 is the same as in every variant.
                items(ConstantHashValue(53)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetText(337396), GetText(337380), ConstantHashValue(1275), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                ' Slot 271 is the last control of variant 1.
                items(ConstantHashValue(271)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetText(337372), GetText(337345), ConstantHashValue(1276), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                ' Variant 1 ends here. Every slot it wrote must fit the bound
                ' ConstantHashValue(454), while variants 2 to 9 allow up to
                ' ConstantHashValue(667).
                Return

            ' Variant 2 sets the list size shared by variants 2 to 9. Its prior section starts
            ' right after the range buttons with block A, before the caption-built option lists,
            ' and has four prior blocks and four report pairs. The design buttons use the height
            ' ConstantHashValue(316).
            Case 2
                title = GetText(253834)
                ' ConstantHashValue(667) is the bound for variants 2 to 9. In variant 0 the same
                ' lookup is an argument of text boxes 821 and 166 and of block D.
                lastIndex = ConstantHashValue(667)
                ' Slots used only by variants 2 to 9, such as 664, 748 and 265, must stay within
                ' this bound.
                ReDim items(lastIndex)
                ' The first visibility call with ConstantHashValue(728) is shared with variants 0,
                ' 1 and 3.
                panel.SetPageVisibility(ConstantHashValue(728), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                ' text4 holds the header part GetText(337507) until the first option-list caption
                ' replaces it.
                text4 = GetText(337507)
                ' The header caption is identical to variant 1's.
                caption = GetText(250646) & GetText(250740) & text4
                ' The header cell call is the same in every variant, apart from the caption.
                items(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(1244), panel.ResolveText(caption, ""), ConstantHashValue(137))
                ' In variants 2 to 9, ConstantHashValue(735) replaces variant 1's
                ' ConstantHashValue(1361) as the second argument of slots 204 and 164.
                items(ConstantHashValue(204)) = panel.BuildTextBox(GetText(250718), ConstantHashValue(735), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                ' Slot 821 is identical in variants 1 to 9.
                items(ConstantHashValue(821)) = panel.BuildTextBox(GetText(250814), ConstantHashValue(1245), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                ' Slot 164's text GetText(354564) is shared by variants 2 to 9.
                items(ConstantHashValue(164)) = panel.BuildTextBox(GetText(354564), ConstantHashValue(735), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                ' Slot 166's text GetText(354706) is shared by variants 2 to 9.
                items(ConstantHashValue(166)) = panel.BuildTextBox(GetText(354706), ConstantHashValue(1245), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                ' Slot 681 is the same as in every variant.
                items(ConstantHashValue(681)) = panel.FormatPlain(GetText(271624))
                ' GetText(354865) is slot 448's ResolveText key in variants 2 to 9.
                items(ConstantHashValue(448)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(271717), ConstantHashValue(0), ConstantHashValue(1246), ConstantHashValue(1247), panel.ResolveText(GetText(354865), ""), ConstantHashValue(945), ConstantHashValue(0), ConstantHashValue(339))
                ' Slot 295 is the same as in every variant.
                items(ConstantHashValue(295)) = panel.FormatPlain(GetText(271766))
                ' Both design buttons share the height ConstantHashValue(316). Slot 105's text
                ' GetText(354989) is reused by variants 3 to 9.
                items(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetText(271755), ConstantHashValue(0), ConstantHashValue(1278), ConstantHashValue(1279), "", ConstantHashValue(316))
                ' Slot 105's ids ConstantHashValue(1280) and ConstantHashValue(1281) recur in
                ' variants 3, 4 and 5.
                items(ConstantHashValue(105)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetText(354989), ConstantHashValue(0), ConstantHashValue(1280), ConstantHashValue(1281), "", ConstantHashValue(316))
                ' Slot 23 is the same as in every variant.
                items(ConstantHashValue(23)) = panel.FormatPlain(GetText(271861))
                ' Slot 272 is the same as in every variant.
                items(ConstantHashValue(272)) = panel.FormatPlain(GetText(271841))
                ' Slot 25 is the same as in variant 1.
                items(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetText(271829), GetText(340994), ConstantHashValue(174), ConstantHashValue(1250))
                ' Slot 24 keeps GetText(277500), as in variants 0, 1 and 6.
                items(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetText(277249), GetText(277500), ConstantHashValue(43), ConstantHashValue(176))
                ' position is set here because block A's closing button, slot
                ' ConstantHashValue(664), reads it before the option lists are built.
                position = ConstantHashValue(137)
                ' Slot 1009 is plain text GetText(355176) in variants 2 to 9.
                items(ConstantHashValue(1009)) = panel.FormatPlain(GetText(355176))
                ' Slot 118's tool button comes before the counted heading, as in variant 1.
                items(ConstantHashValue(118)) = panel.BuildToolButtonSimple(CType(ConstantHashValue(1), _ToolButton), ConstantHashValue(1185))
                ' Slot 1146 takes the counted heading in this variant. Slot 833 gets a raw heading
                ' further down.
                items(ConstantHashValue(1146)) = panel.FormatWithCount(GetText(356005), ConstantHashValue(1465))
                ' Block A of variants 2 to 9 starts with idA = ConstantHashValue(1475).
                idA = ConstantHashValue(1475)
                ' Block A's second argument is ConstantHashValue(454), which is also the list
                ' bound of variant 1 and the first argument of the first SetOffset.
                idB = ConstantHashValue(454)
                ' Block A's label GetText(356139) is the same in variants 2 to 9.
                label = GetText(356139)
                ' Block A's local for this variant.
                Dim priorA As PriorDistributionBuilder.BAPSubType
                ' Blocks A, B and C pass ConstantHashValue(1476) and block D passes
                ' ConstantHashValue(1478). The key is ConstantKeyValue(0) for all blocks except C,
                ' which here uses ConstantKeyValue(87).
                priorA.AddControls(idA, idB, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1476), ConstantKeyValue(0))
                ' The type-15 buttons of variants 2 to 5 use the second ids
                ' ConstantHashValue(1477), 1481, 1483, 1485 and 1486.
                items(ConstantHashValue(664)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(356129), GetText(293430), ConstantHashValue(1257), ConstantHashValue(1477), "", position, ConstantHashValue(0), ConstantHashValue(0))
                ' Slot 273 heads the first option list. The call matches variant 1's, but here it
                ' follows block A's closing button.
                items(ConstantHashValue(273)) = panel.FormatPlain(GetText(341093))
                ' The caption parts and their order match variant 1 exactly, so both variants
                ' produce the same list captions.
                text1 = GetText(341263)
                ' text2 is read only by the first caption.
                text2 = GetText(341357)
                ' text3 holds the third part of the first caption.
                text3 = GetText(341397)
                ' This overwrites text4's header part, which the header caption already used.
                text4 = GetText(341511)
                ' This caption is the same as variant 1's first caption.
                caption = text1 & GetText(250740) & text2 & GetText(250740) & text3 & GetText(250740) & text4
                ' Slot 518 repeats variant 1's call.
                items(ConstantHashValue(518)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetText(340304), GetText(340399) & caption, ConstantHashValue(264))
                ' Slot 8 is the only range button of type ConstantHashValue(458) whose last
                ' argument is ConstantHashValue(641).
                items(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(340715), GetText(340862), ConstantHashValue(330), ConstantHashValue(641))
                ' Slot 398 below copies slot 13.
                items(ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(330849), GetText(340862), ConstantHashValue(330), ConstantHashValue(670))
                ' Slot 520 below copies slot 14.
                items(ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(331543), GetText(340862), ConstantHashValue(330), ConstantHashValue(671))
                ' Slot 521 below differs from slot 17 only in its last argument.
                items(ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetText(331520), GetText(331613), ConstantHashValue(645), ConstantHashValue(646))
                ' Slot 519 has no copy in the second list.
                items(ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantHashValue(88), _RangeType), GetText(331603), GetText(340862), ConstantHashValue(330), ConstantHashValue(672))
                ' Slot 522 below differs from slot 71 only in its last argument.
                items(ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetText(329770), GetText(329751), ConstantHashValue(649), ConstantHashValue(650))
                ' text1 is overwritten for the second caption.
                text1 = GetText(329730)
                text3 = GetText(329825)
                text4 = GetText(329808)
                text5 = GetText(329918)
                ' The second caption leaves out text2.
                caption = text1 & GetText(250740) & text3 & GetText(250740) & text4 & GetText(250740) & text5
                ' Slot 152 repeats variant 1's call, including the shared size
                ' ConstantHashValue(264).
                items(ConstantHashValue(152)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetText(329944), GetText(340399) & caption, ConstantHashValue(264))
                ' Same call as slot 13.
                items(ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(330849), GetText(340862), ConstantHashValue(330), ConstantHashValue(670))
                ' Same call as slot 14.
                items(ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(331543), GetText(340862), ConstantHashValue(330), ConstantHashValue(671))
                ' Like slot 17, but ending with ConstantHashValue(651).
                items(ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetText(331520), GetText(331613), ConstantHashValue(645), ConstantHashValue(651))
                ' Like slot 71, but ending with ConstantHashValue(652).
                items(ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetText(329770), GetText(329751), ConstantHashValue(649), ConstantHashValue(652))
                ' Slot 282 follows the second option list here, where variant 0 places it after
                ' block B.
                items(ConstantHashValue(282)) = panel.FormatPlain(GetText(289448))
                ' Slot 2 is a type-7 button whose height argument is position. It therefore
                ' depends on position being set above, just as the type-15 buttons do.
                items(ConstantHashValue(265)) = panel.FormatRaw(GetText(355148))
                ' Slot 2 passes ConstantHashValue(1478) and ConstantHashValue(1479). Its second
                ' text GetText(331613) is also the second text of range buttons 17 and 521.
                items(ConstantHashValue(2)) = panel.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetText(353572), GetText(331613), ConstantHashValue(1478), ConstantHashValue(1479), position)
                ' In variants 2 to 9, slot 833 is raw text GetText(328748). Variant 1 passes that
                ' same key to FormatWithCount for this slot.
                items(ConstantHashValue(833)) = panel.FormatRaw(GetText(328748))
                ' Block B's first id ConstantHashValue(1480) is shared by variants 2 to 9.
                idB = ConstantHashValue(1480)
                ' ConstantHashValue(158) is again the second argument.
                idA = ConstantHashValue(158)
                ' The label GetText(328782) matches block A of variant 1.
                label = GetText(328782)
                ' Block B's local.
                Dim priorB As PriorDistributionBuilder.BAPSubType
                ' Block B uses the first-assigned id idB, as the shared rule requires.
                priorB.AddControls(idB, idA, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1476), ConstantKeyValue(0))
                ' Slot 739 closes block B with ConstantHashValue(1481) and uses the same texts as
                ' slot 739 in variant 1.
                items(ConstantHashValue(739)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(328847), GetText(289705), ConstantHashValue(1257), ConstantHashValue(1481), "", position, ConstantHashValue(0), ConstantHashValue(0))
                ' Slot 38 heads block C, matching variant 1's heading for block B.
                items(ConstantHashValue(38)) = panel.FormatRaw(GetText(329463))
                ' Block C's first id ConstantHashValue(1482) is shared by variants 2 to 9.
                idA = ConstantHashValue(1482)
                ' ConstantHashValue(353) is the second argument.
                idB = ConstantHashValue(353)
                ' The label GetText(329626) matches block B of variant 1.
                label = GetText(329626)
                ' Block C's local.
                Dim priorC As PriorDistributionBuilder.BAPSubType
                ' Only block C carries a nonzero key lookup in this variant.
                priorC.AddControls(idA, idB, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1476), ConstantKeyValue(87))
                ' Slot 332 closes block C with ConstantHashValue(1483).
                items(ConstantHashValue(332)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(329619), GetText(294697), ConstantHashValue(1257), ConstantHashValue(1483), "", position, ConstantHashValue(0), ConstantHashValue(0))
                ' Slot 523 uses the heading GetText(358852) for block D in variants 2 to 5.
                items(ConstantHashValue(523)) = panel.FormatRaw(GetText(358852))
                ' Block D's first id is ConstantHashValue(1484) in variants 2 to 5.
                idB = ConstantHashValue(1484)
                ' ConstantHashValue(735) is block D's second argument.
                idA = ConstantHashValue(735)
                ' Block D's label GetText(359069) is used in variants 2 to 5.
                label = GetText(359069)
                ' Block D's local.
                Dim priorD As PriorDistributionBuilder.BAPSubType
                ' Block D passes ConstantHashValue(1478), the same lookup given to slot 2 above.
                priorD.AddControls(idB, idA, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1478), ConstantKeyValue(0))
                ' Slot 747's second text GetText(275150) is the same key that slot 739 uses in
                ' variant 0.
                items(ConstantHashValue(747)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(359108), GetText(275150), ConstantHashValue(1257), ConstantHashValue(1485), "", position, ConstantHashValue(0), ConstantHashValue(0))
                ' Slot 329 is the same as in every variant.
                items(ConstantHashValue(329)) = panel.FormatRaw(GetText(293544))
                ' Slot 773 with ConstantHashValue(1486) is the last type-15 button in variants 2
                ' to 5.
                items(ConstantHashValue(773)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(293613), GetText(289395), ConstantHashValue(1257), ConstantHashValue(1486), "", position, ConstantHashValue(0), ConstantHashValue(0))
                ' The first offset call is unchanged.
                panel.SetOffset(ConstantHashValue(454), ConstantHashValue(137))
                ' Slot 21 is the same as in every variant.
                items(ConstantHashValue(21)) = panel.FormatPlain(GetText(293679))
                ' Slot 147 matches variant 1's.
                items(ConstantHashValue(147)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(293653), GetText(329751), ConstantHashValue(1262), ConstantHashValue(1263))
                ' Slot 44 matches variant 1's.
                items(ConstantHashValue(44)) = panel.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetText(327709), GetText(327928), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))
                ' The second offset call is unchanged.
                panel.SetOffset(ConstantHashValue(125), ConstantHashValue(137))
                ' Slot 107 is the same.
                items(ConstantHashValue(107)) = panel.FormatPlain(GetText(310355))
                ' Slot 20 is the same.
                items(ConstantHashValue(20)) = panel.FormatRaw(GetText(307458))
                ' Slot 213 is the same.
                items(ConstantHashValue(213)) = panel.BuildLabelTextBasic(GetText(307554), ConstantHashValue(1), ConstantHashValue(1266))
                ' Four report pairs. The pair in slots 198/199 is added in variants 2 to 9.
                items(ConstantHashValue(9)) = panel.FormatRaw(GetText(353924))
                ' Slot 112 is identical to variant 1's.
                items(ConstantHashValue(112)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(335018), ConstantHashValue(0), ConstantHashValue(1471), ConstantHashValue(1472), panel.ResolveText(GetText(295705), ""), ConstantHashValue(158), ConstantHashValue(0), ConstantHashValue(218))
                ' This group holds slot 10 only.
                panel.BeginGroup()
                ' Slot 10 is identical to variant 1's.
                items(ConstantHashValue(10)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(335181), "", ConstantHashValue(137), ConstantHashValue(765), ConstantHashValue(12))
                ' This closes slot 10's group.
                panel.EndGroup()
                ' Slot 113 is identical to variant 1's.
                items(ConstantHashValue(113)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(335392), ConstantHashValue(0), ConstantHashValue(1473), ConstantHashValue(1474), panel.ResolveText(GetText(302393), ""), ConstantHashValue(158), ConstantHashValue(0), ConstantHashValue(218))
                ' This group holds slot 19 only.
                panel.BeginGroup()
                ' Slot 19 is identical to variant 1's.
                items(ConstantHashValue(19)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(335577), "", ConstantHashValue(137), ConstantHashValue(765), ConstantHashValue(12))
                ' This closes slot 19's group.
                panel.EndGroup()
                ' Slot 198 uses the caption GetText(352437), the ids 1487 and 1488 and the
                ' ResolveText key GetText(352580), identically in variants 2 to 9.
                items(ConstantHashValue(198)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(352437), ConstantHashValue(0), ConstantHashValue(1487), ConstantHashValue(1488), panel.ResolveText(GetText(352580), ""), ConstantHashValue(158), ConstantHashValue(0), ConstantHashValue(218))
                ' This group holds slot 199 only.
                panel.BeginGroup()
                ' Slot 199 uses GetText(352727).
                items(ConstantHashValue(199)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(352727), "", ConstantHashValue(137), ConstantHashValue(765), ConstantHashValue(12))
                ' This closes slot 199's group.
                panel.EndGroup()
                ' Slot 221 uses the caption GetText(352717) and the ids 1489 and 1490 in variants
                ' 2 to 5.
                items(ConstantHashValue(221)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(352717), ConstantHashValue(0), ConstantHashValue(1489), ConstantHashValue(1490), panel.ResolveText(GetText(303010), ""), ConstantHashValue(158), ConstantHashValue(0), ConstantHashValue(218))
                ' This group holds slot 249 only.
                panel.BeginGroup()
                ' Slot 249 uses GetText(358267) in variants 2 to 5.
                items(ConstantHashValue(249)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(358267), "", ConstantHashValue(137), ConstantHashValue(765), ConstantHashValue(12))
                ' This closes the last report group.
                panel.EndGroup()
                ' The third offset call is unchanged.
                panel.SetOffset(ConstantHashValue(728), ConstantHashValue(206))
                ' Slot 304 is the same.
                items(ConstantHashValue(304)) = panel.FormatPlain(GetText(324758))
                ' Slot 3 is the same.
                items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetText(324840), ConstantHashValue(1), ConstantHashValue(207))
                ' The label for index ConstantHashValue(28).
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(28))
                ' This group holds only the default button.
                panel.BeginGroup()
                ' The default button.
                items(ConstantHashValue(28)) = panel.BuildDefaultButton()
                ' This closes the group before LayoutDefault.
                panel.EndGroup()
                ' LayoutDefault comes before the fixed labels, as in variant 1.
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(1), items, panel)
                ' Label A is built after LayoutDefault.
                items(ConstantHashValue(218)) = panel.BuildLabelA()
                ' Label C.
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                ' The default format.
                items(ConstantHashValue(471)) = panel.FormatDefault()
                ' Label B.
                items(ConstantHashValue(27)) = panel.BuildLabelB()
                ' Heading C.
                items(ConstantHashValue(136)) = panel.TextHeadingC()
                ' SavePage before the title margins.
                panel.SavePage()
                ' The title margins are unchanged.
                panel.SetMargins(ConstantHashValue(339), ConstantHashValue(206))
                ' Eight title rows, all passing ConstantHashValue(15). Slots 299, 274 and 748 are
                ' added to the five used by variant 1.
                items(ConstantHashValue(65)) = panel.MakeTitle(GetText(324892), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title 180.
                items(ConstantHashValue(180)) = panel.MakeTitle(GetText(277249), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title 120 with GetText(333771).
                items(ConstantHashValue(120)) = panel.MakeTitle(GetText(333771), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title 299 uses GetText(360344) in variants 2 to 9.
                items(ConstantHashValue(299)) = panel.MakeTitle(GetText(360344), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title 274 uses GetText(360405) in variants 2 to 5.
                items(ConstantHashValue(274)) = panel.MakeTitle(GetText(360405), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title 748 exists only in variants 2 to 9. It uses GetText(358403), except in
                ' variants 5 and 9.
                items(ConstantHashValue(748)) = panel.MakeTitle(GetText(358403), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title 472.
                items(ConstantHashValue(472)) = panel.MakeTitle(GetText(331837), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title 72.
                items(ConstantHashValue(72)) = panel.MakeTitle(GetText(331799), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Slot 307.
                items(ConstantHashValue(307)) = panel.FormatPlain(GetText(324602))
                ' Slot 48, just before the grid call.
                items(ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(324555), GetText(314564), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' The grid call must stay after the eighth title. With eight rows filled above, a
                ' row moved below it would be Nothing when the grid runs.
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(1271), items, panel, ConstantHashValue(85), ConstantHashValue(1))
                ' The fourth offset call is unchanged.
                panel.SetOffset(ConstantHashValue(218), ConstantHashValue(584))
                ' Slot 49.
                items(ConstantHashValue(49)) = panel.FormatPlain(GetText(314638))
                ' This SavePage is not followed by SetMargins.
                panel.SavePage()
                ' Slot 111.
                items(ConstantHashValue(111)) = panel.BuildLabelTextBasic(GetText(314796), ConstantHashValue(0), ConstantHashValue(1272))
                ' Slot 45.
                items(ConstantHashValue(45)) = panel.BuildIndexedButtonBasic()
                ' This group holds only slot 340.
                panel.BeginGroup()
                ' Slot 340.
                items(ConstantHashValue(340)) = panel.BuildLabelTextOffset(GetText(314822), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                ' This closes slot 340's group.
                panel.EndGroup()
                ' The second visibility call.
                panel.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                ' Slot 64.
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                ' This SavePage is paired with the footer margins.
                panel.SavePage()
                ' The footer margins.
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                ' Footer 41.
                items(ConstantHashValue(41)) = panel.MakeFooter(GetText(324892), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Footer 42.
                items(ConstantHashValue(42)) = panel.MakeFooter(GetText(277249), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Footer 474.
                items(ConstantHashValue(474)) = panel.MakeFooter(GetText(331837), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Footer 657.
                items(ConstantHashValue(657)) = panel.MakeFooter(GetText(332124), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Slot 121.
                items(ConstantHashValue(121)) = panel.FormatPlain(GetText(314935))
                ' SavePage before the final margins.
                panel.SavePage()
                ' The final margins are the same as variant 1's.
                panel.SetMargins(ConstantHashValue(32), ConstantHashValue(116))
                ' The final group matches variant 1 apart from the layout above. The backup and
                ' column step wraps the same four buttons.
                items(ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332339), GetText(315083))
                ' Slot 194 is the same as in variant 1.
                items(ConstantHashValue(194)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332297), GetText(332355))
                ' Slot 55 is the same as in variant 1.
                items(ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332427), GetText(330849))
                ' Slot 51 is the same as in variant 1.
                items(ConstantHashValue(51)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332520), GetText(331543))
                ' BackupPage opens the column step.
                panel.BackupPage(ConstantHashValue(1) <> 0)
                ' RestorePage.
                panel.RestorePage()
                ' LayoutColumns with the same three lookups as variant 1.
                panel.LayoutColumns(ConstantHashValue(136), ConstantHashValue(141), ConstantHashValue(116))
                ' Slot 563 is the first button inside the column step.
                items(ConstantHashValue(563)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332576), GetText(332790), ConstantHashValue(703), ConstantHashValue(223))
                ' Slot 658.
                items(ConstantHashValue(658)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(355507), GetText(355524), ConstantHashValue(704), ConstantHashValue(223))
                ' Slot 115.
                items(ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(277249), GetText(271861), ConstantHashValue(225), ConstantHashValue(223))
                ' Slot 60, the last button inside the step.
                items(ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(271829), GetText(318879), ConstantHashValue(1274), ConstantHashValue(223))
                ' RestoreBackup closes the step opened by the BackupPage above.
                panel.RestoreBackup(ConstantHashValue(1) <> 0)
                ' Slot 50.
                items(ConstantHashValue(50)) = panel.FormatRaw(GetText(337258))
                ' Slot 52.
                items(ConstantHashValue(52)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetText(337308), GetText(318879), ConstantHashValue(1274), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                ' Slot 53.
                items(ConstantHashValue(53)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetText(337396), GetText(337380), ConstantHashValue(1275), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                ' Slot 271, the last control of variant 2.
                items(ConstantHashValue(271)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetText(337372), GetText(337345), ConstantHashValue(1276), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                ' Variant 2 ends here with four prior blocks and four report pairs.
                Return

            ' Variant 3 matches variant 2 except for these differences: slot 6 uses
            ' GetText(352129) and passes ConstantHashValue(1) where the other design buttons pass
            ' zero; slot 105 passes the height ConstantHashValue(708); slot 24 uses
            ' GetText(346743); slot 2 changes text and ids; block C uses ConstantKeyValue(0).
            Case 3
                title = GetText(253834)
                ' Variant 3 uses the same bound as variant 2.
                lastIndex = ConstantHashValue(667)
                ' The ReDim starts variant 3 with an empty list of the same size as variant 2's.
                ReDim items(lastIndex)
                ' Variant 3 is the last variant that passes ConstantHashValue(728) to the first
                ' visibility call.
                panel.SetPageVisibility(ConstantHashValue(728), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                text4 = GetText(337507)
                caption = GetText(250646) & GetText(250740) & text4
                items(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(1244), panel.ResolveText(caption, ""), ConstantHashValue(137))
                items(ConstantHashValue(204)) = panel.BuildTextBox(GetText(250718), ConstantHashValue(735), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(821)) = panel.BuildTextBox(GetText(250814), ConstantHashValue(1245), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(164)) = panel.BuildTextBox(GetText(354564), ConstantHashValue(735), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(166)) = panel.BuildTextBox(GetText(354706), ConstantHashValue(1245), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(681)) = panel.FormatPlain(GetText(271624))
                ' Slot 448 is the same as in variant 2.
                items(ConstantHashValue(448)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(271717), ConstantHashValue(0), ConstantHashValue(1246), ConstantHashValue(1247), panel.ResolveText(GetText(354865), ""), ConstantHashValue(945), ConstantHashValue(0), ConstantHashValue(339))
                items(ConstantHashValue(295)) = panel.FormatPlain(GetText(271766))
                ' This is the only design button built this way in variants 3, 4, 7 and 8. Its
                ' second id is ConstantHashValue(1492) in variants 3 and 7 and
                ' ConstantHashValue(1496) in variants 4 and 8.
                items(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetText(352129), ConstantHashValue(1), ConstantHashValue(1491), ConstantHashValue(1492), "", ConstantHashValue(141))
                ' The height here, ConstantHashValue(708), is the same lookup that variants 6 to 9
                ' pass to SetPageVisibility.
                items(ConstantHashValue(105)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetText(354989), ConstantHashValue(0), ConstantHashValue(1280), ConstantHashValue(1281), "", ConstantHashValue(708))
                ' Slot 23 is unchanged.
                items(ConstantHashValue(23)) = panel.FormatPlain(GetText(271861))
                items(ConstantHashValue(272)) = panel.FormatPlain(GetText(271841))
                items(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetText(271829), GetText(340994), ConstantHashValue(174), ConstantHashValue(1250))
                ' From this variant on, slot 24 uses GetText(346743), except in variant 6.
                items(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetText(277249), GetText(346743), ConstantHashValue(43), ConstantHashValue(176))
                ' position is set before slot 664, its first reader here.
                position = ConstantHashValue(137)
                items(ConstantHashValue(1009)) = panel.FormatPlain(GetText(355176))
                items(ConstantHashValue(118)) = panel.BuildToolButtonSimple(CType(ConstantHashValue(1), _ToolButton), ConstantHashValue(1185))
                ' The counted heading in slot 1146 is unchanged from variant 2.
                items(ConstantHashValue(1146)) = panel.FormatWithCount(GetText(356005), ConstantHashValue(1465))
                idA = ConstantHashValue(1475)
                idB = ConstantHashValue(454)
                label = GetText(356139)
                Dim priorA As PriorDistributionBuilder.BAPSubType
                ' Block A is unchanged from variant 2.
                priorA.AddControls(idA, idB, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1476), ConstantKeyValue(0))
                ' Slot 664 is unchanged, with second id ConstantHashValue(1477).
                items(ConstantHashValue(664)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(356129), GetText(293430), ConstantHashValue(1257), ConstantHashValue(1477), "", position, ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(273)) = panel.FormatPlain(GetText(341093))
                text1 = GetText(341263)
                text2 = GetText(341357)
                text3 = GetText(341397)
                text4 = GetText(341511)
                caption = text1 & GetText(250740) & text2 & GetText(250740) & text3 & GetText(250740) & text4
                ' Slot 518 is unchanged.
                items(ConstantHashValue(518)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetText(340304), GetText(340399) & caption, ConstantHashValue(264))
                items(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(340715), GetText(340862), ConstantHashValue(330), ConstantHashValue(641))
                items(ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(330849), GetText(340862), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(331543), GetText(340862), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetText(331520), GetText(331613), ConstantHashValue(645), ConstantHashValue(646))
                items(ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantHashValue(88), _RangeType), GetText(331603), GetText(340862), ConstantHashValue(330), ConstantHashValue(672))
                items(ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetText(329770), GetText(329751), ConstantHashValue(649), ConstantHashValue(650))
                text1 = GetText(329730)
                text3 = GetText(329825)
                text4 = GetText(329808)
                text5 = GetText(329918)
                caption = text1 & GetText(250740) & text3 & GetText(250740) & text4 & GetText(250740) & text5
                ' Slot 152 is unchanged.
                items(ConstantHashValue(152)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetText(329944), GetText(340399) & caption, ConstantHashValue(264))
                items(ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(330849), GetText(340862), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(331543), GetText(340862), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetText(331520), GetText(331613), ConstantHashValue(645), ConstantHashValue(651))
                items(ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetText(329770), GetText(329751), ConstantHashValue(649), ConstantHashValue(652))
                items(ConstantHashValue(282)) = panel.FormatPlain(GetText(289448))
                ' Slot 2 takes ConstantHashValue(1493) and ConstantHashValue(1494) here. Variant 7
                ' repeats this exact pair.
                items(ConstantHashValue(265)) = panel.FormatRaw(GetText(347015))
                ' Slot 2 reads position as its height, so position must stay assigned above this
                ' line.
                items(ConstantHashValue(2)) = panel.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetText(345938), GetText(346061), ConstantHashValue(1493), ConstantHashValue(1494), position)
                items(ConstantHashValue(833)) = panel.FormatRaw(GetText(328748))
                idB = ConstantHashValue(1480)
                idA = ConstantHashValue(158)
                label = GetText(328782)
                Dim priorB As PriorDistributionBuilder.BAPSubType
                ' Block B is unchanged from variant 2.
                priorB.AddControls(idB, idA, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1476), ConstantKeyValue(0))
                ' Slot 739 uses ConstantHashValue(1481), as in variants 2, 4 and 5.
                items(ConstantHashValue(739)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(328847), GetText(289705), ConstantHashValue(1257), ConstantHashValue(1481), "", position, ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(38)) = panel.FormatRaw(GetText(329463))
                idA = ConstantHashValue(1482)
                idB = ConstantHashValue(353)
                label = GetText(329626)
                Dim priorC As PriorDistributionBuilder.BAPSubType
                ' In this variant all four prior blocks pass ConstantKeyValue(0).
                priorC.AddControls(idA, idB, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1476), ConstantKeyValue(0))
                items(ConstantHashValue(332)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(329619), GetText(294697), ConstantHashValue(1257), ConstantHashValue(1483), "", position, ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(523)) = panel.FormatRaw(GetText(358852))
                idB = ConstantHashValue(1484)
                idA = ConstantHashValue(735)
                label = GetText(359069)
                Dim priorD As PriorDistributionBuilder.BAPSubType
                ' Block D passes ConstantHashValue(1478), which in this variant is no longer
                ' shared with slot 2.
                priorD.AddControls(idB, idA, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1478), ConstantKeyValue(0))
                ' Slot 747 uses ConstantHashValue(1485).
                items(ConstantHashValue(747)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(359108), GetText(275150), ConstantHashValue(1257), ConstantHashValue(1485), "", position, ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(329)) = panel.FormatRaw(GetText(293544))
                ' Slot 773 uses ConstantHashValue(1486).
                items(ConstantHashValue(773)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(293613), GetText(289395), ConstantHashValue(1257), ConstantHashValue(1486), "", position, ConstantHashValue(0), ConstantHashValue(0))
                panel.SetOffset(ConstantHashValue(454), ConstantHashValue(137))
                items(ConstantHashValue(21)) = panel.FormatPlain(GetText(293679))
                items(ConstantHashValue(147)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(293653), GetText(329751), ConstantHashValue(1262), ConstantHashValue(1263))
                items(ConstantHashValue(44)) = panel.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetText(327709), GetText(327928), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))
                panel.SetOffset(ConstantHashValue(125), ConstantHashValue(137))
                items(ConstantHashValue(107)) = panel.FormatPlain(GetText(310355))
                items(ConstantHashValue(20)) = panel.FormatRaw(GetText(307458))
                items(ConstantHashValue(213)) = panel.BuildLabelTextBasic(GetText(307554), ConstantHashValue(1), ConstantHashValue(1266))
                ' The report heading GetText(353924) is the same as in variant 2.
                items(ConstantHashValue(9)) = panel.FormatRaw(GetText(353924))
                items(ConstantHashValue(112)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(335018), ConstantHashValue(0), ConstantHashValue(1471), ConstantHashValue(1472), panel.ResolveText(GetText(295705), ""), ConstantHashValue(158), ConstantHashValue(0), ConstantHashValue(218))
                panel.BeginGroup()
                items(ConstantHashValue(10)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(335181), "", ConstantHashValue(137), ConstantHashValue(765), ConstantHashValue(12))
                panel.EndGroup()
                items(ConstantHashValue(113)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(335392), ConstantHashValue(0), ConstantHashValue(1473), ConstantHashValue(1474), panel.ResolveText(GetText(302393), ""), ConstantHashValue(158), ConstantHashValue(0), ConstantHashValue(218))
                panel.BeginGroup()
                items(ConstantHashValue(19)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(335577), "", ConstantHashValue(137), ConstantHashValue(765), ConstantHashValue(12))
                panel.EndGroup()
                items(ConstantHashValue(198)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(352437), ConstantHashValue(0), ConstantHashValue(1487), ConstantHashValue(1488), panel.ResolveText(GetText(352580), ""), ConstantHashValue(158), ConstantHashValue(0), ConstantHashValue(218))
                panel.BeginGroup()
                items(ConstantHashValue(199)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(352727), "", ConstantHashValue(137), ConstantHashValue(765), ConstantHashValue(12))
                panel.EndGroup()
                items(ConstantHashValue(221)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(352717), ConstantHashValue(0), ConstantHashValue(1489), ConstantHashValue(1490), panel.ResolveText(GetText(303010), ""), ConstantHashValue(158), ConstantHashValue(0), ConstantHashValue(218))
                panel.BeginGroup()
                items(ConstantHashValue(249)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(358267), "", ConstantHashValue(137), ConstantHashValue(765), ConstantHashValue(12))
                panel.EndGroup()
                panel.SetOffset(ConstantHashValue(728), ConstantHashValue(206))
                items(ConstantHashValue(304)) = panel.FormatPlain(GetText(324758))
                items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetText(324840), ConstantHashValue(1), ConstantHashValue(207))
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(28))
                panel.BeginGroup()
                items(ConstantHashValue(28)) = panel.BuildDefaultButton()
                panel.EndGroup()
                ' LayoutDefault is in the same position as in variant 2.
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(1), items, panel)
                items(ConstantHashValue(218)) = panel.BuildLabelA()
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantHashValue(471)) = panel.FormatDefault()
                items(ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantHashValue(136)) = panel.TextHeadingC()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(339), ConstantHashValue(206))
                items(ConstantHashValue(65)) = panel.MakeTitle(GetText(324892), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(180)) = panel.MakeTitle(GetText(277249), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(120)) = panel.MakeTitle(GetText(333771), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title 299 is unchanged.
                items(ConstantHashValue(299)) = panel.MakeTitle(GetText(360344), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(274)) = panel.MakeTitle(GetText(360405), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title 748 uses GetText(358403).
                items(ConstantHashValue(748)) = panel.MakeTitle(GetText(358403), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(472)) = panel.MakeTitle(GetText(331837), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(72)) = panel.MakeTitle(GetText(331799), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(307)) = panel.FormatPlain(GetText(324602))
                items(ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(324555), GetText(314564), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' The grid call is unchanged from variant 2.
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(1271), items, panel, ConstantHashValue(85), ConstantHashValue(1))
                panel.SetOffset(ConstantHashValue(218), ConstantHashValue(584))
                items(ConstantHashValue(49)) = panel.FormatPlain(GetText(314638))
                panel.SavePage()
                items(ConstantHashValue(111)) = panel.BuildLabelTextBasic(GetText(314796), ConstantHashValue(0), ConstantHashValue(1272))
                items(ConstantHashValue(45)) = panel.BuildIndexedButtonBasic()
                panel.BeginGroup()
                items(ConstantHashValue(340)) = panel.BuildLabelTextOffset(GetText(314822), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                panel.EndGroup()
                panel.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                items(ConstantHashValue(41)) = panel.MakeFooter(GetText(324892), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(42)) = panel.MakeFooter(GetText(277249), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(474)) = panel.MakeFooter(GetText(331837), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(657)) = panel.MakeFooter(GetText(332124), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(121)) = panel.FormatPlain(GetText(314935))
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(32), ConstantHashValue(116))
                ' Slot 85's first text is GetText(332339), as in variants 1 to 4.
                items(ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332339), GetText(315083))
                items(ConstantHashValue(194)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332297), GetText(332355))
                items(ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332427), GetText(330849))
                items(ConstantHashValue(51)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332520), GetText(331543))
                ' BackupPage opens the column step.
                panel.BackupPage(ConstantHashValue(1) <> 0)
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(136), ConstantHashValue(141), ConstantHashValue(116))
                items(ConstantHashValue(563)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332576), GetText(332790), ConstantHashValue(703), ConstantHashValue(223))
                items(ConstantHashValue(658)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(355507), GetText(355524), ConstantHashValue(704), ConstantHashValue(223))
                items(ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(277249), GetText(271861), ConstantHashValue(225), ConstantHashValue(223))
                items(ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(271829), GetText(318879), ConstantHashValue(1274), ConstantHashValue(223))
                ' RestoreBackup closes it after four buttons.
                panel.RestoreBackup(ConstantHashValue(1) <> 0)
                items(ConstantHashValue(50)) = panel.FormatRaw(GetText(337258))
                items(ConstantHashValue(52)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetText(337308), GetText(318879), ConstantHashValue(1274), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                items(ConstantHashValue(53)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetText(337396), GetText(337380), ConstantHashValue(1275), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                items(ConstantHashValue(271)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetText(337372), GetText(337345), ConstantHashValue(1276), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                ' Variant 3 ends here.
                Return

            ' Variant 4 matches variant 3 except for these differences: SetPageVisibility takes
            ' ConstantHashValue(1495); slot 6 ends with ConstantHashValue(1496); slot 2 and its
            ' raw heading use other texts; block C uses ConstantKeyValue(89).
            Case 4
                title = GetText(253834)
                lastIndex = ConstantHashValue(667)
                ' The ReDim for variant 4 uses the shared bound.
                ReDim items(lastIndex)
                ' Only variants 4 and 5 pass ConstantHashValue(1495) here.
                panel.SetPageVisibility(ConstantHashValue(1495), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                text4 = GetText(337507)
                caption = GetText(250646) & GetText(250740) & text4
                items(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(1244), panel.ResolveText(caption, ""), ConstantHashValue(137))
                items(ConstantHashValue(204)) = panel.BuildTextBox(GetText(250718), ConstantHashValue(735), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(821)) = panel.BuildTextBox(GetText(250814), ConstantHashValue(1245), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(164)) = panel.BuildTextBox(GetText(354564), ConstantHashValue(735), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(166)) = panel.BuildTextBox(GetText(354706), ConstantHashValue(1245), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(681)) = panel.FormatPlain(GetText(271624))
                ' Slot 448 is unchanged.
                items(ConstantHashValue(448)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(271717), ConstantHashValue(0), ConstantHashValue(1246), ConstantHashValue(1247), panel.ResolveText(GetText(354865), ""), ConstantHashValue(945), ConstantHashValue(0), ConstantHashValue(339))
                items(ConstantHashValue(295)) = panel.FormatPlain(GetText(271766))
                ' The id ConstantHashValue(1496) here is the one variant 8 also uses.
                items(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetText(352129), ConstantHashValue(1), ConstantHashValue(1491), ConstantHashValue(1496), "", ConstantHashValue(141))
                ' Slot 105 is the same as in variant 3.
                items(ConstantHashValue(105)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetText(354989), ConstantHashValue(0), ConstantHashValue(1280), ConstantHashValue(1281), "", ConstantHashValue(708))
                items(ConstantHashValue(23)) = panel.FormatPlain(GetText(271861))
                items(ConstantHashValue(272)) = panel.FormatPlain(GetText(271841))
                items(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetText(271829), GetText(340994), ConstantHashValue(174), ConstantHashValue(1250))
                ' Slot 24 uses GetText(346743).
                items(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetText(277249), GetText(346743), ConstantHashValue(43), ConstantHashValue(176))
                position = ConstantHashValue(137)
                items(ConstantHashValue(1009)) = panel.FormatPlain(GetText(355176))
                items(ConstantHashValue(118)) = panel.BuildToolButtonSimple(CType(ConstantHashValue(1), _ToolButton), ConstantHashValue(1185))
                items(ConstantHashValue(1146)) = panel.FormatWithCount(GetText(356005), ConstantHashValue(1465))
                idA = ConstantHashValue(1475)
                idB = ConstantHashValue(454)
                label = GetText(356139)
                Dim priorA As PriorDistributionBuilder.BAPSubType
                ' Block A is unchanged.
                priorA.AddControls(idA, idB, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1476), ConstantKeyValue(0))
                ' Slot 664 is unchanged.
                items(ConstantHashValue(664)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(356129), GetText(293430), ConstantHashValue(1257), ConstantHashValue(1477), "", position, ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(273)) = panel.FormatPlain(GetText(341093))
                text1 = GetText(341263)
                text2 = GetText(341357)
                text3 = GetText(341397)
                text4 = GetText(341511)
                caption = text1 & GetText(250740) & text2 & GetText(250740) & text3 & GetText(250740) & text4
                items(ConstantHashValue(518)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetText(340304), GetText(340399) & caption, ConstantHashValue(264))
                items(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(340715), GetText(340862), ConstantHashValue(330), ConstantHashValue(641))
                items(ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(330849), GetText(340862), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(331543), GetText(340862), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetText(331520), GetText(331613), ConstantHashValue(645), ConstantHashValue(646))
                items(ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantHashValue(88), _RangeType), GetText(331603), GetText(340862), ConstantHashValue(330), ConstantHashValue(672))
                items(ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetText(329770), GetText(329751), ConstantHashValue(649), ConstantHashValue(650))
                text1 = GetText(329730)
                text3 = GetText(329825)
                text4 = GetText(329808)
                text5 = GetText(329918)
                caption = text1 & GetText(250740) & text3 & GetText(250740) & text4 & GetText(250740) & text5
                items(ConstantHashValue(152)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetText(329944), GetText(340399) & caption, ConstantHashValue(264))
                items(ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(330849), GetText(340862), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(331543), GetText(340862), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetText(331520), GetText(331613), ConstantHashValue(645), ConstantHashValue(651))
                items(ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetText(329770), GetText(329751), ConstantHashValue(649), ConstantHashValue(652))
                items(ConstantHashValue(282)) = panel.FormatPlain(GetText(289448))
                ' Slot 2 passes ConstantHashValue(1497) as its second id. Variant 8 builds this
                ' slot the same way.
                items(ConstantHashValue(265)) = panel.FormatRaw(GetText(363429))
                ' Slot 2 still reads position. It shares ConstantHashValue(1493) with variant 3's
                ' slot 2 but ends with ConstantHashValue(1497).
                items(ConstantHashValue(2)) = panel.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetText(363517), GetText(363479), ConstantHashValue(1493), ConstantHashValue(1497), position)
                items(ConstantHashValue(833)) = panel.FormatRaw(GetText(328748))
                idB = ConstantHashValue(1480)
                idA = ConstantHashValue(158)
                label = GetText(328782)
                Dim priorB As PriorDistributionBuilder.BAPSubType
                priorB.AddControls(idB, idA, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1476), ConstantKeyValue(0))
                ' Slot 739 is unchanged.
                items(ConstantHashValue(739)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(328847), GetText(289705), ConstantHashValue(1257), ConstantHashValue(1481), "", position, ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(38)) = panel.FormatRaw(GetText(329463))
                idA = ConstantHashValue(1482)
                idB = ConstantHashValue(353)
                label = GetText(329626)
                Dim priorC As PriorDistributionBuilder.BAPSubType
                ' ConstantKeyValue(89) on block C is shared by variants 4, 5, 8 and 9.
                priorC.AddControls(idA, idB, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1476), ConstantKeyValue(89))
                items(ConstantHashValue(332)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(329619), GetText(294697), ConstantHashValue(1257), ConstantHashValue(1483), "", position, ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(523)) = panel.FormatRaw(GetText(358852))
                idB = ConstantHashValue(1484)
                idA = ConstantHashValue(735)
                label = GetText(359069)
                Dim priorD As PriorDistributionBuilder.BAPSubType
                ' Block D is unchanged.
                priorD.AddControls(idB, idA, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1478), ConstantKeyValue(0))
                items(ConstantHashValue(747)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(359108), GetText(275150), ConstantHashValue(1257), ConstantHashValue(1485), "", position, ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(329)) = panel.FormatRaw(GetText(293544))
                items(ConstantHashValue(773)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(293613), GetText(289395), ConstantHashValue(1257), ConstantHashValue(1486), "", position, ConstantHashValue(0), ConstantHashValue(0))
                panel.SetOffset(ConstantHashValue(454), ConstantHashValue(137))
                items(ConstantHashValue(21)) = panel.FormatPlain(GetText(293679))
                items(ConstantHashValue(147)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(293653), GetText(329751), ConstantHashValue(1262), ConstantHashValue(1263))
                items(ConstantHashValue(44)) = panel.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetText(327709), GetText(327928), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))
                panel.SetOffset(ConstantHashValue(125), ConstantHashValue(137))
                items(ConstantHashValue(107)) = panel.FormatPlain(GetText(310355))
                items(ConstantHashValue(20)) = panel.FormatRaw(GetText(307458))
                items(ConstantHashValue(213)) = panel.BuildLabelTextBasic(GetText(307554), ConstantHashValue(1), ConstantHashValue(1266))
                ' The report heading is unchanged.
                items(ConstantHashValue(9)) = panel.FormatRaw(GetText(353924))
                items(ConstantHashValue(112)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(335018), ConstantHashValue(0), ConstantHashValue(1471), ConstantHashValue(1472), panel.ResolveText(GetText(295705), ""), ConstantHashValue(158), ConstantHashValue(0), ConstantHashValue(218))
                panel.BeginGroup()
                items(ConstantHashValue(10)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(335181), "", ConstantHashValue(137), ConstantHashValue(765), ConstantHashValue(12))
                panel.EndGroup()
                items(ConstantHashValue(113)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(335392), ConstantHashValue(0), ConstantHashValue(1473), ConstantHashValue(1474), panel.ResolveText(GetText(302393), ""), ConstantHashValue(158), ConstantHashValue(0), ConstantHashValue(218))
                panel.BeginGroup()
                items(ConstantHashValue(19)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(335577), "", ConstantHashValue(137), ConstantHashValue(765), ConstantHashValue(12))
                panel.EndGroup()
                items(ConstantHashValue(198)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(352437), ConstantHashValue(0), ConstantHashValue(1487), ConstantHashValue(1488), panel.ResolveText(GetText(352580), ""), ConstantHashValue(158), ConstantHashValue(0), ConstantHashValue(218))
                panel.BeginGroup()
                items(ConstantHashValue(199)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(352727), "", ConstantHashValue(137), ConstantHashValue(765), ConstantHashValue(12))
                panel.EndGroup()
                items(ConstantHashValue(221)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(352717), ConstantHashValue(0), ConstantHashValue(1489), ConstantHashValue(1490), panel.ResolveText(GetText(303010), ""), ConstantHashValue(158), ConstantHashValue(0), ConstantHashValue(218))
                panel.BeginGroup()
                items(ConstantHashValue(249)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(358267), "", ConstantHashValue(137), ConstantHashValue(765), ConstantHashValue(12))
                panel.EndGroup()
                panel.SetOffset(ConstantHashValue(728), ConstantHashValue(206))
                items(ConstantHashValue(304)) = panel.FormatPlain(GetText(324758))
                items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetText(324840), ConstantHashValue(1), ConstantHashValue(207))
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(28))
                panel.BeginGroup()
                items(ConstantHashValue(28)) = panel.BuildDefaultButton()
                panel.EndGroup()
                ' LayoutDefault is unchanged.
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(1), items, panel)
                items(ConstantHashValue(218)) = panel.BuildLabelA()
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantHashValue(471)) = panel.FormatDefault()
                items(ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantHashValue(136)) = panel.TextHeadingC()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(339), ConstantHashValue(206))
                items(ConstantHashValue(65)) = panel.MakeTitle(GetText(324892), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(180)) = panel.MakeTitle(GetText(277249), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(120)) = panel.MakeTitle(GetText(333771), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(299)) = panel.MakeTitle(GetText(360344), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(274)) = panel.MakeTitle(GetText(360405), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(748)) = panel.MakeTitle(GetText(358403), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(472)) = panel.MakeTitle(GetText(331837), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(72)) = panel.MakeTitle(GetText(331799), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(307)) = panel.FormatPlain(GetText(324602))
                items(ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(324555), GetText(314564), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' The grid call is unchanged.
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(1271), items, panel, ConstantHashValue(85), ConstantHashValue(1))
                panel.SetOffset(ConstantHashValue(218), ConstantHashValue(584))
                items(ConstantHashValue(49)) = panel.FormatPlain(GetText(314638))
                panel.SavePage()
                items(ConstantHashValue(111)) = panel.BuildLabelTextBasic(GetText(314796), ConstantHashValue(0), ConstantHashValue(1272))
                items(ConstantHashValue(45)) = panel.BuildIndexedButtonBasic()
                panel.BeginGroup()
                items(ConstantHashValue(340)) = panel.BuildLabelTextOffset(GetText(314822), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                panel.EndGroup()
                panel.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                items(ConstantHashValue(41)) = panel.MakeFooter(GetText(324892), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(42)) = panel.MakeFooter(GetText(277249), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(474)) = panel.MakeFooter(GetText(331837), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(657)) = panel.MakeFooter(GetText(332124), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(121)) = panel.FormatPlain(GetText(314935))
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(32), ConstantHashValue(116))
                ' Slot 85's first text is GetText(332339).
                items(ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332339), GetText(315083))
                items(ConstantHashValue(194)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332297), GetText(332355))
                items(ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332427), GetText(330849))
                items(ConstantHashValue(51)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332520), GetText(331543))
                ' BackupPage.
                panel.BackupPage(ConstantHashValue(1) <> 0)
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(136), ConstantHashValue(141), ConstantHashValue(116))
                items(ConstantHashValue(563)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332576), GetText(332790), ConstantHashValue(703), ConstantHashValue(223))
                items(ConstantHashValue(658)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(355507), GetText(355524), ConstantHashValue(704), ConstantHashValue(223))
                items(ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(277249), GetText(271861), ConstantHashValue(225), ConstantHashValue(223))
                items(ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(271829), GetText(318879), ConstantHashValue(1274), ConstantHashValue(223))
                ' RestoreBackup.
                panel.RestoreBackup(ConstantHashValue(1) <> 0)
                items(ConstantHashValue(50)) = panel.FormatRaw(GetText(337258))
                items(ConstantHashValue(52)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetText(337308), GetText(318879), ConstantHashValue(1274), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                items(ConstantHashValue(53)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetText(337396), GetText(337380), ConstantHashValue(1275), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                items(ConstantHashValue(271)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetText(337372), GetText(337345), ConstantHashValue(1276), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                ' Variant 4 ends here.
                Return

            ' Variant 5 matches variant 4 except for these differences: slot 6 is never assigned
            ' and stays Nothing; slot 2 becomes a range button with a second range button in slot
            ' ConstantHashValue(12); title 748 uses GetText(383475); the first final button uses
            ' GetText(382799).
            Case 5
                title = GetText(253834)
                lastIndex = ConstantHashValue(667)
                ' Variant 5 keeps the bound ConstantHashValue(667).
                ReDim items(lastIndex)
                ' The list size is the same as in the other variants even though one slot goes
                ' unused.
                panel.SetPageVisibility(ConstantHashValue(1495), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                text4 = GetText(337507)
                caption = GetText(250646) & GetText(250740) & text4
                items(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(1244), panel.ResolveText(caption, ""), ConstantHashValue(137))
                items(ConstantHashValue(204)) = panel.BuildTextBox(GetText(250718), ConstantHashValue(735), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(821)) = panel.BuildTextBox(GetText(250814), ConstantHashValue(1245), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(164)) = panel.BuildTextBox(GetText(354564), ConstantHashValue(735), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(166)) = panel.BuildTextBox(GetText(354706), ConstantHashValue(1245), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(681)) = panel.FormatPlain(GetText(271624))
                ' Slot 448 is unchanged.
                items(ConstantHashValue(448)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(271717), ConstantHashValue(0), ConstantHashValue(1246), ConstantHashValue(1247), panel.ResolveText(GetText(354865), ""), ConstantHashValue(945), ConstantHashValue(0), ConstantHashValue(339))
                items(ConstantHashValue(295)) = panel.FormatPlain(GetText(271766))
                ' Slot 105 is the only design button in this variant. Code that reads slot 6 for
                ' every variant will find Nothing here.
                items(ConstantHashValue(105)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetText(354989), ConstantHashValue(0), ConstantHashValue(1280), ConstantHashValue(1281), "", ConstantHashValue(708))
                items(ConstantHashValue(23)) = panel.FormatPlain(GetText(271861))
                items(ConstantHashValue(272)) = panel.FormatPlain(GetText(271841))
                items(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetText(271829), GetText(340994), ConstantHashValue(174), ConstantHashValue(1250))
                items(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetText(277249), GetText(346743), ConstantHashValue(43), ConstantHashValue(176))
                ' position is set although slot 2 no longer reads it. The type-15 buttons still
                ' need it.
                position = ConstantHashValue(137)
                items(ConstantHashValue(1009)) = panel.FormatPlain(GetText(355176))
                items(ConstantHashValue(118)) = panel.BuildToolButtonSimple(CType(ConstantHashValue(1), _ToolButton), ConstantHashValue(1185))
                items(ConstantHashValue(1146)) = panel.FormatWithCount(GetText(356005), ConstantHashValue(1465))
                idA = ConstantHashValue(1475)
                idB = ConstantHashValue(454)
                label = GetText(356139)
                Dim priorA As PriorDistributionBuilder.BAPSubType
                priorA.AddControls(idA, idB, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1476), ConstantKeyValue(0))
                ' Slot 664 is unchanged.
                items(ConstantHashValue(664)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(356129), GetText(293430), ConstantHashValue(1257), ConstantHashValue(1477), "", position, ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(273)) = panel.FormatPlain(GetText(341093))
                text1 = GetText(341263)
                text2 = GetText(341357)
                text3 = GetText(341397)
                text4 = GetText(341511)
                caption = text1 & GetText(250740) & text2 & GetText(250740) & text3 & GetText(250740) & text4
                items(ConstantHashValue(518)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetText(340304), GetText(340399) & caption, ConstantHashValue(264))
                items(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(340715), GetText(340862), ConstantHashValue(330), ConstantHashValue(641))
                items(ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(330849), GetText(340862), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(331543), GetText(340862), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetText(331520), GetText(331613), ConstantHashValue(645), ConstantHashValue(646))
                items(ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantHashValue(88), _RangeType), GetText(331603), GetText(340862), ConstantHashValue(330), ConstantHashValue(672))
                items(ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetText(329770), GetText(329751), ConstantHashValue(649), ConstantHashValue(650))
                text1 = GetText(329730)
                text3 = GetText(329825)
                text4 = GetText(329808)
                text5 = GetText(329918)
                caption = text1 & GetText(250740) & text3 & GetText(250740) & text4 & GetText(250740) & text5
                items(ConstantHashValue(152)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetText(329944), GetText(340399) & caption, ConstantHashValue(264))
                items(ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(330849), GetText(340862), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(331543), GetText(340862), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetText(331520), GetText(331613), ConstantHashValue(645), ConstantHashValue(651))
                items(ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetText(329770), GetText(329751), ConstantHashValue(649), ConstantHashValue(652))
                items(ConstantHashValue(282)) = panel.FormatPlain(GetText(289448))
                ' Two range buttons replace the single type-7 button in slot 2, so nothing in this
                ' block reads position. Slot ConstantHashValue(12) is filled only in variants 5
                ' and 9.
                items(ConstantHashValue(265)) = panel.FormatRaw(GetText(379503))
                ' Slot 2 is a range button of type ConstantHashValue(164), the same lookup that
                ' indexes text box slot 164.
                items(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(164), _RangeType), GetText(379566), GetText(379608), ConstantHashValue(1498), ConstantHashValue(1499))
                ' Slot 12 uses range type ConstantHashValue(98), the same lookup that indexes
                ' label C's slot. ConstantHashValue(12) also serves as the report button type.
                items(ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantHashValue(98), _RangeType), GetText(379700), GetText(379828), ConstantHashValue(1500), ConstantHashValue(1501))
                ' Slot 833's raw heading is unchanged.
                items(ConstantHashValue(833)) = panel.FormatRaw(GetText(328748))
                idB = ConstantHashValue(1480)
                idA = ConstantHashValue(158)
                label = GetText(328782)
                Dim priorB As PriorDistributionBuilder.BAPSubType
                priorB.AddControls(idB, idA, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1476), ConstantKeyValue(0))
                ' Slot 739 is unchanged.
                items(ConstantHashValue(739)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(328847), GetText(289705), ConstantHashValue(1257), ConstantHashValue(1481), "", position, ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(38)) = panel.FormatRaw(GetText(329463))
                idA = ConstantHashValue(1482)
                idB = ConstantHashValue(353)
                label = GetText(329626)
                Dim priorC As PriorDistributionBuilder.BAPSubType
                ' Block C uses ConstantKeyValue(89).
                priorC.AddControls(idA, idB, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1476), ConstantKeyValue(89))
                items(ConstantHashValue(332)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(329619), GetText(294697), ConstantHashValue(1257), ConstantHashValue(1483), "", position, ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(523)) = panel.FormatRaw(GetText(358852))
                idB = ConstantHashValue(1484)
                idA = ConstantHashValue(735)
                label = GetText(359069)
                Dim priorD As PriorDistributionBuilder.BAPSubType
                priorD.AddControls(idB, idA, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1478), ConstantKeyValue(0))
                items(ConstantHashValue(747)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(359108), GetText(275150), ConstantHashValue(1257), ConstantHashValue(1485), "", position, ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(329)) = panel.FormatRaw(GetText(293544))
                ' Slot 773 is unchanged.
                items(ConstantHashValue(773)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(293613), GetText(289395), ConstantHashValue(1257), ConstantHashValue(1486), "", position, ConstantHashValue(0), ConstantHashValue(0))
                panel.SetOffset(ConstantHashValue(454), ConstantHashValue(137))
                items(ConstantHashValue(21)) = panel.FormatPlain(GetText(293679))
                items(ConstantHashValue(147)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(293653), GetText(329751), ConstantHashValue(1262), ConstantHashValue(1263))
                items(ConstantHashValue(44)) = panel.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetText(327709), GetText(327928), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))
                panel.SetOffset(ConstantHashValue(125), ConstantHashValue(137))
                items(ConstantHashValue(107)) = panel.FormatPlain(GetText(310355))
                items(ConstantHashValue(20)) = panel.FormatRaw(GetText(307458))
                items(ConstantHashValue(213)) = panel.BuildLabelTextBasic(GetText(307554), ConstantHashValue(1), ConstantHashValue(1266))
                items(ConstantHashValue(9)) = panel.FormatRaw(GetText(353924))
                items(ConstantHashValue(112)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(335018), ConstantHashValue(0), ConstantHashValue(1471), ConstantHashValue(1472), panel.ResolveText(GetText(295705), ""), ConstantHashValue(158), ConstantHashValue(0), ConstantHashValue(218))
                panel.BeginGroup()
                items(ConstantHashValue(10)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(335181), "", ConstantHashValue(137), ConstantHashValue(765), ConstantHashValue(12))
                panel.EndGroup()
                items(ConstantHashValue(113)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(335392), ConstantHashValue(0), ConstantHashValue(1473), ConstantHashValue(1474), panel.ResolveText(GetText(302393), ""), ConstantHashValue(158), ConstantHashValue(0), ConstantHashValue(218))
                panel.BeginGroup()
                items(ConstantHashValue(19)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(335577), "", ConstantHashValue(137), ConstantHashValue(765), ConstantHashValue(12))
                panel.EndGroup()
                items(ConstantHashValue(198)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(352437), ConstantHashValue(0), ConstantHashValue(1487), ConstantHashValue(1488), panel.ResolveText(GetText(352580), ""), ConstantHashValue(158), ConstantHashValue(0), ConstantHashValue(218))
                panel.BeginGroup()
                items(ConstantHashValue(199)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(352727), "", ConstantHashValue(137), ConstantHashValue(765), ConstantHashValue(12))
                panel.EndGroup()
                items(ConstantHashValue(221)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(352717), ConstantHashValue(0), ConstantHashValue(1489), ConstantHashValue(1490), panel.ResolveText(GetText(303010), ""), ConstantHashValue(158), ConstantHashValue(0), ConstantHashValue(218))
                panel.BeginGroup()
                items(ConstantHashValue(249)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(358267), "", ConstantHashValue(137), ConstantHashValue(765), ConstantHashValue(12))
                panel.EndGroup()
                panel.SetOffset(ConstantHashValue(728), ConstantHashValue(206))
                items(ConstantHashValue(304)) = panel.FormatPlain(GetText(324758))
                items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetText(324840), ConstantHashValue(1), ConstantHashValue(207))
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(28))
                panel.BeginGroup()
                items(ConstantHashValue(28)) = panel.BuildDefaultButton()
                panel.EndGroup()
                ' LayoutDefault is unchanged.
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(1), items, panel)
                items(ConstantHashValue(218)) = panel.BuildLabelA()
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantHashValue(471)) = panel.FormatDefault()
                items(ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantHashValue(136)) = panel.TextHeadingC()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(339), ConstantHashValue(206))
                items(ConstantHashValue(65)) = panel.MakeTitle(GetText(324892), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(180)) = panel.MakeTitle(GetText(277249), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(120)) = panel.MakeTitle(GetText(333771), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(299)) = panel.MakeTitle(GetText(360344), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(274)) = panel.MakeTitle(GetText(360405), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title 748 takes GetText(383475) only in variants 5 and 9. Every other variant
                ' that has this title uses GetText(358403).
                items(ConstantHashValue(748)) = panel.MakeTitle(GetText(383475), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(472)) = panel.MakeTitle(GetText(331837), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(72)) = panel.MakeTitle(GetText(331799), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(307)) = panel.FormatPlain(GetText(324602))
                items(ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(324555), GetText(314564), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' The grid call is unchanged.
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(1271), items, panel, ConstantHashValue(85), ConstantHashValue(1))
                panel.SetOffset(ConstantHashValue(218), ConstantHashValue(584))
                items(ConstantHashValue(49)) = panel.FormatPlain(GetText(314638))
                panel.SavePage()
                items(ConstantHashValue(111)) = panel.BuildLabelTextBasic(GetText(314796), ConstantHashValue(0), ConstantHashValue(1272))
                items(ConstantHashValue(45)) = panel.BuildIndexedButtonBasic()
                panel.BeginGroup()
                items(ConstantHashValue(340)) = panel.BuildLabelTextOffset(GetText(314822), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                panel.EndGroup()
                panel.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                items(ConstantHashValue(41)) = panel.MakeFooter(GetText(324892), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(42)) = panel.MakeFooter(GetText(277249), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(474)) = panel.MakeFooter(GetText(331837), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(657)) = panel.MakeFooter(GetText(332124), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(121)) = panel.FormatPlain(GetText(314935))
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(32), ConstantHashValue(116))
                ' GetText(382799) as the first text of slot 85 is unique to this variant.
                items(ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(382799), GetText(315083))
                ' Slot 194 is unchanged.
                items(ConstantHashValue(194)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332297), GetText(332355))
                items(ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332427), GetText(330849))
                items(ConstantHashValue(51)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332520), GetText(331543))
                panel.BackupPage(ConstantHashValue(1) <> 0)
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(136), ConstantHashValue(141), ConstantHashValue(116))
                items(ConstantHashValue(563)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332576), GetText(332790), ConstantHashValue(703), ConstantHashValue(223))
                items(ConstantHashValue(658)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(355507), GetText(355524), ConstantHashValue(704), ConstantHashValue(223))
                items(ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(277249), GetText(271861), ConstantHashValue(225), ConstantHashValue(223))
                items(ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(271829), GetText(318879), ConstantHashValue(1274), ConstantHashValue(223))
                ' RestoreBackup.
                panel.RestoreBackup(ConstantHashValue(1) <> 0)
                items(ConstantHashValue(50)) = panel.FormatRaw(GetText(337258))
                items(ConstantHashValue(52)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetText(337308), GetText(318879), ConstantHashValue(1274), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                items(ConstantHashValue(53)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetText(337396), GetText(337380), ConstantHashValue(1275), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                items(ConstantHashValue(271)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetText(337372), GetText(337345), ConstantHashValue(1276), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                ' Variant 5 ends here with slot 6 still Nothing.
                Return

            ' Variant 6 matches variant 2 in structure, except for these differences:
            ' SetPageVisibility takes ConstantHashValue(708); both design buttons pass the height
            ' ConstantHashValue(265); slots 265 and 2 are never assigned; block D gets its own id
            ' and texts; the last report pair and one title change text.
            Case 6
                title = GetText(253834)
                ' Variant 6 uses the shared bound.
                lastIndex = ConstantHashValue(667)
                ReDim items(lastIndex)
                ' Variants 6 to 9 all pass ConstantHashValue(708) here.
                panel.SetPageVisibility(ConstantHashValue(708), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                text4 = GetText(337507)
                caption = GetText(250646) & GetText(250740) & text4
                items(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(1244), panel.ResolveText(caption, ""), ConstantHashValue(137))
                items(ConstantHashValue(204)) = panel.BuildTextBox(GetText(250718), ConstantHashValue(735), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(821)) = panel.BuildTextBox(GetText(250814), ConstantHashValue(1245), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(164)) = panel.BuildTextBox(GetText(354564), ConstantHashValue(735), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(166)) = panel.BuildTextBox(GetText(354706), ConstantHashValue(1245), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(681)) = panel.FormatPlain(GetText(271624))
                items(ConstantHashValue(448)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(271717), ConstantHashValue(0), ConstantHashValue(1246), ConstantHashValue(1247), panel.ResolveText(GetText(354865), ""), ConstantHashValue(945), ConstantHashValue(0), ConstantHashValue(339))
                items(ConstantHashValue(295)) = panel.FormatPlain(GetText(271766))
                ' Both design buttons share the height ConstantHashValue(265). Slot 105 passes
                ' ConstantHashValue(1) as its second argument with the ids 1504 and
                ' ConstantHashValue(424).
                items(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetText(271755), ConstantHashValue(0), ConstantHashValue(1502), ConstantHashValue(1503), "", ConstantHashValue(265))
                ' Slot 105's text GetText(402611) appears only in variant 6. Its height
                ' ConstantHashValue(265) is the same lookup as the slot this variant never fills.
                items(ConstantHashValue(105)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetText(402611), ConstantHashValue(1), ConstantHashValue(1504), ConstantHashValue(424), "", ConstantHashValue(265))
                items(ConstantHashValue(23)) = panel.FormatPlain(GetText(271861))
                items(ConstantHashValue(272)) = panel.FormatPlain(GetText(271841))
                items(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetText(271829), GetText(340994), ConstantHashValue(174), ConstantHashValue(1250))
                ' Slot 24 keeps GetText(277500).
                items(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetText(277249), GetText(277500), ConstantHashValue(43), ConstantHashValue(176))
                ' position is set for the type-15 buttons only.
                position = ConstantHashValue(137)
                items(ConstantHashValue(1009)) = panel.FormatPlain(GetText(355176))
                items(ConstantHashValue(118)) = panel.BuildToolButtonSimple(CType(ConstantHashValue(1), _ToolButton), ConstantHashValue(1185))
                items(ConstantHashValue(1146)) = panel.FormatWithCount(GetText(356005), ConstantHashValue(1465))
                idA = ConstantHashValue(1475)
                idB = ConstantHashValue(454)
                label = GetText(356139)
                Dim priorA As PriorDistributionBuilder.BAPSubType
                ' Block A is unchanged.
                priorA.AddControls(idA, idB, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1476), ConstantKeyValue(0))
                ' Variants 6 to 9 use the second ids ConstantHashValue(1505), 1506, 1507, 1509 and
                ' 1510 for their type-15 buttons.
                items(ConstantHashValue(664)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(356129), GetText(293430), ConstantHashValue(1257), ConstantHashValue(1505), "", position, ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(273)) = panel.FormatPlain(GetText(341093))
                text1 = GetText(341263)
                text2 = GetText(341357)
                text3 = GetText(341397)
                text4 = GetText(341511)
                caption = text1 & GetText(250740) & text2 & GetText(250740) & text3 & GetText(250740) & text4
                items(ConstantHashValue(518)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetText(340304), GetText(340399) & caption, ConstantHashValue(264))
                items(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(340715), GetText(340862), ConstantHashValue(330), ConstantHashValue(641))
                items(ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(330849), GetText(340862), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(331543), GetText(340862), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetText(331520), GetText(331613), ConstantHashValue(645), ConstantHashValue(646))
                items(ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantHashValue(88), _RangeType), GetText(331603), GetText(340862), ConstantHashValue(330), ConstantHashValue(672))
                items(ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetText(329770), GetText(329751), ConstantHashValue(649), ConstantHashValue(650))
                text1 = GetText(329730)
                text3 = GetText(329825)
                text4 = GetText(329808)
                text5 = GetText(329918)
                caption = text1 & GetText(250740) & text3 & GetText(250740) & text4 & GetText(250740) & text5
                items(ConstantHashValue(152)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetText(329944), GetText(340399) & caption, ConstantHashValue(264))
                items(ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(330849), GetText(340862), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(331543), GetText(340862), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetText(331520), GetText(331613), ConstantHashValue(645), ConstantHashValue(651))
                items(ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetText(329770), GetText(329751), ConstantHashValue(649), ConstantHashValue(652))
                ' After this heading the counted and prior section follows at once. Slots 265 and
                ' 2 stay Nothing in this variant.
                items(ConstantHashValue(282)) = panel.FormatPlain(GetText(289448))
                ' Slot 833's raw heading follows slot 282 directly.
                items(ConstantHashValue(833)) = panel.FormatRaw(GetText(328748))
                idB = ConstantHashValue(1480)
                idA = ConstantHashValue(158)
                label = GetText(328782)
                Dim priorB As PriorDistributionBuilder.BAPSubType
                priorB.AddControls(idB, idA, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1476), ConstantKeyValue(0))
                ' Slot 739 uses ConstantHashValue(1506).
                items(ConstantHashValue(739)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(328847), GetText(289705), ConstantHashValue(1257), ConstantHashValue(1506), "", position, ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(38)) = panel.FormatRaw(GetText(329463))
                idA = ConstantHashValue(1482)
                idB = ConstantHashValue(353)
                label = GetText(329626)
                Dim priorC As PriorDistributionBuilder.BAPSubType
                ' Block C uses ConstantKeyValue(87), as in variant 2.
                priorC.AddControls(idA, idB, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1476), ConstantKeyValue(87))
                items(ConstantHashValue(332)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(329619), GetText(294697), ConstantHashValue(1257), ConstantHashValue(1507), "", position, ConstantHashValue(0), ConstantHashValue(0))
                ' Block D in variants 6 to 9 uses idB = ConstantHashValue(1508) and its own
                ' heading and label. The id order still follows the first-assigned rule.
                items(ConstantHashValue(523)) = panel.FormatRaw(GetText(396000))
                ' Block D's first id changes to ConstantHashValue(1508).
                idB = ConstantHashValue(1508)
                ' ConstantHashValue(735) stays the second argument.
                idA = ConstantHashValue(735)
                ' Block D's label GetText(396146) is shared by variants 6 to 9.
                label = GetText(396146)
                ' Block D's local.
                Dim priorD As PriorDistributionBuilder.BAPSubType
                ' Block D passes ConstantHashValue(1478).
                priorD.AddControls(idB, idA, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1478), ConstantKeyValue(0))
                ' Slot 747's first text is GetText(396197).
                items(ConstantHashValue(747)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(396197), GetText(275150), ConstantHashValue(1257), ConstantHashValue(1509), "", position, ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(329)) = panel.FormatRaw(GetText(293544))
                items(ConstantHashValue(773)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(293613), GetText(289395), ConstantHashValue(1257), ConstantHashValue(1510), "", position, ConstantHashValue(0), ConstantHashValue(0))
                panel.SetOffset(ConstantHashValue(454), ConstantHashValue(137))
                items(ConstantHashValue(21)) = panel.FormatPlain(GetText(293679))
                items(ConstantHashValue(147)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(293653), GetText(329751), ConstantHashValue(1262), ConstantHashValue(1263))
                items(ConstantHashValue(44)) = panel.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetText(327709), GetText(327928), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))
                panel.SetOffset(ConstantHashValue(125), ConstantHashValue(137))
                items(ConstantHashValue(107)) = panel.FormatPlain(GetText(310355))
                items(ConstantHashValue(20)) = panel.FormatRaw(GetText(307458))
                items(ConstantHashValue(213)) = panel.BuildLabelTextBasic(GetText(307554), ConstantHashValue(1), ConstantHashValue(1266))
                ' The raw heading of the report section uses GetText(401310) only in this variant.
                items(ConstantHashValue(9)) = panel.FormatRaw(GetText(401310))
                items(ConstantHashValue(112)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(335018), ConstantHashValue(0), ConstantHashValue(1471), ConstantHashValue(1472), panel.ResolveText(GetText(295705), ""), ConstantHashValue(158), ConstantHashValue(0), ConstantHashValue(218))
                panel.BeginGroup()
                items(ConstantHashValue(10)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(335181), "", ConstantHashValue(137), ConstantHashValue(765), ConstantHashValue(12))
                panel.EndGroup()
                items(ConstantHashValue(113)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(335392), ConstantHashValue(0), ConstantHashValue(1473), ConstantHashValue(1474), panel.ResolveText(GetText(302393), ""), ConstantHashValue(158), ConstantHashValue(0), ConstantHashValue(218))
                panel.BeginGroup()
                items(ConstantHashValue(19)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(335577), "", ConstantHashValue(137), ConstantHashValue(765), ConstantHashValue(12))
                panel.EndGroup()
                items(ConstantHashValue(198)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(352437), ConstantHashValue(0), ConstantHashValue(1487), ConstantHashValue(1488), panel.ResolveText(GetText(352580), ""), ConstantHashValue(158), ConstantHashValue(0), ConstantHashValue(218))
                panel.BeginGroup()
                items(ConstantHashValue(199)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(352727), "", ConstantHashValue(137), ConstantHashValue(765), ConstantHashValue(12))
                panel.EndGroup()
                ' The last report pair in variants 6 to 9 uses GetText(400286) with the ids 1511
                ' and 1512, and its grouped button uses GetText(398580).
                items(ConstantHashValue(221)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(400286), ConstantHashValue(0), ConstantHashValue(1511), ConstantHashValue(1512), panel.ResolveText(GetText(303010), ""), ConstantHashValue(158), ConstantHashValue(0), ConstantHashValue(218))
                panel.BeginGroup()
                ' Slot 249 uses GetText(398580).
                items(ConstantHashValue(249)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(398580), "", ConstantHashValue(137), ConstantHashValue(765), ConstantHashValue(12))
                panel.EndGroup()
                panel.SetOffset(ConstantHashValue(728), ConstantHashValue(206))
                items(ConstantHashValue(304)) = panel.FormatPlain(GetText(324758))
                items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetText(324840), ConstantHashValue(1), ConstantHashValue(207))
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(28))
                panel.BeginGroup()
                items(ConstantHashValue(28)) = panel.BuildDefaultButton()
                panel.EndGroup()
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(1), items, panel)
                items(ConstantHashValue(218)) = panel.BuildLabelA()
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantHashValue(471)) = panel.FormatDefault()
                items(ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantHashValue(136)) = panel.TextHeadingC()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(339), ConstantHashValue(206))
                items(ConstantHashValue(65)) = panel.MakeTitle(GetText(324892), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(180)) = panel.MakeTitle(GetText(277249), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(120)) = panel.MakeTitle(GetText(333771), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(299)) = panel.MakeTitle(GetText(360344), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title 274 uses GetText(398935) in variants 6 to 9 and GetText(360405) in
                ' variants 2 to 5.
                items(ConstantHashValue(274)) = panel.MakeTitle(GetText(398935), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title 748 uses GetText(358403).
                items(ConstantHashValue(748)) = panel.MakeTitle(GetText(358403), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(472)) = panel.MakeTitle(GetText(331837), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(72)) = panel.MakeTitle(GetText(331799), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(307)) = panel.FormatPlain(GetText(324602))
                items(ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(324555), GetText(314564), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' The grid call is unchanged.
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(1271), items, panel, ConstantHashValue(85), ConstantHashValue(1))
                panel.SetOffset(ConstantHashValue(218), ConstantHashValue(584))
                items(ConstantHashValue(49)) = panel.FormatPlain(GetText(314638))
                panel.SavePage()
                items(ConstantHashValue(111)) = panel.BuildLabelTextBasic(GetText(314796), ConstantHashValue(0), ConstantHashValue(1272))
                items(ConstantHashValue(45)) = panel.BuildIndexedButtonBasic()
                panel.BeginGroup()
                items(ConstantHashValue(340)) = panel.BuildLabelTextOffset(GetText(314822), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                panel.EndGroup()
                panel.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                items(ConstantHashValue(41)) = panel.MakeFooter(GetText(324892), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(42)) = panel.MakeFooter(GetText(277249), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(474)) = panel.MakeFooter(GetText(331837), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(657)) = panel.MakeFooter(GetText(332124), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(121)) = panel.FormatPlain(GetText(314935))
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(32), ConstantHashValue(116))
                ' GetText(420949) as the first text of slot 85 is shared by variants 6, 7 and 8.
                items(ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(420949), GetText(315083))
                items(ConstantHashValue(194)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332297), GetText(332355))
                items(ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332427), GetText(330849))
                items(ConstantHashValue(51)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332520), GetText(331543))
                ' BackupPage.
                panel.BackupPage(ConstantHashValue(1) <> 0)
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(136), ConstantHashValue(141), ConstantHashValue(116))
                items(ConstantHashValue(563)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332576), GetText(332790), ConstantHashValue(703), ConstantHashValue(223))
                items(ConstantHashValue(658)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(355507), GetText(355524), ConstantHashValue(704), ConstantHashValue(223))
                items(ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(277249), GetText(271861), ConstantHashValue(225), ConstantHashValue(223))
                items(ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(271829), GetText(318879), ConstantHashValue(1274), ConstantHashValue(223))
                panel.RestoreBackup(ConstantHashValue(1) <> 0)
                items(ConstantHashValue(50)) = panel.FormatRaw(GetText(337258))
                items(ConstantHashValue(52)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetText(337308), GetText(318879), ConstantHashValue(1274), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                items(ConstantHashValue(53)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetText(337396), GetText(337380), ConstantHashValue(1275), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                items(ConstantHashValue(271)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetText(337372), GetText(337345), ConstantHashValue(1276), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                ' Variant 6 ends here with slots 265 and 2 still Nothing.
                Return

            ' Variant 7 matches variant 6 except for these differences: slot 6 is built as in
            ' variant 3; slot 105 passes the height ConstantHashValue(1290); slot 24 uses
            ' GetText(346743); slot 2 is restored as in variant 3; block C uses
            ' ConstantKeyValue(0); the report heading goes back to GetText(353924).
            Case 7
                title = GetText(253834)
                lastIndex = ConstantHashValue(667)
                ReDim items(lastIndex)
                ' The first visibility call uses ConstantHashValue(708).
                panel.SetPageVisibility(ConstantHashValue(708), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                text4 = GetText(337507)
                caption = GetText(250646) & GetText(250740) & text4
                items(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(1244), panel.ResolveText(caption, ""), ConstantHashValue(137))
                items(ConstantHashValue(204)) = panel.BuildTextBox(GetText(250718), ConstantHashValue(735), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(821)) = panel.BuildTextBox(GetText(250814), ConstantHashValue(1245), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(164)) = panel.BuildTextBox(GetText(354564), ConstantHashValue(735), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(166)) = panel.BuildTextBox(GetText(354706), ConstantHashValue(1245), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(681)) = panel.FormatPlain(GetText(271624))
                items(ConstantHashValue(448)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(271717), ConstantHashValue(0), ConstantHashValue(1246), ConstantHashValue(1247), panel.ResolveText(GetText(354865), ""), ConstantHashValue(945), ConstantHashValue(0), ConstantHashValue(339))
                items(ConstantHashValue(295)) = panel.FormatPlain(GetText(271766))
                ' Slot 6 is identical to variant 3's.
                items(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetText(352129), ConstantHashValue(1), ConstantHashValue(1491), ConstantHashValue(1492), "", ConstantHashValue(141))
                ' ConstantHashValue(1513), ConstantHashValue(411) and the height
                ' ConstantHashValue(1290) appear together in variants 7, 8 and 9.
                items(ConstantHashValue(105)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetText(354989), ConstantHashValue(0), ConstantHashValue(1513), ConstantHashValue(411), "", ConstantHashValue(1290))
                items(ConstantHashValue(23)) = panel.FormatPlain(GetText(271861))
                items(ConstantHashValue(272)) = panel.FormatPlain(GetText(271841))
                items(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetText(271829), GetText(340994), ConstantHashValue(174), ConstantHashValue(1250))
                ' Slot 24 uses GetText(346743).
                items(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetText(277249), GetText(346743), ConstantHashValue(43), ConstantHashValue(176))
                position = ConstantHashValue(137)
                items(ConstantHashValue(1009)) = panel.FormatPlain(GetText(355176))
                items(ConstantHashValue(118)) = panel.BuildToolButtonSimple(CType(ConstantHashValue(1), _ToolButton), ConstantHashValue(1185))
                items(ConstantHashValue(1146)) = panel.FormatWithCount(GetText(356005), ConstantHashValue(1465))
                idA = ConstantHashValue(1475)
                idB = ConstantHashValue(454)
                label = GetText(356139)
                Dim priorA As PriorDistributionBuilder.BAPSubType
                priorA.AddControls(idA, idB, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1476), ConstantKeyValue(0))
                ' Slot 664 uses ConstantHashValue(1505).
                items(ConstantHashValue(664)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(356129), GetText(293430), ConstantHashValue(1257), ConstantHashValue(1505), "", position, ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(273)) = panel.FormatPlain(GetText(341093))
                text1 = GetText(341263)
                text2 = GetText(341357)
                text3 = GetText(341397)
                text4 = GetText(341511)
                caption = text1 & GetText(250740) & text2 & GetText(250740) & text3 & GetText(250740) & text4
                items(ConstantHashValue(518)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetText(340304), GetText(340399) & caption, ConstantHashValue(264))
                items(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(340715), GetText(340862), ConstantHashValue(330), ConstantHashValue(641))
                items(ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(330849), GetText(340862), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(331543), GetText(340862), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetText(331520), GetText(331613), ConstantHashValue(645), ConstantHashValue(646))
                items(ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantHashValue(88), _RangeType), GetText(331603), GetText(340862), ConstantHashValue(330), ConstantHashValue(672))
                items(ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetText(329770), GetText(329751), ConstantHashValue(649), ConstantHashValue(650))
                text1 = GetText(329730)
                text3 = GetText(329825)
                text4 = GetText(329808)
                text5 = GetText(329918)
                caption = text1 & GetText(250740) & text3 & GetText(250740) & text4 & GetText(250740) & text5
                items(ConstantHashValue(152)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetText(329944), GetText(340399) & caption, ConstantHashValue(264))
                items(ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(330849), GetText(340862), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(331543), GetText(340862), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetText(331520), GetText(331613), ConstantHashValue(645), ConstantHashValue(651))
                items(ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetText(329770), GetText(329751), ConstantHashValue(649), ConstantHashValue(652))
                items(ConstantHashValue(282)) = panel.FormatPlain(GetText(289448))
                ' Slot 2 is built as in variant 3, so it again reads position as its height.
                items(ConstantHashValue(265)) = panel.FormatRaw(GetText(347015))
                ' Slot 2 is identical to variant 3's.
                items(ConstantHashValue(2)) = panel.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetText(345938), GetText(346061), ConstantHashValue(1493), ConstantHashValue(1494), position)
                items(ConstantHashValue(833)) = panel.FormatRaw(GetText(328748))
                idB = ConstantHashValue(1480)
                idA = ConstantHashValue(158)
                label = GetText(328782)
                Dim priorB As PriorDistributionBuilder.BAPSubType
                priorB.AddControls(idB, idA, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1476), ConstantKeyValue(0))
                ' Slot 739 uses ConstantHashValue(1506).
                items(ConstantHashValue(739)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(328847), GetText(289705), ConstantHashValue(1257), ConstantHashValue(1506), "", position, ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(38)) = panel.FormatRaw(GetText(329463))
                idA = ConstantHashValue(1482)
                idB = ConstantHashValue(353)
                label = GetText(329626)
                Dim priorC As PriorDistributionBuilder.BAPSubType
                ' All four prior blocks pass ConstantKeyValue(0) here, as in variant 3.
                priorC.AddControls(idA, idB, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1476), ConstantKeyValue(0))
                items(ConstantHashValue(332)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(329619), GetText(294697), ConstantHashValue(1257), ConstantHashValue(1507), "", position, ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(523)) = panel.FormatRaw(GetText(396000))
                idB = ConstantHashValue(1508)
                idA = ConstantHashValue(735)
                label = GetText(396146)
                Dim priorD As PriorDistributionBuilder.BAPSubType
                ' Block D is the same as in variant 6.
                priorD.AddControls(idB, idA, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1478), ConstantKeyValue(0))
                items(ConstantHashValue(747)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(396197), GetText(275150), ConstantHashValue(1257), ConstantHashValue(1509), "", position, ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(329)) = panel.FormatRaw(GetText(293544))
                items(ConstantHashValue(773)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(293613), GetText(289395), ConstantHashValue(1257), ConstantHashValue(1510), "", position, ConstantHashValue(0), ConstantHashValue(0))
                panel.SetOffset(ConstantHashValue(454), ConstantHashValue(137))
                items(ConstantHashValue(21)) = panel.FormatPlain(GetText(293679))
                items(ConstantHashValue(147)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(293653), GetText(329751), ConstantHashValue(1262), ConstantHashValue(1263))
                items(ConstantHashValue(44)) = panel.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetText(327709), GetText(327928), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))
                panel.SetOffset(ConstantHashValue(125), ConstantHashValue(137))
                items(ConstantHashValue(107)) = panel.FormatPlain(GetText(310355))
                items(ConstantHashValue(20)) = panel.FormatRaw(GetText(307458))
                items(ConstantHashValue(213)) = panel.BuildLabelTextBasic(GetText(307554), ConstantHashValue(1), ConstantHashValue(1266))
                ' The report heading goes back to GetText(353924).
                items(ConstantHashValue(9)) = panel.FormatRaw(GetText(353924))
                items(ConstantHashValue(112)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(335018), ConstantHashValue(0), ConstantHashValue(1471), ConstantHashValue(1472), panel.ResolveText(GetText(295705), ""), ConstantHashValue(158), ConstantHashValue(0), ConstantHashValue(218))
                panel.BeginGroup()
                items(ConstantHashValue(10)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(335181), "", ConstantHashValue(137), ConstantHashValue(765), ConstantHashValue(12))
                panel.EndGroup()
                items(ConstantHashValue(113)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(335392), ConstantHashValue(0), ConstantHashValue(1473), ConstantHashValue(1474), panel.ResolveText(GetText(302393), ""), ConstantHashValue(158), ConstantHashValue(0), ConstantHashValue(218))
                panel.BeginGroup()
                items(ConstantHashValue(19)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(335577), "", ConstantHashValue(137), ConstantHashValue(765), ConstantHashValue(12))
                panel.EndGroup()
                items(ConstantHashValue(198)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(352437), ConstantHashValue(0), ConstantHashValue(1487), ConstantHashValue(1488), panel.ResolveText(GetText(352580), ""), ConstantHashValue(158), ConstantHashValue(0), ConstantHashValue(218))
                panel.BeginGroup()
                items(ConstantHashValue(199)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(352727), "", ConstantHashValue(137), ConstantHashValue(765), ConstantHashValue(12))
                panel.EndGroup()
                ' Slot 221 is the same as in variant 6.
                items(ConstantHashValue(221)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(400286), ConstantHashValue(0), ConstantHashValue(1511), ConstantHashValue(1512), panel.ResolveText(GetText(303010), ""), ConstantHashValue(158), ConstantHashValue(0), ConstantHashValue(218))
                panel.BeginGroup()
                items(ConstantHashValue(249)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(398580), "", ConstantHashValue(137), ConstantHashValue(765), ConstantHashValue(12))
                panel.EndGroup()
                panel.SetOffset(ConstantHashValue(728), ConstantHashValue(206))
                items(ConstantHashValue(304)) = panel.FormatPlain(GetText(324758))
                items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetText(324840), ConstantHashValue(1), ConstantHashValue(207))
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(28))
                panel.BeginGroup()
                items(ConstantHashValue(28)) = panel.BuildDefaultButton()
                panel.EndGroup()
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(1), items, panel)
                items(ConstantHashValue(218)) = panel.BuildLabelA()
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantHashValue(471)) = panel.FormatDefault()
                items(ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantHashValue(136)) = panel.TextHeadingC()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(339), ConstantHashValue(206))
                items(ConstantHashValue(65)) = panel.MakeTitle(GetText(324892), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(180)) = panel.MakeTitle(GetText(277249), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(120)) = panel.MakeTitle(GetText(333771), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(299)) = panel.MakeTitle(GetText(360344), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title 274 uses GetText(398935).
                items(ConstantHashValue(274)) = panel.MakeTitle(GetText(398935), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(748)) = panel.MakeTitle(GetText(358403), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(472)) = panel.MakeTitle(GetText(331837), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(72)) = panel.MakeTitle(GetText(331799), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(307)) = panel.FormatPlain(GetText(324602))
                items(ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(324555), GetText(314564), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(1271), items, panel, ConstantHashValue(85), ConstantHashValue(1))
                panel.SetOffset(ConstantHashValue(218), ConstantHashValue(584))
                items(ConstantHashValue(49)) = panel.FormatPlain(GetText(314638))
                panel.SavePage()
                items(ConstantHashValue(111)) = panel.BuildLabelTextBasic(GetText(314796), ConstantHashValue(0), ConstantHashValue(1272))
                items(ConstantHashValue(45)) = panel.BuildIndexedButtonBasic()
                panel.BeginGroup()
                items(ConstantHashValue(340)) = panel.BuildLabelTextOffset(GetText(314822), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                panel.EndGroup()
                panel.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                items(ConstantHashValue(41)) = panel.MakeFooter(GetText(324892), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(42)) = panel.MakeFooter(GetText(277249), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(474)) = panel.MakeFooter(GetText(331837), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(657)) = panel.MakeFooter(GetText(332124), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(121)) = panel.FormatPlain(GetText(314935))
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(32), ConstantHashValue(116))
                ' Slot 85's first text is GetText(420949).
                items(ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(420949), GetText(315083))
                items(ConstantHashValue(194)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332297), GetText(332355))
                items(ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332427), GetText(330849))
                items(ConstantHashValue(51)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332520), GetText(331543))
                panel.BackupPage(ConstantHashValue(1) <> 0)
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(136), ConstantHashValue(141), ConstantHashValue(116))
                items(ConstantHashValue(563)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332576), GetText(332790), ConstantHashValue(703), ConstantHashValue(223))
                items(ConstantHashValue(658)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(355507), GetText(355524), ConstantHashValue(704), ConstantHashValue(223))
                items(ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(277249), GetText(271861), ConstantHashValue(225), ConstantHashValue(223))
                items(ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(271829), GetText(318879), ConstantHashValue(1274), ConstantHashValue(223))
                panel.RestoreBackup(ConstantHashValue(1) <> 0)
                items(ConstantHashValue(50)) = panel.FormatRaw(GetText(337258))
                items(ConstantHashValue(52)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetText(337308), GetText(318879), ConstantHashValue(1274), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                items(ConstantHashValue(53)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetText(337396), GetText(337380), ConstantHashValue(1275), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                items(ConstantHashValue(271)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetText(337372), GetText(337345), ConstantHashValue(1276), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                ' Variant 7 ends here.
                Return

            ' Variant 8 matches variant 7 except for these differences: slot 6 ends with
            ' ConstantHashValue(1496); slot 2 and its raw heading are built as in variant 4; block
            ' C uses ConstantKeyValue(89).
            Case 8
                title = GetText(253834)
                lastIndex = ConstantHashValue(667)
                ReDim items(lastIndex)
                ' The first visibility call uses ConstantHashValue(708).
                panel.SetPageVisibility(ConstantHashValue(708), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                text4 = GetText(337507)
                caption = GetText(250646) & GetText(250740) & text4
                items(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(1244), panel.ResolveText(caption, ""), ConstantHashValue(137))
                items(ConstantHashValue(204)) = panel.BuildTextBox(GetText(250718), ConstantHashValue(735), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(821)) = panel.BuildTextBox(GetText(250814), ConstantHashValue(1245), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(164)) = panel.BuildTextBox(GetText(354564), ConstantHashValue(735), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(166)) = panel.BuildTextBox(GetText(354706), ConstantHashValue(1245), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(681)) = panel.FormatPlain(GetText(271624))
                items(ConstantHashValue(448)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(271717), ConstantHashValue(0), ConstantHashValue(1246), ConstantHashValue(1247), panel.ResolveText(GetText(354865), ""), ConstantHashValue(945), ConstantHashValue(0), ConstantHashValue(339))
                items(ConstantHashValue(295)) = panel.FormatPlain(GetText(271766))
                ' This slot-6 call is the same as variant 4's.
                items(ConstantHashValue(6)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetText(352129), ConstantHashValue(1), ConstantHashValue(1491), ConstantHashValue(1496), "", ConstantHashValue(141))
                ' Slot 105 is identical to variant 7's.
                items(ConstantHashValue(105)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetText(354989), ConstantHashValue(0), ConstantHashValue(1513), ConstantHashValue(411), "", ConstantHashValue(1290))
                items(ConstantHashValue(23)) = panel.FormatPlain(GetText(271861))
                items(ConstantHashValue(272)) = panel.FormatPlain(GetText(271841))
                items(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetText(271829), GetText(340994), ConstantHashValue(174), ConstantHashValue(1250))
                items(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetText(277249), GetText(346743), ConstantHashValue(43), ConstantHashValue(176))
                position = ConstantHashValue(137)
                items(ConstantHashValue(1009)) = panel.FormatPlain(GetText(355176))
                items(ConstantHashValue(118)) = panel.BuildToolButtonSimple(CType(ConstantHashValue(1), _ToolButton), ConstantHashValue(1185))
                items(ConstantHashValue(1146)) = panel.FormatWithCount(GetText(356005), ConstantHashValue(1465))
                idA = ConstantHashValue(1475)
                idB = ConstantHashValue(454)
                label = GetText(356139)
                Dim priorA As PriorDistributionBuilder.BAPSubType
                priorA.AddControls(idA, idB, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1476), ConstantKeyValue(0))
                ' Slot 664 uses ConstantHashValue(1505).
                items(ConstantHashValue(664)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(356129), GetText(293430), ConstantHashValue(1257), ConstantHashValue(1505), "", position, ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(273)) = panel.FormatPlain(GetText(341093))
                text1 = GetText(341263)
                text2 = GetText(341357)
                text3 = GetText(341397)
                text4 = GetText(341511)
                caption = text1 & GetText(250740) & text2 & GetText(250740) & text3 & GetText(250740) & text4
                items(ConstantHashValue(518)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetText(340304), GetText(340399) & caption, ConstantHashValue(264))
                items(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(340715), GetText(340862), ConstantHashValue(330), ConstantHashValue(641))
                items(ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(330849), GetText(340862), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(331543), GetText(340862), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetText(331520), GetText(331613), ConstantHashValue(645), ConstantHashValue(646))
                items(ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantHashValue(88), _RangeType), GetText(331603), GetText(340862), ConstantHashValue(330), ConstantHashValue(672))
                items(ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetText(329770), GetText(329751), ConstantHashValue(649), ConstantHashValue(650))
                text1 = GetText(329730)
                text3 = GetText(329825)
                text4 = GetText(329808)
                text5 = GetText(329918)
                caption = text1 & GetText(250740) & text3 & GetText(250740) & text4 & GetText(250740) & text5
                items(ConstantHashValue(152)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetText(329944), GetText(340399) & caption, ConstantHashValue(264))
                items(ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(330849), GetText(340862), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(331543), GetText(340862), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetText(331520), GetText(331613), ConstantHashValue(645), ConstantHashValue(651))
                items(ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetText(329770), GetText(329751), ConstantHashValue(649), ConstantHashValue(652))
                items(ConstantHashValue(282)) = panel.FormatPlain(GetText(289448))
                ' Slot 2 and its heading are the same as in variant 4.
                items(ConstantHashValue(265)) = panel.FormatRaw(GetText(363429))
                ' Slot 2 is identical to variant 4's.
                items(ConstantHashValue(2)) = panel.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetText(363517), GetText(363479), ConstantHashValue(1493), ConstantHashValue(1497), position)
                items(ConstantHashValue(833)) = panel.FormatRaw(GetText(328748))
                idB = ConstantHashValue(1480)
                idA = ConstantHashValue(158)
                label = GetText(328782)
                Dim priorB As PriorDistributionBuilder.BAPSubType
                priorB.AddControls(idB, idA, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1476), ConstantKeyValue(0))
                ' Slot 739 uses ConstantHashValue(1506).
                items(ConstantHashValue(739)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(328847), GetText(289705), ConstantHashValue(1257), ConstantHashValue(1506), "", position, ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(38)) = panel.FormatRaw(GetText(329463))
                idA = ConstantHashValue(1482)
                idB = ConstantHashValue(353)
                label = GetText(329626)
                Dim priorC As PriorDistributionBuilder.BAPSubType
                ' ConstantKeyValue(89) on block C, as in variants 4, 5 and 9.
                priorC.AddControls(idA, idB, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1476), ConstantKeyValue(89))
                items(ConstantHashValue(332)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(329619), GetText(294697), ConstantHashValue(1257), ConstantHashValue(1507), "", position, ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(523)) = panel.FormatRaw(GetText(396000))
                idB = ConstantHashValue(1508)
                idA = ConstantHashValue(735)
                label = GetText(396146)
                Dim priorD As PriorDistributionBuilder.BAPSubType
                ' Block D is the same as in variant 7.
                priorD.AddControls(idB, idA, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1478), ConstantKeyValue(0))
                items(ConstantHashValue(747)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(396197), GetText(275150), ConstantHashValue(1257), ConstantHashValue(1509), "", position, ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(329)) = panel.FormatRaw(GetText(293544))
                items(ConstantHashValue(773)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(293613), GetText(289395), ConstantHashValue(1257), ConstantHashValue(1510), "", position, ConstantHashValue(0), ConstantHashValue(0))
                panel.SetOffset(ConstantHashValue(454), ConstantHashValue(137))
                items(ConstantHashValue(21)) = panel.FormatPlain(GetText(293679))
                items(ConstantHashValue(147)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(293653), GetText(329751), ConstantHashValue(1262), ConstantHashValue(1263))
                items(ConstantHashValue(44)) = panel.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetText(327709), GetText(327928), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))
                panel.SetOffset(ConstantHashValue(125), ConstantHashValue(137))
                items(ConstantHashValue(107)) = panel.FormatPlain(GetText(310355))
                items(ConstantHashValue(20)) = panel.FormatRaw(GetText(307458))
                items(ConstantHashValue(213)) = panel.BuildLabelTextBasic(GetText(307554), ConstantHashValue(1), ConstantHashValue(1266))
                items(ConstantHashValue(9)) = panel.FormatRaw(GetText(353924))
                items(ConstantHashValue(112)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(335018), ConstantHashValue(0), ConstantHashValue(1471), ConstantHashValue(1472), panel.ResolveText(GetText(295705), ""), ConstantHashValue(158), ConstantHashValue(0), ConstantHashValue(218))
                panel.BeginGroup()
                items(ConstantHashValue(10)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(335181), "", ConstantHashValue(137), ConstantHashValue(765), ConstantHashValue(12))
                panel.EndGroup()
                items(ConstantHashValue(113)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(335392), ConstantHashValue(0), ConstantHashValue(1473), ConstantHashValue(1474), panel.ResolveText(GetText(302393), ""), ConstantHashValue(158), ConstantHashValue(0), ConstantHashValue(218))
                panel.BeginGroup()
                items(ConstantHashValue(19)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(335577), "", ConstantHashValue(137), ConstantHashValue(765), ConstantHashValue(12))
                panel.EndGroup()
                items(ConstantHashValue(198)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(352437), ConstantHashValue(0), ConstantHashValue(1487), ConstantHashValue(1488), panel.ResolveText(GetText(352580), ""), ConstantHashValue(158), ConstantHashValue(0), ConstantHashValue(218))
                panel.BeginGroup()
                items(ConstantHashValue(199)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(352727), "", ConstantHashValue(137), ConstantHashValue(765), ConstantHashValue(12))
                panel.EndGroup()
                ' Slot 221 is the same as in variant 7.
                items(ConstantHashValue(221)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(400286), ConstantHashValue(0), ConstantHashValue(1511), ConstantHashValue(1512), panel.ResolveText(GetText(303010), ""), ConstantHashValue(158), ConstantHashValue(0), ConstantHashValue(218))
                panel.BeginGroup()
                items(ConstantHashValue(249)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(398580), "", ConstantHashValue(137), ConstantHashValue(765), ConstantHashValue(12))
                panel.EndGroup()
                panel.SetOffset(ConstantHashValue(728), ConstantHashValue(206))
                items(ConstantHashValue(304)) = panel.FormatPlain(GetText(324758))
                items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetText(324840), ConstantHashValue(1), ConstantHashValue(207))
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(28))
                panel.BeginGroup()
                items(ConstantHashValue(28)) = panel.BuildDefaultButton()
                panel.EndGroup()
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(1), items, panel)
                items(ConstantHashValue(218)) = panel.BuildLabelA()
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantHashValue(471)) = panel.FormatDefault()
                items(ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantHashValue(136)) = panel.TextHeadingC()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(339), ConstantHashValue(206))
                items(ConstantHashValue(65)) = panel.MakeTitle(GetText(324892), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(180)) = panel.MakeTitle(GetText(277249), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(120)) = panel.MakeTitle(GetText(333771), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(299)) = panel.MakeTitle(GetText(360344), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(274)) = panel.MakeTitle(GetText(398935), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title 748 uses GetText(358403).
                items(ConstantHashValue(748)) = panel.MakeTitle(GetText(358403), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(472)) = panel.MakeTitle(GetText(331837), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(72)) = panel.MakeTitle(GetText(331799), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(307)) = panel.FormatPlain(GetText(324602))
                items(ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(324555), GetText(314564), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(1271), items, panel, ConstantHashValue(85), ConstantHashValue(1))
                panel.SetOffset(ConstantHashValue(218), ConstantHashValue(584))
                items(ConstantHashValue(49)) = panel.FormatPlain(GetText(314638))
                panel.SavePage()
                items(ConstantHashValue(111)) = panel.BuildLabelTextBasic(GetText(314796), ConstantHashValue(0), ConstantHashValue(1272))
                items(ConstantHashValue(45)) = panel.BuildIndexedButtonBasic()
                panel.BeginGroup()
                items(ConstantHashValue(340)) = panel.BuildLabelTextOffset(GetText(314822), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                panel.EndGroup()
                panel.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                items(ConstantHashValue(41)) = panel.MakeFooter(GetText(324892), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(42)) = panel.MakeFooter(GetText(277249), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(474)) = panel.MakeFooter(GetText(331837), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(657)) = panel.MakeFooter(GetText(332124), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(121)) = panel.FormatPlain(GetText(314935))
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(32), ConstantHashValue(116))
                ' Slot 85 uses GetText(420949).
                items(ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(420949), GetText(315083))
                items(ConstantHashValue(194)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332297), GetText(332355))
                items(ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332427), GetText(330849))
                items(ConstantHashValue(51)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332520), GetText(331543))
                panel.BackupPage(ConstantHashValue(1) <> 0)
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(136), ConstantHashValue(141), ConstantHashValue(116))
                items(ConstantHashValue(563)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332576), GetText(332790), ConstantHashValue(703), ConstantHashValue(223))
                items(ConstantHashValue(658)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(355507), GetText(355524), ConstantHashValue(704), ConstantHashValue(223))
                items(ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(277249), GetText(271861), ConstantHashValue(225), ConstantHashValue(223))
                items(ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(271829), GetText(318879), ConstantHashValue(1274), ConstantHashValue(223))
                panel.RestoreBackup(ConstantHashValue(1) <> 0)
                items(ConstantHashValue(50)) = panel.FormatRaw(GetText(337258))
                items(ConstantHashValue(52)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetText(337308), GetText(318879), ConstantHashValue(1274), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                items(ConstantHashValue(53)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetText(337396), GetText(337380), ConstantHashValue(1275), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                items(ConstantHashValue(271)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetText(337372), GetText(337345), ConstantHashValue(1276), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                ' Variant 8 ends here.
                Return

            ' Variant 9 matches variant 8 except for these differences: slot 6 is never assigned;
            ' slots 2 and 12 are range buttons as in variant 5; title 748 uses GetText(383475);
            ' the first final button uses GetText(477663).
            Case 9
                title = GetText(253834)
                lastIndex = ConstantHashValue(667)
                ReDim items(lastIndex)
                ' The first visibility call uses ConstantHashValue(708).
                panel.SetPageVisibility(ConstantHashValue(708), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                text4 = GetText(337507)
                caption = GetText(250646) & GetText(250740) & text4
                items(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(0), ConstantHashValue(1244), panel.ResolveText(caption, ""), ConstantHashValue(137))
                items(ConstantHashValue(204)) = panel.BuildTextBox(GetText(250718), ConstantHashValue(735), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(821)) = panel.BuildTextBox(GetText(250814), ConstantHashValue(1245), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(164)) = panel.BuildTextBox(GetText(354564), ConstantHashValue(735), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(166)) = panel.BuildTextBox(GetText(354706), ConstantHashValue(1245), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                items(ConstantHashValue(681)) = panel.FormatPlain(GetText(271624))
                ' Slot 448 is unchanged.
                items(ConstantHashValue(448)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(271717), ConstantHashValue(0), ConstantHashValue(1246), ConstantHashValue(1247), panel.ResolveText(GetText(354865), ""), ConstantHashValue(945), ConstantHashValue(0), ConstantHashValue(339))
                items(ConstantHashValue(295)) = panel.FormatPlain(GetText(271766))
                ' Slot 105 is the only design button here, so slot 6 stays Nothing.
                items(ConstantHashValue(105)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetText(354989), ConstantHashValue(0), ConstantHashValue(1513), ConstantHashValue(411), "", ConstantHashValue(1290))
                items(ConstantHashValue(23)) = panel.FormatPlain(GetText(271861))
                items(ConstantHashValue(272)) = panel.FormatPlain(GetText(271841))
                items(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetText(271829), GetText(340994), ConstantHashValue(174), ConstantHashValue(1250))
                items(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetText(277249), GetText(346743), ConstantHashValue(43), ConstantHashValue(176))
                position = ConstantHashValue(137)
                items(ConstantHashValue(1009)) = panel.FormatPlain(GetText(355176))
                items(ConstantHashValue(118)) = panel.BuildToolButtonSimple(CType(ConstantHashValue(1), _ToolButton), ConstantHashValue(1185))
                items(ConstantHashValue(1146)) = panel.FormatWithCount(GetText(356005), ConstantHashValue(1465))
                idA = ConstantHashValue(1475)
                idB = ConstantHashValue(454)
                label = GetText(356139)
                Dim priorA As PriorDistributionBuilder.BAPSubType
                priorA.AddControls(idA, idB, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1476), ConstantKeyValue(0))
                ' Slot 664 uses ConstantHashValue(1505).
                items(ConstantHashValue(664)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(356129), GetText(293430), ConstantHashValue(1257), ConstantHashValue(1505), "", position, ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(273)) = panel.FormatPlain(GetText(341093))
                text1 = GetText(341263)
                text2 = GetText(341357)
                text3 = GetText(341397)
                text4 = GetText(341511)
                caption = text1 & GetText(250740) & text2 & GetText(250740) & text3 & GetText(250740) & text4
                items(ConstantHashValue(518)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetText(340304), GetText(340399) & caption, ConstantHashValue(264))
                items(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(340715), GetText(340862), ConstantHashValue(330), ConstantHashValue(641))
                items(ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(330849), GetText(340862), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(331543), GetText(340862), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetText(331520), GetText(331613), ConstantHashValue(645), ConstantHashValue(646))
                items(ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantHashValue(88), _RangeType), GetText(331603), GetText(340862), ConstantHashValue(330), ConstantHashValue(672))
                items(ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetText(329770), GetText(329751), ConstantHashValue(649), ConstantHashValue(650))
                text1 = GetText(329730)
                text3 = GetText(329825)
                text4 = GetText(329808)
                text5 = GetText(329918)
                caption = text1 & GetText(250740) & text3 & GetText(250740) & text4 & GetText(250740) & text5
                items(ConstantHashValue(152)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetText(329944), GetText(340399) & caption, ConstantHashValue(264))
                items(ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(330849), GetText(340862), ConstantHashValue(330), ConstantHashValue(670))
                items(ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetText(331543), GetText(340862), ConstantHashValue(330), ConstantHashValue(671))
                items(ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetText(331520), GetText(331613), ConstantHashValue(645), ConstantHashValue(651))
                items(ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetText(329770), GetText(329751), ConstantHashValue(649), ConstantHashValue(652))
                items(ConstantHashValue(282)) = panel.FormatPlain(GetText(289448))
                ' The two range buttons are the same as in variant 5, and neither reads position.
                items(ConstantHashValue(265)) = panel.FormatRaw(GetText(379503))
                ' Slot 2 is identical to variant 5's.
                items(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(164), _RangeType), GetText(379566), GetText(379608), ConstantHashValue(1498), ConstantHashValue(1499))
                ' Slot 12 is identical to variant 5's.
                items(ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantHashValue(98), _RangeType), GetText(379700), GetText(379828), ConstantHashValue(1500), ConstantHashValue(1501))
                items(ConstantHashValue(833)) = panel.FormatRaw(GetText(328748))
                idB = ConstantHashValue(1480)
                idA = ConstantHashValue(158)
                label = GetText(328782)
                Dim priorB As PriorDistributionBuilder.BAPSubType
                priorB.AddControls(idB, idA, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1476), ConstantKeyValue(0))
                ' Slot 739 uses ConstantHashValue(1506).
                items(ConstantHashValue(739)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(328847), GetText(289705), ConstantHashValue(1257), ConstantHashValue(1506), "", position, ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(38)) = panel.FormatRaw(GetText(329463))
                idA = ConstantHashValue(1482)
                idB = ConstantHashValue(353)
                label = GetText(329626)
                Dim priorC As PriorDistributionBuilder.BAPSubType
                ' Block C uses ConstantKeyValue(89).
                priorC.AddControls(idA, idB, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1476), ConstantKeyValue(89))
                items(ConstantHashValue(332)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(329619), GetText(294697), ConstantHashValue(1257), ConstantHashValue(1507), "", position, ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(523)) = panel.FormatRaw(GetText(396000))
                idB = ConstantHashValue(1508)
                idA = ConstantHashValue(735)
                label = GetText(396146)
                Dim priorD As PriorDistributionBuilder.BAPSubType
                priorD.AddControls(idB, idA, label, items, panel, ConstantHashValue(0), ConstantHashValue(1), ConstantHashValue(1478), ConstantKeyValue(0))
                items(ConstantHashValue(747)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(396197), GetText(275150), ConstantHashValue(1257), ConstantHashValue(1509), "", position, ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(329)) = panel.FormatRaw(GetText(293544))
                items(ConstantHashValue(773)) = panel.BuildButtonSimple(CType(ConstantHashValue(15), _ButtonType), GetText(293613), GetText(289395), ConstantHashValue(1257), ConstantHashValue(1510), "", position, ConstantHashValue(0), ConstantHashValue(0))
                panel.SetOffset(ConstantHashValue(454), ConstantHashValue(137))
                items(ConstantHashValue(21)) = panel.FormatPlain(GetText(293679))
                items(ConstantHashValue(147)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(293653), GetText(329751), ConstantHashValue(1262), ConstantHashValue(1263))
                items(ConstantHashValue(44)) = panel.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetText(327709), GetText(327928), ConstantHashValue(1264), ConstantHashValue(1265), ConstantHashValue(137))
                panel.SetOffset(ConstantHashValue(125), ConstantHashValue(137))
                items(ConstantHashValue(107)) = panel.FormatPlain(GetText(310355))
                items(ConstantHashValue(20)) = panel.FormatRaw(GetText(307458))
                items(ConstantHashValue(213)) = panel.BuildLabelTextBasic(GetText(307554), ConstantHashValue(1), ConstantHashValue(1266))
                items(ConstantHashValue(9)) = panel.FormatRaw(GetText(353924))
                items(ConstantHashValue(112)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(335018), ConstantHashValue(0), ConstantHashValue(1471), ConstantHashValue(1472), panel.ResolveText(GetText(295705), ""), ConstantHashValue(158), ConstantHashValue(0), ConstantHashValue(218))
                panel.BeginGroup()
                items(ConstantHashValue(10)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(335181), "", ConstantHashValue(137), ConstantHashValue(765), ConstantHashValue(12))
                panel.EndGroup()
                items(ConstantHashValue(113)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(335392), ConstantHashValue(0), ConstantHashValue(1473), ConstantHashValue(1474), panel.ResolveText(GetText(302393), ""), ConstantHashValue(158), ConstantHashValue(0), ConstantHashValue(218))
                panel.BeginGroup()
                items(ConstantHashValue(19)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(335577), "", ConstantHashValue(137), ConstantHashValue(765), ConstantHashValue(12))
                panel.EndGroup()
                items(ConstantHashValue(198)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(352437), ConstantHashValue(0), ConstantHashValue(1487), ConstantHashValue(1488), panel.ResolveText(GetText(352580), ""), ConstantHashValue(158), ConstantHashValue(0), ConstantHashValue(218))
                panel.BeginGroup()
                items(ConstantHashValue(199)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(352727), "", ConstantHashValue(137), ConstantHashValue(765), ConstantHashValue(12))
                panel.EndGroup()
                ' Slot 221 is the same as in variant 8.
                items(ConstantHashValue(221)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetText(400286), ConstantHashValue(0), ConstantHashValue(1511), ConstantHashValue(1512), panel.ResolveText(GetText(303010), ""), ConstantHashValue(158), ConstantHashValue(0), ConstantHashValue(218))
                panel.BeginGroup()
                items(ConstantHashValue(249)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(398580), "", ConstantHashValue(137), ConstantHashValue(765), ConstantHashValue(12))
                panel.EndGroup()
                panel.SetOffset(ConstantHashValue(728), ConstantHashValue(206))
                items(ConstantHashValue(304)) = panel.FormatPlain(GetText(324758))
                items(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetText(324840), ConstantHashValue(1), ConstantHashValue(207))
                items(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(28))
                panel.BeginGroup()
                items(ConstantHashValue(28)) = panel.BuildDefaultButton()
                panel.EndGroup()
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(1), items, panel)
                items(ConstantHashValue(218)) = panel.BuildLabelA()
                items(ConstantHashValue(98)) = panel.BuildLabelC()
                items(ConstantHashValue(471)) = panel.FormatDefault()
                items(ConstantHashValue(27)) = panel.BuildLabelB()
                items(ConstantHashValue(136)) = panel.TextHeadingC()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(339), ConstantHashValue(206))
                items(ConstantHashValue(65)) = panel.MakeTitle(GetText(324892), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(180)) = panel.MakeTitle(GetText(277249), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(120)) = panel.MakeTitle(GetText(333771), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(299)) = panel.MakeTitle(GetText(360344), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Title 274 uses GetText(398935).
                items(ConstantHashValue(274)) = panel.MakeTitle(GetText(398935), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' GetText(383475) for title 748 is shared only with variant 5.
                items(ConstantHashValue(748)) = panel.MakeTitle(GetText(383475), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(472)) = panel.MakeTitle(GetText(331837), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(72)) = panel.MakeTitle(GetText(331799), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(307)) = panel.FormatPlain(GetText(324602))
                items(ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetText(324555), GetText(314564), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' The grid call is unchanged.
                PanelLayoutHelper.LayoutGridB(ConstantHashValue(1271), items, panel, ConstantHashValue(85), ConstantHashValue(1))
                panel.SetOffset(ConstantHashValue(218), ConstantHashValue(584))
                items(ConstantHashValue(49)) = panel.FormatPlain(GetText(314638))
                panel.SavePage()
                items(ConstantHashValue(111)) = panel.BuildLabelTextBasic(GetText(314796), ConstantHashValue(0), ConstantHashValue(1272))
                items(ConstantHashValue(45)) = panel.BuildIndexedButtonBasic()
                panel.BeginGroup()
                items(ConstantHashValue(340)) = panel.BuildLabelTextOffset(GetText(314822), ConstantHashValue(0), ConstantHashValue(1273), ConstantHashValue(261))
                panel.EndGroup()
                panel.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                items(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(303), ConstantHashValue(206))
                items(ConstantHashValue(41)) = panel.MakeFooter(GetText(324892), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(42)) = panel.MakeFooter(GetText(277249), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(474)) = panel.MakeFooter(GetText(331837), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(657)) = panel.MakeFooter(GetText(332124), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                items(ConstantHashValue(121)) = panel.FormatPlain(GetText(314935))
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(32), ConstantHashValue(116))
                ' GetText(477663) as the first text of slot 85 is unique to this variant.
                items(ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(477663), GetText(315083))
                items(ConstantHashValue(194)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332297), GetText(332355))
                items(ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332427), GetText(330849))
                items(ConstantHashValue(51)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332520), GetText(331543))
                ' BackupPage.
                panel.BackupPage(ConstantHashValue(1) <> 0)
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(136), ConstantHashValue(141), ConstantHashValue(116))
                items(ConstantHashValue(563)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(332576), GetText(332790), ConstantHashValue(703), ConstantHashValue(223))
                items(ConstantHashValue(658)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(355507), GetText(355524), ConstantHashValue(704), ConstantHashValue(223))
                items(ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(277249), GetText(271861), ConstantHashValue(225), ConstantHashValue(223))
                items(ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetText(271829), GetText(318879), ConstantHashValue(1274), ConstantHashValue(223))
                panel.RestoreBackup(ConstantHashValue(1) <> 0)
                items(ConstantHashValue(50)) = panel.FormatRaw(GetText(337258))
                items(ConstantHashValue(52)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetText(337308), GetText(318879), ConstantHashValue(1274), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                ' Slot 53.
                items(ConstantHashValue(53)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetText(337396), GetText(337380), ConstantHashValue(1275), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))
                ' This case has no Return. The End Select that follows ends the Sub the same way,
                ' because VB does not fall through into Case Else.
                items(ConstantHashValue(271)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetText(337372), GetText(337345), ConstantHashValue(1276), ConstantHashValue(223), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(309))

            ' Reached only when code minus ConstantHashValue(774) is outside 0 through 9. title,
            ' lastIndex and items keep the caller's values, and panel receives no calls at all.
            Case Else
                ' No ReDim runs on this path, so items is still whatever array the caller passed,
                ' possibly Nothing, and lastIndex is unchanged.
                Return
        End Select
    End Sub
End Module
