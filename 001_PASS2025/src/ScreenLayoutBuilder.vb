' Builds the text content of one screen from a screen code: it picks a layout branch, sets the
' title, replaces the fields array with a new one of a branch-specific size and fills its slots
' with strings returned by PanelState builder calls. All data moves through the ByRef parameters.
' The caller gets back title, upperBound, the new fields array and the panel value as changed by
' the ordered builder, origin, margin, group, layout and save or restore calls. Texts come from
' GetString, and nearly every number, slot index and array size comes from ConstantHashValue, so
' the slot a call fills is set by its lookup key, not by where the call sits in the code. Branches
' 3 and 4 run their steps through an Xor-driven dispatch loop instead of straight-line code. Codes
' with no matching branch leave every output unchanged.
Imports PASS_2025.Enums
Imports PASS_2025.ConstantTable2
Imports PASS_2025.StringTable

''' <summary>
''' Has no fields of its own. Everything BuildFields reads or changes arrives through its five ByRef
''' parameters, so two calls share state only through the panel value and the array variable the
''' caller passes in.
''' </summary>
Module ScreenLayoutBuilder
    ''' <summary>
    ''' Produces a screen's title and its array of prepared field strings from a screen code. title,
    ''' upperBound and fields are outputs: each matched branch assigns all three, and because ReDim
    ''' runs without Preserve, the array the caller passed in is discarded rather than extended.
    ''' panel is both input and output, since setters such as SetOrigin, SetMargins, SavePage and
    ''' RestorePage are called on it between builder calls. screenCode is only read. When the code
    ''' matches no branch, nothing is assigned, and the caller keeps its previous title, bound,
    ''' array and panel unchanged, so it must not treat them as freshly built.
    ''' </summary>
    Public Sub BuildFields(ByRef screenCode As Integer, ByRef title As String, ByRef upperBound As Integer, ByRef fields() As String, ByRef panel As PanelLayoutHelper.PanelState)
        ' Works on a local copy, so the Select below never writes back to the caller's ByRef
        ' variable. screenCode is left untouched on every path.
        Dim code As Integer = screenCode
        ' Branches on the distance of the code from a base value given by lookup 994. Offsets 0 to
        ' 6 and 9 have branches. Offsets 7 and 8, negative offsets and anything above 9 match
        ' nothing, because there is no Case Else. For example, a code equal to the base plus 5
        ' runs the Case 5 layout, while the base plus 8 returns at once with every output
        ' unchanged.
        Select Case code - ConstantHashValue(994)
            Case 0
                ' Only this branch takes its title from text 740006. Branches 1 through 6 and 9
                ' all set text 792617, so those screens share a title and differ only in their
                ' fields.
                title = GetString(740006)

                Dim caption As String
                Dim part1 As String
                Dim part2 As String
                Dim part3 As String
                Dim part4 As String
                Dim part5 As String
                ' Only Tint4 and Tint5 are assigned before this value is passed to LayoutGridC. No
                ' other member of gridStyle is set anywhere in this branch.
                Dim gridStyle As PanelLayoutHelper.StyleMetrics
                ' The bound returned to the caller is lookup 454, and the same lookup later serves
                ' as the slot index for FormatDefault. The highest reported slot and that field
                ' are therefore tied: change both or neither.
                upperBound = ConstantHashValue(454)
                ' Creates a fresh array. VB treats the expression as the highest index: upperBound
                ' plus the value of lookup 1 minus one. With an upperBound of 40 and an added
                ' value of 1, for instance, the array runs from index 0 to 40 and holds 41 slots.
                ' Every index written afterwards in this branch must fall inside that range, or
                ' the assignment throws IndexOutOfRangeException.
                ReDim fields(upperBound + ConstantHashValue(1) - 1)
                ' Called before any builder runs. The third argument is a Boolean made by
                ' comparing lookup 1 with zero, so it is True whenever that lookup is nonzero.
                ' Branches 1, 2, 5 and 6 call BeginPage at this point instead, and branches 3 and
                ' 4 call SetPageVisibility from their resize step.
                panel.SetPageVisibility(ConstantHashValue(953), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                ' Three text pieces are fetched first and then placed into titleParts, with
                ' separator text 740033 between them.
                part1 = GetString(740086)
                part2 = GetString(740064)
                part3 = GetString(740063)
                ' Holds the pieces of the caption for slot 1. The highest index is lookup 15 minus
                ' one, and only five slots are filled, at the indexes given by lookups 0, 1, 2, 12
                ' and 7. String.Concat joins by index order, not by the order the assignments
                ' appear, and unassigned slots hold Nothing, which Concat treats as empty. So if
                ' those five lookups rise in the order written, the caption reads part1,
                ' separator, part2, separator, part3.
                Dim titleParts(ConstantHashValue(15) - 1) As String
                titleParts(ConstantHashValue(0)) = part1
                titleParts(ConstantHashValue(1)) = GetString(740033)
                titleParts(ConstantHashValue(2)) = part2
                titleParts(ConstantHashValue(12)) = GetString(740033)
                titleParts(ConstantHashValue(7)) = part3
                caption = String.Concat(titleParts)
                ' The caption passes through panel.ResolveText before FormatCellWithValue stores
                ' the result in slot 1. Every branch fills slot 1 this way. Only the text and the
                ' lookups for the second and fourth arguments change between branches: 2418 and
                ' 137 here, 1857 and 191 in branches 1 and 2, 1864 and 137 in branches 3 and 4,
                ' 380 and 353 in branches 5, 6 and 9.
                fields(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(2418), panel.ResolveText(caption, ""), ConstantHashValue(137))
                ' Slots 164 and 166 receive two FormatLink results that differ only in their text
                ' and their third argument, lookup 161 versus 68. Branches 1 and 2 repeat these
                ' two lines exactly. Branches 3 and 4 keep the slots and the numeric arguments but
                ' use other texts. Branches 5, 6 and 9 move the pair to slots 149 and 76.
                fields(ConstantHashValue(164)) = panel.FormatLink(GetString(740035), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                fields(ConstantHashValue(166)) = panel.FormatLink(GetString(740210), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                ' FormatPlain, FormatRaw and the button builders each return a string that is
                ' stored straight into its slot. Nothing in this branch reads a slot back, so the
                ' order of these assignments matters only where a panel setter or a layout call
                ' sits between them.
                fields(ConstantHashValue(1850)) = panel.FormatPlain(GetString(740206))
                ' The button kind is an integer lookup converted to _ButtonType with CType. CType
                ' on an Enum does not check that the value is a declared member, so a lookup with
                ' no matching member passes through as its raw number. The third argument, lookup
                ' 1 here, is lookup 2 in the second typed button of this branch and lookup 0 in
                ' the third.
                fields(ConstantHashValue(107)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(761526), ConstantHashValue(1), ConstantHashValue(2508), ConstantHashValue(2509), GetString(761488), ConstantHashValue(191))
                fields(ConstantHashValue(296)) = panel.FormatRaw(GetString(761478))
                ' BuildButtonSimple takes nine arguments, among them two texts and an empty
                ' string. Its last three arguments end with lookups 0 and 1290, and the two
                ' BuildFullButtonHeight calls that follow end the same way, differing from it only
                ' in their earlier lookups.
                fields(ConstantHashValue(218)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(761575), GetString(759963), ConstantHashValue(1863), ConstantHashValue(2510), "", ConstantHashValue(338), ConstantHashValue(0), ConstantHashValue(1290))
                fields(ConstantHashValue(53)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(772821), GetString(772801), ConstantHashValue(218), ConstantHashValue(0), ConstantHashValue(1290))
                fields(ConstantHashValue(271)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(7), _ButtonType), GetString(772911), GetString(772960), ConstantHashValue(338), ConstantHashValue(0), ConstantHashValue(1290))
                fields(ConstantHashValue(282)) = panel.FormatPlain(GetString(771229))
                fields(ConstantHashValue(105)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(771207), ConstantHashValue(2), ConstantHashValue(2573), ConstantHashValue(2574), "", ConstantHashValue(265))
                ' Slots 23, 272, 25, 24 and 273 form a block that reappears with the same texts
                ' and arguments in branches 1 and 2. Branches 5, 6 and 9 reuse the two plain texts
                ' but put the range buttons in slots 15 and 8 and change some of their arguments.
                fields(ConstantHashValue(23)) = panel.FormatPlain(GetString(771375))
                fields(ConstantHashValue(272)) = panel.FormatPlain(GetString(771365))
                ' BuildRangeButton combines a _RangeType converted from a lookup with two texts
                ' and two lookups. The same CType rule as for _ButtonType applies, so an
                ' undeclared value is not rejected at this point.
                fields(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(771349), GetString(771449), ConstantHashValue(174), ConstantHashValue(175))
                fields(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(771443), GetString(801919), ConstantHashValue(43), ConstantHashValue(176))
                fields(ConstantHashValue(273)) = panel.FormatPlain(GetString(801990))
                ' part1 to part4 and caption are reused here. The title caption is already stored
                ' in slot 1, so overwriting these variables affects only the captions built below.
                ' part5 stays unassigned until the nine-slot caption further down.
                part1 = GetString(802063)
                part2 = GetString(802131)
                part3 = GetString(802361)
                part4 = GetString(801087)
                ' The highest index is lookup 6 minus one, yet seven slots are written, at lookups
                ' 0, 1, 2, 12, 7, 15 and 8, so each of those must stay within that bound. Concat
                ' again joins by index order, giving four parts separated by text 740033 when the
                ' indexes rise in the order written.
                Dim layerParts(ConstantHashValue(6) - 1) As String
                layerParts(ConstantHashValue(0)) = part1
                layerParts(ConstantHashValue(1)) = GetString(740033)
                layerParts(ConstantHashValue(2)) = part2
                layerParts(ConstantHashValue(12)) = GetString(740033)
                layerParts(ConstantHashValue(7)) = part3
                layerParts(ConstantHashValue(15)) = GetString(740033)
                layerParts(ConstantHashValue(8)) = part4
                caption = String.Concat(layerParts)
                ' The finished caption is appended to text 801185 before BuildFullButtonSize
                ' receives it, so the stored string carries that prefix. The nine-slot caption at
                ' slot 152 below uses the same prefix and the same lookup 264.
                fields(ConstantHashValue(518)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(801028), GetString(801185) & caption, ConstantHashValue(264))
                ' Three range buttons of type lookup 458 share text 801246 and lookup 330 and
                ' differ only in their first text and last lookup: 641, 670 and 671. Slots 398 and
                ' 520 below repeat the 670 and 671 rows. Branch 3 carries the same rows with
                ' second text 759963, while branch 4 keeps 801246.
                fields(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(801154), GetString(801246), ConstantHashValue(330), ConstantHashValue(641))
                fields(ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(801217), GetString(801246), ConstantHashValue(330), ConstantHashValue(670))
                fields(ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(801221), GetString(801246), ConstantHashValue(330), ConstantHashValue(671))
                ' Slots 7 and 71 use types 644 and 648 with their own lookup pairs. The copies at
                ' slots 521 and 522 below keep the types and first three lookups but end in 651
                ' and 652 instead of 646 and 650.
                fields(ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(801299), GetString(801385), ConstantHashValue(645), ConstantHashValue(646))
                fields(ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantHashValue(88), _RangeType), GetString(801389), GetString(801364), ConstantHashValue(330), ConstantHashValue(672))
                fields(ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(801359), GetString(801481), ConstantHashValue(649), ConstantHashValue(650))
                part1 = GetString(799144)
                part2 = GetString(799378)
                part3 = GetString(799361)
                part4 = GetString(799517)
                part5 = GetString(799500)
                ' Same assembly as above, now with five parts in nine slots, at lookups 0, 1, 2,
                ' 12, 7, 15, 8, 6 and 24, under a highest index of lookup 25 minus one. This is
                ' the only place in the branch where part5 is read, so removing this caption
                ' leaves part5 unused.
                Dim configParts(ConstantHashValue(25) - 1) As String
                configParts(ConstantHashValue(0)) = part1
                configParts(ConstantHashValue(1)) = GetString(740033)
                configParts(ConstantHashValue(2)) = part2
                configParts(ConstantHashValue(12)) = GetString(740033)
                configParts(ConstantHashValue(7)) = part3
                configParts(ConstantHashValue(15)) = GetString(740033)
                configParts(ConstantHashValue(8)) = part4
                configParts(ConstantHashValue(6)) = GetString(740033)
                configParts(ConstantHashValue(24)) = part5
                caption = String.Concat(configParts)
                fields(ConstantHashValue(152)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(799611), GetString(801185) & caption, ConstantHashValue(264))
                fields(ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(801217), GetString(801246), ConstantHashValue(330), ConstantHashValue(670))
                fields(ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(801221), GetString(801246), ConstantHashValue(330), ConstantHashValue(671))
                fields(ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(801299), GetString(801385), ConstantHashValue(645), ConstantHashValue(651))
                fields(ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(801359), GetString(801481), ConstantHashValue(649), ConstantHashValue(652))
                ' The five range buttons after the typed button, in slots 12, 15, 117, 329 and 2,
                ' carry exactly the texts and lookups that branch 2 uses for the same slots.
                ' Branch 1 fills those slots with other texts and with last lookups 2427 to 2431
                ' instead of 2432 to 2436.
                fields(ConstantHashValue(304)) = panel.FormatPlain(GetString(789556))
                fields(ConstantHashValue(9)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(789816), ConstantHashValue(0), ConstantHashValue(2425), ConstantHashValue(2426), GetString(789797), ConstantHashValue(191))
                fields(ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), GetString(789882), GetString(789946), ConstantHashValue(2420), ConstantHashValue(2432))
                fields(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), GetString(789912), GetString(790010), ConstantHashValue(2420), ConstantHashValue(2433))
                fields(ConstantHashValue(117)) = panel.BuildRangeButton(CType(ConstantHashValue(416), _RangeType), GetString(790015), GetString(789975), ConstantHashValue(253), ConstantHashValue(2434))
                fields(ConstantHashValue(329)) = panel.BuildRangeButton(CType(ConstantHashValue(416), _RangeType), GetString(789964), GetString(790061), ConstantHashValue(2422), ConstantHashValue(2435))
                fields(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), GetString(790187), GetString(790145), ConstantHashValue(194), ConstantHashValue(2436))
                ' SetOrigin is called between two builder calls rather than once at the start, so
                ' only builders after this line run after it. A new field inserted here must be
                ' placed on the intended side of the call. A second SetOrigin, with lookups 338
                ' and 206, follows two fields later.
                panel.SetOrigin(ConstantHashValue(476), ConstantHashValue(137))
                fields(ConstantHashValue(113)) = panel.FormatPlain(GetString(790149))
                fields(ConstantHashValue(19)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(790242), GetString(790228))
                panel.SetOrigin(ConstantHashValue(338), ConstantHashValue(206))
                fields(ConstantHashValue(294)) = panel.FormatPlain(GetString(790374))
                ' BuildLabelTextBasic, BuildLabelForIndex and the grouped separator appear in this
                ' order in every branch. The index passed to BuildLabelForIndex, lookup 16, is the
                ' same slot the separator fills next. If the separator moves to another slot, the
                ' label's argument must move with it. Branches 3 and 4 use lookup 109 for both.
                fields(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetString(790339), ConstantHashValue(1), ConstantHashValue(207))
                fields(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(16))
                ' OpenGroup and CloseGroup enclose exactly one builder call here. In branches 3
                ' and 4 the pair is split across two steps of the dispatch loop, so other steps
                ' can run while the group is open.
                panel.OpenGroup()
                fields(ConstantHashValue(16)) = panel.BuildSeparator()
                panel.CloseGroup()
                ' LayoutDefault receives the array as it stands: it sees the slots written above,
                ' and still-Nothing entries for every slot written below. Branch 0 is the only
                ' branch that calls it. Branches 3 and 4 call LayoutWithStyle at this point, and
                ' the others call no layout helper until after their title rows.
                PanelLayoutHelper.LayoutDefault(ConstantHashValue(1), fields, panel)
                ' These label, default and heading builders take no arguments, so their output can
                ' vary only through the panel state built up by the calls before them.
                fields(ConstantHashValue(208)) = panel.BuildLabelA()
                fields(ConstantHashValue(98)) = panel.BuildLabelC()
                ' The slot index is the same lookup as upperBound, so this write targets index
                ' upperBound and needs the array's highest index to reach it. By the ReDim
                ' expression, that holds when lookup 1 is one or more. Branches 3, 4, 5, 6 and 9
                ' likewise write FormatDefault to their upperBound slot, while branches 1 and 2
                ' put their fifth footer there.
                fields(ConstantHashValue(454)) = panel.FormatDefault()
                fields(ConstantHashValue(27)) = panel.BuildLabelB()
                fields(ConstantHashValue(307)) = panel.TextHeadingC()
                ' Seven title rows share lookups 210 and 211 and three trailing lookup-0
                ' arguments. Five pass lookup 15 as their second argument, while text 788629 uses
                ' lookup 12 and text 788799 uses lookup 2. The first six texts return in the same
                ' order as footers below; the seventh, 788777, has no footer.
                fields(ConstantHashValue(65)) = panel.MakeTitle(GetString(771349), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(180)) = panel.MakeTitle(GetString(771443), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(120)) = panel.MakeTitle(GetString(788532), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(109)) = panel.MakeTitle(GetString(788652), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(773)) = panel.MakeTitle(GetString(788629), ConstantHashValue(12), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(72)) = panel.MakeTitle(GetString(788799), ConstantHashValue(2), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(448)) = panel.MakeTitle(GetString(788777), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(295)) = panel.FormatPlain(GetString(788930))
                ' Slot 48 gets a button of type lookup 12, built with lookups 187, 0 and 141.
                ' Branches 1, 2, 5, 6 and 9 repeat this call unchanged. Branches 3 and 4 build
                ' slot 48 with BuildSpacedButtonSimple instead.
                fields(ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(788996), GetString(789201), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                gridStyle.Tint4 = ConstantHashValue(258)
                gridStyle.Tint5 = ConstantHashValue(170)
                ' LayoutGridC runs after the title rows and slot 48 are stored, so those are
                ' visible to it, while the footers and buttons written after this line are not.
                ' Branches 1, 2, 5, 6 and 9 call LayoutPanel here with no style argument. Branches
                ' 3 and 4 call LayoutGridC with four tints and two offsets set.
                PanelLayoutHelper.LayoutGridC(ConstantHashValue(1856), gridStyle, fields, panel, ConstantHashValue(85), ConstantHashValue(1))
                ' Repeats the origin used before slot 294, so the footer heading and footer rows
                ' follow the same origin setting. Branches 1 and 2 use lookups 218 and 85 at this
                ' point.
                panel.SetOrigin(ConstantHashValue(338), ConstantHashValue(206))
                fields(ConstantHashValue(64)) = panel.TextHeadingE()
                ' Footers differ from the title rows only by lookup 219 in place of 211 and by
                ' always passing lookup 15 second. Each footer reuses a title text in title order,
                ' which keeps every footer paired with its title. Rows must be added or removed in
                ' both lists together.
                fields(ConstantHashValue(41)) = panel.MakeFooter(GetString(771349), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(42)) = panel.MakeFooter(GetString(771443), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(43)) = panel.MakeFooter(GetString(788532), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(301)) = panel.MakeFooter(GetString(788652), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(474)) = panel.MakeFooter(GetString(788629), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(657)) = panel.MakeFooter(GetString(788799), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Every branch writes text 789316 into slot 121 immediately before its SavePage
                ' call, including the dispatch-loop branches, where both happen in one step.
                fields(ConstantHashValue(121)) = panel.FormatPlain(GetString(789316))
                ' SavePage comes after the footers and before SetMargins and the closing buttons.
                ' In every branch, the second argument of the margin or column call before the
                ' closing buttons is lookup 309, while the first argument varies: 141 here, 338 in
                ' branches 1 and 2, 89 in branches 3 and 4, and 206 in branches 5, 6 and 9.
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(141), ConstantHashValue(309))
                ' Twelve buttons of type lookup 7 close this branch. Several of their second
                ' texts, 771349, 771443, 801217, 801221 and 788629, are texts used by titles or
                ' range rows above, so changing one of those ids changes the matching button too.
                ' Branch 0 never calls RestorePage after its SavePage.
                fields(ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(789393), GetString(771349))
                fields(ConstantHashValue(115)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(787461), GetString(771443))
                fields(ConstantHashValue(194)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(793935), GetString(794026))
                fields(ConstantHashValue(58)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(794000), GetString(801217))
                fields(ConstantHashValue(59)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(794085), GetString(801221))
                fields(ConstantHashValue(563)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(794138), GetString(788629))
                fields(ConstantHashValue(658)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(794134), GetString(794226))
                fields(ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(794430), GetString(794471))
                fields(ConstantHashValue(57)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(794512), GetString(794510))
                fields(ConstantHashValue(56)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(794618), GetString(794601))
                fields(ConstantHashValue(54)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(794598), GetString(794581))
                fields(ConstantHashValue(51)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(794562), GetString(792638))

            ' Branches 1 and 2 build the same slots in the same order. They differ in the first
            ' BeginPage argument, lookup 953 here and 2579 there, and in the five range buttons at
            ' slots 117, 329, 12, 15 and 2. Here those buttons have their own texts and last
            ' lookups 2427 to 2431, whereas branch 2 shares its set with branch 0. Since the two
            ' branches share no code, any edit meant for both screens has to be made twice.
            Case 1
                title = GetString(792617)
                ' The bound for this branch and for branch 2 is lookup 301. That is also the slot
                ' that receives the fifth footer below, so the footer write at that index needs
                ' the array to reach upperBound.
                upperBound = ConstantHashValue(301)
                ReDim fields(upperBound + ConstantHashValue(1) - 1)
                ' BeginPage takes one more argument than SetPageVisibility in branch 0, lookup
                ' 629. The Boolean is again True whenever lookup 1 is nonzero.
                panel.BeginPage(ConstantHashValue(953), ConstantHashValue(160), ConstantHashValue(629), ConstantHashValue(1) <> 0)
                fields(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(1857), panel.ResolveText(GetString(792576), ""), ConstantHashValue(191))
                fields(ConstantHashValue(164)) = panel.FormatLink(GetString(740035), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                fields(ConstantHashValue(166)) = panel.FormatLink(GetString(740210), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                fields(ConstantHashValue(23)) = panel.FormatPlain(GetString(771375))
                fields(ConstantHashValue(272)) = panel.FormatPlain(GetString(771365))
                fields(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(771349), GetString(771449), ConstantHashValue(174), ConstantHashValue(175))
                fields(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(771443), GetString(801919), ConstantHashValue(43), ConstantHashValue(176))
                fields(ConstantHashValue(273)) = panel.FormatPlain(GetString(801990))
                ' FormatRaw results fill slots 297, 298, 19, 180 and 274, each placed just before
                ' a run of range buttons or range labels. Branch 0 uses FormatRaw only for slot
                ' 296.
                fields(ConstantHashValue(297)) = panel.FormatRaw(GetString(792766))
                fields(ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantHashValue(177), _RangeType), GetString(793051), GetString(793099), ConstantHashValue(178), ConstantHashValue(2575))
                fields(ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantHashValue(177), _RangeType), GetString(793230), GetString(793304), ConstantHashValue(181), ConstantHashValue(2576))
                fields(ConstantHashValue(298)) = panel.FormatRaw(GetString(793404))
                ' BuildRangeLabel takes a converted type, three texts and lookup 0. Slots 236 and
                ' 80 are the only range labels in the file, and they appear only in branches 1 and
                ' 2.
                fields(ConstantHashValue(236)) = panel.BuildRangeLabel(CType(ConstantHashValue(386), _RangeType), GetString(793386), GetString(793444), GetString(793507), ConstantHashValue(0))
                fields(ConstantHashValue(80)) = panel.BuildRangeLabel(CType(ConstantHashValue(743), _RangeType), GetString(793509), GetString(790803), GetString(790910), ConstantHashValue(0))
                fields(ConstantHashValue(19)) = panel.FormatRaw(GetString(790896))
                fields(ConstantHashValue(113)) = panel.BuildRangeButton(CType(ConstantHashValue(360), _RangeType), GetString(790862), GetString(813854), ConstantHashValue(181), ConstantHashValue(2577))
                fields(ConstantHashValue(304)) = panel.FormatPlain(GetString(814065))
                fields(ConstantHashValue(9)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(789816), ConstantHashValue(0), ConstantHashValue(2425), ConstantHashValue(2426), GetString(812121), ConstantHashValue(191))
                ' FormatWithCount takes a text and lookup 1562. Slot 160 is written this way only
                ' in branches 1 and 2.
                fields(ConstantHashValue(160)) = panel.FormatWithCount(GetString(812334), ConstantHashValue(1562))
                fields(ConstantHashValue(117)) = panel.BuildRangeButton(CType(ConstantHashValue(416), _RangeType), GetString(815321), GetString(815546), ConstantHashValue(253), ConstantHashValue(2429))
                fields(ConstantHashValue(329)) = panel.BuildRangeButton(CType(ConstantHashValue(416), _RangeType), GetString(789964), GetString(815633), ConstantHashValue(2422), ConstantHashValue(2430))
                fields(ConstantHashValue(180)) = panel.FormatRaw(GetString(816078))
                fields(ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), GetString(806509), GetString(806652), ConstantHashValue(2420), ConstantHashValue(2427))
                fields(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), GetString(789912), GetString(806907), ConstantHashValue(2420), ConstantHashValue(2428))
                fields(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), GetString(790187), GetString(806893), ConstantHashValue(194), ConstantHashValue(2431))
                fields(ConstantHashValue(274)) = panel.FormatRaw(GetString(805056))
                ' Type lookup 109 with text 805163 fills slot 8 here, with lookups 187 and 2578.
                ' Branches 5, 6 and 9 use the same type and first text in slot 18, with lookups
                ' 280 and 368 and another second text.
                fields(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(109), _RangeType), GetString(805163), GetString(805360), ConstantHashValue(187), ConstantHashValue(2578))
                panel.SetOrigin(ConstantHashValue(338), ConstantHashValue(206))
                fields(ConstantHashValue(294)) = panel.FormatPlain(GetString(790374))
                fields(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetString(790339), ConstantHashValue(1), ConstantHashValue(207))
                fields(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(16))
                panel.OpenGroup()
                fields(ConstantHashValue(16)) = panel.BuildSeparator()
                panel.CloseGroup()
                fields(ConstantHashValue(208)) = panel.BuildLabelA()
                fields(ConstantHashValue(98)) = panel.BuildLabelC()
                ' FormatDefault goes to slot 42 in this branch, not to the upperBound slot as in
                ' branch 0. Slot 42 is not reused by this branch's footers, which use slot 420 for
                ' their second row.
                fields(ConstantHashValue(42)) = panel.FormatDefault()
                fields(ConstantHashValue(27)) = panel.BuildLabelB()
                fields(ConstantHashValue(307)) = panel.TextHeadingC()
                fields(ConstantHashValue(65)) = panel.MakeTitle(GetString(771349), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(149)) = panel.MakeTitle(GetString(771443), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(120)) = panel.MakeTitle(GetString(788532), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(109)) = panel.MakeTitle(GetString(788652), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Texts 805635, 809458 and 809450 take the places of branch 0's last three titles,
                ' and all seven rows here pass lookup 15 as their second argument.
                fields(ConstantHashValue(43)) = panel.MakeTitle(GetString(805635), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(76)) = panel.MakeTitle(GetString(809458), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(674)) = panel.MakeTitle(GetString(809450), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(295)) = panel.FormatPlain(GetString(788930))
                fields(ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(788996), GetString(789201), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' LayoutPanel takes lookup 1860 and lookup 85, the same last numeric argument that
                ' branch 0 gave LayoutGridC. It is called after the titles and slot 48 are stored
                ' and before any footer exists.
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(1860), fields, panel, ConstantHashValue(85))
                ' SetOrigin with lookups 218 and 85 is followed by SetMargins before the footers.
                ' Branch 0 set the origin to lookups 338 and 206 here and made no margin call, so
                ' the panel state ahead of the footers differs between the two branches.
                panel.SetOrigin(ConstantHashValue(218), ConstantHashValue(85))
                fields(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SetMargins(ConstantHashValue(338), ConstantHashValue(206))
                ' Seven footers reuse the seven title texts in order. Their slots differ from the
                ' title slots: for example, text 771443 sits in title slot 149 and footer slot
                ' 420.
                fields(ConstantHashValue(41)) = panel.MakeFooter(GetString(771349), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(420)) = panel.MakeFooter(GetString(771443), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(499)) = panel.MakeFooter(GetString(788532), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(816)) = panel.MakeFooter(GetString(788652), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(301)) = panel.MakeFooter(GetString(805635), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(817)) = panel.MakeFooter(GetString(809458), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Lookup 1000 used as a slot index must stay within the bound set from lookup 301,
                ' like every other index in this branch.
                fields(ConstantHashValue(1000)) = panel.MakeFooter(GetString(809450), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(121)) = panel.FormatPlain(GetString(789316))
                panel.SavePage()
                ' Margins use lookups 338 and 309 here, compared with 141 and 309 in branch 0.
                panel.SetMargins(ConstantHashValue(338), ConstantHashValue(309))
                ' Eleven closing buttons. The last two take title texts 809458 and 809450 as their
                ' second texts, which ties them to the titles this branch adds over branch 0.
                fields(ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(789393), GetString(771349))
                fields(ConstantHashValue(115)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(787461), GetString(771443))
                fields(ConstantHashValue(58)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(809914), GetString(809956))
                fields(ConstantHashValue(59)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(807939), GetString(808062))
                fields(ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(794430), GetString(794471))
                fields(ConstantHashValue(57)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(794512), GetString(794510))
                fields(ConstantHashValue(51)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(794618), GetString(794601))
                fields(ConstantHashValue(54)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(794598), GetString(794581))
                fields(ConstantHashValue(56)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(794562), GetString(792638))
                fields(ConstantHashValue(62)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(808385), GetString(809458))
                fields(ConstantHashValue(60)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(829369), GetString(809450))

            ' Matches branch 1 except for the BeginPage lookup and the five range buttons noted
            ' there. It shares no code with branch 1, so a change meant for both screens must be
            ' repeated here.
            Case 2
                title = GetString(792617)
                upperBound = ConstantHashValue(301)
                ReDim fields(upperBound + ConstantHashValue(1) - 1)
                ' The page starts with lookup 2579, the only BeginPage first argument that no
                ' other branch uses.
                panel.BeginPage(ConstantHashValue(2579), ConstantHashValue(160), ConstantHashValue(629), ConstantHashValue(1) <> 0)
                fields(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(1857), panel.ResolveText(GetString(792576), ""), ConstantHashValue(191))
                fields(ConstantHashValue(164)) = panel.FormatLink(GetString(740035), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                fields(ConstantHashValue(166)) = panel.FormatLink(GetString(740210), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                fields(ConstantHashValue(23)) = panel.FormatPlain(GetString(771375))
                fields(ConstantHashValue(272)) = panel.FormatPlain(GetString(771365))
                fields(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(771349), GetString(771449), ConstantHashValue(174), ConstantHashValue(175))
                fields(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(771443), GetString(801919), ConstantHashValue(43), ConstantHashValue(176))
                fields(ConstantHashValue(273)) = panel.FormatPlain(GetString(801990))
                fields(ConstantHashValue(297)) = panel.FormatRaw(GetString(792766))
                fields(ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantHashValue(177), _RangeType), GetString(793051), GetString(793099), ConstantHashValue(178), ConstantHashValue(2575))
                fields(ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantHashValue(177), _RangeType), GetString(793230), GetString(793304), ConstantHashValue(181), ConstantHashValue(2576))
                fields(ConstantHashValue(298)) = panel.FormatRaw(GetString(793404))
                fields(ConstantHashValue(236)) = panel.BuildRangeLabel(CType(ConstantHashValue(386), _RangeType), GetString(793386), GetString(793444), GetString(793507), ConstantHashValue(0))
                fields(ConstantHashValue(80)) = panel.BuildRangeLabel(CType(ConstantHashValue(743), _RangeType), GetString(793509), GetString(790803), GetString(790910), ConstantHashValue(0))
                fields(ConstantHashValue(19)) = panel.FormatRaw(GetString(790896))
                fields(ConstantHashValue(113)) = panel.BuildRangeButton(CType(ConstantHashValue(360), _RangeType), GetString(790862), GetString(813854), ConstantHashValue(181), ConstantHashValue(2577))
                fields(ConstantHashValue(304)) = panel.FormatPlain(GetString(814065))
                fields(ConstantHashValue(9)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(789816), ConstantHashValue(0), ConstantHashValue(2425), ConstantHashValue(2426), GetString(812121), ConstantHashValue(191))
                fields(ConstantHashValue(160)) = panel.FormatWithCount(GetString(812334), ConstantHashValue(1562))
                ' These range buttons take the texts and last lookups 2432 to 2436 that branch 0
                ' uses for the same slots, not branch 1's set.
                fields(ConstantHashValue(117)) = panel.BuildRangeButton(CType(ConstantHashValue(416), _RangeType), GetString(790015), GetString(789975), ConstantHashValue(253), ConstantHashValue(2434))
                fields(ConstantHashValue(329)) = panel.BuildRangeButton(CType(ConstantHashValue(416), _RangeType), GetString(789964), GetString(790061), ConstantHashValue(2422), ConstantHashValue(2435))
                fields(ConstantHashValue(180)) = panel.FormatRaw(GetString(816078))
                fields(ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), GetString(789882), GetString(789946), ConstantHashValue(2420), ConstantHashValue(2432))
                fields(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), GetString(789912), GetString(790010), ConstantHashValue(2420), ConstantHashValue(2433))
                fields(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(92), _RangeType), GetString(790187), GetString(790145), ConstantHashValue(194), ConstantHashValue(2436))
                fields(ConstantHashValue(274)) = panel.FormatRaw(GetString(805056))
                fields(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(109), _RangeType), GetString(805163), GetString(805360), ConstantHashValue(187), ConstantHashValue(2578))
                panel.SetOrigin(ConstantHashValue(338), ConstantHashValue(206))
                fields(ConstantHashValue(294)) = panel.FormatPlain(GetString(790374))
                fields(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetString(790339), ConstantHashValue(1), ConstantHashValue(207))
                fields(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(16))
                panel.OpenGroup()
                fields(ConstantHashValue(16)) = panel.BuildSeparator()
                panel.CloseGroup()
                fields(ConstantHashValue(208)) = panel.BuildLabelA()
                fields(ConstantHashValue(98)) = panel.BuildLabelC()
                fields(ConstantHashValue(42)) = panel.FormatDefault()
                fields(ConstantHashValue(27)) = panel.BuildLabelB()
                fields(ConstantHashValue(307)) = panel.TextHeadingC()
                fields(ConstantHashValue(65)) = panel.MakeTitle(GetString(771349), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(149)) = panel.MakeTitle(GetString(771443), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(120)) = panel.MakeTitle(GetString(788532), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(109)) = panel.MakeTitle(GetString(788652), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(43)) = panel.MakeTitle(GetString(805635), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(76)) = panel.MakeTitle(GetString(809458), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(674)) = panel.MakeTitle(GetString(809450), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(295)) = panel.FormatPlain(GetString(788930))
                fields(ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(788996), GetString(789201), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' Same layout call, origin, heading and margin order as branch 1, so the footers
                ' below run under the same panel settings as there.
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(1860), fields, panel, ConstantHashValue(85))
                panel.SetOrigin(ConstantHashValue(218), ConstantHashValue(85))
                fields(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SetMargins(ConstantHashValue(338), ConstantHashValue(206))
                fields(ConstantHashValue(41)) = panel.MakeFooter(GetString(771349), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(420)) = panel.MakeFooter(GetString(771443), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(499)) = panel.MakeFooter(GetString(788532), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(816)) = panel.MakeFooter(GetString(788652), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(301)) = panel.MakeFooter(GetString(805635), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(817)) = panel.MakeFooter(GetString(809458), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(1000)) = panel.MakeFooter(GetString(809450), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(121)) = panel.FormatPlain(GetString(789316))
                ' As in branch 1, SavePage is followed only by SetMargins and the closing buttons;
                ' this branch never restores the saved page.
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(338), ConstantHashValue(309))
                fields(ConstantHashValue(55)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(789393), GetString(771349))
                fields(ConstantHashValue(115)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(787461), GetString(771443))
                fields(ConstantHashValue(58)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(809914), GetString(809956))
                fields(ConstantHashValue(59)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(807939), GetString(808062))
                fields(ConstantHashValue(85)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(794430), GetString(794471))
                fields(ConstantHashValue(57)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(794512), GetString(794510))
                fields(ConstantHashValue(51)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(794618), GetString(794601))
                fields(ConstantHashValue(54)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(794598), GetString(794581))
                fields(ConstantHashValue(56)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(794562), GetString(792638))
                fields(ConstantHashValue(62)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(808385), GetString(809458))
                fields(ConstantHashValue(60)) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(829369), GetString(809450))

            ' Builds its layout through a dispatch loop instead of straight-line code. Each step
            ' stores a number in state; at the top of the loop that number is Xored with lookup
            ' 117, and the result selects the next Case. Steps run one at a time, so the build
            ' order is the chain of stored numbers, not the textual order of the Cases. The loop
            ' ends only through the Return in step 186. If a step stored a number whose Xor
            ' matched no step, Case Else would restart the chain, and if the chain never reached
            ' step 186 the loop would not end.
            Case 3
                title = GetString(792617)
                ' part1 to part5 and caption are shared by several steps. Steps 182, 183 and 168
                ' assign parts that steps 165, 181 and 180 read, so each caption depends on which
                ' assigning step ran last before it. A part read before any assignment is Nothing,
                ' which both String.Concat and the & operator treat as empty.
                Dim part1 As String
                Dim part2 As String
                Dim part3 As String
                Dim part4 As String
                Dim part5 As String
                Dim caption As String
                Dim iconName As String
                ' metrics receives only StartIndex, in step 185, before LayoutWithStyle. style
                ' collects Offset2 and Offset3 in step 166 and Tint2 to Tint5 in step 172, so the
                ' LayoutGridC call in step 172 sees the offsets only if step 166 ran earlier in
                ' the chain.
                Dim metrics As PanelLayoutHelper.LayoutMetrics
                Dim style As PanelLayoutHelper.StyleMetrics
                ' The seed is lookup 41, and Xoring it with lookup 117 on the first pass gives the
                ' first step. Case Else resets state to this seed, so the next pass lands on that
                ' same first step again.
                Dim state As Integer = ConstantHashValue(41)
                Do
                    ' Xor with a fixed key is its own inverse, so each literal stored below is the
                    ' successor's Case number Xored with lookup 117. Those literals cannot be
                    ' changed independently of the key, and changing the key reroutes every
                    ' transition.
                    state = state Xor ConstantHashValue(117)
                    Select Case state
                        ' Step 165 joins the five parts from step 182 into the nine-slot caption,
                        ' as branch 0 does, and writes the fields for slots 152, 398, 520 and 521.
                        ' The rows for 398 and 520 use second text 759963 where branch 4 uses
                        ' 801246. This is the only step here whose successor comes from a lookup,
                        ' 15, rather than a literal.
                        Case 165
                            Dim parts(ConstantHashValue(25) - 1) As String
                            parts(ConstantHashValue(0)) = part1
                            parts(ConstantHashValue(1)) = GetString(740033)
                            parts(ConstantHashValue(2)) = part2
                            parts(ConstantHashValue(12)) = GetString(740033)
                            parts(ConstantHashValue(7)) = part3
                            parts(ConstantHashValue(15)) = GetString(740033)
                            parts(ConstantHashValue(8)) = part4
                            parts(ConstantHashValue(6)) = GetString(740033)
                            parts(ConstantHashValue(24)) = part5
                            caption = String.Concat(parts)
                            fields(ConstantHashValue(152)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(799611), GetString(801185) & caption, ConstantHashValue(264))
                            fields(ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(801217), GetString(759963), ConstantHashValue(330), ConstantHashValue(670))
                            fields(ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(801221), GetString(759963), ConstantHashValue(330), ConstantHashValue(671))
                            fields(ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(801299), GetString(801385), ConstantHashValue(645), ConstantHashValue(651))
                            state = ConstantHashValue(15)
                        ' Step 166 writes title slot 111 with text 788652, then slot 21, then a
                        ' spaced button in slot 48. It also sets the two style offsets that the
                        ' LayoutGridC call in step 172 consumes.
                        Case 166
                            fields(ConstantHashValue(111)) = panel.MakeTitle(GetString(788652), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                            fields(ConstantHashValue(21)) = panel.FormatPlain(GetString(788930))
                            fields(ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(CType(ConstantHashValue(12), _ButtonType), GetString(789201), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                            style.Offset2 = ConstantHashValue(101)
                            style.Offset3 = ConstantHashValue(146)
                            state = 14
                        ' iconName is assigned and used at once as the text argument of the typed
                        ' button in slot 66. No other step reads it.
                        Case 167
                            fields(ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(801359), GetString(801481), ConstantHashValue(649), ConstantHashValue(652))
                            fields(ConstantHashValue(32)) = panel.FormatPlain(GetString(833149))
                            iconName = GetString(831807)
                            fields(ConstantHashValue(66)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(789816), ConstantHashValue(0), ConstantHashValue(1862), ConstantHashValue(2583), iconName, ConstantHashValue(191))
                            fields(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(416), _RangeType), GetString(815321), GetString(832040), ConstantHashValue(1018), ConstantHashValue(2136))
                            state = 9
                        ' Step 168 overwrites part1 and part2 with texts 823281 and 821356. Those
                        ' values reach the caption in step 180 only if no other assigning step
                        ' runs between the two.
                        Case 168
                            fields(ConstantHashValue(10)) = panel.FormatPlain(GetString(801990))
                            fields(ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), GetString(832011), GetString(832186), ConstantHashValue(1282), ConstantHashValue(2581))
                            fields(ConstantHashValue(18)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), GetString(832179), GetString(832186), ConstantHashValue(1282), ConstantHashValue(2582))
                            part1 = GetString(823281)
                            part2 = GetString(821356)
                            state = 22
                        ' Step 169 writes FormatDefault to slot 773, the same lookup that step 183
                        ' uses for upperBound, so the resize must already have happened for this
                        ' write to be in range.
                        Case 169
                            fields(ConstantHashValue(773)) = panel.FormatDefault()
                            fields(ConstantHashValue(27)) = panel.BuildLabelB()
                            fields(ConstantHashValue(23)) = panel.TextHeadingC()
                            panel.SetMargins(ConstantHashValue(339), ConstantHashValue(206))
                            fields(ConstantHashValue(65)) = panel.MakeTitle(GetString(771349), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                            state = 26
                        ' SetPageVisibility is called a second time in this branch, with lookups
                        ' 218 and 85; branches 1 and 2 call SetOrigin with those same two lookups
                        ' before the footer heading. The two footers here pair with the titles for
                        ' texts 771349 and 771443.
                        Case 170
                            panel.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                            fields(ConstantHashValue(64)) = panel.TextHeadingE()
                            panel.SetMargins(ConstantHashValue(339), ConstantHashValue(206))
                            fields(ConstantHashValue(41)) = panel.MakeFooter(GetString(771349), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                            fields(ConstantHashValue(42)) = panel.MakeFooter(GetString(771443), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                            state = 15
                        ' Range buttons for slots 198, 24, 25 and 15 end in lookups 2137 to 2140.
                        ' Branch 4's matching step uses partly different texts and lookups 2148 to
                        ' 2151. SetOrigin then runs, so it takes effect before whichever step the
                        ' chain visits next.
                        Case 171
                            fields(ConstantHashValue(198)) = panel.BuildRangeButton(CType(ConstantHashValue(416), _RangeType), GetString(789964), GetString(789946), ConstantHashValue(1018), ConstantHashValue(2137))
                            fields(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(203), _RangeType), GetString(821580), GetString(821948), ConstantHashValue(1016), ConstantHashValue(2138))
                            fields(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(203), _RangeType), GetString(822018), GetString(820245), ConstantHashValue(1016), ConstantHashValue(2139))
                            fields(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), GetString(820375), GetString(806907), ConstantHashValue(1016), ConstantHashValue(2140))
                            panel.SetOrigin(ConstantHashValue(98), ConstantHashValue(206))
                            state = 17
                        ' Step 172 completes style and runs LayoutGridC, with lookups 1867, 85 and
                        ' 1, over the array as it stands. Fields written by later steps are not
                        ' present during that call.
                        Case 172
                            style.Tint2 = ConstantHashValue(248)
                            style.Tint3 = ConstantHashValue(251)
                            style.Tint4 = ConstantHashValue(214)
                            style.Tint5 = ConstantHashValue(279)
                            PanelLayoutHelper.LayoutGridC(ConstantHashValue(1867), style, fields, panel, ConstantHashValue(85), ConstantHashValue(1))
                            state = 8
                        ' Footers 474, 657, 528, 43 and 301 reuse the texts of the titles written
                        ' in steps 184 and 166, so each title text keeps a matching footer.
                        Case 173
                            fields(ConstantHashValue(474)) = panel.MakeFooter(GetString(820606), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                            fields(ConstantHashValue(657)) = panel.MakeFooter(GetString(801359), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                            fields(ConstantHashValue(528)) = panel.MakeFooter(GetString(826970), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                            fields(ConstantHashValue(43)) = panel.MakeFooter(GetString(823724), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                            fields(ConstantHashValue(301)) = panel.MakeFooter(GetString(788652), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                            state = 18
                        ' RestorePage comes before LayoutColumns and three buttons that all end in
                        ' lookup 223. The only SavePage of this branch is in step 176. Moving this
                        ' step ahead of step 176 in the chain would call RestorePage before any
                        ' SavePage, an order none of the straight-line branches 5, 6 and 9 uses.
                        Case 174
                            panel.RestorePage()
                            panel.LayoutColumns(ConstantHashValue(398), ConstantHashValue(32), ConstantHashValue(309))
                            fields(ConstantHashValue(97)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(823991), GetString(824225), ConstantHashValue(2584), ConstantHashValue(223))
                            fields(ConstantHashValue(95)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(824228), GetString(824298), ConstantHashValue(2585), ConstantHashValue(223))
                            fields(ConstantHashValue(33)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(846854), GetString(846919), ConstantHashValue(2144), ConstantHashValue(223))
                            state = 24
                        ' Step 175 follows the pattern of branch 0's plain-text and range-button
                        ' block, but adds a typed button in slot 114 and puts the range buttons in
                        ' slots 2 and 12. The first range button's second text is 847357, as in
                        ' branches 5, 6 and 9.
                        Case 175
                            fields(ConstantHashValue(114)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(847010), ConstantHashValue(7), ConstantHashValue(2580), ConstantHashValue(1170), "", ConstantHashValue(191))
                            fields(ConstantHashValue(9)) = panel.FormatPlain(GetString(771375))
                            fields(ConstantHashValue(112)) = panel.FormatPlain(GetString(771365))
                            fields(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(771349), GetString(847357), ConstantHashValue(174), ConstantHashValue(175))
                            fields(ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(771443), GetString(801919), ConstantHashValue(43), ConstantHashValue(176))
                            state = 10
                        ' Step 176 writes slot 121, saves the page, sets margins from lookups 89
                        ' and 309, and adds two buttons whose first texts are 771349 and 771443.
                        Case 176
                            fields(ConstantHashValue(121)) = panel.FormatPlain(GetString(789316))
                            panel.SavePage()
                            panel.SetMargins(ConstantHashValue(89), ConstantHashValue(309))
                            fields(ConstantHashValue(103)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(771349), GetString(847310), ConstantHashValue(224), ConstantHashValue(223))
                            fields(ConstantHashValue(258)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(771443), GetString(771375), ConstantHashValue(225), ConstantHashValue(223))
                            state = 16
                        ' Step 177 repeats branch 0's range rows for slots 13, 14, 7, 519 and 71,
                        ' except that slot 7 becomes slot 17, the first two rows take second text
                        ' 759963, and slot 519 takes text 839307.
                        Case 177
                            fields(ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(801217), GetString(759963), ConstantHashValue(330), ConstantHashValue(670))
                            fields(ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(801221), GetString(759963), ConstantHashValue(330), ConstantHashValue(671))
                            fields(ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(801299), GetString(801385), ConstantHashValue(645), ConstantHashValue(646))
                            fields(ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantHashValue(88), _RangeType), GetString(801389), GetString(839307), ConstantHashValue(330), ConstantHashValue(672))
                            fields(ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(801359), GetString(801481), ConstantHashValue(649), ConstantHashValue(650))
                            state = 20
                        ' Five buttons reuse texts 794026, 801217, 801221, 788629 and 794226 as
                        ' first texts, each with its own second text and lookup ahead of the
                        ' shared lookup 223.
                        Case 178
                            fields(ConstantHashValue(194)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(794026), GetString(839525), ConstantHashValue(1023), ConstantHashValue(223))
                            fields(ConstantHashValue(110)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(801217), GetString(839664), ConstantHashValue(693), ConstantHashValue(223))
                            fields(ConstantHashValue(213)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(801221), GetString(837641), ConstantHashValue(694), ConstantHashValue(223))
                            fields(ConstantHashValue(563)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(788629), GetString(841320), ConstantHashValue(703), ConstantHashValue(223))
                            fields(ConstantHashValue(658)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(794226), GetString(841696), ConstantHashValue(704), ConstantHashValue(223))
                            state = 12
                        ' Step 179 opens a group and puts the separator in slot 109, the same
                        ' index it passes to BuildLabelForIndex, but leaves the group open.
                        ' CloseGroup runs only in step 185, so any step that runs between the two
                        ' builds inside the open group.
                        Case 179
                            fields(ConstantHashValue(19)) = panel.FormatPlain(GetString(790374))
                            fields(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetString(790339), ConstantHashValue(1), ConstantHashValue(207))
                            fields(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(109))
                            panel.OpenGroup()
                            fields(ConstantHashValue(109)) = panel.BuildSeparator()
                            state = 27
                        ' Step 180 sets part3 and part4 and builds the four-part caption, taking
                        ' part1 and part2 from whichever of steps 168 and 183 stored them last.
                        ' Slot 499 receives the range button that branch 0 puts in slot 8.
                        Case 180
                            part3 = GetString(840109)
                            part4 = GetString(840133)
                            Dim parts(ConstantHashValue(6) - 1) As String
                            parts(ConstantHashValue(0)) = part1
                            parts(ConstantHashValue(1)) = GetString(740033)
                            parts(ConstantHashValue(2)) = part2
                            parts(ConstantHashValue(12)) = GetString(740033)
                            parts(ConstantHashValue(7)) = part3
                            parts(ConstantHashValue(15)) = GetString(740033)
                            parts(ConstantHashValue(8)) = part4
                            caption = String.Concat(parts)
                            fields(ConstantHashValue(518)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(801028), GetString(801185) & caption, ConstantHashValue(264))
                            fields(ConstantHashValue(499)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(801154), GetString(759963), ConstantHashValue(330), ConstantHashValue(641))
                            state = 19
                        ' Step 181 builds a two-part caption directly with & instead of an array,
                        ' using the part1 and part2 last assigned, then writes slot 1, the two
                        ' link slots and slot 113.
                        Case 181
                            caption = part1 & GetString(740033) & part2
                            fields(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(1864), panel.ResolveText(caption, ""), ConstantHashValue(137))
                            fields(ConstantHashValue(164)) = panel.FormatLink(GetString(863251), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                            fields(ConstantHashValue(166)) = panel.FormatLink(GetString(863375), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                            fields(ConstantHashValue(113)) = panel.FormatPlain(GetString(771229))
                            state = 13
                        ' Step 182 only assigns the five parts that step 165 later joins; it
                        ' writes no field.
                        Case 182
                            part1 = GetString(799144)
                            part2 = GetString(799378)
                            part3 = GetString(799361)
                            part4 = GetString(799517)
                            part5 = GetString(799500)
                            state = 7
                        ' Step 183 resizes fields to a highest index of lookup 773 plus lookup 1
                        ' minus one, then sets page visibility with lookup 476. Because fields is
                        ' ByRef, any field written by an earlier step would have gone into the
                        ' caller's old array and been discarded by this ReDim. This step therefore
                        ' has to come before every field-writing step in the chain.
                        Case 183
                            upperBound = ConstantHashValue(773)
                            ReDim fields(upperBound + ConstantHashValue(1) - 1)
                            panel.SetPageVisibility(ConstantHashValue(476), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                            part1 = GetString(863680)
                            part2 = GetString(864120)
                            state = 23
                        ' Five title rows. Together with slot 65 from step 169 and slot 111 from
                        ' step 166, they make this screen's seven titles, and each has a footer
                        ' with the same text.
                        Case 184
                            fields(ConstantHashValue(180)) = panel.MakeTitle(GetString(771443), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                            fields(ConstantHashValue(472)) = panel.MakeTitle(GetString(820606), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                            fields(ConstantHashValue(72)) = panel.MakeTitle(GetString(801359), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                            fields(ConstantHashValue(118)) = panel.MakeTitle(GetString(826970), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                            fields(ConstantHashValue(120)) = panel.MakeTitle(GetString(823724), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                            state = 4
                        ' Step 185 closes the group opened in step 179, sets only StartIndex on
                        ' metrics and calls LayoutWithStyle on the array as filled so far. It then
                        ' writes the labels for slots 4 and 98.
                        Case 185
                            panel.CloseGroup()
                            metrics.StartIndex = ConstantHashValue(338)
                            PanelLayoutHelper.LayoutWithStyle(ConstantHashValue(1), metrics, fields, panel)
                            fields(ConstantHashValue(4)) = panel.BuildLabelA()
                            fields(ConstantHashValue(98)) = panel.BuildLabelC()
                            state = 11
                        ' Final step: it writes four buttons and then returns, which leaves
                        ' BuildFields entirely. It is the only exit from the loop, so every other
                        ' step must eventually lead here.
                        Case 186
                            fields(ConstantHashValue(119)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(864073), GetString(864200), ConstantHashValue(2145), ConstantHashValue(223))
                            fields(ConstantHashValue(170)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(861515), GetString(861880), ConstantHashValue(2146), ConstantHashValue(223))
                            fields(ConstantHashValue(5)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(794510), GetString(861923), ConstantHashValue(423), ConstantHashValue(223))
                            fields(ConstantHashValue(94)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(794471), GetString(860161), ConstantHashValue(422), ConstantHashValue(223))
                            Return
                        Case Else
                            state = ConstantHashValue(41)
                    End Select
                Loop

            ' Runs the same 22 build steps as branch 3, under different Case numbers and with seed
            ' lookup 107 and key lookup 218. The differences are the page visibility lookup (1290
            ' instead of 476), several second texts (801246 where branch 3 has 759963), and the
            ' range buttons of the two steps that end in lookups 2147 to 2151. The two branches
            ' share no code, so an edit to one is not carried to the other.
            Case 4
                title = GetString(792617)
                Dim part1 As String
                Dim part2 As String
                Dim part3 As String
                Dim part4 As String
                Dim part5 As String
                Dim caption As String
                Dim iconName As String
                Dim metrics As PanelLayoutHelper.LayoutMetrics
                Dim style As PanelLayoutHelper.StyleMetrics
                ' Seed lookup 107 and key lookup 218 replace branch 3's 41 and 117. Case Else
                ' resets to this seed, just as it does there.
                Dim state As Integer = ConstantHashValue(107)
                Do
                    state = state Xor ConstantHashValue(218)
                    Select Case state
                        ' Counterpart of branch 3's step 179: the group opened here stays open
                        ' until step 163 closes it.
                        Case 162
                            fields(ConstantHashValue(19)) = panel.FormatPlain(GetString(790374))
                            fields(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetString(790339), ConstantHashValue(1), ConstantHashValue(207))
                            fields(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(109))
                            panel.OpenGroup()
                            fields(ConstantHashValue(109)) = panel.BuildSeparator()
                            state = 9
                        ' Counterpart of branch 3's step 185. It closes the group and runs
                        ' LayoutWithStyle on whatever fields exist at this point in the chain.
                        Case 163
                            panel.CloseGroup()
                            metrics.StartIndex = ConstantHashValue(338)
                            PanelLayoutHelper.LayoutWithStyle(ConstantHashValue(1), metrics, fields, panel)
                            fields(ConstantHashValue(4)) = panel.BuildLabelA()
                            fields(ConstantHashValue(98)) = panel.BuildLabelC()
                            state = 27
                        ' Counterpart of branch 3's step 167, except that slot 8's range button
                        ' uses texts 790015 and 860699 with lookup 2147.
                        Case 164
                            fields(ConstantHashValue(522)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(801359), GetString(801481), ConstantHashValue(649), ConstantHashValue(652))
                            fields(ConstantHashValue(32)) = panel.FormatPlain(GetString(833149))
                            iconName = GetString(831807)
                            fields(ConstantHashValue(66)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(789816), ConstantHashValue(0), ConstantHashValue(1862), ConstantHashValue(2583), iconName, ConstantHashValue(191))
                            fields(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(416), _RangeType), GetString(790015), GetString(860699), ConstantHashValue(1018), ConstantHashValue(2147))
                            state = 0
                        ' Same nine-slot caption as branch 3's step 165, but the range rows keep
                        ' text 801246 as branch 0 does, and the successor again comes from a
                        ' lookup, 18.
                        Case 165
                            Dim parts(ConstantHashValue(25) - 1) As String
                            parts(ConstantHashValue(0)) = part1
                            parts(ConstantHashValue(1)) = GetString(740033)
                            parts(ConstantHashValue(2)) = part2
                            parts(ConstantHashValue(12)) = GetString(740033)
                            parts(ConstantHashValue(7)) = part3
                            parts(ConstantHashValue(15)) = GetString(740033)
                            parts(ConstantHashValue(8)) = part4
                            parts(ConstantHashValue(6)) = GetString(740033)
                            parts(ConstantHashValue(24)) = part5
                            caption = String.Concat(parts)
                            fields(ConstantHashValue(152)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(799611), GetString(801185) & caption, ConstantHashValue(264))
                            fields(ConstantHashValue(398)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(801217), GetString(801246), ConstantHashValue(330), ConstantHashValue(670))
                            fields(ConstantHashValue(520)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(801221), GetString(801246), ConstantHashValue(330), ConstantHashValue(671))
                            fields(ConstantHashValue(521)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(801299), GetString(801385), ConstantHashValue(645), ConstantHashValue(651))
                            state = ConstantHashValue(18)
                        ' This SavePage has to run before the RestorePage of step 175 if the
                        ' branch is to keep the save-then-restore order of the straight-line
                        ' branches.
                        Case 166
                            fields(ConstantHashValue(121)) = panel.FormatPlain(GetString(789316))
                            panel.SavePage()
                            panel.SetMargins(ConstantHashValue(89), ConstantHashValue(309))
                            fields(ConstantHashValue(103)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(771349), GetString(847310), ConstantHashValue(224), ConstantHashValue(223))
                            fields(ConstantHashValue(258)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(771443), GetString(771375), ConstantHashValue(225), ConstantHashValue(223))
                            state = 25
                        ' Second SetPageVisibility of this branch, followed by the footer heading
                        ' and two footers; the same work as branch 3's step 170.
                        Case 167
                            panel.SetPageVisibility(ConstantHashValue(218), ConstantHashValue(85), ConstantHashValue(1) <> 0)
                            fields(ConstantHashValue(64)) = panel.TextHeadingE()
                            panel.SetMargins(ConstantHashValue(339), ConstantHashValue(206))
                            fields(ConstantHashValue(41)) = panel.MakeFooter(GetString(771349), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                            fields(ConstantHashValue(42)) = panel.MakeFooter(GetString(771443), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                            state = 24
                        ' LayoutGridC sees Offset2 and Offset3 only if step 174 ran before this
                        ' step.
                        Case 168
                            style.Tint2 = ConstantHashValue(248)
                            style.Tint3 = ConstantHashValue(251)
                            style.Tint4 = ConstantHashValue(214)
                            style.Tint5 = ConstantHashValue(279)
                            PanelLayoutHelper.LayoutGridC(ConstantHashValue(1867), style, fields, panel, ConstantHashValue(85), ConstantHashValue(1))
                            state = 13
                        ' Title rows for five texts; they pair with the footers written in step
                        ' 178.
                        Case 169
                            fields(ConstantHashValue(180)) = panel.MakeTitle(GetString(771443), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                            fields(ConstantHashValue(472)) = panel.MakeTitle(GetString(820606), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                            fields(ConstantHashValue(72)) = panel.MakeTitle(GetString(801359), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                            fields(ConstantHashValue(118)) = panel.MakeTitle(GetString(826970), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                            fields(ConstantHashValue(120)) = panel.MakeTitle(GetString(823724), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                            state = 4
                        ' Compared with branch 3's step 171, the second texts of slots 198, 24 and
                        ' 25 and the first text of slot 24 differ, and all four last lookups move
                        ' to 2148 to 2151.
                        Case 170
                            fields(ConstantHashValue(198)) = panel.BuildRangeButton(CType(ConstantHashValue(416), _RangeType), GetString(789964), GetString(832040), ConstantHashValue(1018), ConstantHashValue(2148))
                            fields(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(203), _RangeType), GetString(868295), GetString(866327), ConstantHashValue(1016), ConstantHashValue(2149))
                            fields(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(203), _RangeType), GetString(822018), GetString(821948), ConstantHashValue(1016), ConstantHashValue(2150))
                            fields(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), GetString(820375), GetString(806907), ConstantHashValue(1016), ConstantHashValue(2151))
                            panel.SetOrigin(ConstantHashValue(98), ConstantHashValue(206))
                            state = 8
                        ' part1 and part2 set here feed step 182's two-part caption and step 181's
                        ' four-part caption, unless another assigning step, 180 or 172, runs in
                        ' between.
                        Case 171
                            fields(ConstantHashValue(10)) = panel.FormatPlain(GetString(801990))
                            fields(ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), GetString(832011), GetString(832186), ConstantHashValue(1282), ConstantHashValue(2581))
                            fields(ConstantHashValue(18)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), GetString(832179), GetString(832186), ConstantHashValue(1282), ConstantHashValue(2582))
                            part1 = GetString(823281)
                            part2 = GetString(821356)
                            state = 31
                        ' Assigns the five parts for step 165's caption and writes no fields.
                        Case 172
                            part1 = GetString(799144)
                            part2 = GetString(799378)
                            part3 = GetString(799361)
                            part4 = GetString(799517)
                            part5 = GetString(799500)
                            state = 15
                        ' Same rows as branch 3's step 177, except that the second texts are
                        ' 801246 and 801364, matching branch 0's rows for those slots.
                        Case 173
                            fields(ConstantHashValue(13)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(801217), GetString(801246), ConstantHashValue(330), ConstantHashValue(670))
                            fields(ConstantHashValue(14)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(801221), GetString(801246), ConstantHashValue(330), ConstantHashValue(671))
                            fields(ConstantHashValue(17)) = panel.BuildRangeButton(CType(ConstantHashValue(644), _RangeType), GetString(801299), GetString(801385), ConstantHashValue(645), ConstantHashValue(646))
                            fields(ConstantHashValue(519)) = panel.BuildRangeButton(CType(ConstantHashValue(88), _RangeType), GetString(801389), GetString(801364), ConstantHashValue(330), ConstantHashValue(672))
                            fields(ConstantHashValue(71)) = panel.BuildRangeButton(CType(ConstantHashValue(648), _RangeType), GetString(801359), GetString(801481), ConstantHashValue(649), ConstantHashValue(650))
                            state = 6
                        ' Sets style.Offset2 and Offset3 for the LayoutGridC call in step 168.
                        Case 174
                            fields(ConstantHashValue(111)) = panel.MakeTitle(GetString(788652), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                            fields(ConstantHashValue(21)) = panel.FormatPlain(GetString(788930))
                            fields(ConstantHashValue(48)) = panel.BuildSpacedButtonSimple(CType(ConstantHashValue(12), _ButtonType), GetString(789201), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                            style.Offset2 = ConstantHashValue(101)
                            style.Offset3 = ConstantHashValue(146)
                            state = 2
                        ' RestorePage here follows the SavePage of step 166 only if the chain
                        ' visits step 166 first.
                        Case 175
                            panel.RestorePage()
                            panel.LayoutColumns(ConstantHashValue(398), ConstantHashValue(32), ConstantHashValue(309))
                            fields(ConstantHashValue(97)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(823991), GetString(824225), ConstantHashValue(2584), ConstantHashValue(223))
                            fields(ConstantHashValue(95)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(824228), GetString(824298), ConstantHashValue(2585), ConstantHashValue(223))
                            fields(ConstantHashValue(33)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(846854), GetString(846919), ConstantHashValue(2144), ConstantHashValue(223))
                            state = 29
                        ' Same typed button and range block as branch 3's step 175, with identical
                        ' texts and lookups.
                        Case 176
                            fields(ConstantHashValue(114)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(847010), ConstantHashValue(7), ConstantHashValue(2580), ConstantHashValue(1170), "", ConstantHashValue(191))
                            fields(ConstantHashValue(9)) = panel.FormatPlain(GetString(771375))
                            fields(ConstantHashValue(112)) = panel.FormatPlain(GetString(771365))
                            fields(ConstantHashValue(2)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(771349), GetString(847357), ConstantHashValue(174), ConstantHashValue(175))
                            fields(ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(771443), GetString(801919), ConstantHashValue(43), ConstantHashValue(176))
                            state = 1
                        ' FormatDefault lands on slot 773, the upperBound set in step 180, so step
                        ' 180 must already have resized the array.
                        Case 177
                            fields(ConstantHashValue(773)) = panel.FormatDefault()
                            fields(ConstantHashValue(27)) = panel.BuildLabelB()
                            fields(ConstantHashValue(23)) = panel.TextHeadingC()
                            panel.SetMargins(ConstantHashValue(339), ConstantHashValue(206))
                            fields(ConstantHashValue(65)) = panel.MakeTitle(GetString(771349), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                            state = 3
                        ' These footers reuse title texts from steps 169 and 174, keeping titles
                        ' and footers paired.
                        Case 178
                            fields(ConstantHashValue(474)) = panel.MakeFooter(GetString(820606), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                            fields(ConstantHashValue(657)) = panel.MakeFooter(GetString(801359), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                            fields(ConstantHashValue(528)) = panel.MakeFooter(GetString(826970), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                            fields(ConstantHashValue(43)) = panel.MakeFooter(GetString(823724), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                            fields(ConstantHashValue(301)) = panel.MakeFooter(GetString(788652), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                            state = 12
                        ' Same five buttons as branch 3's step 178.
                        Case 179
                            fields(ConstantHashValue(194)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(794026), GetString(839525), ConstantHashValue(1023), ConstantHashValue(223))
                            fields(ConstantHashValue(110)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(801217), GetString(839664), ConstantHashValue(693), ConstantHashValue(223))
                            fields(ConstantHashValue(213)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(801221), GetString(837641), ConstantHashValue(694), ConstantHashValue(223))
                            fields(ConstantHashValue(563)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(788629), GetString(841320), ConstantHashValue(703), ConstantHashValue(223))
                            fields(ConstantHashValue(658)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(794226), GetString(841696), ConstantHashValue(704), ConstantHashValue(223))
                            state = 5
                        ' Resize and page setup, with page visibility using lookup 1290 here
                        ' against 476 in branch 3. As with branch 3's resize step, it must run
                        ' before any field write, since earlier writes would go into the array
                        ' this ReDim replaces.
                        Case 180
                            upperBound = ConstantHashValue(773)
                            ReDim fields(upperBound + ConstantHashValue(1) - 1)
                            panel.SetPageVisibility(ConstantHashValue(1290), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                            part1 = GetString(863680)
                            part2 = GetString(864120)
                            state = 28
                        ' Builds the four-part caption from whichever part1 and part2 were stored
                        ' last. Slot 499 keeps text 801246 as its second text.
                        Case 181
                            part3 = GetString(840109)
                            part4 = GetString(840133)
                            Dim parts(ConstantHashValue(6) - 1) As String
                            parts(ConstantHashValue(0)) = part1
                            parts(ConstantHashValue(1)) = GetString(740033)
                            parts(ConstantHashValue(2)) = part2
                            parts(ConstantHashValue(12)) = GetString(740033)
                            parts(ConstantHashValue(7)) = part3
                            parts(ConstantHashValue(15)) = GetString(740033)
                            parts(ConstantHashValue(8)) = part4
                            caption = String.Concat(parts)
                            fields(ConstantHashValue(518)) = panel.BuildFullButtonSize(CType(ConstantHashValue(1), _ButtonType), GetString(801028), GetString(801185) & caption, ConstantHashValue(264))
                            fields(ConstantHashValue(499)) = panel.BuildRangeButton(CType(ConstantHashValue(458), _RangeType), GetString(801154), GetString(801246), ConstantHashValue(330), ConstantHashValue(641))
                            state = 7
                        ' Two-part caption for slot 1, from the part1 and part2 that step 180 or
                        ' step 171 stored most recently.
                        Case 182
                            caption = part1 & GetString(740033) & part2
                            fields(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(1864), panel.ResolveText(caption, ""), ConstantHashValue(137))
                            fields(ConstantHashValue(164)) = panel.FormatLink(GetString(863251), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                            fields(ConstantHashValue(166)) = panel.FormatLink(GetString(863375), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                            fields(ConstantHashValue(113)) = panel.FormatPlain(GetString(771229))
                            state = 26
                        ' Last step and the only exit: Return ends BuildFields after the four
                        ' final buttons.
                        Case 183
                            fields(ConstantHashValue(119)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(864073), GetString(864200), ConstantHashValue(2145), ConstantHashValue(223))
                            fields(ConstantHashValue(170)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(861515), GetString(861880), ConstantHashValue(2146), ConstantHashValue(223))
                            fields(ConstantHashValue(5)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(794510), GetString(861923), ConstantHashValue(423), ConstantHashValue(223))
                            fields(ConstantHashValue(94)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(794471), GetString(860161), ConstantHashValue(422), ConstantHashValue(223))
                            Return
                        ' A state that matches no step restarts the chain at the same first step
                        ' as the seed gave on entry.
                        Case Else
                            state = ConstantHashValue(107)
                    End Select
                Loop

            ' Straight-line build for offset 5. Branches 5 and 6 match line for line except in a
            ' few places: the typed buttons in slots 2 and 25, the range buttons in slots 12, 101,
            ' 102, 137, 103, 329 and 7, the order of the four sized labels, and the first closing
            ' button. upperBound is lookup 264, the same slot FormatDefault fills, so the array
            ' must reach upperBound.
            Case 5
                title = GetString(792617)
                Dim iconName As String
                Dim caption As String
                upperBound = ConstantHashValue(264)
                ReDim fields(upperBound + ConstantHashValue(1) - 1)
                ' BeginPage receives a literal -1 as its third argument, the only literal number
                ' passed to a panel method anywhere in the file; every other numeric argument is a
                ' lookup.
                panel.BeginPage(ConstantHashValue(350), ConstantHashValue(160), -1, ConstantHashValue(1) <> 0)
                fields(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(380), panel.ResolveText(GetString(866131), ""), ConstantHashValue(353))
                fields(ConstantHashValue(149)) = panel.FormatLink(GetString(866283), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                fields(ConstantHashValue(76)) = panel.FormatLink(GetString(740210), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                fields(ConstantHashValue(268)) = panel.FormatPlain(GetString(771229))
                ' iconName is fetched and passed at once as the text argument of the typed button
                ' in slot 2.
                iconName = GetString(864687)
                fields(ConstantHashValue(2)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(864643), ConstantHashValue(1), ConstantHashValue(2586), ConstantHashValue(2587), iconName, ConstantHashValue(149))
                fields(ConstantHashValue(23)) = panel.FormatPlain(GetString(771375))
                fields(ConstantHashValue(21)) = panel.FormatPlain(GetString(847310))
                fields(ConstantHashValue(272)) = panel.FormatPlain(GetString(771365))
                fields(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(771349), GetString(847357), ConstantHashValue(174), ConstantHashValue(175))
                fields(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(771443), GetString(801919), ConstantHashValue(43), ConstantHashValue(384))
                fields(ConstantHashValue(273)) = panel.FormatPlain(GetString(865005))
                fields(ConstantHashValue(356)) = panel.FormatRaw(GetString(865148))
                fields(ConstantHashValue(104)) = panel.BuildRangeButton(CType(ConstantHashValue(177), _RangeType), GetString(793051), GetString(865115), ConstantHashValue(274), ConstantHashValue(385))
                ' BuildRangeButtonIndexed, the seven-argument form, appears only in branches 5, 6
                ' and 9, always for slot 6 with the same texts and lookups 274 and 358.
                fields(ConstantHashValue(6)) = panel.BuildRangeButtonIndexed(CType(ConstantHashValue(386), _RangeType), GetString(793444), GetString(865098), ConstantHashValue(274), ConstantHashValue(358), GetString(793507), ConstantHashValue(0))
                fields(ConstantHashValue(198)) = panel.FormatRaw(GetString(865189))
                fields(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(41), _RangeType), GetString(865273), GetString(865234), ConstantHashValue(192), ConstantHashValue(359))
                fields(ConstantHashValue(26)) = panel.BuildRangeButton(CType(ConstantHashValue(360), _RangeType), GetString(853467), GetString(815546), ConstantHashValue(192), ConstantHashValue(361))
                fields(ConstantHashValue(282)) = panel.FormatPlain(GetString(814065))
                fields(ConstantHashValue(278)) = panel.FormatRaw(GetString(883795))
                ' The text for the slot 25 typed button passes through ResolveText before the
                ' builder receives it, as it does in branches 6 and 9. The other typed buttons
                ' take their text directly.
                caption = panel.ResolveText(GetString(868682), "")
                fields(ConstantHashValue(25)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(868828), ConstantHashValue(0), ConstantHashValue(1283), ConstantHashValue(2588), caption, ConstantHashValue(316))
                fields(ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(868894), GetString(868937), ConstantHashValue(192), ConstantHashValue(406))
                fields(ConstantHashValue(101)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(869032), GetString(832040), ConstantHashValue(192), ConstantHashValue(407))
                fields(ConstantHashValue(102)) = panel.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), GetString(869113), GetString(806893), ConstantHashValue(192), ConstantHashValue(2589))
                ' Two OpenGroup and CloseGroup pairs bracket, first, the range button in slot 137
                ' with its four sized labels, and then the single range button in slot 329. Each
                ' pair is closed before the next builder outside it runs.
                panel.OpenGroup()
                fields(ConstantHashValue(137)) = panel.BuildRangeButton(CType(ConstantHashValue(252), _RangeType), GetString(869175), GetString(875733), ConstantHashValue(192), ConstantHashValue(408))
                ' The four sized labels share lookup 392. Branch 6 uses the same four texts with
                ' each adjacent pair swapped, so the text held by each slot differs between the
                ' two screens.
                fields(ConstantHashValue(292)) = panel.BuildLabelSizedSimple(GetString(875819), ConstantHashValue(392))
                fields(ConstantHashValue(293)) = panel.BuildLabelSizedSimple(GetString(875941), ConstantHashValue(392))
                fields(ConstantHashValue(138)) = panel.BuildLabelSizedSimple(GetString(876064), ConstantHashValue(392))
                fields(ConstantHashValue(328)) = panel.BuildLabelSizedSimple(GetString(876101), ConstantHashValue(392))
                panel.CloseGroup()
                fields(ConstantHashValue(103)) = panel.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), GetString(876267), GetString(900734), ConstantHashValue(192), ConstantHashValue(2590))
                panel.OpenGroup()
                fields(ConstantHashValue(329)) = panel.BuildRangeButton(CType(ConstantHashValue(203), _RangeType), GetString(898105), GetString(832186), ConstantHashValue(192), ConstantHashValue(409))
                panel.CloseGroup()
                fields(ConstantHashValue(294)) = panel.FormatRaw(GetString(898320))
                fields(ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(898306), GetString(832040), ConstantHashValue(192), ConstantHashValue(2591))
                fields(ConstantHashValue(395)) = panel.FormatRaw(GetString(805056))
                fields(ConstantHashValue(18)) = panel.BuildRangeButton(CType(ConstantHashValue(109), _RangeType), GetString(805163), GetString(806907), ConstantHashValue(280), ConstantHashValue(368))
                ' The origin is set from lookups 303 and 206 before the label group, where
                ' branches 0 to 2 use 338 and 206.
                panel.SetOrigin(ConstantHashValue(303), ConstantHashValue(206))
                fields(ConstantHashValue(304)) = panel.FormatPlain(GetString(790374))
                fields(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetString(790339), ConstantHashValue(1), ConstantHashValue(207))
                fields(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(16))
                panel.OpenGroup()
                fields(ConstantHashValue(16)) = panel.BuildSeparator()
                panel.CloseGroup()
                fields(ConstantHashValue(106)) = panel.BuildLabelA()
                fields(ConstantHashValue(98)) = panel.BuildLabelC()
                fields(ConstantHashValue(264)) = panel.FormatDefault()
                fields(ConstantHashValue(27)) = panel.BuildLabelB()
                fields(ConstantHashValue(136)) = panel.TextHeadingC()
                ' Margins are set and the page saved before the titles. A second SavePage follows
                ' the footers, and only one RestorePage comes later, before the second column of
                ' buttons.
                panel.SetMargins(ConstantHashValue(203), ConstantHashValue(206))
                panel.SavePage()
                fields(ConstantHashValue(65)) = panel.MakeTitle(GetString(771349), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(107)) = panel.MakeTitle(GetString(771443), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(4)) = panel.MakeTitle(GetString(794026), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(9)) = panel.MakeTitle(GetString(897589), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(110)) = panel.MakeTitle(GetString(897555), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(111)) = panel.MakeTitle(GetString(897659), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(109)) = panel.MakeTitle(GetString(897663), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(19)) = panel.MakeTitle(GetString(809458), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(307)) = panel.FormatPlain(GetString(788930))
                fields(ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(788996), GetString(789201), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                ' LayoutPanel uses lookup 1286 here and in branch 6, and lookup 421 in branch 9.
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(1286), fields, panel, ConstantHashValue(85))
                panel.SetOrigin(ConstantHashValue(338), ConstantHashValue(85))
                fields(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SetMargins(ConstantHashValue(203), ConstantHashValue(206))
                ' Seven footers reuse the title texts in order, skipping 794026, the third title,
                ' which has no footer.
                fields(ConstantHashValue(41)) = panel.MakeFooter(GetString(771349), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(112)) = panel.MakeFooter(GetString(771443), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(113)) = panel.MakeFooter(GetString(897589), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(114)) = panel.MakeFooter(GetString(897555), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(119)) = panel.MakeFooter(GetString(897659), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(10)) = panel.MakeFooter(GetString(897663), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(118)) = panel.MakeFooter(GetString(809458), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(121)) = panel.FormatPlain(GetString(789316))
                panel.SavePage()
                ' Margins from lookups 206 and 309 come before eight buttons. After RestorePage,
                ' LayoutColumns with lookups 398, 32 and 309 comes before the remaining seven. All
                ' fifteen buttons end in lookup 223.
                panel.SetMargins(ConstantHashValue(206), ConstantHashValue(309))
                fields(ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(897887), GetString(897868), ConstantHashValue(411), ConstantHashValue(223))
                fields(ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(771349), GetString(847310), ConstantHashValue(370), ConstantHashValue(223))
                fields(ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(771443), GetString(898040), ConstantHashValue(371), ConstantHashValue(223))
                fields(ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(898033), GetString(865098), ConstantHashValue(372), ConstantHashValue(223))
                fields(ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(898031), GetString(898019), ConstantHashValue(373), ConstantHashValue(223))
                fields(ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(897555), GetString(790910), ConstantHashValue(374), ConstantHashValue(223))
                fields(ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(897659), GetString(898005), ConstantHashValue(375), ConstantHashValue(223))
                fields(ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(809458), GetString(887856), ConstantHashValue(379), ConstantHashValue(223))
                ' RestorePage follows both SavePage calls of this branch, so moving either save
                ' changes what comes before this restore.
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(398), ConstantHashValue(32), ConstantHashValue(309))
                fields(ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(887848), GetString(888034), ConstantHashValue(399), ConstantHashValue(223))
                fields(ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(888009), GetString(888007), ConstantHashValue(400), ConstantHashValue(223))
                fields(ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(888068), GetString(888135), ConstantHashValue(377), ConstantHashValue(223))
                fields(ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(888267), GetString(890063), ConstantHashValue(582), ConstantHashValue(223))
                fields(ConstantHashValue(11)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(890053), GetString(889320), ConstantHashValue(2592), ConstantHashValue(223))
                fields(ConstantHashValue(236)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(889304), GetString(889399), ConstantHashValue(401), ConstantHashValue(223))
                fields(ConstantHashValue(233)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(913049), GetString(913030), ConstantHashValue(402), ConstantHashValue(223))

            ' Matches branch 5 apart from the differences listed there. The two branches share no
            ' code, so an edit meant for both has to be made in both.
            Case 6
                title = GetString(792617)
                Dim iconName As String
                Dim caption As String
                upperBound = ConstantHashValue(264)
                ReDim fields(upperBound + ConstantHashValue(1) - 1)
                panel.BeginPage(ConstantHashValue(350), ConstantHashValue(160), -1, ConstantHashValue(1) <> 0)
                fields(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(380), panel.ResolveText(GetString(866131), ""), ConstantHashValue(353))
                fields(ConstantHashValue(149)) = panel.FormatLink(GetString(866283), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                fields(ConstantHashValue(76)) = panel.FormatLink(GetString(740210), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                fields(ConstantHashValue(268)) = panel.FormatPlain(GetString(771229))
                iconName = GetString(864687)
                ' Differs from branch 5 only in its fifth argument, lookup 2593 instead of 2587.
                fields(ConstantHashValue(2)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(864643), ConstantHashValue(1), ConstantHashValue(2586), ConstantHashValue(2593), iconName, ConstantHashValue(149))
                fields(ConstantHashValue(23)) = panel.FormatPlain(GetString(771375))
                fields(ConstantHashValue(21)) = panel.FormatPlain(GetString(847310))
                fields(ConstantHashValue(272)) = panel.FormatPlain(GetString(771365))
                fields(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(771349), GetString(847357), ConstantHashValue(174), ConstantHashValue(175))
                fields(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(771443), GetString(801919), ConstantHashValue(43), ConstantHashValue(384))
                fields(ConstantHashValue(273)) = panel.FormatPlain(GetString(865005))
                fields(ConstantHashValue(356)) = panel.FormatRaw(GetString(865148))
                fields(ConstantHashValue(104)) = panel.BuildRangeButton(CType(ConstantHashValue(177), _RangeType), GetString(793051), GetString(865115), ConstantHashValue(274), ConstantHashValue(385))
                fields(ConstantHashValue(6)) = panel.BuildRangeButtonIndexed(CType(ConstantHashValue(386), _RangeType), GetString(793444), GetString(865098), ConstantHashValue(274), ConstantHashValue(358), GetString(793507), ConstantHashValue(0))
                fields(ConstantHashValue(198)) = panel.FormatRaw(GetString(865189))
                fields(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(41), _RangeType), GetString(865273), GetString(865234), ConstantHashValue(192), ConstantHashValue(359))
                fields(ConstantHashValue(26)) = panel.BuildRangeButton(CType(ConstantHashValue(360), _RangeType), GetString(853467), GetString(815546), ConstantHashValue(192), ConstantHashValue(361))
                fields(ConstantHashValue(282)) = panel.FormatPlain(GetString(814065))
                fields(ConstantHashValue(278)) = panel.FormatRaw(GetString(883795))
                caption = panel.ResolveText(GetString(868682), "")
                fields(ConstantHashValue(25)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(868828), ConstantHashValue(0), ConstantHashValue(1283), ConstantHashValue(2594), caption, ConstantHashValue(316))
                fields(ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(910808), GetString(911025), ConstantHashValue(192), ConstantHashValue(2595))
                fields(ConstantHashValue(101)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(869032), GetString(832040), ConstantHashValue(192), ConstantHashValue(2596))
                fields(ConstantHashValue(102)) = panel.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), GetString(910991), GetString(790061), ConstantHashValue(192), ConstantHashValue(2597))
                panel.OpenGroup()
                fields(ConstantHashValue(137)) = panel.BuildRangeButton(CType(ConstantHashValue(252), _RangeType), GetString(911291), GetString(911346), ConstantHashValue(192), ConstantHashValue(391))
                ' Same four label texts as branch 5, with each pair swapped: 875941 before 875819,
                ' and 876101 before 876064.
                fields(ConstantHashValue(292)) = panel.BuildLabelSizedSimple(GetString(875941), ConstantHashValue(392))
                fields(ConstantHashValue(293)) = panel.BuildLabelSizedSimple(GetString(875819), ConstantHashValue(392))
                fields(ConstantHashValue(138)) = panel.BuildLabelSizedSimple(GetString(876101), ConstantHashValue(392))
                fields(ConstantHashValue(328)) = panel.BuildLabelSizedSimple(GetString(876064), ConstantHashValue(392))
                panel.CloseGroup()
                fields(ConstantHashValue(103)) = panel.BuildRangeButton(CType(ConstantHashValue(1), _RangeType), GetString(876267), GetString(789975), ConstantHashValue(192), ConstantHashValue(2598))
                panel.OpenGroup()
                fields(ConstantHashValue(329)) = panel.BuildRangeButton(CType(ConstantHashValue(203), _RangeType), GetString(898105), GetString(790145), ConstantHashValue(192), ConstantHashValue(393))
                panel.CloseGroup()
                fields(ConstantHashValue(294)) = panel.FormatRaw(GetString(898320))
                fields(ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(898306), GetString(815546), ConstantHashValue(192), ConstantHashValue(2599))
                fields(ConstantHashValue(395)) = panel.FormatRaw(GetString(805056))
                fields(ConstantHashValue(18)) = panel.BuildRangeButton(CType(ConstantHashValue(109), _RangeType), GetString(805163), GetString(806907), ConstantHashValue(280), ConstantHashValue(368))
                panel.SetOrigin(ConstantHashValue(303), ConstantHashValue(206))
                fields(ConstantHashValue(304)) = panel.FormatPlain(GetString(790374))
                fields(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetString(790339), ConstantHashValue(1), ConstantHashValue(207))
                fields(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(16))
                panel.OpenGroup()
                fields(ConstantHashValue(16)) = panel.BuildSeparator()
                panel.CloseGroup()
                fields(ConstantHashValue(106)) = panel.BuildLabelA()
                fields(ConstantHashValue(98)) = panel.BuildLabelC()
                fields(ConstantHashValue(264)) = panel.FormatDefault()
                fields(ConstantHashValue(27)) = panel.BuildLabelB()
                fields(ConstantHashValue(136)) = panel.TextHeadingC()
                panel.SetMargins(ConstantHashValue(203), ConstantHashValue(206))
                panel.SavePage()
                fields(ConstantHashValue(65)) = panel.MakeTitle(GetString(771349), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(107)) = panel.MakeTitle(GetString(771443), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(4)) = panel.MakeTitle(GetString(794026), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(9)) = panel.MakeTitle(GetString(897589), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(110)) = panel.MakeTitle(GetString(897555), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(111)) = panel.MakeTitle(GetString(897659), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(109)) = panel.MakeTitle(GetString(897663), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(19)) = panel.MakeTitle(GetString(809458), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(307)) = panel.FormatPlain(GetString(788930))
                fields(ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(788996), GetString(789201), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(1286), fields, panel, ConstantHashValue(85))
                panel.SetOrigin(ConstantHashValue(338), ConstantHashValue(85))
                fields(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SetMargins(ConstantHashValue(203), ConstantHashValue(206))
                fields(ConstantHashValue(41)) = panel.MakeFooter(GetString(771349), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(112)) = panel.MakeFooter(GetString(771443), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(113)) = panel.MakeFooter(GetString(897589), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(114)) = panel.MakeFooter(GetString(897555), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(119)) = panel.MakeFooter(GetString(897659), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(10)) = panel.MakeFooter(GetString(897663), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(118)) = panel.MakeFooter(GetString(809458), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(121)) = panel.FormatPlain(GetString(789316))
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(206), ConstantHashValue(309))
                ' Only the first closing button differs from branch 5: it uses text 910215 and
                ' lookup 397, as branch 9 does.
                fields(ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(897887), GetString(910215), ConstantHashValue(397), ConstantHashValue(223))
                fields(ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(771349), GetString(847310), ConstantHashValue(370), ConstantHashValue(223))
                fields(ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(771443), GetString(898040), ConstantHashValue(371), ConstantHashValue(223))
                fields(ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(898033), GetString(865098), ConstantHashValue(372), ConstantHashValue(223))
                fields(ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(898031), GetString(898019), ConstantHashValue(373), ConstantHashValue(223))
                fields(ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(897555), GetString(790910), ConstantHashValue(374), ConstantHashValue(223))
                fields(ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(897659), GetString(898005), ConstantHashValue(375), ConstantHashValue(223))
                fields(ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(809458), GetString(887856), ConstantHashValue(379), ConstantHashValue(223))
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(398), ConstantHashValue(32), ConstantHashValue(309))
                fields(ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(887848), GetString(888034), ConstantHashValue(399), ConstantHashValue(223))
                fields(ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(888009), GetString(888007), ConstantHashValue(400), ConstantHashValue(223))
                fields(ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(888068), GetString(888135), ConstantHashValue(377), ConstantHashValue(223))
                fields(ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(888267), GetString(890063), ConstantHashValue(582), ConstantHashValue(223))
                fields(ConstantHashValue(11)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(890053), GetString(889320), ConstantHashValue(2592), ConstantHashValue(223))
                fields(ConstantHashValue(236)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(889304), GetString(889399), ConstantHashValue(401), ConstantHashValue(223))
                fields(ConstantHashValue(233)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(913049), GetString(913030), ConstantHashValue(402), ConstantHashValue(223))

            ' Close to branch 5, with four differences: it starts with SetPageVisibility instead
            ' of BeginPage, has no icon button in slot 2 and no slot 268, has no group blocks
            ' around its range buttons, and adds title and footer rows for text 904500. The array
            ' bound and the FormatDefault slot are again lookup 264.
            Case 9
                title = GetString(792617)
                Dim caption As String
                upperBound = ConstantHashValue(264)
                ReDim fields(upperBound + ConstantHashValue(1) - 1)
                panel.SetPageVisibility(ConstantHashValue(350), ConstantHashValue(160), ConstantHashValue(1) <> 0)
                fields(ConstantHashValue(1)) = panel.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(380), panel.ResolveText(GetString(866131), ""), ConstantHashValue(353))
                ' The first link uses text 740035, as in branches 0 to 2, instead of the 866283
                ' used in branches 5 and 6.
                fields(ConstantHashValue(149)) = panel.FormatLink(GetString(740035), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
                fields(ConstantHashValue(76)) = panel.FormatLink(GetString(740210), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
                fields(ConstantHashValue(23)) = panel.FormatPlain(GetString(771375))
                fields(ConstantHashValue(21)) = panel.FormatPlain(GetString(847310))
                fields(ConstantHashValue(272)) = panel.FormatPlain(GetString(771365))
                fields(ConstantHashValue(15)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(771349), GetString(847357), ConstantHashValue(174), ConstantHashValue(175))
                fields(ConstantHashValue(8)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(771443), GetString(801919), ConstantHashValue(43), ConstantHashValue(384))
                fields(ConstantHashValue(273)) = panel.FormatPlain(GetString(865005))
                fields(ConstantHashValue(356)) = panel.FormatRaw(GetString(865148))
                fields(ConstantHashValue(104)) = panel.BuildRangeButton(CType(ConstantHashValue(177), _RangeType), GetString(793051), GetString(915306), ConstantHashValue(274), ConstantHashValue(385))
                fields(ConstantHashValue(6)) = panel.BuildRangeButtonIndexed(CType(ConstantHashValue(386), _RangeType), GetString(793444), GetString(865098), ConstantHashValue(274), ConstantHashValue(358), GetString(793507), ConstantHashValue(0))
                fields(ConstantHashValue(198)) = panel.FormatRaw(GetString(865189))
                fields(ConstantHashValue(24)) = panel.BuildRangeButton(CType(ConstantHashValue(41), _RangeType), GetString(865273), GetString(865234), ConstantHashValue(192), ConstantHashValue(359))
                fields(ConstantHashValue(26)) = panel.BuildRangeButton(CType(ConstantHashValue(360), _RangeType), GetString(853467), GetString(815546), ConstantHashValue(192), ConstantHashValue(361))
                fields(ConstantHashValue(282)) = panel.FormatPlain(GetString(814065))
                fields(ConstantHashValue(278)) = panel.FormatRaw(GetString(833149))
                caption = panel.ResolveText(GetString(915393), "")
                ' Typed button with lookup 1 as its third argument and lookups 412 and 413, its
                ' text resolved through ResolveText as in branches 5 and 6.
                fields(ConstantHashValue(25)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(789816), ConstantHashValue(1), ConstantHashValue(412), ConstantHashValue(413), caption, ConstantHashValue(265))
                ' These five range buttons end in lookups 414, 415, 417, 418 and 419, and only
                ' slots 102 and 103 use type lookup 416.
                fields(ConstantHashValue(12)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(910808), GetString(913514), ConstantHashValue(192), ConstantHashValue(414))
                fields(ConstantHashValue(101)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(869032), GetString(821948), ConstantHashValue(192), ConstantHashValue(415))
                fields(ConstantHashValue(102)) = panel.BuildRangeButton(CType(ConstantHashValue(416), _RangeType), GetString(815321), GetString(813854), ConstantHashValue(192), ConstantHashValue(417))
                fields(ConstantHashValue(103)) = panel.BuildRangeButton(CType(ConstantHashValue(416), _RangeType), GetString(789964), GetString(815633), ConstantHashValue(192), ConstantHashValue(418))
                fields(ConstantHashValue(7)) = panel.BuildRangeButton(CType(ConstantHashValue(19), _RangeType), GetString(898306), GetString(913672), ConstantHashValue(192), ConstantHashValue(419))
                fields(ConstantHashValue(395)) = panel.FormatRaw(GetString(805056))
                fields(ConstantHashValue(18)) = panel.BuildRangeButton(CType(ConstantHashValue(109), _RangeType), GetString(805163), GetString(806907), ConstantHashValue(280), ConstantHashValue(368))
                panel.SetOrigin(ConstantHashValue(303), ConstantHashValue(206))
                fields(ConstantHashValue(304)) = panel.FormatPlain(GetString(790374))
                fields(ConstantHashValue(3)) = panel.BuildLabelTextBasic(GetString(790339), ConstantHashValue(1), ConstantHashValue(207))
                fields(ConstantHashValue(30)) = panel.BuildLabelForIndex(ConstantHashValue(16))
                panel.OpenGroup()
                fields(ConstantHashValue(16)) = panel.BuildSeparator()
                panel.CloseGroup()
                fields(ConstantHashValue(106)) = panel.BuildLabelA()
                fields(ConstantHashValue(98)) = panel.BuildLabelC()
                fields(ConstantHashValue(264)) = panel.FormatDefault()
                fields(ConstantHashValue(27)) = panel.BuildLabelB()
                fields(ConstantHashValue(136)) = panel.TextHeadingC()
                ' Margins come from lookups 420 and 206 and are set again with the same values
                ' before the footers.
                panel.SetMargins(ConstantHashValue(420), ConstantHashValue(206))
                panel.SavePage()
                fields(ConstantHashValue(65)) = panel.MakeTitle(GetString(771349), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(107)) = panel.MakeTitle(GetString(771443), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(4)) = panel.MakeTitle(GetString(794026), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(9)) = panel.MakeTitle(GetString(897589), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(110)) = panel.MakeTitle(GetString(897555), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(111)) = panel.MakeTitle(GetString(897659), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(109)) = panel.MakeTitle(GetString(788652), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' Text 904500 appears only in this branch, in title slot 213 and footer slot 20.
                fields(ConstantHashValue(213)) = panel.MakeTitle(GetString(904500), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(19)) = panel.MakeTitle(GetString(809458), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(307)) = panel.FormatPlain(GetString(788930))
                fields(ConstantHashValue(48)) = panel.BuildFullButtonHeight(CType(ConstantHashValue(12), _ButtonType), GetString(788996), GetString(789201), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
                PanelLayoutHelper.LayoutPanel(ConstantHashValue(421), fields, panel, ConstantHashValue(85))
                panel.SetOrigin(ConstantHashValue(338), ConstantHashValue(85))
                fields(ConstantHashValue(64)) = panel.TextHeadingE()
                panel.SetMargins(ConstantHashValue(420), ConstantHashValue(206))
                fields(ConstantHashValue(41)) = panel.MakeFooter(GetString(771349), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(112)) = panel.MakeFooter(GetString(771443), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(113)) = panel.MakeFooter(GetString(897589), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(114)) = panel.MakeFooter(GetString(897555), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(119)) = panel.MakeFooter(GetString(897659), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                ' The footers follow the title texts in order and again skip 794026.
                fields(ConstantHashValue(10)) = panel.MakeFooter(GetString(788652), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(20)) = panel.MakeFooter(GetString(904500), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(118)) = panel.MakeFooter(GetString(809458), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
                fields(ConstantHashValue(121)) = panel.FormatPlain(GetString(789316))
                panel.SavePage()
                panel.SetMargins(ConstantHashValue(206), ConstantHashValue(309))
                ' Seven buttons come before RestorePage and six after it. Slot 85's button moves
                ' after LayoutColumns here, and slots 57 and 11 take the texts and lookups 422 and
                ' 423 that branch 3's final step uses for slots 94 and 5.
                fields(ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(897887), GetString(910215), ConstantHashValue(397), ConstantHashValue(223))
                fields(ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(771349), GetString(847310), ConstantHashValue(370), ConstantHashValue(223))
                fields(ConstantHashValue(56)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(771443), GetString(898040), ConstantHashValue(371), ConstantHashValue(223))
                fields(ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(898033), GetString(865098), ConstantHashValue(372), ConstantHashValue(223))
                fields(ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(898031), GetString(898019), ConstantHashValue(373), ConstantHashValue(223))
                fields(ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(897555), GetString(790910), ConstantHashValue(374), ConstantHashValue(223))
                fields(ConstantHashValue(116)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(897659), GetString(898005), ConstantHashValue(375), ConstantHashValue(223))
                panel.RestorePage()
                panel.LayoutColumns(ConstantHashValue(398), ConstantHashValue(32), ConstantHashValue(309))
                fields(ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(887848), GetString(888034), ConstantHashValue(399), ConstantHashValue(223))
                fields(ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(888009), GetString(888007), ConstantHashValue(400), ConstantHashValue(223))
                fields(ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(888068), GetString(888135), ConstantHashValue(377), ConstantHashValue(223))
                fields(ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(794471), GetString(860161), ConstantHashValue(422), ConstantHashValue(223))
                fields(ConstantHashValue(11)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(794510), GetString(861923), ConstantHashValue(423), ConstantHashValue(223))
                ' Last write of branch 9. End Select follows, and the sub returns with title,
                ' upperBound, fields and panel all updated.
                fields(ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(809458), GetString(887856), ConstantHashValue(379), ConstantHashValue(223))
        End Select
    End Sub
End Module
